Imports Com.Alvozo
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Reportes

Public Class VerPEyRRPorTipoArea2doNivel
    Inherits BasePage

    ''' <summary>
    ''' These fields start at zero on each request because the page object is new each time.
    ''' Page_Load refills them from the hidden-value labels, which keep their text across postbacks.
    ''' </summary>
    Private idEmpresa As Integer
    Private idMonitoreoBcp As Integer
    Private idTipoArea As Integer
    Private idPagina As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The query string is read only on the first request. Postbacks rely on the labels filled
        ' here.
        If Not IsPostBack Then

            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = CType(Request.Item("IdEmpresa"), Integer)
                lblIdEmpresa.Text = CStr(idEmpresa)
                CargarNombreEmpresa(idEmpresa)
                ' This must run before the Pagina branch below, because that branch reads the
                ' monitoring id from lblIdMonitoreoBcp, which this call sets.
                ConsultarMonitoreoPorIdEmpresa(idEmpresa)
            End If

            ' IdTipoArea is parsed before Pagina so that the grid query below gets the real area
            ' type instead of zero.
            If Not IsNothing(Request.Item("IdTipoArea")) Then
                idTipoArea = CType(Request.Item("IdTipoArea"), Integer)
                lblIdTipoArea.Text = CStr(idTipoArea)
            End If

            If Not IsNothing(Request.Item("Pagina")) Then
                idPagina = CType(Request.Item("Pagina"), Integer)
                lblIdPagina.Text = CStr(idPagina)

                ' Only the value 1 selects activities; every other value shows categories. For
                ' example, Pagina=3 shows categories here, while btnReporte_Click redirects only
                ' for 1 or 2.
                If idPagina = 1 Then
                    lblRutaActividad.Visible = True
                    lblTituloActividad.Visible = True
                    consultarActividadesPorTipoArea(idTipoArea, CType(lblIdMonitoreoBcp.Text, Integer))
                Else
                    lblRutaCategoria.Visible = True
                    lblTituloCategoria.Visible = True
                    consultarCategoriasPorTipoArea(idTipoArea, CType(lblIdMonitoreoBcp.Text, Integer))
                End If
            End If

        End If

        ' This block runs on every request, ahead of any grid or button event handler. For
        ' example, on a "VER" postback idTipoArea comes back from lblIdTipoArea before the
        ' RowCommand handler uses it.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If

        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CType(lblIdMonitoreoBcp.Text, Integer)
        End If

        If lblIdTipoArea.Text <> "" Then
            idTipoArea = CType(lblIdTipoArea.Text, Integer)
        End If

        If lblIdPagina.Text <> "" Then
            idPagina = CType(lblIdPagina.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Shows the company name from the first row of tblEmpresa returned by the configuration
    ''' service.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresaLN As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As LogicaNegocio.DsEmpresa
        empresa = configuracionEmpresaLN.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = empresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Fills lblIdMonitoreoBcp only when a current monitoring row exists, using the first row. With
    ''' no row the label keeps its previous text, and that text is what the function returns.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim MonitoreoLN As LogicaNegocio.BCP.IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim monitoreo As LogicaNegocio.DsMonitoreoBcp
        monitoreo = MonitoreoLN.CargarMonitoreoActualDeBcp(idEmpresa)
        If monitoreo.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = monitoreo.TblMonitoreoBcp(0).idMonitoreoBcp
        End If
        Return lblIdMonitoreoBcp.Text
    End Function

    ''' <summary>
    ''' The service call takes the monitoring id from lblIdMonitoreoBcp rather than from
    ''' idMonitoreo. Binding the grid also raises gvProtExistenteActividad_RowDataBound for each
    ''' row, which colours it.
    ''' </summary>
    Protected Sub consultarActividadesPorTipoArea(ByVal idTipoArea As Integer, ByVal idMonitoreo As Integer)
        Dim servicioMonitoreoBcp As LogicaNegocio.BCP.IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim ActividadTipoArea As LogicaNegocio.DsTipoAreaMonitoreo
        ActividadTipoArea = servicioMonitoreoBcp.ConsultarProteccionExtenteDeActividadesPorTipoAreaEnMonitoreoActual(idTipoArea, CType(lblIdMonitoreoBcp.Text, Integer))

        gvProtExistenteActividad.DataSource = ActividadTipoArea
        gvProtExistenteActividad.DataBind()
        gvProtExistenteActividad.Visible = True

        ' The chart is refreshed each time the grid is bound, so the grid and the chart show the
        ' same area type and monitoring.
        generarGrafica()
    End Sub

    ''' <summary>
    ''' For "VER", the command argument is the activity id. Requirements are fetched for that
    ''' activity, the current area type and the monitoring id. Business-layer exceptions are shown
    ''' in ucErroresLN; any other exception is not caught here.
    ''' </summary>
    Protected Sub gvProtExistenteActividad_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvProtExistenteActividad.RowCommand

        Try

            If e.CommandName = "VER" Then
                Dim idActividad As Integer = CType(e.CommandArgument, Integer)

                Dim MonitoreoBcpLN As LogicaNegocio.BCP.IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
                Dim RequerimientoBcp As LogicaNegocio.DsRequerimientoBcp = MonitoreoBcpLN.ConsultarRequerimientosAsociadosActividadAndTipoAreaEnMonitoreoActual(idActividad, idTipoArea, CType(lblIdMonitoreoBcp.Text, Integer))
                If RequerimientoBcp.TblRequerimientoBcp.Count > 0 Then
                    gvRequerimiento.DataSource = RequerimientoBcp
                    gvRequerimiento.DataBind()
                    gvRequerimiento.Visible = True
                    ' After the requirements grid is shown, the activity grid and the chart are
                    ' bound again so they stay visible beside it.
                    consultarActividadesPorTipoArea(idTipoArea, CType(lblIdMonitoreoBcp.Text, Integer))
                Else
                    ' With no requirements, only the requirements grid is hidden; the activity
                    ' grid is left as it was.
                    gvRequerimiento.Visible = False
                End If

            End If

        Catch ex As LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Category version of consultarActividadesPorTipoArea. It also takes the monitoring id from
    ''' the label and then refreshes the chart.
    ''' </summary>
    Protected Sub consultarCategoriasPorTipoArea(ByVal idTipoArea As Integer, ByVal idMonitoreo As Integer)
        Dim servicioMonitoreoBcp As LogicaNegocio.BCP.IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim CategoriaTipoArea As LogicaNegocio.DsTipoAreaMonitoreo
        CategoriaTipoArea = servicioMonitoreoBcp.ConsultarProteccionExtenteDeCategoriasPorTipoAreaEnMonitoreoActual(idTipoArea, CType(lblIdMonitoreoBcp.Text, Integer))

        gvProtExistenteCategoria.DataSource = CategoriaTipoArea
        gvProtExistenteCategoria.DataBind()
        gvProtExistenteCategoria.Visible = True

        generarGrafica()
    End Sub

    ''' <summary>
    ''' Same flow as the activity handler, but the command argument is a category id and the
    ''' category grid is the one rebound.
    ''' </summary>
    Protected Sub gvProtExistenteCategoria_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvProtExistenteCategoria.RowCommand
        Try

            If e.CommandName = "VER" Then
                Dim idCategoria As Integer = CType(e.CommandArgument, Integer)

                Dim MonitoreoBcpLN As LogicaNegocio.BCP.IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
                Dim RequerimientoBcp As LogicaNegocio.DsRequerimientoBcp = MonitoreoBcpLN.ConsultarRequerimientosAsociadosACategoriaAndTipoAreaEnMonitoreoActual(idCategoria, idTipoArea, CType(lblIdMonitoreoBcp.Text, Integer))
                If RequerimientoBcp.TblRequerimientoBcp.Count > 0 Then
                    gvRequerimiento.DataSource = RequerimientoBcp
                    gvRequerimiento.DataBind()
                    gvRequerimiento.Visible = True
                    consultarCategoriasPorTipoArea(idTipoArea, CType(lblIdMonitoreoBcp.Text, Integer))
                Else
                    gvRequerimiento.Visible = False
                End If

            End If

        Catch ex As LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the area type, monitoring and page ids to the typed report behind the viewer, each
    ''' parsed from its label. Those labels must already hold numbers when this is called.
    ''' </summary>
    Protected Sub generarGrafica()
        Dim report As ReporteGraficaPEPorTipoArea2doNivel = CType(rvReporteGraficaPEPorTipoArea2doNivel.Report, ReporteGraficaPEPorTipoArea2doNivel)
        report.IdTipoArea = CType(lblIdTipoArea.Text, Integer)
        report.IdMonitoreoBcp = CType(lblIdMonitoreoBcp.Text, Integer)
        report.IdPagina = CType(lblIdPagina.Text, Integer)
        rvReporteGraficaPEPorTipoArea2doNivel.Focus()
        rvReporteGraficaPEPorTipoArea2doNivel.Visible = True

    End Sub

    ''' <summary>
    ''' Colours each data row from the text of the row's lblColor label, applied to the cells at
    ''' index 3 and 5. For example, "rojo" gives a red background with white text. Text that matches
    ''' none of the four cases leaves the row unstyled.
    ''' </summary>
    Protected Sub gvProtExistenteActividad_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvProtExistenteActividad.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim color As Label
            color = CType(e.Row.FindControl("lblColor"), Label)

            Select Case color.Text
                Case "rojo"
                    e.Row.Cells(3).BackColor = System.Drawing.Color.Red
                    e.Row.Cells(3).ForeColor = System.Drawing.Color.White

                    e.Row.Cells(5).BackColor = System.Drawing.Color.Red
                    e.Row.Cells(5).ForeColor = System.Drawing.Color.White

                Case "amarillo"
                    e.Row.Cells(3).BackColor = System.Drawing.Color.Yellow
                    e.Row.Cells(3).ForeColor = System.Drawing.Color.Black

                    e.Row.Cells(5).BackColor = System.Drawing.Color.Yellow
                    e.Row.Cells(5).ForeColor = System.Drawing.Color.Black
                Case "naranja"
                    e.Row.Cells(3).BackColor = System.Drawing.Color.Orange
                    e.Row.Cells(3).ForeColor = System.Drawing.Color.White

                    e.Row.Cells(5).BackColor = System.Drawing.Color.Orange
                    e.Row.Cells(5).ForeColor = System.Drawing.Color.White
                Case "verde"
                    e.Row.Cells(3).BackColor = System.Drawing.Color.LightGreen
                    e.Row.Cells(3).ForeColor = System.Drawing.Color.Black

                    e.Row.Cells(5).BackColor = System.Drawing.Color.LightGreen
                    e.Row.Cells(5).ForeColor = System.Drawing.Color.Black
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Goes back to the first-level page. idEmpresa here comes from the field Page_Load restored
    ''' from lblIdEmpresa.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("VerPEyRRPorTipoArea.aspx" & "?IdEmpresa=" & idEmpresa & "&IdmonitoreoBcp=" & lblIdMonitoreoBcp.Text)
    End Sub

    ''' <summary>
    ''' idPagina, restored from lblIdPagina, picks the activity report (1) or the category report
    ''' (2). Any other value leaves the user on this page.
    ''' </summary>
    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        If idPagina = 1 Then
            Response.Redirect("../Reportes/BCP/ReportePEPorTipoAreaAndActividad.aspx" & "?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text & "&IdTipoArea=" & idTipoArea)
        ElseIf idPagina = 2 Then
            Response.Redirect("../Reportes/BCP/ReportePEPorTipoAreaAndCategoria.aspx" & "?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text & "&IdTipoArea=" & idTipoArea)
        End If
    End Sub
End Class
