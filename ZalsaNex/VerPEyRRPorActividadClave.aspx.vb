Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Reportes
Imports Telerik.Reporting
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Drawing
Imports System.Web.UI.WebControls

Partial Public Class VerPEyRRPorActividadClave
    Inherits BasePage
    ''' Se declaran varaiables
    Dim idEmpresa As Integer
    Dim idMonitoreoBcp As Integer
    Dim idActividadCritica As Integer

    ''' <summary>
    ''' On first load, and only when the query string carries IdEmpresa, the page fills its labels,
    ''' grid and chart. The order matters: ConsultarMonitoreoPorIdEmpresa must write
    ''' lblIdMonitoreoBcp before consultarActividadesClave and generarGrafica convert that label
    ''' with CInt.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            'Esta validacion sirve mientras estoy en el desarrollo
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                lblIdEmpresa.Text = CStr(idEmpresa)
                CargarNombreEmpresa(idEmpresa)
                ConsultarMonitoreoPorIdEmpresa(idEmpresa)
                consultarActividadesClave(idEmpresa)
                ActualizarEstadoPEPorActividad(idEmpresa)
            End If
        End If
        ''Esta validacion es para asignarle el valor a las variables a partir de los campos ocultos
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioConfiguracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsDatosEmpresa As DsEmpresa = servicioConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row of tblEmpresa is read, so the company id must match an existing
        ' company.
        lblNombreEmpresa.Text = dsDatosEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' The return value is the label text as Object, and Page_Load discards it. What matters is the
    ''' side effect of filling lblIdMonitoreoBcp.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer) As Object
        Dim dsMonitoreoActual As DsMonitoreoBcp
        Dim servicioObtenerMonitoreoBcp As IMonitoreoBcp
        servicioObtenerMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        dsMonitoreoActual = servicioObtenerMonitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)
        ' Only the first row of the current monitoring is used. When no row comes back, the label
        ' keeps whatever text it already had.
        If dsMonitoreoActual.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = CStr(dsMonitoreoActual.TblMonitoreoBcp.Item(0).idMonitoreoBcp)
        End If
        Return lblIdMonitoreoBcp.Text
    End Function

    Protected Sub consultarActividadesClave(ByVal idEmpresa As Integer)
        Dim dsActividadMonitoreo As DsActividadMonitoreo
        Dim servicioMonitoreoBCP As IMonitoreoBcp
        servicioMonitoreoBCP = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        ' Protection data is requested for the company and the current monitoring. Binding it to
        ' the grid raises RowDataBound once per row, and that is where the colours are applied.
        dsActividadMonitoreo = servicioMonitoreoBCP.ConsultarProteccionExistenteDeActividadesClaveEnMonitoreoActual(idEmpresa, CInt(lblIdMonitoreoBcp.Text))
        gvProteccionExistente.DataSource = dsActividadMonitoreo
        gvProteccionExistente.DataBind()
        generarGrafica()
    End Sub

    Protected Sub generarGrafica()
        ' The report held by the viewer is cast to its concrete type so both ids can be handed to
        ' it. This runs after idEmpresa has been set in Page_Load.
        Dim reporte As ReporteGraficaPEPorActividad = CType(rvReporteGraficaPEPorActividad.Report, ReporteGraficaPEPorActividad)
        reporte.IdEmpresa = idEmpresa
        reporte.IdMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
    End Sub

    Protected Sub gvProteccionExistente_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvProteccionExistente.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' Each data row carries its colour as text in the hidden lblColor label. Header and
            ' footer rows are skipped because their RowType differs.
            Dim lblColor As Label = CType(e.Row.FindControl("lblColor"), Label)

            ' The match is exact and case-sensitive, so "rojo" paints cells 3 and 5 red with white
            ' text, while "Rojo" or any unlisted text leaves both cells with their default style.
            Select Case lblColor.Text
                Case "rojo"
                    'Para la celda de la proteccion actual
                    e.Row.Cells(3).BackColor = Color.Red
                    e.Row.Cells(3).ForeColor = Color.White
                    'Para la celda de cumplimiento legal
                    e.Row.Cells(5).BackColor = Color.Red
                    e.Row.Cells(5).ForeColor = Color.White
                Case "amarillo"
                    'Para la celda de la proteccion actual
                    e.Row.Cells(3).BackColor = Color.Yellow
                    e.Row.Cells(3).ForeColor = Color.Black
                    'Para la celda de cumplimiento legal
                    e.Row.Cells(5).BackColor = Color.Yellow
                    e.Row.Cells(5).ForeColor = Color.Black
                Case "verde"
                    'Para la celda de la proteccion actual
                    e.Row.Cells(3).BackColor = Color.LightGreen
                    e.Row.Cells(3).ForeColor = Color.Black
                    'Para la celda de cumplimiento legal
                    e.Row.Cells(5).BackColor = Color.LightGreen
                    e.Row.Cells(5).ForeColor = Color.Black
                Case "naranja"
                    'Para la celda de la proteccion actual
                    e.Row.Cells(3).BackColor = Color.Orange
                    e.Row.Cells(3).ForeColor = Color.Black
                    'Para la celda de cumplimiento legal
                    e.Row.Cells(5).BackColor = Color.Orange
                    e.Row.Cells(5).ForeColor = Color.Black
            End Select


        End If
    End Sub

    ''' <summary>
    ''' Both commands take the activity id from CommandArgument and open the same second-level page.
    ''' Pagina=1 is sent for areas and Pagina=2 for categories.
    ''' </summary>
    Protected Sub gvProteccionExistente_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvProteccionExistente.RowCommand
        Try
            If e.CommandName = "VER AREAS" Then
                idActividadCritica = CInt(e.CommandArgument)
                Response.Redirect("VerPEyRRPorActividadClave2doNivel.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdActividadCritica=" & CStr(idActividadCritica) & "&Pagina=" & CStr(1))
            ElseIf e.CommandName = "VER CATEGORIAS" Then
                idActividadCritica = CInt(e.CommandArgument)
                Response.Redirect("VerPEyRRPorActividadClave2doNivel.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdActividadCritica=" & CStr(idActividadCritica) & "&Pagina=" & CStr(2))
            End If
        Catch ex As ExceptionLogicaNegocio
            ' Only ExceptionLogicaNegocio is caught here, and its details are shown in the page's
            ' error control.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub ActualizarEstadoPEPorActividad(ByVal idEmpresa As Integer)
        Dim servicioMonitoreoBcp As IMonitoreoBcp
        servicioMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        ' A session object stored under DATOS_SESION must already exist, because its profile is
        ' read without a check.
        Dim datosSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' The step state for this company is updated for every session profile except 6.
        If datosSesion.IdPerfil <> 6 Then
            servicioMonitoreoBcp.ActualizarEstadoPasoVerPEPorActividadClave(idEmpresa)
        End If
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' The company and monitoring ids are passed back so the previous page can reload the same
        ' monitoring.
        Response.Redirect("VerPEyRRDeMonitoreoActual.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdmonitoreoBcp=" & lblIdMonitoreoBcp.Text)
    End Sub

    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        ' The report page receives the same pair of ids that generarGrafica gives the chart.
        Response.Redirect("../Reportes/BCP/ReportePEPorActividad.aspx" & "?IdEmpresa=" & CStr(idEmpresa) & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text)
    End Sub

End Class
