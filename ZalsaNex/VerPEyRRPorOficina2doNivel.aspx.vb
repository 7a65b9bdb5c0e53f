' Shows, for one office in a company's current BCP monitoring, either the existing protection per
' activity or per category, along with a chart and a drill-down list of requirements. On the first
' request Page_Load reads the company, office and page mode from the query string, loads the
' company name and the current monitoring id, and then fills the activity grid or the category
' grid. These ids are kept in labels, so each later postback restores them into the private fields
' before the grid, chart and button handlers run. Clicking VER on a row loads that row's
' requirements, and the back and report buttons redirect with the same ids.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.Reportes
Imports Telerik.ReportViewer.WebForms
Imports System.Drawing

Public Class VerPEyRRPorOficina2doNivel
    Inherits BasePage

    ''' <summary>
    ''' These fields start at zero on every request; Page_Load refills them from the labels, which
    ''' survive postbacks.
    ''' </summary>
    Private idEmpresa As Integer
    Private idMonitoreoBcp As Integer
    Private idOficina As Integer
    Private idPagina As Integer


#Region "Eventos"
    '****************************************************************************************************
    '*** Este método genera el evento de carga de la sección                                          ***
    '*** Fecha de Modificación: 06/07/2010                                                            ***
    '****************************************************************************************************
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Query-string values are read only on the first request, and later postbacks rely on the
        ' labels set here.
        If (Not Page.IsPostBack) Then

            'Valida que se haya seleccionado una empresa
            If (Not IsNothing(Request("IdEmpresa"))) Then
                Me.idEmpresa = Request("IdEmpresa")
                Me.lblIdEmpresa.Text = idEmpresa

                CargarNombreEmpresa(Me.idEmpresa)

                ' This must run before the Pagina branch below, because that branch reads the
                ' monitoring id from lblIdMonitoreoBcp.
                ConsultarMonitoreoPorIdEmpresa(Me.idEmpresa)

            End If

            ' IdOficina is read before Pagina, since both grid loaders use idOficina.
            If (Not IsNothing(Request("IdOficina"))) Then
                Me.idOficina = Request("IdOficina")
                Me.lblIdOficina.Text = idOficina
            End If

            If (Not IsNothing(Request("Pagina"))) Then
                Me.idPagina = Request("Pagina")
                Me.lblIdPagina.Text = idPagina

                ' Page mode 1 shows activities, and every other value shows categories. For
                ' example, Pagina=2 (or 7) takes the category branch.
                If (Me.idPagina = 1) Then
                    Me.lblRutaActividad.Visible = True
                    Me.lblTituloActividad.Visible = True

                    consultarActividadesPorOficina(Me.idOficina, lblIdMonitoreoBcp.Text)

                Else
                    Me.lblRutaCategoria.Visible = True
                    Me.lblTituloCategoria.Visible = True

                    consultarCategoriasPorOficina(Me.idOficina, lblIdMonitoreoBcp.Text)

                End If
            End If

        End If

        ' This runs on every request, so RowCommand and the buttons, which fire after Load, can
        ' see the ids stored in the labels.
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If (lblIdMonitoreoBcp.Text <> "") Then
            idMonitoreoBcp = lblIdMonitoreoBcp.Text
        End If

        If (lblIdOficina.Text <> "") Then
            idOficina = lblIdOficina.Text
        End If

        If (lblIdPagina.Text <> "") Then
            idPagina = lblIdPagina.Text
        End If

    End Sub

    ''' <summary>
    ''' Shows the name from the first company row that the configuration service returns, and
    ''' expects at least one row.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        ''Obtenemos la referencia al Servicio de Configuracion de Empresa
        Dim ConfiguracionEmpresaService As IConfiguracionEmpresa
        Dim Tabla As DsEmpresa
        ConfiguracionEmpresaService = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Tabla = ConfiguracionEmpresaService.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = Tabla.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Stores the id of the first current-monitoring row in lblIdMonitoreoBcp. If there are no
    ''' rows, the label keeps its previous text, which is empty on a first load.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)

        Dim monitoreoBcpDataSet As DsMonitoreoBcp
        Dim monitoreoBcpService As IMonitoreoBcp
        monitoreoBcpService = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        monitoreoBcpDataSet = monitoreoBcpService.CargarMonitoreoActualDeBcp(idEmpresa)
        If monitoreoBcpDataSet.TblMonitoreoBcp.Count > 0 Then
            Me.lblIdMonitoreoBcp.Text = monitoreoBcpDataSet.TblMonitoreoBcp(0).idMonitoreoBcp
        End If

        Return Me.lblIdMonitoreoBcp.Text

    End Function

    ''' <summary>
    ''' Binds the activity grid for the office in the monitoring currently held in
    ''' lblIdMonitoreoBcp, and then points the chart at the same ids.
    ''' </summary>
    Protected Sub consultarActividadesPorOficina(ByVal idOficina As Integer, ByVal idMonitoreo As Integer)
        Dim dsActPorOficina As DsOficinaMonitoreoBcp
        Dim monitoreoService As IMonitoreoBcp
        monitoreoService = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        dsActPorOficina = monitoreoService.ConsultarProteccionExtenteDeActividadesPorOficinaEnMonitoreoActual(idOficina, lblIdMonitoreoBcp.Text)
        ' The area of the first returned row is kept in lblIdArea so that btnVolver can send it
        ' back to the first-level page. At least one row is expected.
        lblIdArea.Text = dsActPorOficina.TblOficinaMonitoreoBcp(0).idArea

        Me.gvProtExistenteActividad.DataSource = dsActPorOficina
        Me.gvProtExistenteActividad.DataBind()

        Me.gvProtExistenteActividad.Visible = True

        generarGrafica()
    End Sub

    ''' <summary>
    ''' Business-layer exceptions go to the error control, and any other exception is left to
    ''' propagate.
    ''' </summary>
    Protected Sub gvProtExistenteActividad_RowCommand(ByVal sender As System.Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvProtExistenteActividad.RowCommand
        Try
            If e.CommandName = "VER" Then

                ' The row's command argument holds the activity id and must be numeric for CInt to
                ' succeed.
                Dim idActividadClick As Int32 = CInt(e.CommandArgument)
                Dim monitoreoService As IMonitoreoBcp
                monitoreoService = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
                Dim dsRequerimientos As DsRequerimientoBcp

                dsRequerimientos = monitoreoService.ConsultarRequerimientosAsociadosActividadAndOficinaEnMonitoreoActual(idActividadClick, idOficina, lblIdMonitoreoBcp.Text)

                ' When requirements exist, the requirement grid is shown and the activity grid is
                ' rebound (which also refreshes the chart). With zero requirements, only the
                ' requirement grid is hidden.
                If (dsRequerimientos.TblRequerimientoBcp.Count > 0) Then
                    gvRequerimiento.DataSource = dsRequerimientos
                    gvRequerimiento.DataBind()
                    gvRequerimiento.Visible = True

                    consultarActividadesPorOficina(idOficina, lblIdMonitoreoBcp.Text)
                Else
                    gvRequerimiento.Visible = False
                End If

            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the activity loader, but for categories. It sets no area, so lblIdArea stays
    ''' empty in category mode.
    ''' </summary>
    Protected Sub consultarCategoriasPorOficina(ByVal idOficina As Integer, ByVal idMonitoreo As Integer)
        Dim dsCatPorOficina As DsOficinaMonitoreoBcp
        Dim monitoreoService As IMonitoreoBcp
        monitoreoService = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        dsCatPorOficina = monitoreoService.ConsultarProteccionExtenteDeCategoriasPorOficinaEnMonitoreoActual(idOficina, lblIdMonitoreoBcp.Text)

        Me.gvProtExistenteCategoria.DataSource = dsCatPorOficina
        Me.gvProtExistenteCategoria.DataBind()
        Me.gvProtExistenteCategoria.Visible = True

        generarGrafica()
    End Sub

    ''' <summary>
    ''' Mirrors the activity RowCommand, using the clicked category id and rebinding the category
    ''' grid.
    ''' </summary>
    Protected Sub gvProtExistenteCategoria_RowCommand(ByVal sender As System.Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvProtExistenteCategoria.RowCommand
        Try
            If e.CommandName = "VER" Then

                ' The command argument carries the category id.
                Dim idCategoriaClick As Int32 = CInt(e.CommandArgument)
                Dim monitoreoService As IMonitoreoBcp
                monitoreoService = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
                Dim dsRequerimientos As DsRequerimientoBcp

                dsRequerimientos = monitoreoService.ConsultarRequerimientosAsociadosCategoriaAndOficinaEnMonitoreoActual(idCategoriaClick, idOficina, lblIdMonitoreoBcp.Text)

                If (dsRequerimientos.TblRequerimientoBcp.Count > 0) Then
                    gvRequerimiento.DataSource = dsRequerimientos
                    gvRequerimiento.DataBind()
                    gvRequerimiento.Visible = True

                    consultarCategoriasPorOficina(idOficina, lblIdMonitoreoBcp.Text)
                Else
                    gvRequerimiento.Visible = False
                End If

            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the label texts onto the report properties, so the chart always uses the ids
    ''' currently stored in the labels.
    ''' </summary>
    Protected Sub generarGrafica()
        Dim reportGrafica As ReporteGraficaPEPorOficina2doNivel
        ' The report instance comes from the viewer's Report property and is expected to be of
        ' this report type.
        reportGrafica = rvReporteGraficaPEPorOficina2doNivel.Report
        reportGrafica.IdOficina = lblIdOficina.Text
        reportGrafica.IdMonitoreoBcp = lblIdMonitoreoBcp.Text
        reportGrafica.IdPagina = lblIdPagina.Text

        rvReporteGraficaPEPorOficina2doNivel.Visible = True
    End Sub

    ''' <summary>
    ''' Colours cells 3 and 5 of each data row according to the text in the row's hidden lblColor
    ''' label. Header and footer rows are skipped.
    ''' </summary>
    Protected Sub gvProtExistenteActividad_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvProtExistenteActividad.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim lblLabel As Label = CType(e.Row.FindControl("lblColor"), Label)
            ' For example, "amarillo" gives a yellow background with black text. Any other text
            ' leaves the default colours.
            Select Case lblLabel.Text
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

    ''' <summary>
    ''' Goes back to the first-level office page with the company, monitoring and area ids. The area
    ''' is empty when coming from category mode.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("VerPEyRRPorOficina.aspx?IdEmpresa=" & idEmpresa & "&IdmonitoreoBcp=" & lblIdMonitoreoBcp.Text & "&IdArea=" & lblIdArea.Text)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' Mode 1 opens the activity report and mode 2 opens the category report. Any other mode
        ' does nothing.
        If (idPagina = 1) Then
            Response.Redirect("../Reportes/BCP/ReportePEPorOficinaAndActividad.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text & "&IdOficina=" & idOficina)
        ElseIf (idPagina = 2) Then
            Response.Redirect("../Reportes/BCP/ReportePEPorOficinaAndCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text & "&IdOficina=" & idOficina)
        End If
    End Sub

#End Region
End Class
