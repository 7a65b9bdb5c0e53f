Imports Spring.Context.Support
Imports Spring.Context

''' <summary>
''' Maps data-access names to objects held by the Spring.NET context. Every field value repeats its
''' field name and must match an object name in the Spring configuration. A mismatch still compiles
''' and only fails when ObtenerServicio looks it up at runtime.
''' </summary>
Public Class LocalizadorAccesoDatos

    ''' <summary>
    ''' Fetches the registered root Spring.NET context on every call and keeps no cache. Whether
    ''' callers share one instance or each get a new one is decided by the object definition, not
    ''' here. An unknown name throws from GetObject instead of returning Nothing.
    ''' </summary>
    Public Shared Function ObtenerServicio(ByVal NombreServicio As String) As Object
        ' GetContext takes no name, so every key in this class is looked up in the single root
        ' context built from the application's Spring configuration. An object defined only in
        ' some other named context is not visible through this method.
        Dim ctxx As IApplicationContext = ContextRegistry.GetContext
        ' The result is typed Object, so the caller must cast it, for example
        ' CType(ObtenerServicio(DaoDivisa), IDaoDivisa). If the configured object does not
        ' implement that interface, the InvalidCastException is raised at the caller's cast, not
        ' here.
        Return ctxx.GetObject(NombreServicio)
    End Function

    ''' <summary>
    ''' Fields are Public Shared rather than Const or ReadOnly, so a lookup uses whatever value the
    ''' field holds when ObtenerServicio is called. Keep values unique: two fields holding the same
    ''' string would resolve to the same object definition.
    ''' </summary>
    Public Shared DataBase As String = "DataBase"
    ''' <summary>
    ''' Fields are grouped by #Region blocks further down. Regions only fold code in the editor and
    ''' have no effect on which object a key resolves to.
    ''' </summary>
    Public Shared DaoEmpresa As String = "DaoEmpresa"
    Public Shared DaoMacroproceso As String = "DaoMacroproceso"
    Public Shared DaoRangoPerdida As String = "DaoRangoPerdida"
    Public Shared DaoFrecuenciaAmenaza As String = "DaoFrecuenciaAmenaza"
    Public Shared DaoImpacto As String = "DaoImpacto"

#Region "configuracion de cliente"
    ''' <summary>
    ''' Each key in this region is passed as-is to ObtenerServicio. Renaming a field is harmless,
    ''' but editing its string value changes which object definition is requested.
    ''' </summary>
    Public Shared DaoZonaGeografica As String = "DaoZonaGeografica"
    Public Shared DaoFactorI As String = "DaoFactorI"
    Public Shared DaoTipoEmpresa As String = "DaoTipoEmpresa"
    Public Shared DaoSectorEconomico As String = "DaoSectorEconomico"
    Public Shared DaoTipoMacroproceso As String = "DaoTipoMacroproceso"
    Public Shared DaoMetodoEvaluacion As String = "DaoMetodoEvaluacion"
    ''' <summary>
    ''' This is a separate lookup key from DaoAreaOrganizacionalRERO. The two are not
    ''' interchangeable by name.
    ''' </summary>
    Public Shared DaoAreaOrganizacional As String = "DaoAreaOrganizacional"
    ''' <summary>
    ''' DaoCargo and DaoEventoCargo are separate keys, as are DaoFuncionario and DaoCorreo. Each
    ''' string is matched exactly, including letter case as written here.
    ''' </summary>
    Public Shared DaoFuncionario As String = "DaoFuncionario"
    Public Shared DaoCorreo As String = "DaoCorreo"
    Public Shared DaoCargo As String = "DaoCargo"
#End Region

#Region "configuracion general"
    ''' <summary>
    ''' This region's keys hold no shared state. Two callers reading the same field get the same
    ''' string, and the context's definition decides whether they get the same object.
    ''' </summary>
    Public Shared DaoAmenaza As String = "DaoAmenaza"
    Public Shared DaoControl As String = "DaoControl"
    Public Shared DaoClaseControl As String = "DaoClaseControl"
    Public Shared DaoEfectividadControl As String = "DaoEfectividadControl"
    Public Shared DaoManejabilidadRiesgoResidual As String = "DaoManejabilidadRiesgoResidual"
    Public Shared DaoEstadoRiesgo As String = "DaoEstadoRiesgo"
    Public Shared DaoEfectividadTratamiento As String = "DaoEfectividadTratamiento"
    Public Shared DaoPrioridadAccionTratamiento As String = "DaoPrioridadAccionTratamiento"
    Public Shared DaoEstadoRecomendacion As String = "DaoEstadoRecomendacion"
    Public Shared DaoObjetivoControl As String = "DaoObjetivoControl"
    Public Shared DaoTipoControl As String = "DaoTipoControl"
    ''' <summary>
    ''' DaoActivoImpactado is a separate key from DaoEventoActivo and DaoEstudioAmenazaActivo.
    ''' Prefixes such as Evento and Estudio do not resolve to a shared object by themselves.
    ''' </summary>
    Public Shared DaoActivoImpactado As String = "DaoActivoImpactado"
    Public Shared DaoAgenteGenerador As String = "DaoAgenteGenerador"
    ''' <summary>
    ''' This is a separate lookup key from DaoCategoriaRiesgoRERO. Choosing the wrong one compiles
    ''' and silently looks up a different name.
    ''' </summary>
    Public Shared DaoCategoriaRiesgo As String = "DaoCategoriaRiesgo"
    Public Shared DaoSegmento As String = "DaoSegmento"
    ''' <summary>
    ''' DaoEscenario is one of several scenario keys, alongside DaoEscenarioObjetivo,
    ''' DaoEscenarioArea, DaoEscenarioCategoria and DaoEscenarioObjetivoEstudio. Each is requested
    ''' by its own full string.
    ''' </summary>
    Public Shared DaoEscenario As String = "DaoEscenario"
    Public Shared DaoDescripcion As String = "DaoDescripcion"
    Public Shared DaoRiesgoAmenaza As String = "DaoRiesgoAmenaza"
    Public Shared DaoEscenarioObjetivo As String = "DaoEscenarioObjetivo"
    Public Shared DaoProbabilidad As String = "DaoProbabilidad"
    Public Shared DaoAlternativaTratamiento As String = "DaoAlternativaTratamiento"

    ''' <summary>
    ''' This key stands apart from DaoEstudioAmenaza and DaoAmenaza. Each of the three is a separate
    ''' exact-match lookup.
    ''' </summary>
    Public Shared DaoEvaluacionAmenazas As String = "DaoEvaluacionAmenazas"

#End Region

#Region " configuracion de identificacion estudio"

    ''' <summary>
    ''' In this region, keys combine Estudio, Amenaza, Escenario and so on in many orders. For
    ''' example, DaoAmenazaControl, DaoEstudioAmenazaControl and DaoEstudioEscenarioAmenazaControl
    ''' are three unrelated lookups, so copy the exact field rather than rebuilding the string.
    ''' </summary>
    Public Shared DaoAmenazaControl As String = "DaoAmenazaControl"
    Public Shared DaoRespuesta As String = "DaoRespuesta"
    Public Shared DaoEstudio As String = "DaoEstudio"
    Public Shared DaoEstudioEscenario As String = "DaoEstudioEscenario"
    Public Shared DaoCaracterizacion As String = "DaoCaracterizacion"
    Public Shared DaoEstudioArea As String = "DaoEstudioArea"
    Public Shared DaoRiesgoInherente As String = "DaoRiesgoInherente"
    ''' <summary>
    ''' DaoCategoriaRiesgoEstudio makes a third category key, beside DaoCategoriaRiesgo and
    ''' DaoCategoriaRiesgoRERO. Only the field chosen decides which definition is fetched.
    ''' </summary>
    Public Shared DaoCategoriaRiesgoEstudio As String = "DaoCategoriaRiesgoEstudio"

    Public Shared DaoPriorizaCategoria As String = "DaoPriorizaCategoria"
    Public Shared DaoEstudioAmenaza As String = "DaoEstudioAmenaza"
    Public Shared DaoVulnerabilidad As String = "DaoVulnerabilidad"
    Public Shared DaoEstudioRiesgoAmenaza As String = "DaoEstudioRiesgoAmenaza"
    Public Shared DaoEstudioAmenazaVulnerabilidad As String = "DaoEstudioAmenazaVulnerabilidad"
    Public Shared DaoEstudioAmenazaAgente As String = "DaoEstudioAmenazaAgente"
    Public Shared DaoEstudioAmenazaActivo As String = "DaoEstudioAmenazaActivo"
    Public Shared DaoEstudioAmenazaArea As String = "DaoEstudioAmenazaArea"
    Public Shared DaoEstudioAmenazaEscenario As String = "DaoEstudioAmenazaEscenario"
    Public Shared DaoIncidenteSeguridad As String = "DaoIncidenteSeguridad"
    ''' <summary>
    ''' DaoTipoRiesgo, DaoCriticidad and the neighbouring keys carry no relation to one another in
    ''' this class. Any grouping comes only from the Spring configuration.
    ''' </summary>
    Public Shared DaoTipoRiesgo As String = "DaoTipoRiesgo"
    Public Shared DaoCriticidad As String = "DaoCriticidad"
    Public Shared DaoEscenarioArea As String = "DaoEscenarioArea"
    Public Shared DaoEscenarioCategoria As String = "DaoEscenarioCategoria"
    Public Shared DaoAreaCategoria As String = "DaoAreaCategoria"
    Public Shared DaoEscenarioObjetivoEstudio As String = "DaoEscenarioObjetivoEstudio"
    Public Shared DaoEstudioAgente As String = "DaoEstudioAgente"
    Public Shared DaoEstudioAmenazaObjetivo As String = "DaoEstudioAmenazaObjetivo"

    Public Shared DaoEstudioAgenteSegmento As String = "DaoEstudioAgenteSegmento"


    Public Shared DaoFrecuenciaAplicacionControl As String = "DaoFrecuenciaAplicacionControl"
    Public Shared DaoEstudioControl As String = "DaoEstudioControl"
    ''' <summary>
    ''' DaoEstudioAmenazaControl sits here, far from DaoAmenazaControl at the top of the region.
    ''' Searching by field name is more reliable than scanning by position.
    ''' </summary>
    Public Shared DaoEstudioAmenazaControl As String = "DaoEstudioAmenazaControl"
    Public Shared DaoEficiencia As String = "DaoEficiencia"
    Public Shared DaoEstudioEscenarioAmenazaControl As String = "DaoEstudioEscenarioAmenazaControl"
    Public Shared DaoEvaluacionProteccionOfrecida As String = "DaoEvaluacionProteccionOfrecida"
    Public Shared DaoAccionTratamiento As String = "DaoAccionTratamiento"
    Public Shared DaoEstudioAmenazaAlternativa As String = "DaoEstudioAmenazaAlternativa"
    Public Shared DaoPlanManejoRiesgo As String = "DaoPlanManejoRiesgo"
    Public Shared DaoMotivoEstadoRecomendacion As String = "DaoMotivoEstadoRecomendacion"
    Public Shared DaoAlcanceDeControles As String = "DaoAlcanceDeControles"
    ''' <summary>
    ''' DaoOficina is distinct from DaoOficinaAuditoria, and DaoEstudioOficina is distinct from
    ''' DaoEstudioOficinaAuditoria. Each pair shares a stem but not a lookup.
    ''' </summary>
    Public Shared DaoOficina As String = "DaoOficina"
    Public Shared DaoEstudioAreaControl As String = "DaoEstudioAreaControl"
    Public Shared DaoMonitoreoRiesgos As String = "DaoMonitoreoRiesgos"
    Public Shared DaoEstudioOficina As String = "DaoEstudioOficina"
    Public Shared DaoEstudioAmenazaOficina As String = "DaoEstudioAmenazaOficina"
    Public Shared DaoGuiaAutoaseguramientoControl As String = "DaoGuiaAutoaseguramientoControl"
    Public Shared DaoImplantacionControl As String = "DaoImplantacionControl"
    Public Shared DaoProteccionExistenteRiesgoResidual As String = "DaoProteccionExistenteRiesgoResidual"
    ''' <summary>
    ''' DaoMotivoIncumplimiento, DaoMotivoIncumplimientoBcp and DaoMotivoIncumplimientoSGR are three
    ''' distinct keys. Nothing ties a caller to the right one except the string.
    ''' </summary>
    Public Shared DaoMotivoIncumplimiento As String = "DaoMotivoIncumplimiento"
    Public Shared DaoFactorImpactadoEstudioAmenaza As String = "DaoFactorImpactadoEstudioAmenaza"

#End Region

#Region "otro"
    ''' <summary>
    ''' Keys in this region are looked up the same way as every other field. Region names carry no
    ''' meaning at runtime.
    ''' </summary>
    Public Shared DaoCostoControl As String = "DaoCostoControl"
    Public Shared DaoUsuario As String = "DaoUsuario"
    Public Shared DaoModeloRiesgo As String = "DaoModeloRiesgo"
    ''' <summary>
    ''' DaoRastrosCambios and DaoRastrosCambiosEGR are distinct keys, each looked up by its own
    ''' exact string.
    ''' </summary>
    Public Shared DaoRastrosCambios As String = "DaoRastrosCambios"
    Public Shared DaoRastrosCambiosEGR As String = "DaoRastrosCambiosEGR"

    Public Shared DaoProcesoEmpresa As String = "DaoProcesoEmpresa"
    ''' <summary>
    ''' The consolidated keys follow the pattern DaoConsolidado + RI or RR + General or TipoProceso
    ''' + Proceso, Categoria or Area. The RR process key is DaoConsolidadoRRProceso, without
    ''' General, so building names by concatenating the parts would request a name that none of
    ''' these fields holds.
    ''' </summary>
    Public Shared DaoConsolidadoRIGeneralProceso As String = "DaoConsolidadoRIGeneralProceso"
    Public Shared DaoConsolidadoRIGeneralCategoria As String = "DaoConsolidadoRIGeneralCategoria"
    Public Shared DaoConsolidadoRIGeneralArea As String = "DaoConsolidadoRIGeneralArea"
    Public Shared DaoConsolidadoRITipoProcesoProceso As String = "DaoConsolidadoRITipoProcesoProceso"
    Public Shared DaoConsolidadoRITipoProcesoCategoria As String = "DaoConsolidadoRITipoProcesoCategoria"
    Public Shared DaoConsolidadoRITipoProcesoArea As String = "DaoConsolidadoRITipoProcesoArea"
    Public Shared DaoConsolidadoRRProceso As String = "DaoConsolidadoRRProceso"
    Public Shared DaoConsolidadoRRGeneralCategoria As String = "DaoConsolidadoRRGeneralCategoria"
    Public Shared DaoConsolidadoRRGeneralArea As String = "DaoConsolidadoRRGeneralArea"
    Public Shared DaoConsolidadoRRTipoProcesoProceso As String = "DaoConsolidadoRRTipoProcesoProceso"
    Public Shared DaoConsolidadoRRTipoProcesoCategoria As String = "DaoConsolidadoRRTipoProcesoCategoria"
    Public Shared DaoConsolidadoRRTipoProcesoArea As String = "DaoConsolidadoRRTipoProcesoArea"

    ''' <summary>
    ''' DaoEnvioAlertas is resolved on demand like the rest. The first failure for a wrong name only
    ''' appears when some code calls ObtenerServicio with it.
    ''' </summary>
    Public Shared DaoEnvioAlertas As String = "DaoEnvioAlertas"

#End Region

#Region "riesgo operativo"
    Public Shared DaoProductosYServicios As String = "DaoProductosYServicios"
    ''' <summary>
    ''' The name mirrors the IDaoCategoriaRiesgoRERO interface, but only the Spring definition fixes
    ''' the object's type. The caller's cast is the only check that the two agree.
    ''' </summary>
    Public Shared DaoCategoriaRiesgoRERO As String = "DaoCategoriaRiesgoRERO"
    Public Shared DaoSubcategoriaRiesgo As String = "DaoSubcategoriaRiesgo"
    ''' <summary>
    ''' IDaoDivisa writes such as GuardarDivisa need an IDataBase argument. Fetching that database
    ''' through the DataBase key and fetching this DAO are two independent calls to ObtenerServicio.
    ''' </summary>
    Public Shared DaoDivisa As String = "DaoDivisa"
    Public Shared DaoTipoPerdida As String = "DaoTipoPerdida"
    Public Shared DaoCuentaPuc As String = "DaoCuentaPuc"
    ''' <summary>
    ''' IDaoLineaOperativa writes, such as GuardarLineaOperativa,
    ''' EliminarLineaOperativaPorIdentificador and ActualizarUsuario, also take an IDataBase. The
    ''' caller therefore obtains the DAO and the database separately and passes the database in.
    ''' </summary>
    Public Shared DaoLineaOperativa As String = "DaoLineaOperativa"
    Public Shared DaoRecomendacionRero As String = "DaoRecomendacionRero"
    Public Shared DaoEventoOperativo As String = "DaoEventoOperativo"
    Public Shared DaoAnalisisEventoOperativo As String = "DaoAnalisisEventoOperativo"
    Public Shared DaoEventoSubcategoria As String = "DaoEventoSubcategoria"
    Public Shared DaoAmenazaEvento As String = "DaoAmenazaEvento"
    Public Shared DaoEventoControl As String = "DaoEventoControl"
    Public Shared DaoEventoCuentaPUC As String = "DaoEventoCuentaPUC"
    Public Shared DaoEventoProductoServicio As String = "DaoEventoProductoServicio"
    Public Shared DaoEventoVulnerabilidad As String = "DaoEventoVulnerabilidad"
    Public Shared DaoEventoAgente As String = "DaoEventoAgente"
    Public Shared DaoEventoActivo As String = "DaoEventoActivo"
    ''' <summary>
    ''' The reports in IDaoAreaOrganizacionalRERO return DataSet or DsEventoOperativo depending on
    ''' the variant. The key only selects the object, not the result type.
    ''' </summary>
    Public Shared DaoAreaOrganizacionalRERO As String = "DaoAreaOrganizacionalRERO"
    Public Shared DaoEventoCargo As String = "DaoEventoCargo"
    Public Shared DaoTipoDeArea As String = "DaoTipoDeArea"

#End Region

#Region "riesgo bcp -> continuidad del negocio"
    ''' <summary>
    ''' Keys in this region carry a Bcp suffix where an unsuffixed key also exists. For example,
    ''' DaoModeloRiesgoBcp and DaoModeloRiesgo are two separate lookups.
    ''' </summary>
    Public Shared DaoActividadCritica As String = "DaoActividadCritica"
    Public Shared DaoModeloRiesgoBcp As String = "DaoModeloRiesgoBcp"
    Public Shared DaoRequerimientoBcp As String = "DaoRequerimientoBcp"
    Public Shared DaoMonitoreoBcp As String = "DaoMonitoreoBcp"
    Public Shared DaoAreaMonitoreoBcp As String = "DaoAreaMonitoreoBcp"
    Public Shared DaoOficinaMonitoreoBcp As String = "DaoOficinaMonitoreoBcp"
    Public Shared DaoGuiaCumplimientoRequerimiento As String = "DaoGuiaCumplimientoRequerimiento"
    Public Shared DaoMotivoIncumplimientoBcp As String = "DaoMotivoIncumplimientoBcp"
    Public Shared DaoTipoAreaMonitoreo As String = "DaoTipoAreaMonitoreo"
    Public Shared DaoActividadMonitoreo As String = "DaoActividadMonitoreo"
    Public Shared DaoCategoriaMonitoreo As String = "DaoCategoriaMonitoreo"
    ''' <summary>
    ''' DaoPlanMejoramientoBcp, DaoAccionMejoramientoBcp, DaoRecordatorioBcp and
    ''' DaoMotivoEstadoAccionBcp each have an Auditoria counterpart below. Swapping one for the
    ''' other compiles and fetches the other module's object.
    ''' </summary>
    Public Shared DaoPlanMejoramientoBcp As String = "DaoPlanMejoramientoBcp"
    Public Shared DaoAccionMejoramientoBcp As String = "DaoAccionMejoramientoBcp"
    Public Shared DaoRecordatorioBcp As String = "DaoRecordatorioBcp"
    Public Shared DaoMotivoEstadoAccionBcp As String = "DaoMotivoEstadoAccionBcp"
#End Region

#Region "auditoria"
    ''' <summary>
    ''' Audit keys follow the same exact-string lookup. None of them is checked against the
    ''' configuration until its first use.
    ''' </summary>
    Public Shared DaoAuditoria As String = "DaoAuditoria"
    Public Shared DaoObjetivoAuditoria As String = "DaoObjetivoAuditoria"
    Public Shared DaoPlanAuditoria As String = "DaoPlanAuditoria"
    ''' <summary>
    ''' DaoGuiaCumplimientoControl is separate from DaoGuiaCumplimientoRequerimiento and
    ''' DaoGuiaCumplimientoNorma. The suffix is the only thing that tells the three apart.
    ''' </summary>
    Public Shared DaoGuiaCumplimientoControl As String = "DaoGuiaCumplimientoControl"
    Public Shared DaoEstudioOficinaAuditoria As String = "DaoEstudioOficinaAuditoria"
    Public Shared DaoMotivoIncumplimientoSGR As String = "DaoMotivoIncumplimientoSGR"
    Public Shared DaoHallazgoCumplimientoControl As String = "DaoHallazgoCumplimientoControl"
    ''' <summary>
    ''' DaoAccionTratamientoControlSGR is a different key from DaoAccionTratamiento. Choosing
    ''' between them depends solely on which field the caller passes.
    ''' </summary>
    Public Shared DaoAccionTratamientoControlSGR As String = "DaoAccionTratamientoControlSGR"

    Public Shared DaoCapitulo As String = "DaoCapitulo"
    Public Shared DaoNorma As String = "DaoNorma"
    Public Shared DaoOficinaAuditoria As String = "DaoOficinaAuditoria"
    Public Shared DaoCapituloOficinaAuditoria As String = "DaoCapituloOficinaAuditoria"
    Public Shared DaoGuiaCumplimientoNorma As String = "DaoGuiaCumplimientoNorma"
    Public Shared DaoAreaAuditoria As String = "DaoAreaAuditoria"
    Public Shared DaoHallazgoCumplimientoNorma As String = "DaoHallazgoCumplimientoNorma"
    Public Shared DaoPlanMejoramientoAuditoria As String = "DaoPlanMejoramientoAuditoria"
    Public Shared DaoAccionMejoramientoAuditoria As String = "DaoAccionMejoramientoAuditoria"
    Public Shared DaoRecordatorioAuditoria As String = "DaoRecordatorioAuditoria"
    ''' <summary>
    ''' A new data-access object needs both a field here and an object definition under the
    ''' identical name in the Spring configuration. Without the definition, the first
    ''' ObtenerServicio call for it throws.
    ''' </summary>
    Public Shared DaoMotivoEstadoAccionAuditoria As String = "DaoMotivoEstadoAccionAuditoria"

#End Region

End Class
