' Shows the inherent-risk consolidation for one study and one risk category, broken down by
' threats. On the first request, Page_Load reads the ids from the query string, fills the header
' labels through service lookups, binds the threat grid and hands the ids to the chart report. The
' ids are also written into hidden labels. Every request, including postbacks, reads them back
' from those labels. This restores the page fields, which start empty on each request, so the Back
' and Report buttons can build their redirect URLs.
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Public Class ConsolidadoRIPorCategoriaYProcesoYAmenaza
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' These fields live only for one request. Page_Load refills them from the id labels before any
    ''' button handler runs.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idTipoProceso As Integer
    ''' <summary>
    ''' 1 means the general view and 2 means the view within a process type. It chooses which
    ''' breadcrumb is shown and where the Back button returns.
    ''' </summary>
    Dim vistaRiesgo As Integer
    Dim idEstudio As Integer
    Dim idCategoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request("IdTipoProceso")) Then
                idTipoProceso = Request("IdTipoProceso")
                vistaRiesgo = 2
                Me.CargarNombreTipoProceso(idTipoProceso)
            Else
                vistaRiesgo = 1
            End If

            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If

            ' The category lookup replaces idEmpresa with the category's company, so a category
            ' overrides any IdEmpresa given in the query string.
            If Not IsNothing(Request("IdCategoria")) Then
                idCategoria = Request("IdCategoria")
                Me.CargarDatosCategoriaRiesgo(idCategoria)
            End If

            ' IdCategoria is read before this step on purpose. The consolidation query uses the
            ' idCategoria field, which would still be 0 if the category were read later.
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                Me.CargarDatosEstudio(idEstudio)
                Me.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProcesoYAmenazas(idEstudio)
            End If
            If Not IsNothing(Request("IdTipoProceso")) Then
                idTipoProceso = Request("IdTipoProceso")
            End If
            ' An id missing from the query string stays at its Integer default and is stored as
            ' "0", not as an empty string.
            lblIdCategoria.Text = idCategoria
            lblIdEstudio.Text = idEstudio
            lblIdEmpresa.Text = idEmpresa
            lblIdTipoProceso.Text = idTipoProceso
        End If
        ' This runs on postbacks as well, restoring the fields from the labels.
        If lblIdCategoria.Text <> "" Then
            idCategoria = lblIdCategoria.Text
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
        If lblIdTipoProceso.Text <> "" Then
            idTipoProceso = lblIdTipoProceso.Text
            ' "0" means no process type. For example, a first request without IdTipoProceso stores
            ' "0", which gives vistaRiesgo = 1 and shows the general breadcrumb.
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

    Private Sub CargarNombreTipoProceso(ByVal idTipoProceso As Integer)
        Dim tipoMacroproceso As DsTipoMacroproceso
        Dim empresaServicio As IConfiguracionEmpresa
        empresaServicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        tipoMacroproceso = empresaServicio.CargarTipoMacroproceso(idTipoProceso)
        ' Reads row 0 of the lookup result, so it expects the service to return at least one row
        ' for the id.
        lblNombreTipoProceso.Text = Me.GetGlobalResourceObject("Idioma", "lblTipoProceso") & ": " & tipoMacroproceso.TblTipoMacroproceso(0).NOMBRETIPO
        lblNombreTipoProceso.Visible = True
    End Sub

    Private Sub CargarDatosCategoriaRiesgo(ByVal idCategoria As Integer)
        Dim categoriaRiesgo As DsCategoriaRiesgo
        Dim categoriaServicio As IConfiguracionElementoSGR
        categoriaServicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        categoriaRiesgo = categoriaServicio.CargarCategoria(idCategoria)
        lblCategoria.Text = Me.GetGlobalResourceObject("Idioma", "lblCategoria") & ":  " & categoriaRiesgo.TblCategoriaRiesgo(0).idCategoriaRiesgo & " " & categoriaRiesgo.TblCategoriaRiesgo(0).descripcionCategoria
        lblNombreEmpresa.Text = categoriaRiesgo.TblCategoriaRiesgo(0).descripcionCategoria
        ' The company id is written to its label right away, so it survives the postback step that
        ' reads the labels.
        idEmpresa = categoriaRiesgo.TblCategoriaRiesgo(0).idEmpresa
        lblIdEmpresa.Text = idEmpresa
    End Sub

    Private Sub CargarDatosEstudio(ByVal idEstudio As Integer)
        Dim estudio As DsEstudio
        Dim estudioServicio As ISistemaGestionRiesgosEtapaUno
        estudioServicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        estudio = estudioServicio.CargarEstudio(idEstudio)
        lblProceso.Text = Me.GetGlobalResourceObject("Idioma", "lblProceso") & ":  " & estudio.TblEstudio(0).idEstudio & " " & estudio.TblEstudio(0).nombreEstudio
        ' The local parameter is replaced with the id from the stored row, and that id is what
        ' goes into the label.
        idEstudio = estudio.TblEstudio(0).idEstudio
        lblIdEstudio.Text = idEstudio
    End Sub

    Private Sub ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProcesoYAmenazas(ByVal idEstudio As Integer)
        Dim consolidadoServicio As IConsolidadoRiesgoInherente
        Dim dataSetConsolidado As DsEstudioAmenaza
        'Se ejecuta el caso de uso Consultar Consolidado General De Riesgo Inherente Por Categoria Y Proceso Y Amenazas
        consolidadoServicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        ' The study comes from the argument, while the category comes from the page field that
        ' Page_Load set earlier.
        dataSetConsolidado = consolidadoServicio.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProcesoYAmenazas(idEstudio, idCategoria)

        gvRIAmenaza.DataSource = dataSetConsolidado
        gvRIAmenaza.DataBind()

        ' The chart report gets the same study and category ids, so it plots the same subset that
        ' the grid shows.
        Dim reporteGrafica = CType(rvReporteGraficaConsolidadoGeneralRIPorCategoriasYProcesosYAmenazas.Report, ReporteGraficaConsolidadoGeneralRIPorCategoriasYProcesosYAmenazas)
        reporteGrafica.IdEstudio = idEstudio
        reporteGrafica.IdCategoria = idCategoria
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' For example, with idCategoria = 7 in the general view, this redirects to
        ' ConsolidadoRIPorCategoriaYProceso.aspx?IdCategoria=7&claseRiesgo=1. The process-type
        ' view also adds IdTipoProceso.
        If vistaRiesgo = 1 Then
            Response.Redirect("ConsolidadoRIPorCategoriaYProceso.aspx?IdCategoria=" & idCategoria & "&claseRiesgo=" & 1)
        Else
            Response.Redirect("ConsolidadoRIPorCategoriaYProceso.aspx?IdCategoria=" & idCategoria & "&IdTipoProceso=" & idTipoProceso & "&claseRiesgo=" & 1)
        End If
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' Passes all four restored ids to the printable report page, including 0 for an id that
        ' was never supplied.
        Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoInherente/ReporteConsolidadoGeneralRiesgoInherenteCategoriasYProcesosYAmenazas.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdCategoria=" & idCategoria & "&IdTipoProceso=" & idTipoProceso)
    End Sub

End Class
