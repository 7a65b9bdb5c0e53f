' Shows a study's risk category, with its study and company, plus a grid and a chart of inherent
' risk grouped by process, category and threat. On the first request the ids come from the query
' string. Loading the category loads its study, which resets the study and company ids from the
' stored data. The ids are then written to labels, and Page_Load reads them back into the fields
' on every request, because page fields are lost between requests. The button handlers use those
' restored ids to build their redirect URLs.
Imports System
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Configuration.ConfigurationManager
Imports Telerik.ReportViewer.WebForms
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Reportes

Public Class ConsolidadoRIPorProcesoYCategoriaYAmenaza
    Inherits System.Web.UI.Page

    '******************************************************************
    '***** Atributos
    '******************************************************************
    '***** indicadores de control de ejecucion
    Dim idEmpresa As Integer
    ''' <summary>
    ''' Zero means no process type, so the general view applies.
    ''' </summary>
    Dim idTipoProceso As Integer
    ''' <summary>
    ''' Set to 1 for the general view or 2 for the process-type view; it chooses which breadcrumb
    ''' labels are shown and where the back button goes.
    ''' </summary>
    Dim vistaRiesgo As Integer
    Dim idEstudio As Integer
    Dim idEstudioCategoria As Integer


#Region "Evento para la carga de pagina"
    ''' <summary>
    ''' Evento para la carga de pagina
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The query string is read only on the first request; CInt throws if a parameter is
        ' present but not numeric.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdTipoProceso")) Then

                Me.idTipoProceso = CInt(Request("IdTipoProceso"))
                Me.vistaRiesgo = 2
                CargarNombreTipoProceso(Me.idTipoProceso)
            Else
                Me.vistaRiesgo = 1
            End If

            ' An IdEmpresa taken here is replaced by the study's company id when
            ' IdEstudioCategoria is also given, because the category load runs afterwards.
            If Not IsNothing(Request("IdEmpresa")) Then
                Me.idEmpresa = CInt(Request("IdEmpresa"))
            End If

            ' The category load has to run before the consolidated query so that the study and
            ' company labels are filled in.
            If Not IsNothing(Request("IdEstudioCategoria")) Then
                Me.idEstudioCategoria = CInt(Request("IdEstudioCategoria"))

                'Carga la categoria
                CargarDatosCategoriaRiesgo(Me.idEstudioCategoria)

                'Carga el consolidado
                ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoriaYAmenazas(Me.idEstudioCategoria)
            End If

            ' This runs after the category load, so an IdEstudio in the query string overrides the
            ' study id taken from the category data.
            If Not IsNothing(Request("IdEstudio")) Then
                Me.idEstudio = CInt(Request("IdEstudio"))
            End If

            ' The labels hold the ids across postbacks; a parameter that was absent is stored as
            ' 0, for example "0" when there is no IdTipoProceso.
            lblIdEstudioCategoria.Text = Me.idEstudioCategoria
            lblidEstudio.Text = Me.idEstudio
            lblIdEmpresa.Text = Me.idEmpresa
            lblIdTipoProceso.Text = Me.idTipoProceso
        End If

        ' This runs on every request, including the first, and restores the fields that postbacks
        ' would otherwise leave at zero.
        If lblIdEstudioCategoria.Text <> "" Then
            Me.idEstudioCategoria = CInt(lblIdEstudioCategoria.Text)
        End If

        If lblIdEmpresa.Text <> "" Then
            Me.idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblidEstudio.Text <> "" Then
            Me.idEstudio = CInt(lblidEstudio.Text)
        End If

        If lblIdTipoProceso.Text <> "" Then
            Me.idTipoProceso = CInt(lblIdTipoProceso.Text)
            ' A stored "0" means no process type was given, so the view falls back to general (1).
            If lblIdTipoProceso.Text <> "0" Then
                Me.vistaRiesgo = 2

                lblPasoTipoProceso.Visible = True
                lblRutaTipoProceso.Visible = True
            Else
                Me.vistaRiesgo = 1

                lblPasoGeneral.Visible = True
                lblRutaGeneral.Visible = True
            End If
        Else
            ' An empty label also falls back to the general view.
            Me.vistaRiesgo = 1

            lblPasoGeneral.Visible = True
            lblRutaGeneral.Visible = True
        End If
    End Sub
#End Region

#Region "Cargar el Nombre del TipoProceso"
    ''' <summary>
    ''' Carga el nombre del tipo proceso cuando pertenece de tipo proceso
    ''' </summary>
    ''' <param name="idTipoProceso" />
    Private Sub CargarNombreTipoProceso(ByVal idTipoProceso As Integer)
        Dim servicio As IConfiguracionEmpresa = _
            CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), _
                    IConfiguracionEmpresa)
        'Obtiene el nombre del tipo proceso
        Dim dsTipoMacroproceso As DsTipoMacroproceso = servicio.CargarTipoMacroproceso(idTipoProceso)
        ' Only the first row is read, so an id that has no row raises an error; the caption prefix
        ' comes from the "Idioma" global resources.
        Me.lblNombreTipoProceso.Text = CStr(Me.GetGlobalResourceObject("Idioma", "lblTipoProceso")) & ": " & dsTipoMacroproceso.TblTipoMacroproceso(0).NOMBRETIPO

        Me.lblNombreTipoProceso.Visible = True
    End Sub
#End Region

#Region "Cargar datos de Categoria"
    ''' <summary>
    ''' Carga los datos de la categoria
    ''' </summary>
    ''' <param name="idEstudioCategoria" />
    Private Sub CargarDatosCategoriaRiesgo(ByVal idEstudioCategoria As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaTres = _
           CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres), _
                   ISistemaGestionRiesgosEtapaTres)
        Dim dsEstudioCategoria As DsEstudioCategoria = servicio.ConsultarEstudioCategoriaPorIdEstudioCategoria(idEstudioCategoria)
        ' The caption shows the category id and its description, taken from the first row.
        Me.lblCategoria.Text = CStr(Me.GetGlobalResourceObject("Idioma", "lblCategoria")) & ":  " & _
            dsEstudioCategoria.TblEstudioCategoria(0).idCategoriaRiesgo & " " & _
            dsEstudioCategoria.TblEstudioCategoria(0).descripcionCategoria

        ' The study id comes from the category record and then drives the study load.
        Me.idEstudio = dsEstudioCategoria.TblEstudioCategoria(0).idEstudio
        Me.lblidEstudio.Text = Me.idEstudio

        'Carga los datos del estudio
        CargarDatosEstudio(Me.idEstudio)
    End Sub
#End Region

#Region "Cargar datos del Estudio"
    ''' <summary>
    ''' Carga los datos del estudio
    ''' </summary>
    ''' <param name="idEstudio" />
    Private Sub CargarDatosEstudio(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno = _
           CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), _
                   ISistemaGestionRiesgosEtapaUno)

        'carga los datos del estudio
        Dim dsEstudio As DsEstudio = servicio.CargarEstudio(idEstudio)
        Me.lblProceso.Text = CStr(Me.GetGlobalResourceObject("Idioma", "lblProceso")) & ":  " & dsEstudio.TblEstudio(0).idEstudio() & " " & dsEstudio.TblEstudio(0).nombreEstudio
        ' The study id is set again from the study row, and its label is updated to match.
        Me.idEstudio = dsEstudio.TblEstudio(0).idEstudio
        Me.lblidEstudio.Text = Me.idEstudio

        'Llena los datos de la empresa
        Me.lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        ' The company id from the study replaces any id that came from the query string.
        Me.idEmpresa = dsEstudio.TblEstudio(0).idEmpresa
        Me.lblIdEmpresa.Text = Me.idEmpresa
    End Sub
#End Region

#Region "Consolidado RI Por Procesos Y Categorias"
    ''' <summary>
    ''' Consulta el Consolidado General De Riesgo Inherente
    ''' Por Proceso y Categoria
    ''' </summary>
    Private Sub ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoriaYAmenazas(ByVal idEstudioCategoria As Integer)
        Dim servicio As IConsolidadoRiesgoInherente = _
            CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente), _
                    IConsolidadoRiesgoInherente)
        Dim dsEstudioAmenaza As DsEstudioAmenaza = servicio.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoriaYAmenazas(idEstudioCategoria)

        ' The grid is bound straight to the returned data set.
        Me.gvRIAmenaza.DataSource = dsEstudioAmenaza
        Me.gvRIAmenaza.DataBind()

        ' The report viewer's report is cast to the chart type, and the category id is passed to
        ' it so the chart shows the same category as the grid.
        Dim reporte As ReporteGraficaConsolidadoGeneralRIPorProcesosYCategoriasYAmenazas = _
            CType(Me.rvReporteGraficaConsolidadoGeneralRIPorProcesosYCategoriasYAmenazas.Report, _
                    ReporteGraficaConsolidadoGeneralRIPorProcesosYCategoriasYAmenazas)
        reporte.IdEstudioCategoria = idEstudioCategoria
    End Sub
#End Region

#Region "Aciones de botones"
    ''' <summary>
    ''' Evento del botón Volver
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' vistaRiesgo was restored in Page_Load during this postback; the general view sends
        ' claseRiesgo=1, and the process-type view sends IdTipoProceso instead.
        If Me.vistaRiesgo = 1 Then 'general
            Response.Redirect("ConsolidadoRIPorProcesoYCategoria.aspx?IdEstudio=" + CStr(Me.idEstudio) + "&claseRiesgo=" + CStr(1))
        Else 'tipo proceso
            Response.Redirect("ConsolidadoRIPorProcesoYCategoria.aspx?IdEstudio=" + CStr(Me.idEstudio) + "&IdTipoProceso=" + CStr(Me.idTipoProceso))
        End If

    End Sub

    ''' <summary>
    ''' Evento del botón Generar Reporte
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' All three ids are passed to the report page, with IdTipoProceso set to 0 when the view
        ' is general.
        Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoInherente/ReporteConsolidadoGeneralRiesgoInherenteProcesosYCategoriasYAmenazas.aspx?IdEmpresa=" + CStr(Me.idEmpresa) + "&IdEstudioCategoria=" + CStr(Me.idEstudioCategoria) + "&IdTipoProceso=" + CStr(Me.idTipoProceso))
    End Sub
#End Region


End Class
