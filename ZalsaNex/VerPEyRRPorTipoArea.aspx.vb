Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Reportes

Partial Public Class VerPEyRRPorTipoArea
    Inherits BasePage

    ''' <summary>
    ''' Holds the company id for the current request; fields are not kept between postbacks, so
    ''' Page_Load reloads it from lblIdEmpresa.
    ''' </summary>
    Dim idEmpresa As Integer
    ''' <summary>
    ''' Restored from lblIdMonitoreoBcp on every request, in the same way as idEmpresa.
    ''' </summary>
    Dim idMonitoreoBcp As Integer
    Dim idTipoArea As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The first load must run in this order: ConsultarMonitoreoPorIdEmpresa fills
        ' lblIdMonitoreoBcp, and consultarTiposDeArea and the chart then read that label.
        If Not (IsPostBack) Then
            If Not (IsNothing(Request("IdEmpresa"))) Then
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = idEmpresa
                CargarNombreEmpresa(idEmpresa)
                ConsultarMonitoreoPorIdEmpresa(idEmpresa)
                consultarTiposDeArea(idEmpresa)
                ActualizarEstadoPEPorTipoArea(idEmpresa)

            End If
        End If
        ' The hidden labels keep both ids across postbacks through view state. Load runs before
        ' button and grid events, so those handlers see the restored fields.
        If Not (lblIdEmpresa.Text = "") Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If Not (lblIdMonitoreoBcp.Text = "") Then
            idMonitoreoBcp = lblIdMonitoreoBcp.Text
        End If

    End Sub

    ''' <summary>
    ''' Shows the name from the first row of the company table returned for the given id.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub


    ''' <summary>
    ''' Stores the id of the company's current monitoring in the label. If no row comes back, the
    ''' label keeps its previous text, which is empty on a first load. The label text is also
    ''' returned.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim monitoreo As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim dsMonitoreoBcp As DsMonitoreoBcp = monitoreo.CargarMonitoreoActualDeBcp(idEmpresa)
        If dsMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = dsMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp
        End If
        Return lblIdMonitoreoBcp.Text
    End Function

    ''' <summary>
    ''' Binds the grid to the protection data for each area type in the current monitoring, using
    ''' the monitoring id from the label, then sets up the chart.
    ''' </summary>
    Protected Sub consultarTiposDeArea(ByVal idEmpresa As Integer)

        Dim monitoreo As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim dsProteccion As DsTipoAreaMonitoreo = monitoreo.ConsultarProteccionExtenteDeTiposAreaEnMonitoreoActual(idEmpresa, lblIdMonitoreoBcp.Text)
        gvProteccionExistente.DataSource = dsProteccion
        gvProteccionExistente.DataBind()
        generarGrafica()

    End Sub

    ''' <summary>
    ''' Passes the company and monitoring ids to the report behind the viewer. The company id comes
    ''' from the field, so the field must already be set when this runs.
    ''' </summary>
    Protected Sub generarGrafica()
        Dim reporte As ReporteGraficaPEPorTipoArea = rvReporteGraficaPEPorTipoArea.Report()
        reporte.IdEmpresa = idEmpresa
        reporte.IdMonitoreoBcp = lblIdMonitoreoBcp.Text
        rvReporteGraficaPEPorTipoArea.Focus()
    End Sub

    Protected Sub gvProteccionExistente_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvProteccionExistente.RowDataBound
        ' The hidden lblColor value chooses the colours for cells 3 and 5. For example, "naranja"
        ' gives an orange background with white text. Any other value leaves the default styling.
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim lblColor As System.Web.UI.WebControls.Label = e.Row.FindControl("lblColor")
            Dim color As String = lblColor.Text
            Select Case color

                Case "rojo"
                    e.Row.Cells(3).BackColor = Drawing.Color.Red
                    e.Row.Cells(3).ForeColor = Drawing.Color.White
                    e.Row.Cells(5).BackColor = Drawing.Color.Red
                    e.Row.Cells(5).ForeColor = Drawing.Color.White
                Case "amarillo"
                    e.Row.Cells(3).BackColor = Drawing.Color.Yellow
                    e.Row.Cells(3).ForeColor = Drawing.Color.Black
                    e.Row.Cells(5).BackColor = Drawing.Color.Yellow
                    e.Row.Cells(5).ForeColor = Drawing.Color.Black
                Case "naranja"
                    e.Row.Cells(3).BackColor = Drawing.Color.Orange
                    e.Row.Cells(3).ForeColor = Drawing.Color.White
                    e.Row.Cells(5).BackColor = Drawing.Color.Orange
                    e.Row.Cells(5).ForeColor = Drawing.Color.White
                Case "verde"
                    e.Row.Cells(3).BackColor = Drawing.Color.LightGreen
                    e.Row.Cells(3).ForeColor = Drawing.Color.Black
                    e.Row.Cells(5).BackColor = Drawing.Color.LightGreen
                    e.Row.Cells(5).ForeColor = Drawing.Color.Black
            End Select

        End If
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Returns to the monitoring summary page with the ids restored in Page_Load.
        Response.Redirect("VerPEyRRDeMonitoreoActual.aspx?IdEmpresa=" & idEmpresa & "&IdmonitoreoBcp=" & lblIdMonitoreoBcp.Text)
    End Sub

    ''' <summary>
    ''' The row's CommandArgument is sent on as IdTipoArea. Pagina=1 opens the activities view and
    ''' Pagina=2 the categories view of the same second-level page. Only ExceptionLogicaNegocio is
    ''' caught, and it is shown in ucErroresLN.
    ''' </summary>
    Protected Sub gvProteccionExistente_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvProteccionExistente.RowCommand
        Try
            Dim index As Integer
            If (e.CommandName = "VER ACTIVIDADES") Then
                index = CInt(e.CommandArgument)
                Response.Redirect("VerPEyRRPorTipoArea2doNivel.aspx?IdEmpresa=" & idEmpresa & "&IdTipoArea=" & index & "&Pagina=" & 1)
            ElseIf (e.CommandName = "VER CATEGORIAS") Then
                index = CInt(e.CommandArgument)
                Response.Redirect("VerPEyRRPorTipoArea2doNivel.aspx?IdEmpresa=" & idEmpresa & "&IdTipoArea=" & index & "&Pagina=" & 2)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records that the company has passed this viewing step. Users whose session profile id is 6
    ''' see the page without the step being updated.
    ''' </summary>
    Protected Sub ActualizarEstadoPEPorTipoArea(ByVal idEmpresa As Integer)
        Dim monitoreo As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim sesion As Sesion = Session(WebCambios.DATOS_SESION)
        If sesion.IdPerfil <> 6 Then
            monitoreo.ActualizarEstadoPasoVerPEPorTipoArea(idEmpresa)
        End If
    End Sub

    ''' <summary>
    ''' Opens the printable report for the same company and monitoring.
    ''' </summary>
    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/BCP/ReportePEPorTipoAreaBcp.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text)
    End Sub

End Class
