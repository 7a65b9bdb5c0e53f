Imports System.Drawing
Imports System.Web.UI.WebControls
Imports Com.Alvozo
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Shows, for the company named by the IdEmpresa query value, the existing protection of each risk
''' category in that company's current BCP monitoring, as a grid and a report chart. On the first
''' request, Page_Load fetches the company name, then the current monitoring, then binds the
''' category grid (which also sets up the chart), then updates a step status. That order matters
''' because the grid query and the chart read the monitoring id from lblIdMonitoreoBcp, which only
''' the monitoring lookup fills. The two labels carry the ids between postbacks, and the buttons and
''' grid commands redirect to other pages with those ids.
''' </summary>
Public Class VerPEyRRPorCategoria
    Inherits BasePage

    ''' <summary>
    ''' These fields start at zero on every request and are refilled from the labels in Page_Load,
    ''' so handlers that run later in a postback see the ids.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idMonitoreoBcp As Integer
    Dim idArea As Integer

#Region "Métodos"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Queries and the status update run only on the first request, not on postbacks.
        If Not IsPostBack Then
            ' With no IdEmpresa in the query nothing is loaded, the labels stay empty, and the
            ' fields below stay 0.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                lblIdEmpresa.Text = CStr(idEmpresa)

                CargarNombreEmpresa(idEmpresa)
                ConsultarMonitoreoPorIdEmpresa(idEmpresa)
                consultarCategoriasDeRiesgo(idEmpresa)
                ActualizarEstadoPEPorCategoria(idEmpresa)
            End If
        End If

        ' Runs on every request, so postback handlers get the company id back from the label.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If Not lblIdMonitoreoBcp.Text = "" Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(IdEmpresa As Integer)
        Dim servicio As LogicaNegocio.Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)

        ' Reads the first row, so the service must return at least one company row.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Function ConsultarMonitoreoPorIdEmpresa(idEmpresa As Integer) As Object
        Dim servicioMonitoreoBcp As LogicaNegocio.BCP.IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), LogicaNegocio.BCP.IMonitoreoBcp)
        Dim MonitoreoBcp As DsMonitoreoBcp
        MonitoreoBcp = servicioMonitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)

        ' When there is no current monitoring, the label keeps its previous text, which is empty
        ' on the first request.
        If MonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = CStr(MonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp)
        End If

        ' Page_Load ignores this returned value; callers use the label instead.
        Return lblIdMonitoreoBcp.Text

    End Function

    Protected Sub consultarCategoriasDeRiesgo(idEmpresa As Integer)
        Dim servicioMonitoreoBcp As LogicaNegocio.BCP.IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), LogicaNegocio.BCP.IMonitoreoBcp)

        Dim dsCategoriasClasificacion As DsCategoriaMonitoreoBcp
        ' Parses the monitoring id from the label, so ConsultarMonitoreoPorIdEmpresa must have run
        ' first.
        dsCategoriasClasificacion = servicioMonitoreoBcp.ConsultarProteccionExtenteDeCategoriasEnMonitoreoActual(idEmpresa, CInt(lblIdMonitoreoBcp.Text))
        gvProteccionExistente.DataSource = dsCategoriasClasificacion
        gvProteccionExistente.DataBind()

        generarGrafica()
    End Sub

    Protected Sub generarGrafica()
        Dim reporte As Com.Alvozo.Reportes.ReporteGraficaPEPorCategoria = CType(rvReporteGraficaPEPorCategoria.Report, Com.Alvozo.Reportes.ReporteGraficaPEPorCategoria)
        ' Uses the field that Page_Load set before calling this chain.
        reporte.IdEmpresa = idEmpresa
        reporte.IdMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)

    End Sub

    Protected Sub gvProteccionExistente_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvProteccionExistente.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' The row's hidden colour word picks the styling of cells 3 and 5; for example "rojo"
            ' gives both a red background with white text. Any other word leaves the default
            ' style.
            Dim lblColor As Label = CType(e.Row.FindControl("lblColor"), Label)

            Select Case lblColor.Text
                Case "rojo"
                    e.Row.Cells(3).BackColor = Color.Red
                    e.Row.Cells(3).ForeColor = Color.White
                    e.Row.Cells(5).BackColor = Color.Red
                    e.Row.Cells(5).ForeColor = Color.White
                Case "amarillo"
                    e.Row.Cells(3).BackColor = Color.Yellow
                    e.Row.Cells(3).ForeColor = Color.Black
                    e.Row.Cells(5).BackColor = Color.Yellow
                    e.Row.Cells(5).ForeColor = Color.Black
                Case "naranja"
                    e.Row.Cells(3).BackColor = Color.Orange
                    e.Row.Cells(3).ForeColor = Color.White
                    e.Row.Cells(5).BackColor = Color.Orange
                    e.Row.Cells(5).ForeColor = Color.White
                Case "verde"
                    e.Row.Cells(3).BackColor = Color.LightGreen
                    e.Row.Cells(3).ForeColor = Color.Black
                    e.Row.Cells(5).BackColor = Color.LightGreen
                    e.Row.Cells(5).ForeColor = Color.Black
            End Select
        End If
    End Sub

    Protected Sub ActualizarEstadoPEPorCategoria(ByVal idEmpresa As Integer)
        Dim Servicio As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim datosSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' Users with profile 6 can view the page without the step status being updated.
        If Not datosSesion.IdPerfil = 6 Then
            Servicio.ActualizarEstadoPasoVerPEPorCategoria(idEmpresa)
        End If
    End Sub

    Protected Sub gvProteccionExistente_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvProteccionExistente.RowCommand
        Try
            Dim idCategoriaBcp As Integer

            ' Both commands open the same page and differ only in Pagina: for category 7, "VER
            ' AREAS" sends IdCategoriaBcp=7&Pagina=2, and "VER ACTIVIDADES" sends Pagina=1.
            Select Case e.CommandName
                Case "VER ACTIVIDADES"
                    idCategoriaBcp = CInt(e.CommandArgument)
                    Response.Redirect("VerPEyRRPorCategoria2doNivel.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdCategoriaBcp=" & CStr(idCategoriaBcp) & "&Pagina=" & CStr(1))

                Case "VER AREAS"
                    idCategoriaBcp = CInt(e.CommandArgument)
                    Response.Redirect("VerPEyRRPorCategoria2doNivel.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdCategoriaBcp=" & CStr(idCategoriaBcp) & "&Pagina=" & CStr(2))

            End Select
        Catch ex As ExceptionLogicaNegocio
            ' Only business-logic exceptions are shown in the error control; any other exception
            ' propagates.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Runs on a postback, so idEmpresa here is the value restored from lblIdEmpresa in
        ' Page_Load.
        Response.Redirect("VerPEyRRDeMonitoreoActual.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdmonitoreoBcp=" & lblIdMonitoreoBcp.Text)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' Passes the same company and monitoring ids that the chart on this page was built from.
        Response.Redirect("../Reportes/BCP/ReportePEPorCategoria.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text)

    End Sub

#End Region

End Class
