Namespace Resources
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Web.Application.StronglyTypedResourceProxyBuilder", "9.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class Rutas

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Resources.Rutas", Global.System.Reflection.Assembly.Load("App_GlobalResources"))
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property lbFrecuenciaControl() As String
            Get
                Return ResourceManager.GetString("lbFrecuenciaControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAccionesMejMontAnterior() As String
            Get
                Return ResourceManager.GetString("lblAccionesMejMontAnterior", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblActivos() As String
            Get
                Return ResourceManager.GetString("lblActivos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblActivosRERO() As String
            Get
                Return ResourceManager.GetString("lblActivosRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblActivosUno() As String
            Get
                Return ResourceManager.GetString("lblActivosUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAgenteDos() As String
            Get
                Return ResourceManager.GetString("lblAgenteDos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAgentes() As String
            Get
                Return ResourceManager.GetString("lblAgentes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAgentesRERO() As String
            Get
                Return ResourceManager.GetString("lblAgentesRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAgentesUno() As String
            Get
                Return ResourceManager.GetString("lblAgentesUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAgenteTres() As String
            Get
                Return ResourceManager.GetString("lblAgenteTres", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAlcanceControles() As String
            Get
                Return ResourceManager.GetString("lblAlcanceControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAlcanceControlesArea() As String
            Get
                Return ResourceManager.GetString("lblAlcanceControlesArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAlcanceControlesEscenario() As String
            Get
                Return ResourceManager.GetString("lblAlcanceControlesEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAlcanceControlesEstudio() As String
            Get
                Return ResourceManager.GetString("lblAlcanceControlesEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAmenaza() As String
            Get
                Return ResourceManager.GetString("lblAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAmenazaDos() As String
            Get
                Return ResourceManager.GetString("lblAmenazaDos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAmenazasAreasCategorias() As String
            Get
                Return ResourceManager.GetString("lblAmenazasAreasCategorias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAmenazasEscenariosAreas() As String
            Get
                Return ResourceManager.GetString("lblAmenazasEscenariosAreas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAmenazasEscenariosCategorias() As String
            Get
                Return ResourceManager.GetString("lblAmenazasEscenariosCategorias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAmenazasObjetivos() As String
            Get
                Return ResourceManager.GetString("lblAmenazasObjetivos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAmenazasPorRangoYNivelSiete() As String
            Get
                Return ResourceManager.GetString("lblAmenazasPorRangoYNivelSiete", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAmenazasSinControles() As String
            Get
                Return ResourceManager.GetString("lblAmenazasSinControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAmenazaTres() As String
            Get
                Return ResourceManager.GetString("lblAmenazaTres", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAmenazaUno() As String
            Get
                Return ResourceManager.GetString("lblAmenazaUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAnalIncumBcp() As String
            Get
                Return ResourceManager.GetString("lblAnalIncumBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAnalisisCostoEfectividad() As String
            Get
                Return ResourceManager.GetString("lblAnalisisCostoEfectividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAnalisisHallazgoCumplControl() As String
            Get
                Return ResourceManager.GetString("lblAnalisisHallazgoCumplControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAnalisisHallazgoCumplNormaSGR() As String
            Get
                Return ResourceManager.GetString("lblAnalisisHallazgoCumplNormaSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAnalisisIncumplControles() As String
            Get
                Return ResourceManager.GetString("lblAnalisisIncumplControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAnalisisParteDos() As String
            Get
                Return ResourceManager.GetString("lblAnalisisParteDos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAnalisisParteUno() As String
            Get
                Return ResourceManager.GetString("lblAnalisisParteUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAnalisisRERO() As String
            Get
                Return ResourceManager.GetString("lblAnalisisRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAnalizarIncumplimientos() As String
            Get
                Return ResourceManager.GetString("lblAnalizarIncumplimientos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAreas() As String
            Get
                Return ResourceManager.GetString("lblAreas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAreasDos() As String
            Get
                Return ResourceManager.GetString("lblAreasDos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAreasRERO() As String
            Get
                Return ResourceManager.GetString("lblAreasRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAreaTres() As String
            Get
                Return ResourceManager.GetString("lblAreaTres", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblArerasUno() As String
            Get
                Return ResourceManager.GetString("lblArerasUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAsignacionAmenazasRiesgos() As String
            Get
                Return ResourceManager.GetString("lblAsignacionAmenazasRiesgos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAsignarPesos() As String
            Get
                Return ResourceManager.GetString("lblAsignarPesos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAsociarAmenazaSegmento() As String
            Get
                Return ResourceManager.GetString("lblAsociarAmenazaSegmento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCaracterizacionAplicacion() As String
            Get
                Return ResourceManager.GetString("lblCaracterizacionAplicacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCaracterizacionProceso() As String
            Get
                Return ResourceManager.GetString("lblCaracterizacionProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCargos() As String
            Get
                Return ResourceManager.GetString("lblCargos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCargosUno() As String
            Get
                Return ResourceManager.GetString("lblCargosUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCategoriaR() As String
            Get
                Return ResourceManager.GetString("lblCategoriaR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCategoriaRDos() As String
            Get
                Return ResourceManager.GetString("lblCategoriaRDos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCategoriaRERO() As String
            Get
                Return ResourceManager.GetString("lblCategoriaRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCategoriaRTres() As String
            Get
                Return ResourceManager.GetString("lblCategoriaRTres", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCategoriaRUno() As String
            Get
                Return ResourceManager.GetString("lblCategoriaRUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblComunicacionResultados() As String
            Get
                Return ResourceManager.GetString("lblComunicacionResultados", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConfFuncAudCumplNormasSGR() As String
            Get
                Return ResourceManager.GetString("lblConfFuncAudCumplNormasSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConfFuncBcp() As String
            Get
                Return ResourceManager.GetString("lblConfFuncBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConfigFuncionariosCumControles() As String
            Get
                Return ResourceManager.GetString("lblConfigFuncionariosCumControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConfiguracion() As String
            Get
                Return ResourceManager.GetString("lblConfiguracion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConfiguracionAlertas() As String
            Get
                Return ResourceManager.GetString("lblConfiguracionAlertas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConfiguracionAlertasSiete() As String
            Get
                Return ResourceManager.GetString("lblConfiguracionAlertasSiete", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConfiguracionFuncionarios() As String
            Get
                Return ResourceManager.GetString("lblConfiguracionFuncionarios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConfiguracionFuncionariosSiete() As String
            Get
                Return ResourceManager.GetString("lblConfiguracionFuncionariosSiete", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConfRecordBcp() As String
            Get
                Return ResourceManager.GetString("lblConfRecordBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConfRecordCumplControl() As String
            Get
                Return ResourceManager.GetString("lblConfRecordCumplControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConfRecordCumplNormasSGR() As String
            Get
                Return ResourceManager.GetString("lblConfRecordCumplNormasSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRI() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRiesgo() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRIPorTipoPrceso() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRIPorTipoPrceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRR() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRArea() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRAreaCategoria() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRAreaCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRAreaCategoriaAmenaza() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRAreaCategoriaAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRAreaCategoriaAmenazaTP() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRAreaCategoriaAmenazaTP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRAreaCategoriaTP() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRAreaCategoriaTP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRAreaTP() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRAreaTP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRCategoria() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRCategoriaProceso() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRCategoriaProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRCategoriaProcesoAmenaza() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRCategoriaProcesoAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRCategoriaProcesoAmenazaTP() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRCategoriaProcesoAmenazaTP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRCategoriaProcesoTP() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRCategoriaProcesoTP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRCategoriaTP() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRCategoriaTP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRPorTipoPrceso() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRPorTipoPrceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRProceso() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRProcesoCategoria() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRProcesoCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRProcesoCAtegoriaAmenaza() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRProcesoCAtegoriaAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRProcesoCategoriaAmenazaTP() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRProcesoCategoriaAmenazaTP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRProcesoCategoriaTP() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRProcesoCategoriaTP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRProcesoTP() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRProcesoTP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoReportes() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoReportes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoRIArea() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoRIArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoRIAreaCategoria() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoRIAreaCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoRIAreaCategoriaAmenaza() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoRIAreaCategoriaAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoRICategoria() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoRICategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoRICategoriaProceso() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoRICategoriaProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoRICategoriaProcesoAmenaza() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoRICategoriaProcesoAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoRIProceso() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoRIProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoRIProcesoCategoria() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoRIProcesoCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoRIProcesoCategoriaAmenaza() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoRIProcesoCategoriaAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoTPRIArea() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoTPRIArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoTPRIAreaCategoria() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoTPRIAreaCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoTPRIAreaCategoriaAmenaza() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoTPRIAreaCategoriaAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoTPRICategoria() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoTPRICategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoTPRICategoriaProceso() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoTPRICategoriaProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoTPRICategoriaProcesoAmenaza() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoTPRICategoriaProcesoAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoTPRIProceso() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoTPRIProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoTPRIProcesoCategoria() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoTPRIProcesoCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoTPRIProcesoCategoriaAmenaza() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoTPRIProcesoCategoriaAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblControl() As String
            Get
                Return ResourceManager.GetString("lblControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblControlUno() As String
            Get
                Return ResourceManager.GetString("lblControlUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCosto() As String
            Get
                Return ResourceManager.GetString("lblCosto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCostoBeneficio() As String
            Get
                Return ResourceManager.GetString("lblCostoBeneficio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCostoBeneficioCostoControl() As String
            Get
                Return ResourceManager.GetString("lblCostoBeneficioCostoControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCostoUno() As String
            Get
                Return ResourceManager.GetString("lblCostoUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCuentaPuc() As String
            Get
                Return ResourceManager.GetString("lblCuentaPuc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCumplControlPorAmenaza() As String
            Get
                Return ResourceManager.GetString("lblCumplControlPorAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCumplControlPorArea() As String
            Get
                Return ResourceManager.GetString("lblCumplControlPorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCumplControlPorCategoria() As String
            Get
                Return ResourceManager.GetString("lblCumplControlPorCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCumplControlPorEscenario() As String
            Get
                Return ResourceManager.GetString("lblCumplControlPorEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCumplControlPorOficina() As String
            Get
                Return ResourceManager.GetString("lblCumplControlPorOficina", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCumplNormaPorCapitulo() As String
            Get
                Return ResourceManager.GetString("lblCumplNormaPorCapitulo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCumplNormasPorAreaSGR() As String
            Get
                Return ResourceManager.GetString("lblCumplNormasPorAreaSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCumplNormasPorOficinaSGR() As String
            Get
                Return ResourceManager.GetString("lblCumplNormasPorOficinaSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDebilidadesAmenazas() As String
            Get
                Return ResourceManager.GetString("lblDebilidadesAmenazas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDefinicionEspecificaciones() As String
            Get
                Return ResourceManager.GetString("lblDefinicionEspecificaciones", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDefinicionPlanMitigacion() As String
            Get
                Return ResourceManager.GetString("lblDefinicionPlanMitigacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDefiniciónPlan() As String
            Get
                Return ResourceManager.GetString("lblDefiniciónPlan", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDefiniciónPlanTratSGR() As String
            Get
                Return ResourceManager.GetString("lblDefiniciónPlanTratSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDefinirEspecificaciones() As String
            Get
                Return ResourceManager.GetString("lblDefinirEspecificaciones", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDefPlanMajBcp() As String
            Get
                Return ResourceManager.GetString("lblDefPlanMajBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDisenarAM() As String
            Get
                Return ResourceManager.GetString("lblDisenarAM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDivisas() As String
            Get
                Return ResourceManager.GetString("lblDivisas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDocumentacionAmenazas() As String
            Get
                Return ResourceManager.GetString("lblDocumentacionAmenazas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarAcciones() As String
            Get
                Return ResourceManager.GetString("lblEditarAcciones", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarActividad() As String
            Get
                Return ResourceManager.GetString("lblEditarActividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarAM() As String
            Get
                Return ResourceManager.GetString("lblEditarAM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarAMBcp() As String
            Get
                Return ResourceManager.GetString("lblEditarAMBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarAMCumplNormaSGR() As String
            Get
                Return ResourceManager.GetString("lblEditarAMCumplNormaSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarAT() As String
            Get
                Return ResourceManager.GetString("lblEditarAT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarATCumplControles() As String
            Get
                Return ResourceManager.GetString("lblEditarATCumplControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarCapituloBCP() As String
            Get
                Return ResourceManager.GetString("lblEditarCapituloBCP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarCapituloRERO() As String
            Get
                Return ResourceManager.GetString("lblEditarCapituloRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarCapituloSGR() As String
            Get
                Return ResourceManager.GetString("lblEditarCapituloSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarCategoriaRERO() As String
            Get
                Return ResourceManager.GetString("lblEditarCategoriaRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarCuenta() As String
            Get
                Return ResourceManager.GetString("lblEditarCuenta", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarEstudio() As String
            Get
                Return ResourceManager.GetString("lblEditarEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarHallazgoCumplNormaSGR() As String
            Get
                Return ResourceManager.GetString("lblEditarHallazgoCumplNormaSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarHallazgoSGR() As String
            Get
                Return ResourceManager.GetString("lblEditarHallazgoSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarMotInc() As String
            Get
                Return ResourceManager.GetString("lblEditarMotInc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarMotIncBcp() As String
            Get
                Return ResourceManager.GetString("lblEditarMotIncBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarMotIncSGR() As String
            Get
                Return ResourceManager.GetString("lblEditarMotIncSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarMotIncSGRNorma() As String
            Get
                Return ResourceManager.GetString("lblEditarMotIncSGRNorma", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarNormaBCP() As String
            Get
                Return ResourceManager.GetString("lblEditarNormaBCP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarNormaRERO() As String
            Get
                Return ResourceManager.GetString("lblEditarNormaRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarNormaSGR() As String
            Get
                Return ResourceManager.GetString("lblEditarNormaSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarObjetivosBCP() As String
            Get
                Return ResourceManager.GetString("lblEditarObjetivosBCP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarObjetivosRERO() As String
            Get
                Return ResourceManager.GetString("lblEditarObjetivosRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarObjetivosSGR() As String
            Get
                Return ResourceManager.GetString("lblEditarObjetivosSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarPesos() As String
            Get
                Return ResourceManager.GetString("lblEditarPesos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarProceso() As String
            Get
                Return ResourceManager.GetString("lblEditarProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarRecomendacion() As String
            Get
                Return ResourceManager.GetString("lblEditarRecomendacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarRequerimiento() As String
            Get
                Return ResourceManager.GetString("lblEditarRequerimiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarTipoArea() As String
            Get
                Return ResourceManager.GetString("lblEditarTipoArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarUsuarios() As String
            Get
                Return ResourceManager.GetString("lblEditarUsuarios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEjecutarAudSGR() As String
            Get
                Return ResourceManager.GetString("lblEjecutarAudSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEjecutSegCumplNormasSGR() As String
            Get
                Return ResourceManager.GetString("lblEjecutSegCumplNormasSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblElaborarGuiasAutocontrol() As String
            Get
                Return ResourceManager.GetString("lblElaborarGuiasAutocontrol", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblElementosEmpresa() As String
            Get
                Return ResourceManager.GetString("lblElementosEmpresa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblElementosSGR() As String
            Get
                Return ResourceManager.GetString("lblElementosSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEmpresa() As String
            Get
                Return ResourceManager.GetString("lblEmpresa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEmpresaDos() As String
            Get
                Return ResourceManager.GetString("lblEmpresaDos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEmpresaUno() As String
            Get
                Return ResourceManager.GetString("lblEmpresaUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEscAplicacion() As String
            Get
                Return ResourceManager.GetString("lblEscAplicacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEscAplicacionDos() As String
            Get
                Return ResourceManager.GetString("lblEscAplicacionDos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEscAplicacionTres() As String
            Get
                Return ResourceManager.GetString("lblEscAplicacionTres", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEscAplicacionUno() As String
            Get
                Return ResourceManager.GetString("lblEscAplicacionUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEscenariosObjetivos() As String
            Get
                Return ResourceManager.GetString("lblEscenariosObjetivos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEscIT() As String
            Get
                Return ResourceManager.GetString("lblEscIT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEscITDos() As String
            Get
                Return ResourceManager.GetString("lblEscITDos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEscITTres() As String
            Get
                Return ResourceManager.GetString("lblEscITTres", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEscITUno() As String
            Get
                Return ResourceManager.GetString("lblEscITUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEscTI() As String
            Get
                Return ResourceManager.GetString("lblEscTI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEscTIDos() As String
            Get
                Return ResourceManager.GetString("lblEscTIDos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEscTITres() As String
            Get
                Return ResourceManager.GetString("lblEscTITres", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEscTIUno() As String
            Get
                Return ResourceManager.GetString("lblEscTIUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEstRelActividadArea() As String
            Get
                Return ResourceManager.GetString("lblEstRelActividadArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEstRelActividadReq() As String
            Get
                Return ResourceManager.GetString("lblEstRelActividadReq", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEstRelTipoAreaArea() As String
            Get
                Return ResourceManager.GetString("lblEstRelTipoAreaArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEstudio() As String
            Get
                Return ResourceManager.GetString("lblEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEvaluacionPO() As String
            Get
                Return ResourceManager.GetString("lblEvaluacionPO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEvaluarAmenazasDespuesDEControles() As String
            Get
                Return ResourceManager.GetString("lblEvaluarAmenazasDespuesDEControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEventoRERO() As String
            Get
                Return ResourceManager.GetString("lblEventoRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEventosPorAmenaza() As String
            Get
                Return ResourceManager.GetString("lblEventosPorAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblExpoRiesgoActividad() As String
            Get
                Return ResourceManager.GetString("lblExpoRiesgoActividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblExpoRiesgoActividadAndReq() As String
            Get
                Return ResourceManager.GetString("lblExpoRiesgoActividadAndReq", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblExpoRiesgoArea() As String
            Get
                Return ResourceManager.GetString("lblExpoRiesgoArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblExpoRiesgoAreaAndReq() As String
            Get
                Return ResourceManager.GetString("lblExpoRiesgoAreaAndReq", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblExpoRiesgoTipoArea() As String
            Get
                Return ResourceManager.GetString("lblExpoRiesgoTipoArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblExpoRiesgoTipoAreaAndReq() As String
            Get
                Return ResourceManager.GetString("lblExpoRiesgoTipoAreaAndReq", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblFactor() As String
            Get
                Return ResourceManager.GetString("lblFactor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblFactoresDeCostoControl() As String
            Get
                Return ResourceManager.GetString("lblFactoresDeCostoControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblFactorUno() As String
            Get
                Return ResourceManager.GetString("lblFactorUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblFicha() As String
            Get
                Return ResourceManager.GetString("lblFicha", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblFrecuenciaAmenaza() As String
            Get
                Return ResourceManager.GetString("lblFrecuenciaAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblFrecuenciaAmenazaUno() As String
            Get
                Return ResourceManager.GetString("lblFrecuenciaAmenazaUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblFrecuenciaControlUno() As String
            Get
                Return ResourceManager.GetString("lblFrecuenciaControlUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblFuncionarios() As String
            Get
                Return ResourceManager.GetString("lblFuncionarios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblFuncionariosDos() As String
            Get
                Return ResourceManager.GetString("lblFuncionariosDos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblFuncionariosUno() As String
            Get
                Return ResourceManager.GetString("lblFuncionariosUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblGenerarGuiasAutoaseguramiento() As String
            Get
                Return ResourceManager.GetString("lblGenerarGuiasAutoaseguramiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblGenerarGuiasBcp() As String
            Get
                Return ResourceManager.GetString("lblGenerarGuiasBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblGuiaCumplNormasSGR() As String
            Get
                Return ResourceManager.GetString("lblGuiaCumplNormasSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblGuiaCumplSGR() As String
            Get
                Return ResourceManager.GetString("lblGuiaCumplSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblHistoricoMonitoreo() As String
            Get
                Return ResourceManager.GetString("lblHistoricoMonitoreo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblHistoricoMonitoreoBcp() As String
            Get
                Return ResourceManager.GetString("lblHistoricoMonitoreoBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblHistoricoMonitoreoOficinas() As String
            Get
                Return ResourceManager.GetString("lblHistoricoMonitoreoOficinas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblIdentificarControlesNecesarios() As String
            Get
                Return ResourceManager.GetString("lblIdentificarControlesNecesarios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblImprimirGuiaBcpDil() As String
            Get
                Return ResourceManager.GetString("lblImprimirGuiaBcpDil", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblImprimirGuiaDilCumplControles() As String
            Get
                Return ResourceManager.GetString("lblImprimirGuiaDilCumplControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblImprimirGuiaDilCumplNormasSGR() As String
            Get
                Return ResourceManager.GetString("lblImprimirGuiaDilCumplNormasSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblImprimirGuiaDiligenciada() As String
            Get
                Return ResourceManager.GetString("lblImprimirGuiaDiligenciada", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblInactivarEventoRERO() As String
            Get
                Return ResourceManager.GetString("lblInactivarEventoRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblInformacionGral() As String
            Get
                Return ResourceManager.GetString("lblInformacionGral", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblInformeAudCumConSGR() As String
            Get
                Return ResourceManager.GetString("lblInformeAudCumConSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblInformeAudCumNormasSGR() As String
            Get
                Return ResourceManager.GetString("lblInformeAudCumNormasSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblLinea_Area_Categoria() As String
            Get
                Return ResourceManager.GetString("lblLinea_Area_Categoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaActividadCritica() As String
            Get
                Return ResourceManager.GetString("lblListaActividadCritica", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaAmenazasObjetivos() As String
            Get
                Return ResourceManager.GetString("lblListaAmenazasObjetivos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaEscenariosEstudio() As String
            Get
                Return ResourceManager.GetString("lblListaEscenariosEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaGuiasBcpResponder() As String
            Get
                Return ResourceManager.GetString("lblListaGuiasBcpResponder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaGuiasRespCumplNormaSGR() As String
            Get
                Return ResourceManager.GetString("lblListaGuiasRespCumplNormaSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaGuiasResponder() As String
            Get
                Return ResourceManager.GetString("lblListaGuiasResponder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaGuiasResponderCumplControl() As String
            Get
                Return ResourceManager.GetString("lblListaGuiasResponderCumplControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaModeloRiesgo() As String
            Get
                Return ResourceManager.GetString("lblListaModeloRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListarCapBCP() As String
            Get
                Return ResourceManager.GetString("lblListarCapBCP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListarCapRERO() As String
            Get
                Return ResourceManager.GetString("lblListarCapRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListarCapSGR() As String
            Get
                Return ResourceManager.GetString("lblListarCapSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaRequerimientosBcp() As String
            Get
                Return ResourceManager.GetString("lblListaRequerimientosBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListarHallagosPorAmenaza() As String
            Get
                Return ResourceManager.GetString("lblListarHallagosPorAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListarHallagosPorCapitulo() As String
            Get
                Return ResourceManager.GetString("lblListarHallagosPorCapitulo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListarLineasOperativas() As String
            Get
                Return ResourceManager.GetString("lblListarLineasOperativas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListarNormasBCP() As String
            Get
                Return ResourceManager.GetString("lblListarNormasBCP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListarNormasRERO() As String
            Get
                Return ResourceManager.GetString("lblListarNormasRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListarNormasSGR() As String
            Get
                Return ResourceManager.GetString("lblListarNormasSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListarObjetivosBCP() As String
            Get
                Return ResourceManager.GetString("lblListarObjetivosBCP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListarObjetivosRERO() As String
            Get
                Return ResourceManager.GetString("lblListarObjetivosRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListarObjetivosSGR() As String
            Get
                Return ResourceManager.GetString("lblListarObjetivosSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListarRelacionActividadArea() As String
            Get
                Return ResourceManager.GetString("lblListarRelacionActividadArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListarRelacionReqEscenario() As String
            Get
                Return ResourceManager.GetString("lblListarRelacionReqEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListarRelacionTipAreaArea() As String
            Get
                Return ResourceManager.GetString("lblListarRelacionTipAreaArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaTiposArea() As String
            Get
                Return ResourceManager.GetString("lblListaTiposArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblLocalizacionAmenazasAreasCategorias() As String
            Get
                Return ResourceManager.GetString("lblLocalizacionAmenazasAreasCategorias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblLocalizacionAmenazasEscenariosAreas() As String
            Get
                Return ResourceManager.GetString("lblLocalizacionAmenazasEscenariosAreas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblLocalizacionAmenazasEscenariosCategorias() As String
            Get
                Return ResourceManager.GetString("lblLocalizacionAmenazasEscenariosCategorias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMacroprocesos() As String
            Get
                Return ResourceManager.GetString("lblMacroprocesos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMacroprocesosUno() As String
            Get
                Return ResourceManager.GetString("lblMacroprocesosUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblManMotivoEstadoAccionSGR() As String
            Get
                Return ResourceManager.GetString("lblManMotivoEstadoAccionSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblManMotivoEstadoBcp() As String
            Get
                Return ResourceManager.GetString("lblManMotivoEstadoBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblManMotivoEstadoCumplControl() As String
            Get
                Return ResourceManager.GetString("lblManMotivoEstadoCumplControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoBCP() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoBCP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoCBCP() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoCBCP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoCRERO() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoCRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoCSGR() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoCSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoDivisa() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoDivisa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoEmpresa() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoEmpresa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoIncidente() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoIncidente", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoLineaOperativa() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoLineaOperativa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoModeloCategoria() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoModeloCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoNormasSGR() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoNormasSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoProducto() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoProducto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoRERO() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoSubcategoria() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoSubcategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoTipoPerdida() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoTipoPerdida", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoTipoProceso() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoTipoProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoTipoRiesgo() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoTipoRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblManualRiesgoEtapaCinco() As String
            Get
                Return ResourceManager.GetString("lblManualRiesgoEtapaCinco", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblManualRiesgoEtapaCuatro() As String
            Get
                Return ResourceManager.GetString("lblManualRiesgoEtapaCuatro", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblManualRiesgoEtapaDos() As String
            Get
                Return ResourceManager.GetString("lblManualRiesgoEtapaDos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblManualRiesgoEtapaSeis() As String
            Get
                Return ResourceManager.GetString("lblManualRiesgoEtapaSeis", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblManualRiesgoEtapaSiete() As String
            Get
                Return ResourceManager.GetString("lblManualRiesgoEtapaSiete", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblManualRiesgoEtapaTres() As String
            Get
                Return ResourceManager.GetString("lblManualRiesgoEtapaTres", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblManualRiesgoEtapaUno() As String
            Get
                Return ResourceManager.GetString("lblManualRiesgoEtapaUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMapa() As String
            Get
                Return ResourceManager.GetString("lblMapa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMarcoReferencia() As String
            Get
                Return ResourceManager.GetString("lblMarcoReferencia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMatricesRiesgo() As String
            Get
                Return ResourceManager.GetString("lblMatricesRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMatrizAreasCategorias() As String
            Get
                Return ResourceManager.GetString("lblMatrizAreasCategorias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMatrizCategoriasAgentes() As String
            Get
                Return ResourceManager.GetString("lblMatrizCategoriasAgentes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMatrizCategoriasAreas() As String
            Get
                Return ResourceManager.GetString("lblMatrizCategoriasAreas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMatrizCategoriasLineas() As String
            Get
                Return ResourceManager.GetString("lblMatrizCategoriasLineas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMatrizEscenariosAreas() As String
            Get
                Return ResourceManager.GetString("lblMatrizEscenariosAreas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMatrizEscenariosRiesgos() As String
            Get
                Return ResourceManager.GetString("lblMatrizEscenariosRiesgos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMonitoreoBCP() As String
            Get
                Return ResourceManager.GetString("lblMonitoreoBCP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMonitoreoRiesgos() As String
            Get
                Return ResourceManager.GetString("lblMonitoreoRiesgos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblObjetivoC() As String
            Get
                Return ResourceManager.GetString("lblObjetivoC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblObjetivoCUno() As String
            Get
                Return ResourceManager.GetString("lblObjetivoCUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblOcurrenciaAreasCategegorias() As String
            Get
                Return ResourceManager.GetString("lblOcurrenciaAreasCategegorias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblOcurrenciaEscenariosAreas() As String
            Get
                Return ResourceManager.GetString("lblOcurrenciaEscenariosAreas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblOcurrenciaEscenariosCategorias() As String
            Get
                Return ResourceManager.GetString("lblOcurrenciaEscenariosCategorias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblOficinasRERO() As String
            Get
                Return ResourceManager.GetString("lblOficinasRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblOpinionDisenador() As String
            Get
                Return ResourceManager.GetString("lblOpinionDisenador", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPaginaPrincipalBCP() As String
            Get
                Return ResourceManager.GetString("lblPaginaPrincipalBCP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPaginaPrincipalRERO() As String
            Get
                Return ResourceManager.GetString("lblPaginaPrincipalRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPaginaRegistroRERO() As String
            Get
                Return ResourceManager.GetString("lblPaginaRegistroRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPagPrincipalAuditoria() As String
            Get
                Return ResourceManager.GetString("lblPagPrincipalAuditoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblParametrosBCP() As String
            Get
                Return ResourceManager.GetString("lblParametrosBCP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblParametrosControles() As String
            Get
                Return ResourceManager.GetString("lblParametrosControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblParametrosCriteriosEvaluacionPERR() As String
            Get
                Return ResourceManager.GetString("lblParametrosCriteriosEvaluacionPERR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblParametrosEvaluacion() As String
            Get
                Return ResourceManager.GetString("lblParametrosEvaluacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblParametrosGuiaAutoaseguramiento() As String
            Get
                Return ResourceManager.GetString("lblParametrosGuiaAutoaseguramiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblParametrosManejoRiesgo() As String
            Get
                Return ResourceManager.GetString("lblParametrosManejoRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblParametrosMonitoreo() As String
            Get
                Return ResourceManager.GetString("lblParametrosMonitoreo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblParametrosProbabilidadImpacto() As String
            Get
                Return ResourceManager.GetString("lblParametrosProbabilidadImpacto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblParametrosRI_RAC() As String
            Get
                Return ResourceManager.GetString("lblParametrosRI_RAC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblParametrosSARR() As String
            Get
                Return ResourceManager.GetString("lblParametrosSARR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblParametrosSGR() As String
            Get
                Return ResourceManager.GetString("lblParametrosSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPasosAuditoria() As String
            Get
                Return ResourceManager.GetString("lblPasosAuditoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilAgenteUno() As String
            Get
                Return ResourceManager.GetString("lblPerfilAgenteUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilConsolidadoRIArea() As String
            Get
                Return ResourceManager.GetString("lblPerfilConsolidadoRIArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilConsolidadoRICategoria() As String
            Get
                Return ResourceManager.GetString("lblPerfilConsolidadoRICategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilConsolidadoRITPArea() As String
            Get
                Return ResourceManager.GetString("lblPerfilConsolidadoRITPArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilConsolidadoRITPCategoria() As String
            Get
                Return ResourceManager.GetString("lblPerfilConsolidadoRITPCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRI() As String
            Get
                Return ResourceManager.GetString("lblPerfilRI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRIAgente() As String
            Get
                Return ResourceManager.GetString("lblPerfilRIAgente", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRIArea() As String
            Get
                Return ResourceManager.GetString("lblPerfilRIArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRIAreaDos() As String
            Get
                Return ResourceManager.GetString("lblPerfilRIAreaDos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRIAreaRango() As String
            Get
                Return ResourceManager.GetString("lblPerfilRIAreaRango", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRIAreaTres() As String
            Get
                Return ResourceManager.GetString("lblPerfilRIAreaTres", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRIAreaUno() As String
            Get
                Return ResourceManager.GetString("lblPerfilRIAreaUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRICategoria() As String
            Get
                Return ResourceManager.GetString("lblPerfilRICategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRICategoriaDos() As String
            Get
                Return ResourceManager.GetString("lblPerfilRICategoriaDos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRICategoriaRango() As String
            Get
                Return ResourceManager.GetString("lblPerfilRICategoriaRango", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRICategoriaTres() As String
            Get
                Return ResourceManager.GetString("lblPerfilRICategoriaTres", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRICategoriaUno() As String
            Get
                Return ResourceManager.GetString("lblPerfilRICategoriaUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRIEscenario() As String
            Get
                Return ResourceManager.GetString("lblPerfilRIEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRIEscenarioDos() As String
            Get
                Return ResourceManager.GetString("lblPerfilRIEscenarioDos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRIEscenarioTres() As String
            Get
                Return ResourceManager.GetString("lblPerfilRIEscenarioTres", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRIEscenarioUno() As String
            Get
                Return ResourceManager.GetString("lblPerfilRIEscenarioUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRIProceso() As String
            Get
                Return ResourceManager.GetString("lblPerfilRIProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRIProcesoRango() As String
            Get
                Return ResourceManager.GetString("lblPerfilRIProcesoRango", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRISegmento() As String
            Get
                Return ResourceManager.GetString("lblPerfilRISegmento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRITPAreaRango() As String
            Get
                Return ResourceManager.GetString("lblPerfilRITPAreaRango", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRITPCategoriaRango() As String
            Get
                Return ResourceManager.GetString("lblPerfilRITPCategoriaRango", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRITPProceso() As String
            Get
                Return ResourceManager.GetString("lblPerfilRITPProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRITPProcesoRango() As String
            Get
                Return ResourceManager.GetString("lblPerfilRITPProcesoRango", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRRArea() As String
            Get
                Return ResourceManager.GetString("lblPerfilRRArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRRAreaRango() As String
            Get
                Return ResourceManager.GetString("lblPerfilRRAreaRango", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRRAreaTP() As String
            Get
                Return ResourceManager.GetString("lblPerfilRRAreaTP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRRCategoria() As String
            Get
                Return ResourceManager.GetString("lblPerfilRRCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRRCategoriaRango() As String
            Get
                Return ResourceManager.GetString("lblPerfilRRCategoriaRango", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRRCategoriaTP() As String
            Get
                Return ResourceManager.GetString("lblPerfilRRCategoriaTP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRRPorCategoria() As String
            Get
                Return ResourceManager.GetString("lblPerfilRRPorCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRRProceso() As String
            Get
                Return ResourceManager.GetString("lblPerfilRRProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRRProcesoRango() As String
            Get
                Return ResourceManager.GetString("lblPerfilRRProcesoRango", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRRProcesoTP() As String
            Get
                Return ResourceManager.GetString("lblPerfilRRProcesoTP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRRTPAreaRango() As String
            Get
                Return ResourceManager.GetString("lblPerfilRRTPAreaRango", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRRTPCategoriaRango() As String
            Get
                Return ResourceManager.GetString("lblPerfilRRTPCategoriaRango", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRRTPProcesoRango() As String
            Get
                Return ResourceManager.GetString("lblPerfilRRTPProcesoRango", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilSegmentoUno() As String
            Get
                Return ResourceManager.GetString("lblPerfilSegmentoUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPEyRRMonitoreo() As String
            Get
                Return ResourceManager.GetString("lblPEyRRMonitoreo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPistasBCP() As String
            Get
                Return ResourceManager.GetString("lblPistasBCP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPistasRERO() As String
            Get
                Return ResourceManager.GetString("lblPistasRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPlanAudtSGR() As String
            Get
                Return ResourceManager.GetString("lblPlanAudtSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPlaneacionSegAudCont() As String
            Get
                Return ResourceManager.GetString("lblPlaneacionSegAudCont", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPlaneacionSegPlanMej() As String
            Get
                Return ResourceManager.GetString("lblPlaneacionSegPlanMej", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPlaneacionSeguimiento() As String
            Get
                Return ResourceManager.GetString("lblPlaneacionSeguimiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPlanManejoRiesgo() As String
            Get
                Return ResourceManager.GetString("lblPlanManejoRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPlanMejAudSGR() As String
            Get
                Return ResourceManager.GetString("lblPlanMejAudSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPlanMejBcp() As String
            Get
                Return ResourceManager.GetString("lblPlanMejBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPlanMejCumplNormasSGR() As String
            Get
                Return ResourceManager.GetString("lblPlanMejCumplNormasSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPlanMejoramientoRiesgo() As String
            Get
                Return ResourceManager.GetString("lblPlanMejoramientoRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPlanMejRiesgo() As String
            Get
                Return ResourceManager.GetString("lblPlanMejRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPlanMitigacionRiesgo() As String
            Get
                Return ResourceManager.GetString("lblPlanMitigacionRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPriorizarRiesgos() As String
            Get
                Return ResourceManager.GetString("lblPriorizarRiesgos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblProceso() As String
            Get
                Return ResourceManager.GetString("lblProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblProductos() As String
            Get
                Return ResourceManager.GetString("lblProductos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPromedioPEArea() As String
            Get
                Return ResourceManager.GetString("lblPromedioPEArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPUC_ProductosServicios() As String
            Get
                Return ResourceManager.GetString("lblPUC_ProductosServicios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRango() As String
            Get
                Return ResourceManager.GetString("lblRango", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRangoUno() As String
            Get
                Return ResourceManager.GetString("lblRangoUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRecomendaciones() As String
            Get
                Return ResourceManager.GetString("lblRecomendaciones", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRecomendacionesRERO() As String
            Get
                Return ResourceManager.GetString("lblRecomendacionesRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRelacionActivoEvento() As String
            Get
                Return ResourceManager.GetString("lblRelacionActivoEvento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRelacionAgenteEvento() As String
            Get
                Return ResourceManager.GetString("lblRelacionAgenteEvento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRelacionAmenazaEvento() As String
            Get
                Return ResourceManager.GetString("lblRelacionAmenazaEvento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRelacionAmenazasObjetivosEstudio() As String
            Get
                Return ResourceManager.GetString("lblRelacionAmenazasObjetivosEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRelacionControlEvento() As String
            Get
                Return ResourceManager.GetString("lblRelacionControlEvento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRelacionEscenariosObjetivosEstudio() As String
            Get
                Return ResourceManager.GetString("lblRelacionEscenariosObjetivosEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRelacionVulnerabilidadEvento() As String
            Get
                Return ResourceManager.GetString("lblRelacionVulnerabilidadEvento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblReporteCategoriasEvalAmenazaasDDC() As String
            Get
                Return ResourceManager.GetString("lblReporteCategoriasEvalAmenazaasDDC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblReporteGralEvalAmenazasDDControles() As String
            Get
                Return ResourceManager.GetString("lblReporteGralEvalAmenazasDDControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblReportesRERO() As String
            Get
                Return ResourceManager.GetString("lblReportesRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblResponderGuia() As String
            Get
                Return ResourceManager.GetString("lblResponderGuia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblResponderGuiaBcp() As String
            Get
                Return ResourceManager.GetString("lblResponderGuiaBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblResponderGuiaCumplControl() As String
            Get
                Return ResourceManager.GetString("lblResponderGuiaCumplControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblResponderGuiaCumplNormaSGR() As String
            Get
                Return ResourceManager.GetString("lblResponderGuiaCumplNormaSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRiesgoInherente() As String
            Get
                Return ResourceManager.GetString("lblRiesgoInherente", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRiesgoInherenteAmenaza() As String
            Get
                Return ResourceManager.GetString("lblRiesgoInherenteAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRiesgoInherenteArea() As String
            Get
                Return ResourceManager.GetString("lblRiesgoInherenteArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRiesgoInherenteCategoria() As String
            Get
                Return ResourceManager.GetString("lblRiesgoInherenteCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRiesgoInherenteEscenario() As String
            Get
                Return ResourceManager.GetString("lblRiesgoInherenteEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRiesgosAplicables() As String
            Get
                Return ResourceManager.GetString("lblRiesgosAplicables", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRiesgosCriticos() As String
            Get
                Return ResourceManager.GetString("lblRiesgosCriticos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRutaCuatroManMotivoEstado() As String
            Get
                Return ResourceManager.GetString("lblRutaCuatroManMotivoEstado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRutaCuatroSeleccionarMotivo() As String
            Get
                Return ResourceManager.GetString("lblRutaCuatroSeleccionarMotivo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRutaEjecSeguControles() As String
            Get
                Return ResourceManager.GetString("lblRutaEjecSeguControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRutaEjecutSegBcp() As String
            Get
                Return ResourceManager.GetString("lblRutaEjecutSegBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRutaEtapaCuatro() As String
            Get
                Return ResourceManager.GetString("lblRutaEtapaCuatro", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRutaEtapaCuatroSeleccionarEstadoAT() As String
            Get
                Return ResourceManager.GetString("lblRutaEtapaCuatroSeleccionarEstadoAT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRutaEtapaSiete() As String
            Get
                Return ResourceManager.GetString("lblRutaEtapaSiete", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRutaEtapaSieteSeleccionarEstadoAT() As String
            Get
                Return ResourceManager.GetString("lblRutaEtapaSieteSeleccionarEstadoAT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRutaSieteManMotivoEstado() As String
            Get
                Return ResourceManager.GetString("lblRutaSieteManMotivoEstado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRutaSieteSeleccionarMotivo() As String
            Get
                Return ResourceManager.GetString("lblRutaSieteSeleccionarMotivo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRutaSieteVerEstadisticasAT() As String
            Get
                Return ResourceManager.GetString("lblRutaSieteVerEstadisticasAT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSAPE() As String
            Get
                Return ResourceManager.GetString("lblSAPE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeguimientoPlanMitigacion() As String
            Get
                Return ResourceManager.GetString("lblSeguimientoPlanMitigacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeguimientoSGR() As String
            Get
                Return ResourceManager.GetString("lblSeguimientoSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeguridad() As String
            Get
                Return ResourceManager.GetString("lblSeguridad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSelCatBcp() As String
            Get
                Return ResourceManager.GetString("lblSelCatBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionAlternativaAmenaza() As String
            Get
                Return ResourceManager.GetString("lblSeleccionAlternativaAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionAmenazas() As String
            Get
                Return ResourceManager.GetString("lblSeleccionAmenazas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionControles() As String
            Get
                Return ResourceManager.GetString("lblSeleccionControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionElementoReporte() As String
            Get
                Return ResourceManager.GetString("lblSeleccionElementoReporte", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionImpacto() As String
            Get
                Return ResourceManager.GetString("lblSeleccionImpacto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionMetodo() As String
            Get
                Return ResourceManager.GetString("lblSeleccionMetodo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionModelo() As String
            Get
                Return ResourceManager.GetString("lblSeleccionModelo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionOficinas() As String
            Get
                Return ResourceManager.GetString("lblSeleccionOficinas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionOficinasBcp() As String
            Get
                Return ResourceManager.GetString("lblSeleccionOficinasBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionRastrosCambiosEGR() As String
            Get
                Return ResourceManager.GetString("lblSeleccionRastrosCambiosEGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionRastrosCambiosEmp() As String
            Get
                Return ResourceManager.GetString("lblSeleccionRastrosCambiosEmp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSelEstadoAccBcp() As String
            Get
                Return ResourceManager.GetString("lblSelEstadoAccBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSelEstadoAccCumplNormaSGR() As String
            Get
                Return ResourceManager.GetString("lblSelEstadoAccCumplNormaSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSelEstadoAccionCumplControles() As String
            Get
                Return ResourceManager.GetString("lblSelEstadoAccionCumplControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSelMotEstadoAccCumplNormaSGR() As String
            Get
                Return ResourceManager.GetString("lblSelMotEstadoAccCumplNormaSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSelMotiEstadoAccionCumplControles() As String
            Get
                Return ResourceManager.GetString("lblSelMotiEstadoAccionCumplControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSelMotivoEstadoAccionBcp() As String
            Get
                Return ResourceManager.GetString("lblSelMotivoEstadoAccionBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSelMotivoIncumControl() As String
            Get
                Return ResourceManager.GetString("lblSelMotivoIncumControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSelMotivoIncumNormaSGR() As String
            Get
                Return ResourceManager.GetString("lblSelMotivoIncumNormaSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSelMotivoIncumplimiento() As String
            Get
                Return ResourceManager.GetString("lblSelMotivoIncumplimiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSelMotivoIncumplimientoBcp() As String
            Get
                Return ResourceManager.GetString("lblSelMotivoIncumplimientoBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSelOficAud() As String
            Get
                Return ResourceManager.GetString("lblSelOficAud", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSelOficCumplNormasSGR() As String
            Get
                Return ResourceManager.GetString("lblSelOficCumplNormasSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSGR() As String
            Get
                Return ResourceManager.GetString("lblSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSGREtapaOcho() As String
            Get
                Return ResourceManager.GetString("lblSGREtapaOcho", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSGREtapas() As String
            Get
                Return ResourceManager.GetString("lblSGREtapas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSubcategoria() As String
            Get
                Return ResourceManager.GetString("lblSubcategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblTipoImpacto() As String
            Get
                Return ResourceManager.GetString("lblTipoImpacto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblTipoPerdida() As String
            Get
                Return ResourceManager.GetString("lblTipoPerdida", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblTiposProceso() As String
            Get
                Return ResourceManager.GetString("lblTiposProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblUsuarios() As String
            Get
                Return ResourceManager.GetString("lblUsuarios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblValidacionHallazgoCumplControl() As String
            Get
                Return ResourceManager.GetString("lblValidacionHallazgoCumplControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblValidacionHallazgoCumplNormaSGR() As String
            Get
                Return ResourceManager.GetString("lblValidacionHallazgoCumplNormaSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblValorarRiesgos() As String
            Get
                Return ResourceManager.GetString("lblValorarRiesgos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblValorarSAArea() As String
            Get
                Return ResourceManager.GetString("lblValorarSAArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblValorarSACategoria() As String
            Get
                Return ResourceManager.GetString("lblValorarSACategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblValorarSAEscenario() As String
            Get
                Return ResourceManager.GetString("lblValorarSAEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblValorarSAOficina() As String
            Get
                Return ResourceManager.GetString("lblValorarSAOficina", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerControlesAud() As String
            Get
                Return ResourceManager.GetString("lblVerControlesAud", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerDistibucionControlesEnAreas() As String
            Get
                Return ResourceManager.GetString("lblVerDistibucionControlesEnAreas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerDistibucionControlesEnObjetivos() As String
            Get
                Return ResourceManager.GetString("lblVerDistibucionControlesEnObjetivos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerEstadisEstaAccBcp() As String
            Get
                Return ResourceManager.GetString("lblVerEstadisEstaAccBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerEstadisEstaAccCumplNormas() As String
            Get
                Return ResourceManager.GetString("lblVerEstadisEstaAccCumplNormas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerEstadisticasAT() As String
            Get
                Return ResourceManager.GetString("lblVerEstadisticasAT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerExpoRiesgo() As String
            Get
                Return ResourceManager.GetString("lblVerExpoRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerNormasPorMotAudSGR() As String
            Get
                Return ResourceManager.GetString("lblVerNormasPorMotAudSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerOficinasAudit() As String
            Get
                Return ResourceManager.GetString("lblVerOficinasAudit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerResultadosBcp() As String
            Get
                Return ResourceManager.GetString("lblVerResultadosBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerSA() As String
            Get
                Return ResourceManager.GetString("lblVerSA", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerSAActividadBcp() As String
            Get
                Return ResourceManager.GetString("lblVerSAActividadBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerSAActividadBcpArea() As String
            Get
                Return ResourceManager.GetString("lblVerSAActividadBcpArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerSAActividadBcpCategoria() As String
            Get
                Return ResourceManager.GetString("lblVerSAActividadBcpCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerSAAreaBcp() As String
            Get
                Return ResourceManager.GetString("lblVerSAAreaBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerSAAreaBcpActividad() As String
            Get
                Return ResourceManager.GetString("lblVerSAAreaBcpActividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerSAAreaBcpCategoria() As String
            Get
                Return ResourceManager.GetString("lblVerSAAreaBcpCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerSACategoriaBcp() As String
            Get
                Return ResourceManager.GetString("lblVerSACategoriaBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerSACategoriaBcpActividad() As String
            Get
                Return ResourceManager.GetString("lblVerSACategoriaBcpActividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerSACategoriaBcpArea() As String
            Get
                Return ResourceManager.GetString("lblVerSACategoriaBcpArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerSAEscenarioBcp() As String
            Get
                Return ResourceManager.GetString("lblVerSAEscenarioBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerSAOficinaBcp() As String
            Get
                Return ResourceManager.GetString("lblVerSAOficinaBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerSAOficinaBcpActividad() As String
            Get
                Return ResourceManager.GetString("lblVerSAOficinaBcpActividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerSAOficinaBcpCategoria() As String
            Get
                Return ResourceManager.GetString("lblVerSAOficinaBcpCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerSATipoAreaBcp() As String
            Get
                Return ResourceManager.GetString("lblVerSATipoAreaBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerSATipoAreaBcpActividad() As String
            Get
                Return ResourceManager.GetString("lblVerSATipoAreaBcpActividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerSATipoAreaBcpCategoria() As String
            Get
                Return ResourceManager.GetString("lblVerSATipoAreaBcpCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVulnerabilidades() As String
            Get
                Return ResourceManager.GetString("lblVulnerabilidades", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVulnerabilidadesRERO() As String
            Get
                Return ResourceManager.GetString("lblVulnerabilidadesRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVulnerabilidadesUno() As String
            Get
                Return ResourceManager.GetString("lblVulnerabilidadesUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblZonas() As String
            Get
                Return ResourceManager.GetString("lblZonas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblZonasUno() As String
            Get
                Return ResourceManager.GetString("lblZonasUno", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
