Namespace Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Web.Application.StronglyTypedResourceProxyBuilder", "9.0.0.0")> _
    Friend Class TituloPasos

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Resources.TituloPasos", Global.System.Reflection.Assembly.Load("App_GlobalResources"))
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
            Set(value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property lblAccionesMejMontAnterior() As String
            Get
                Return ResourceManager.GetString("lblAccionesMejMontAnterior", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAdicionTipoMacro() As String
            Get
                Return ResourceManager.GetString("lblAdicionTipoMacro", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAdmonEmpresa() As String
            Get
                Return ResourceManager.GetString("lblAdmonEmpresa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAdmonUsuarios() As String
            Get
                Return ResourceManager.GetString("lblAdmonUsuarios", resourceCulture)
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

        Friend Shared ReadOnly Property lblAmenazasEstudio() As String
            Get
                Return ResourceManager.GetString("lblAmenazasEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAmenazasObjetivos() As String
            Get
                Return ResourceManager.GetString("lblAmenazasObjetivos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAmenazasRangoNivel() As String
            Get
                Return ResourceManager.GetString("lblAmenazasRangoNivel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAmenazasSinControles() As String
            Get
                Return ResourceManager.GetString("lblAmenazasSinControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAnalisisEvento() As String
            Get
                Return ResourceManager.GetString("lblAnalisisEvento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAnalisisEventoDos() As String
            Get
                Return ResourceManager.GetString("lblAnalisisEventoDos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAnalisisHallazgosPorAmenaza() As String
            Get
                Return ResourceManager.GetString("lblAnalisisHallazgosPorAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAnalisisRero() As String
            Get
                Return ResourceManager.GetString("lblAnalisisRero", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAsignarAmenazasRiesgos() As String
            Get
                Return ResourceManager.GetString("lblAsignarAmenazasRiesgos", resourceCulture)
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

        Friend Shared ReadOnly Property lblAuditoria() As String
            Get
                Return ResourceManager.GetString("lblAuditoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCaracterizacionAplicacion() As String
            Get
                Return ResourceManager.GetString("lblCaracterizacionAplicacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCaracterizacionIT() As String
            Get
                Return ResourceManager.GetString("lblCaracterizacionIT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCaracterizacionProceso() As String
            Get
                Return ResourceManager.GetString("lblCaracterizacionProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCaracterizacionTI() As String
            Get
                Return ResourceManager.GetString("lblCaracterizacionTI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblComparacionACyDC() As String
            Get
                Return ResourceManager.GetString("lblComparacionACyDC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblComunicacionResultados() As String
            Get
                Return ResourceManager.GetString("lblComunicacionResultados", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConfFuncBcp() As String
            Get
                Return ResourceManager.GetString("lblConfFuncBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConfiguracion() As String
            Get
                Return ResourceManager.GetString("lblConfiguracion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConfiguraCorreo() As String
            Get
                Return ResourceManager.GetString("lblConfiguraCorreo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConfRecordatorios() As String
            Get
                Return ResourceManager.GetString("lblConfRecordatorios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidado() As String
            Get
                Return ResourceManager.GetString("lblConsolidado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRI() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRIArea() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRIArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRIAreaCategoria() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRIAreaCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRIAreaCategoriaAmenaza() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRIAreaCategoriaAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRICategorias() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRICategorias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRICategoriasProceso() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRICategoriasProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRICategoriasProcesoAmenaza() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRICategoriasProcesoAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRiesgo() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRIPorTipoProceso() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRIPorTipoProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRIProcesos() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRIProcesos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRIProcesosCategoria() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRIProcesosCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblConsolidadoPerfilRIProcesosCategoriaAmenaza() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRIProcesosCategoriaAmenaza", resourceCulture)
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

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRPorTipoProceso() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRPorTipoProceso", resourceCulture)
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

        Friend Shared ReadOnly Property lblConsolidadoPerfilRRProcesoCategoriaAmenazas() As String
            Get
                Return ResourceManager.GetString("lblConsolidadoPerfilRRProcesoCategoriaAmenazas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblContestarGuia() As String
            Get
                Return ResourceManager.GetString("lblContestarGuia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblContestarGuiaBcp() As String
            Get
                Return ResourceManager.GetString("lblContestarGuiaBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblContestarGuiaCumplControl() As String
            Get
                Return ResourceManager.GetString("lblContestarGuiaCumplControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblContestarGuiaCumplNorma() As String
            Get
                Return ResourceManager.GetString("lblContestarGuiaCumplNorma", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCostoBeneficioControles() As String
            Get
                Return ResourceManager.GetString("lblCostoBeneficioControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCostoControles() As String
            Get
                Return ResourceManager.GetString("lblCostoControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCostoEfectividadControles() As String
            Get
                Return ResourceManager.GetString("lblCostoEfectividadControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCuentasPUC_ProductoServicio() As String
            Get
                Return ResourceManager.GetString("lblCuentasPUC_ProductoServicio", resourceCulture)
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

        Friend Shared ReadOnly Property lblCumplNormaPorArea() As String
            Get
                Return ResourceManager.GetString("lblCumplNormaPorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCumplNormaPorOficina() As String
            Get
                Return ResourceManager.GetString("lblCumplNormaPorOficina", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCumplNormasPorCapitulos() As String
            Get
                Return ResourceManager.GetString("lblCumplNormasPorCapitulos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDeficionMacroprocesos() As String
            Get
                Return ResourceManager.GetString("lblDeficionMacroprocesos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDeficionTipoImpacto() As String
            Get
                Return ResourceManager.GetString("lblDeficionTipoImpacto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDefinirEspecificaciones() As String
            Get
                Return ResourceManager.GetString("lblDefinirEspecificaciones", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDefinirEspecificacionesControles() As String
            Get
                Return ResourceManager.GetString("lblDefinirEspecificacionesControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDefinirImpactoDebilidades() As String
            Get
                Return ResourceManager.GetString("lblDefinirImpactoDebilidades", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDiseñarAcciones() As String
            Get
                Return ResourceManager.GetString("lblDiseñarAcciones", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDiseñarAccionesMejoramiento() As String
            Get
                Return ResourceManager.GetString("lblDiseñarAccionesMejoramiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDistribucionControlesEnAreas() As String
            Get
                Return ResourceManager.GetString("lblDistribucionControlesEnAreas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDistribucionControlesEnObjetivos() As String
            Get
                Return ResourceManager.GetString("lblDistribucionControlesEnObjetivos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDocumentacionAmenaza() As String
            Get
                Return ResourceManager.GetString("lblDocumentacionAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDocumentarOcurrenciaAreaCategoria() As String
            Get
                Return ResourceManager.GetString("lblDocumentarOcurrenciaAreaCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDocumentarOcurrenciaEscenarioArea() As String
            Get
                Return ResourceManager.GetString("lblDocumentarOcurrenciaEscenarioArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDocumentarOcurrenciaEscenarioCategoria() As String
            Get
                Return ResourceManager.GetString("lblDocumentarOcurrenciaEscenarioCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarAccionesM() As String
            Get
                Return ResourceManager.GetString("lblEditarAccionesM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarAccionesTratamiento() As String
            Get
                Return ResourceManager.GetString("lblEditarAccionesTratamiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarActividadCritica() As String
            Get
                Return ResourceManager.GetString("lblEditarActividadCritica", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarAgenteGenerador() As String
            Get
                Return ResourceManager.GetString("lblEditarAgenteGenerador", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarAreaOrganizacional() As String
            Get
                Return ResourceManager.GetString("lblEditarAreaOrganizacional", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarCargo() As String
            Get
                Return ResourceManager.GetString("lblEditarCargo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarControl() As String
            Get
                Return ResourceManager.GetString("lblEditarControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarCorreo() As String
            Get
                Return ResourceManager.GetString("lblEditarCorreo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarCuenta() As String
            Get
                Return ResourceManager.GetString("lblEditarCuenta", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarEmpresa() As String
            Get
                Return ResourceManager.GetString("lblEditarEmpresa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarEstudio() As String
            Get
                Return ResourceManager.GetString("lblEditarEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarFactorImpactado() As String
            Get
                Return ResourceManager.GetString("lblEditarFactorImpactado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarFrecuenciaOcurrecncia() As String
            Get
                Return ResourceManager.GetString("lblEditarFrecuenciaOcurrecncia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarFuncionario() As String
            Get
                Return ResourceManager.GetString("lblEditarFuncionario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarHallazgo() As String
            Get
                Return ResourceManager.GetString("lblEditarHallazgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarObjControl() As String
            Get
                Return ResourceManager.GetString("lblEditarObjControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarObjetivoAud() As String
            Get
                Return ResourceManager.GetString("lblEditarObjetivoAud", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarParametrosGenerales() As String
            Get
                Return ResourceManager.GetString("lblEditarParametrosGenerales", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarParametrosMonitoreo() As String
            Get
                Return ResourceManager.GetString("lblEditarParametrosMonitoreo", resourceCulture)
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

        Friend Shared ReadOnly Property lblEditarRangoPerdida() As String
            Get
                Return ResourceManager.GetString("lblEditarRangoPerdida", resourceCulture)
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

        Friend Shared ReadOnly Property lblEditarSectorE() As String
            Get
                Return ResourceManager.GetString("lblEditarSectorE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarSegmento() As String
            Get
                Return ResourceManager.GetString("lblEditarSegmento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarTipoArea() As String
            Get
                Return ResourceManager.GetString("lblEditarTipoArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarTipoEmpresa() As String
            Get
                Return ResourceManager.GetString("lblEditarTipoEmpresa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarTipoPerdida() As String
            Get
                Return ResourceManager.GetString("lblEditarTipoPerdida", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarUsuario() As String
            Get
                Return ResourceManager.GetString("lblEditarUsuario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEditarVulnerabilidades() As String
            Get
                Return ResourceManager.GetString("lblEditarVulnerabilidades", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEjecucionAuditoria() As String
            Get
                Return ResourceManager.GetString("lblEjecucionAuditoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEjecutarSeguimientoAM() As String
            Get
                Return ResourceManager.GetString("lblEjecutarSeguimientoAM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEjecutarSeguimientoAT() As String
            Get
                Return ResourceManager.GetString("lblEjecutarSeguimientoAT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblElaborarGuiaAutocontrol() As String
            Get
                Return ResourceManager.GetString("lblElaborarGuiaAutocontrol", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblElementosAuditoria() As String
            Get
                Return ResourceManager.GetString("lblElementosAuditoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblElementosConfiguracion() As String
            Get
                Return ResourceManager.GetString("lblElementosConfiguracion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblElementosSGR() As String
            Get
                Return ResourceManager.GetString("lblElementosSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEscenariosAud() As String
            Get
                Return ResourceManager.GetString("lblEscenariosAud", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEscenariosObjetivos() As String
            Get
                Return ResourceManager.GetString("lblEscenariosObjetivos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEstablecerMarcoReferencia() As String
            Get
                Return ResourceManager.GetString("lblEstablecerMarcoReferencia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEstablecerRelAmenazaControl() As String
            Get
                Return ResourceManager.GetString("lblEstablecerRelAmenazaControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEstablecerRelCategoriaAmenaza() As String
            Get
                Return ResourceManager.GetString("lblEstablecerRelCategoriaAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEstablecerRelEscenarioObjetivo() As String
            Get
                Return ResourceManager.GetString("lblEstablecerRelEscenarioObjetivo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEstablecerRelTipoAreaArea() As String
            Get
                Return ResourceManager.GetString("lblEstablecerRelTipoAreaArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEstadisticasPorEstado() As String
            Get
                Return ResourceManager.GetString("lblEstadisticasPorEstado", resourceCulture)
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

        Friend Shared ReadOnly Property lblEtapasSGR() As String
            Get
                Return ResourceManager.GetString("lblEtapasSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEvaluaciónAmenazasDespuesControles() As String
            Get
                Return ResourceManager.GetString("lblEvaluaciónAmenazasDespuesControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEvaluaciónAmenazasPorAgente() As String
            Get
                Return ResourceManager.GetString("lblEvaluaciónAmenazasPorAgente", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEvaluaciónAmenazasPorAgenteySegmento() As String
            Get
                Return ResourceManager.GetString("lblEvaluaciónAmenazasPorAgenteySegmento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEvaluaciónAmenazasPorSegmento() As String
            Get
                Return ResourceManager.GetString("lblEvaluaciónAmenazasPorSegmento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEvaluarProteccion() As String
            Get
                Return ResourceManager.GetString("lblEvaluarProteccion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblEventoRero() As String
            Get
                Return ResourceManager.GetString("lblEventoRero", resourceCulture)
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

        Friend Shared ReadOnly Property lblExpoRiesgoActividadReq() As String
            Get
                Return ResourceManager.GetString("lblExpoRiesgoActividadReq", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblExpoRiesgoArea() As String
            Get
                Return ResourceManager.GetString("lblExpoRiesgoArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblExpoRiesgoAreaReq() As String
            Get
                Return ResourceManager.GetString("lblExpoRiesgoAreaReq", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblExpoRiesgoTipoArea() As String
            Get
                Return ResourceManager.GetString("lblExpoRiesgoTipoArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblExpoRiesgoTipoAreaReq() As String
            Get
                Return ResourceManager.GetString("lblExpoRiesgoTipoAreaReq", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblFactorCosto() As String
            Get
                Return ResourceManager.GetString("lblFactorCosto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblFactoresDeCostoControl() As String
            Get
                Return ResourceManager.GetString("lblFactoresDeCostoControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblFichaTecnica() As String
            Get
                Return ResourceManager.GetString("lblFichaTecnica", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblFrecuenciaAplicacion() As String
            Get
                Return ResourceManager.GetString("lblFrecuenciaAplicacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblGenerarGuias() As String
            Get
                Return ResourceManager.GetString("lblGenerarGuias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblGenerarGuiasBcp() As String
            Get
                Return ResourceManager.GetString("lblGenerarGuiasBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblGenerarGuiasCumplControl() As String
            Get
                Return ResourceManager.GetString("lblGenerarGuiasCumplControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblGenerarGuiasCumplNormas() As String
            Get
                Return ResourceManager.GetString("lblGenerarGuiasCumplNormas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblGuiaAutoaseguramiento() As String
            Get
                Return ResourceManager.GetString("lblGuiaAutoaseguramiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblGuiaCumplimientoControlesXOficina() As String
            Get
                Return ResourceManager.GetString("lblGuiaCumplimientoControlesXOficina", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblGuiaCumplimientoNormasXOficina() As String
            Get
                Return ResourceManager.GetString("lblGuiaCumplimientoNormasXOficina", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblGuiaCumplReqPorOfic() As String
            Get
                Return ResourceManager.GetString("lblGuiaCumplReqPorOfic", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblGuiasAutocontrol() As String
            Get
                Return ResourceManager.GetString("lblGuiasAutocontrol", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblHistoricoMonitoreo() As String
            Get
                Return ResourceManager.GetString("lblHistoricoMonitoreo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblHistoricoMonitoreoOficinas() As String
            Get
                Return ResourceManager.GetString("lblHistoricoMonitoreoOficinas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblImprimirGuiaDiligenciada() As String
            Get
                Return ResourceManager.GetString("lblImprimirGuiaDiligenciada", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblIndicadoresRangoPerdida() As String
            Get
                Return ResourceManager.GetString("lblIndicadoresRangoPerdida", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblInfoGeneralEvento() As String
            Get
                Return ResourceManager.GetString("lblInfoGeneralEvento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblLinea_Area_Categoria() As String
            Get
                Return ResourceManager.GetString("lblLinea_Area_Categoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaAmenazas() As String
            Get
                Return ResourceManager.GetString("lblListaAmenazas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaCostoControles() As String
            Get
                Return ResourceManager.GetString("lblListaCostoControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoActivos() As String
            Get
                Return ResourceManager.GetString("lblListadoActivos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoAgenteGenerador() As String
            Get
                Return ResourceManager.GetString("lblListadoAgenteGenerador", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoAreas() As String
            Get
                Return ResourceManager.GetString("lblListadoAreas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoCargos() As String
            Get
                Return ResourceManager.GetString("lblListadoCargos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoCategoria() As String
            Get
                Return ResourceManager.GetString("lblListadoCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoControles() As String
            Get
                Return ResourceManager.GetString("lblListadoControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoControlesEstudio() As String
            Get
                Return ResourceManager.GetString("lblListadoControlesEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoCuentasPuc() As String
            Get
                Return ResourceManager.GetString("lblListadoCuentasPuc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoEmpresas() As String
            Get
                Return ResourceManager.GetString("lblListadoEmpresas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoEscenarios() As String
            Get
                Return ResourceManager.GetString("lblListadoEscenarios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoEscenariosAplicacion() As String
            Get
                Return ResourceManager.GetString("lblListadoEscenariosAplicacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoEscenariosIT() As String
            Get
                Return ResourceManager.GetString("lblListadoEscenariosIT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoEscenariosTI() As String
            Get
                Return ResourceManager.GetString("lblListadoEscenariosTI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoEstudios() As String
            Get
                Return ResourceManager.GetString("lblListadoEstudios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoFactores() As String
            Get
                Return ResourceManager.GetString("lblListadoFactores", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoFrecuenciaOcurrencia() As String
            Get
                Return ResourceManager.GetString("lblListadoFrecuenciaOcurrencia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoFuncionarios() As String
            Get
                Return ResourceManager.GetString("lblListadoFuncionarios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoMacro() As String
            Get
                Return ResourceManager.GetString("lblListadoMacro", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoObjetivosControl() As String
            Get
                Return ResourceManager.GetString("lblListadoObjetivosControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoOficinas() As String
            Get
                Return ResourceManager.GetString("lblListadoOficinas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoProductos() As String
            Get
                Return ResourceManager.GetString("lblListadoProductos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoSectorE() As String
            Get
                Return ResourceManager.GetString("lblListadoSectorE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoSegmento() As String
            Get
                Return ResourceManager.GetString("lblListadoSegmento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoTipoPerdida() As String
            Get
                Return ResourceManager.GetString("lblListadoTipoPerdida", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoUsuarios() As String
            Get
                Return ResourceManager.GetString("lblListadoUsuarios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListadoZonas() As String
            Get
                Return ResourceManager.GetString("lblListadoZonas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaEventosRERO() As String
            Get
                Return ResourceManager.GetString("lblListaEventosRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaLineasOperativas() As String
            Get
                Return ResourceManager.GetString("lblListaLineasOperativas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaModelosRiesgo() As String
            Get
                Return ResourceManager.GetString("lblListaModelosRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaProcesos() As String
            Get
                Return ResourceManager.GetString("lblListaProcesos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaRangoPerdida() As String
            Get
                Return ResourceManager.GetString("lblListaRangoPerdida", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaRecomendaciones() As String
            Get
                Return ResourceManager.GetString("lblListaRecomendaciones", resourceCulture)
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

        Friend Shared ReadOnly Property lblListarRelacionReqEscenario() As String
            Get
                Return ResourceManager.GetString("lblListarRelacionReqEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaSubCategoria() As String
            Get
                Return ResourceManager.GetString("lblListaSubCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaTipoImpacto() As String
            Get
                Return ResourceManager.GetString("lblListaTipoImpacto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaTiposArea() As String
            Get
                Return ResourceManager.GetString("lblListaTiposArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblListaTiposProceso() As String
            Get
                Return ResourceManager.GetString("lblListaTiposProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblManteniemiento() As String
            Get
                Return ResourceManager.GetString("lblManteniemiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoActivos() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoActivos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoAmenaza() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoAreas() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoAreas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoBCP() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoBCP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoCapitulo() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoCapitulo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoCargo() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoCargo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoCategoria() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoCostoControles() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoCostoControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoDivisa() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoDivisa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoEscenarios() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoEscenarios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoEscenariosAplicacion() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoEscenariosAplicacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoEscenariosIT() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoEscenariosIT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoEscenariosTI() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoEscenariosTI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoFrecuenciaAplicacion() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoFrecuenciaAplicacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoIncidente() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoIncidente", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoLinea() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoLinea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoModRiesgo() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoModRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoMotivoEstadoAM() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoMotivoEstadoAM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoMotivoEstadoAT() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoMotivoEstadoAT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoMotivoIncumplimiento() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoMotivoIncumplimiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoNorma() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoNorma", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoOficina() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoOficina", resourceCulture)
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

        Friend Shared ReadOnly Property lblMantenimientoTipoRiesgo() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoTipoRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMantenimientoZona() As String
            Get
                Return ResourceManager.GetString("lblMantenimientoZona", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblManualRiesgos() As String
            Get
                Return ResourceManager.GetString("lblManualRiesgos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMapaRiesgos() As String
            Get
                Return ResourceManager.GetString("lblMapaRiesgos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMatrizAmenazasAreasCategorias() As String
            Get
                Return ResourceManager.GetString("lblMatrizAmenazasAreasCategorias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMatrizAmenazasEscenariosAreas() As String
            Get
                Return ResourceManager.GetString("lblMatrizAmenazasEscenariosAreas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMatrizAmenazasEscenariosCategorias() As String
            Get
                Return ResourceManager.GetString("lblMatrizAmenazasEscenariosCategorias", resourceCulture)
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

        Friend Shared ReadOnly Property lblMedicionRiesgoInherente() As String
            Get
                Return ResourceManager.GetString("lblMedicionRiesgoInherente", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMejoraEnMonitoreoAnterior() As String
            Get
                Return ResourceManager.GetString("lblMejoraEnMonitoreoAnterior", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMenuPrincipal() As String
            Get
                Return ResourceManager.GetString("lblMenuPrincipal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMetodoChurman() As String
            Get
                Return ResourceManager.GetString("lblMetodoChurman", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMetodoDelphy() As String
            Get
                Return ResourceManager.GetString("lblMetodoDelphy", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblModuloAuditoria() As String
            Get
                Return ResourceManager.GetString("lblModuloAuditoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblModuloBCP() As String
            Get
                Return ResourceManager.GetString("lblModuloBCP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblModuloConfiguracion() As String
            Get
                Return ResourceManager.GetString("lblModuloConfiguracion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblModuloConsolidado() As String
            Get
                Return ResourceManager.GetString("lblModuloConsolidado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblModuloRERO() As String
            Get
                Return ResourceManager.GetString("lblModuloRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblModuloSeguridad() As String
            Get
                Return ResourceManager.GetString("lblModuloSeguridad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblModuloSGR() As String
            Get
                Return ResourceManager.GetString("lblModuloSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMonitBcp() As String
            Get
                Return ResourceManager.GetString("lblMonitBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMonitoreoBCP() As String
            Get
                Return ResourceManager.GetString("lblMonitoreoBCP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMonitoreoDeRiesgos() As String
            Get
                Return ResourceManager.GetString("lblMonitoreoDeRiesgos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblMonitoreoRiesgos() As String
            Get
                Return ResourceManager.GetString("lblMonitoreoRiesgos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblNormasAud() As String
            Get
                Return ResourceManager.GetString("lblNormasAud", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblObjAuditoria() As String
            Get
                Return ResourceManager.GetString("lblObjAuditoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblOficinasSelAud() As String
            Get
                Return ResourceManager.GetString("lblOficinasSelAud", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblOpinionDisenador() As String
            Get
                Return ResourceManager.GetString("lblOpinionDisenador", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblOtrosReportes() As String
            Get
                Return ResourceManager.GetString("lblOtrosReportes", resourceCulture)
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

        Friend Shared ReadOnly Property lblParametros() As String
            Get
                Return ResourceManager.GetString("lblParametros", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblParametrosSGR() As String
            Get
                Return ResourceManager.GetString("lblParametrosSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPasosAnalisisRero() As String
            Get
                Return ResourceManager.GetString("lblPasosAnalisisRero", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPasosAuditoria() As String
            Get
                Return ResourceManager.GetString("lblPasosAuditoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilPEyRR() As String
            Get
                Return ResourceManager.GetString("lblPerfilPEyRR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilPEyRRBcp() As String
            Get
                Return ResourceManager.GetString("lblPerfilPEyRRBcp", resourceCulture)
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

        Friend Shared ReadOnly Property lblPerfilRICategoria() As String
            Get
                Return ResourceManager.GetString("lblPerfilRICategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRIEscenario() As String
            Get
                Return ResourceManager.GetString("lblPerfilRIEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRiesgoCategoriaEtapa7() As String
            Get
                Return ResourceManager.GetString("lblPerfilRiesgoCategoriaEtapa7", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRIEstudio() As String
            Get
                Return ResourceManager.GetString("lblPerfilRIEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRINivelesArea() As String
            Get
                Return ResourceManager.GetString("lblPerfilRINivelesArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRINivelesCategoria() As String
            Get
                Return ResourceManager.GetString("lblPerfilRINivelesCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRINivelesProceso() As String
            Get
                Return ResourceManager.GetString("lblPerfilRINivelesProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRIRango() As String
            Get
                Return ResourceManager.GetString("lblPerfilRIRango", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPerfilRISegmento() As String
            Get
                Return ResourceManager.GetString("lblPerfilRISegmento", resourceCulture)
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

        Friend Shared ReadOnly Property lblPistasBCP() As String
            Get
                Return ResourceManager.GetString("lblPistasBCP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPistasEmpresa() As String
            Get
                Return ResourceManager.GetString("lblPistasEmpresa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPistasEstudio() As String
            Get
                Return ResourceManager.GetString("lblPistasEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPistasRERO() As String
            Get
                Return ResourceManager.GetString("lblPistasRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPlaneacionAuditoria() As String
            Get
                Return ResourceManager.GetString("lblPlaneacionAuditoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPlaneacionMejoramiento() As String
            Get
                Return ResourceManager.GetString("lblPlaneacionMejoramiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPlaneaciónSeguimiento() As String
            Get
                Return ResourceManager.GetString("lblPlaneaciónSeguimiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPlanearSeguimiento() As String
            Get
                Return ResourceManager.GetString("lblPlanearSeguimiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPlanManejoRiesgo() As String
            Get
                Return ResourceManager.GetString("lblPlanManejoRiesgo", resourceCulture)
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

        Friend Shared ReadOnly Property lblPlanMitigacion() As String
            Get
                Return ResourceManager.GetString("lblPlanMitigacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPriorizarCategorias() As String
            Get
                Return ResourceManager.GetString("lblPriorizarCategorias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPromedioPeArea() As String
            Get
                Return ResourceManager.GetString("lblPromedioPeArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRastrosCambios() As String
            Get
                Return ResourceManager.GetString("lblRastrosCambios", resourceCulture)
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

        Friend Shared ReadOnly Property lblRelacionAmenazasRiesgos() As String
            Get
                Return ResourceManager.GetString("lblRelacionAmenazasRiesgos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRelacionControlEvento() As String
            Get
                Return ResourceManager.GetString("lblRelacionControlEvento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRelacionesActividadArea() As String
            Get
                Return ResourceManager.GetString("lblRelacionesActividadArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRelacionesAmenazaControl() As String
            Get
                Return ResourceManager.GetString("lblRelacionesAmenazaControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRelacionesCatRiesgoAmenaza() As String
            Get
                Return ResourceManager.GetString("lblRelacionesCatRiesgoAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRelacionesTipoAreaArea() As String
            Get
                Return ResourceManager.GetString("lblRelacionesTipoAreaArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRelacionVulnerabilidadEvento() As String
            Get
                Return ResourceManager.GetString("lblRelacionVulnerabilidadEvento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRelEscAplicacionObjCtrl() As String
            Get
                Return ResourceManager.GetString("lblRelEscAplicacionObjCtrl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRelEscITObjCtrl() As String
            Get
                Return ResourceManager.GetString("lblRelEscITObjCtrl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRelEscObjCtrl() As String
            Get
                Return ResourceManager.GetString("lblRelEscObjCtrl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblRelEscTIObjCtrl() As String
            Get
                Return ResourceManager.GetString("lblRelEscTIObjCtrl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblReporteRIAmenaza() As String
            Get
                Return ResourceManager.GetString("lblReporteRIAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblReporteRIAreas() As String
            Get
                Return ResourceManager.GetString("lblReporteRIAreas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblReporteRICategoria() As String
            Get
                Return ResourceManager.GetString("lblReporteRICategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblReporteRIEscenarios() As String
            Get
                Return ResourceManager.GetString("lblReporteRIEscenarios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblReporteRiesgoDControlesPorCategorias() As String
            Get
                Return ResourceManager.GetString("lblReporteRiesgoDControlesPorCategorias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblReportesRERO() As String
            Get
                Return ResourceManager.GetString("lblReportesRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblResultadosAuditoria() As String
            Get
                Return ResourceManager.GetString("lblResultadosAuditoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblResumenAnalisisIncumplimientos() As String
            Get
                Return ResourceManager.GetString("lblResumenAnalisisIncumplimientos", resourceCulture)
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

        Friend Shared ReadOnly Property lblSegAccionesPorEstado() As String
            Get
                Return ResourceManager.GetString("lblSegAccionesPorEstado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeguimiento() As String
            Get
                Return ResourceManager.GetString("lblSeguimiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeguimientoPlanMitigacion() As String
            Get
                Return ResourceManager.GetString("lblSeguimientoPlanMitigacion", resourceCulture)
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

        Friend Shared ReadOnly Property lblSeleccEstAccBcp() As String
            Get
                Return ResourceManager.GetString("lblSeleccEstAccBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionAlternativaT() As String
            Get
                Return ResourceManager.GetString("lblSeleccionAlternativaT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionAlternativaTAmenaza() As String
            Get
                Return ResourceManager.GetString("lblSeleccionAlternativaTAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionarEstadoAM() As String
            Get
                Return ResourceManager.GetString("lblSeleccionarEstadoAM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionarEstadoAT() As String
            Get
                Return ResourceManager.GetString("lblSeleccionarEstadoAT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionarMotivo() As String
            Get
                Return ResourceManager.GetString("lblSeleccionarMotivo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionarMotivoEstado() As String
            Get
                Return ResourceManager.GetString("lblSeleccionarMotivoEstado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionControlesNecesarios() As String
            Get
                Return ResourceManager.GetString("lblSeleccionControlesNecesarios", resourceCulture)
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

        Friend Shared ReadOnly Property lblSeleccionModelo() As String
            Get
                Return ResourceManager.GetString("lblSeleccionModelo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSeleccionVistaConsolidado() As String
            Get
                Return ResourceManager.GetString("lblSeleccionVistaConsolidado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblSGR() As String
            Get
                Return ResourceManager.GetString("lblSGR", resourceCulture)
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

        Friend Shared ReadOnly Property lblValorarRiesgosPotenciales() As String
            Get
                Return ResourceManager.GetString("lblValorarRiesgosPotenciales", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblValorarSAArea() As String
            Get
                Return ResourceManager.GetString("lblValorarSAArea", resourceCulture)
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

        Friend Shared ReadOnly Property lblValorarSARiesgo() As String
            Get
                Return ResourceManager.GetString("lblValorarSARiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerControlesAud() As String
            Get
                Return ResourceManager.GetString("lblVerControlesAud", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerEstadisticasAM() As String
            Get
                Return ResourceManager.GetString("lblVerEstadisticasAM", resourceCulture)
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

        Friend Shared ReadOnly Property lblVerNormasPorMotivoAud() As String
            Get
                Return ResourceManager.GetString("lblVerNormasPorMotivoAud", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblVerResultadosBcp() As String
            Get
                Return ResourceManager.GetString("lblVerResultadosBcp", resourceCulture)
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

        Friend Shared ReadOnly Property lblVerSAPE() As String
            Get
                Return ResourceManager.GetString("lblVerSAPE", resourceCulture)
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
    End Class
End Namespace
