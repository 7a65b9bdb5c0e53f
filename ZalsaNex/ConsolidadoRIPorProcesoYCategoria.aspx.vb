Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class ConsolidadoRIPorProcesoYCategoria
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' The three id labels lblIdEmpresa, lblIdTipoProceso and lblidEstudio carry the ids across
    ''' postbacks, and Page_Load reads them back into the fields on every request.
    ''' </summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdTipoProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblidEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRutaGeneral As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRutaTipoProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPasoGeneral As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPasoTipoProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblConsolidadoRIGeneralProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreTipoProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvRICategoria As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents lnkRI As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents lnkTotalAmenazas As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents rvReporteGraficaConsolidadoGeneralRIPorProcesosYCategorias As Global.Telerik.ReportViewer.WebForms.ReportViewer
    Protected WithEvents rvReporteGraficaGeneralRITotalAmenazasPorProcesosyCategorias As Global.Telerik.ReportViewer.WebForms.ReportViewer
    Protected WithEvents btnReporte As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' A new page instance is built for each request, so these fields start at 0 on every postback
    ''' and hold real values only after Page_Load has copied them from the labels.
    ''' </summary>
    Private idEmpresa As Integer
    Private idTipoProceso As Integer
    ''' <summary>
    ''' A value of 1 means the general view with no process type and 2 means the view filtered by
    ''' process type; it selects the return and drill-down URLs.
    ''' </summary>
    Private vistaRiesgo As Integer
    Private idEstudio As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The query-string ids are read only on the first request; later requests rely on the
        ' labels filled at the end of this block.
        If Not IsPostBack Then
            'consulta si existe TipoProceso
            If Not IsNothing(Request("IdTipoProceso")) Then
                ' The query value is converted to Integer implicitly, so a non-numeric value
                ' raises a conversion error here.
                idTipoProceso = Request("IdTipoProceso")
                vistaRiesgo = 2

                'Muestra el nombre del tipo de proceso
                CargarNombreTipoProceso(idTipoProceso)

            Else
                'Aqui esta nada mas cuando el riesgo es General y no tiene Proceso
                vistaRiesgo = 1
            End If

            'consulta si existe la empresa
            If Not IsNothing(Request("IdEmpresa")) Then
                ' Order matters here: CargarNombreProceso runs afterwards and replaces this value
                ' with the study's own company id.
                idEmpresa = CInt(Request("IdEmpresa"))
            End If

            'consulta si existe el id seleccionado
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                ' For example, IdEmpresa=3 with a study whose record holds company 5 leaves
                ' idEmpresa at 5, and that 5 is what the label stores.
                CargarNombreProceso(idEstudio)
                'Consolida
                ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria(idEstudio)
            End If

            'carga los id de empresa, tipoproceso y estudio enviados
            lblIdEmpresa.Text = CStr(idEmpresa)
            ' Without IdTipoProceso the field is still 0, so the label holds "0", and the check
            ' below treats that as the general view.
            lblIdTipoProceso.Text = CStr(idTipoProceso)
            lblidEstudio.Text = CStr(idEstudio)
        End If

        ' This runs on every request, postbacks included, before control events fire, so the event
        ' handlers see the restored ids and view mode.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblidEstudio.Text <> "" Then
            idEstudio = lblidEstudio.Text
        End If

        If lblIdTipoProceso.Text <> "" Then
            idTipoProceso = lblIdTipoProceso.Text
            ' For example, label "4" gives vistaRiesgo 2 and shows the process-type breadcrumb,
            ' while label "0" gives vistaRiesgo 1 and shows the general breadcrumb.
            If lblIdTipoProceso.Text <> "0" Then
                vistaRiesgo = 2
                lblPasoTipoProceso.Visible = True
                lblRutaTipoProceso.Visible = True
            Else
                vistaRiesgo = 1
                lblPasoGeneral.Visible = True
                lblRutaGeneral.Visible = True
            End If
        Else
            vistaRiesgo = 1

            lblPasoGeneral.Visible = True
            lblRutaGeneral.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' The service must return at least one row for the id, because row 0 is read without a check
    ''' and an empty table raises an error.
    ''' </summary>
    Private Sub CargarNombreTipoProceso(ByVal idTipoProceso As Integer)
        Dim servicioTipoMacroproceso As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsTipoMacroProceso As DsTipoMacroproceso
        dsTipoMacroProceso = servicioTipoMacroproceso.CargarTipoMacroproceso(idTipoProceso)
        lblNombreTipoProceso.Text = GetGlobalResourceObject("Idioma", "lblTipoProceso") & ": " & dsTipoMacroProceso.TblTipoMacroproceso(0).NOMBRETIPO
        lblNombreTipoProceso.Visible = True
    End Sub

    Private Sub CargarNombreProceso(ByVal idEstudio As Integer)
        '   consultar el nombre del proceso
        'CONSULTAR DATOS DEL ESTUDIO

        Dim ServicioEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio
        dsEstudio = ServicioEtapaUno.CargarEstudio(idEstudio)
        ' This keeps the same single-row assumption; the label shows the study id followed by its
        ' name.
        lblProceso.Text = GetGlobalResourceObject("Idioma", "lblProceso") & ":  " & dsEstudio.TblEstudio.Item(0).idEstudio & " " & dsEstudio.TblEstudio.Item(0).nombreEstudio
        'carga datos empresa
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        ' The label is also written here, so the study's company survives postbacks; Page_Load
        ' later writes the same value again.
        idEmpresa = dsEstudio.TblEstudio(0).idEmpresa
        lblIdEmpresa.Text = CStr(idEmpresa)
    End Sub

    ''' <summary>
    ''' The first load and both chart links share this method. It runs the category query again,
    ''' rebinds the grid, and passes the study id to both Telerik reports, so whichever chart is
    ''' visible shows the same study.
    ''' </summary>
    Private Sub ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria(ByVal idEstudio As Integer)
        Dim servicio As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsCategoria As DsCategoriaRiesgo
        dsCategoria = servicio.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria(idEstudio)

        'llena grillas con los datos consultados
        gvRICategoria.DataSource = dsCategoria
        gvRICategoria.DataBind()

        'carga el reporte gráfico
        Dim rpConsolidadoGenerelRIPorProcesoYCategoria As ReporteGraficaConsolidadoGeneralRIPorProcesosYCategorias = rvReporteGraficaConsolidadoGeneralRIPorProcesosYCategorias.Report
        rpConsolidadoGenerelRIPorProcesoYCategoria.IdEstudio = idEstudio

        'carga el reporte gráfico
        Dim rpConsolidadoGenerelTotalAmenazaPorProcesoYCategoria As ReporteGraficaGeneralRITotalAmenazasPorProcesosYCategorias = rvReporteGraficaGeneralRITotalAmenazasPorProcesosyCategorias.Report
        rpConsolidadoGenerelTotalAmenazaPorProcesoYCategoria.IdEstudio = idEstudio
    End Sub

    Protected Sub gvRICategoria_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvRICategoria.RowCommand
        Try
            If e.CommandName = "VER" Then
                ' The row's command argument is converted to Integer and forwarded as
                ' IdEstudioCategoria.
                Dim indice As Integer = CInt(e.CommandArgument)

                ' vistaRiesgo has already been restored from the label by this point; the process
                ' type is appended only in the filtered view, so the next page can keep the
                ' filter.
                If vistaRiesgo = 1 Then
                    Response.Redirect("ConsolidadoRIPorProcesoYCategoriaYAmenaza.aspx?IdEstudioCategoria=" & indice)
                Else
                    Response.Redirect("ConsolidadoRIPorProcesoYCategoriaYAmenaza.aspx?IdEstudioCategoria=" & indice & "&IdTipoProceso=" & idTipoProceso)
                End If
            End If

        Catch ex As ExceptionLogicaNegocio
        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' claseRiesgo is always 1 on the way back, and IdTipoProceso is sent only in the filtered
        ' view.
        If vistaRiesgo = 1 Then
            'devuelve sin tipoproceso
            Response.Redirect("ConsolidadoRIPorProceso.aspx?IdEmpresa=" & idEmpresa & "&claseRiesgo=" & 1)
        Else
            'devuelve con tipo proceso
            Response.Redirect("ConsolidadoRIPorProceso.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso & "&claseRiesgo=" & 1)
        End If
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' All three ids are sent even in the general view, where IdTipoProceso is 0.
        Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoInherente/ReporteConsolidadoGeneralRiesgoInherenteProcesosYCategorias.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdTipoProceso=" & idTipoProceso)
    End Sub

    ''' <summary>
    ''' Both links run the query again and then show one chart and hide the other; the two handlers
    ''' differ only in which viewer stays visible.
    ''' </summary>
    Protected Sub lnkRI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkRI.Click
        ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria(idEstudio)
        Me.rvReporteGraficaConsolidadoGeneralRIPorProcesosYCategorias.Visible = True
        Me.rvReporteGraficaGeneralRITotalAmenazasPorProcesosyCategorias.Visible = False
    End Sub

    ''' <summary>
    ''' This matches lnkRI_Click with the visibility swapped, so only the total-threats chart is
    ''' shown.
    ''' </summary>
    Protected Sub lnkTotalAmenazas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkTotalAmenazas.Click
        ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria(idEstudio)
        Me.rvReporteGraficaConsolidadoGeneralRIPorProcesosYCategorias.Visible = False
        Me.rvReporteGraficaGeneralRITotalAmenazasPorProcesosyCategorias.Visible = True
    End Sub

End Class
