' Declares the business-logic contract for running a monitoring cycle over one company's plan. The
' region headers group its members into steps: choosing offices and areas, generating and
' answering compliance guides per requirement, recording reasons for noncompliance, viewing
' existing protection, history and risk exposure, building improvement plans with reminders, and
' following execution. Data crosses the boundary as typed DataSets and Integer identifiers, with
' idMonitoreoBcp scoping one monitoring and idEmpresa one company. Every member named Calcular… or
' ActualizarEstado… is a Sub, so its effect reaches the caller through later queries or stored
' data, not a return value. Many signatures are all-Integer in differing orders, so arguments must
' be matched by name.
Namespace BCP
    ''' <summary>
    ''' Arguments are passed ByVal, but a DataSet is a reference type, so an implementation that
    ''' edits rows of a passed dataset changes the caller's object too; a caller that must keep its
    ''' copy unchanged should pass a copy.
    ''' </summary>
    Public Interface IMonitoreoBcp
        
#Region "Cargue y Actualizacion Estado de Monitoreo"

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta los datos de un Monitoreo Bcp, ejecuta lógica
        ''' de permisos para abrir nuevamente un monitoreo o continuar
        ''' que ya existe, en todos los casos se crea un monitoreo vigente
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Dataset con el monitoreo a consultar</returns>
        ''' -------------------------------------------------------------
        Function CargarMonitoreoActualDeBcp(ByVal idEmpresa As Integer) As DsMonitoreoBcp
        
        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Actualiza el estado de un monitoreo de bcp
        ''' </summary>
        ''' <param name="idMonitoreo">Identificador de Monitoreo</param>
        ''' <param name="estado">Nuevo estado</param>
        ''' -------------------------------------------------------------
        Sub ActualizarEstadoMonitoreoBcpPorIdMonitoreo(ByVal idMonitoreo As Integer, _
                                                ByVal estado As Integer)

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Copia la información del monitoreo actual, evalúa si será un plan nuevo
        ''' o existente y crea un monitoreo de cumplimiento vigente
        ''' </summary>
        ''' -------------------------------------------------------------
        Function AbrirNuevoMonitoreoDeCumplimiento(ByVal monitoreoActual As DsMonitoreoBcp)

#End Region

#Region "Paso 1: Seleccionar Areas a Verificar"

        ''' <summary>
        ''' The step 1 members share the DsOficinaMonitoreoBcp shape. The query returns it for one
        ''' idMonitoreoBcp, and the save and print-selection Subs accept it back, so a caller can
        ''' read the selection, mark rows and return the same dataset.
        ''' </summary>
        Sub GuardarOficinaDeMonitoreo(ByVal areaOficina As DsOficinaMonitoreoBcp)
        Function ConsultarAreasOficinasSeleccionadasParaMonitoreo(ByVal idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp
        ''' <summary>
        ''' There is no separate monitoring or company argument here, so whatever identifies the
        ''' rows to update has to travel inside the dataset passed in.
        ''' </summary>
        Sub ActualizarSeleccionImprimirOficinaAreaPorMonitoreo(ByVal areasOficinas As DsOficinaMonitoreoBcp)

#End Region

#Region "Paso 2: Guias de cumplimiento a requerimientos"
        
        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Se ejecuta al hacer clic en el boton Generar guias de cumplimiento
        ''' Para cada oficina agrega las actividades claves evaluadas que tiene
        ''' requerimientos sin responder y si no existen, inserta el info. de 
        ''' cada requerimiento como una pregunta a responder
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la Empresa</param>
        ''' <param name="idMonitoreoBcp">Identificador del Monitoreo</param>
        ''' -------------------------------------------------------------
        Function GenerarGuiasCumplimientoRequerimientosSinResponder(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento
        ''' <summary>
        ''' Together with the next member, this narrows the guide produced by
        ''' GenerarGuiasCumplimientoRequerimientosSinResponder. It first lists activities for one
        ''' office, and the next member lists requirements for one office and activity pair. Both
        ''' are scoped to idMonitoreoBcp and return the same DsGuiaCumplimientoRequerimiento type as
        ''' the generator.
        ''' </summary>
        Function ConsultarActividadesClaveParaGuiaPorIdOficina(ByVal idOficina As Integer, ByVal idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento
        Function ConsultarReqDeGuiaPorOficinaAndActividadAndMonitoreo(ByVal idOficina As Integer, ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento
        ''' <summary>
        ''' This has the same argument shape as GuardarRespuestaDePreguntaGuiaBcp further down. Both
        ''' key the answer by the guide row identifier alone, with no monitoring or company
        ''' argument, so a wrong row id is not caught by any other parameter.
        ''' </summary>
        Sub GuardarRtaDePreguntaGuiaParaBcp(ByVal idGuiaCumplimientoRequerimiento As Integer, _
                                            ByVal idRespuestaEmpresa As Integer, _
                                            ByVal txtComentario As String)
        ''' <summary>
        ''' Unlike EliminarMotivoIncumplimiento, which takes only a reason id, this removal is keyed
        ''' by guide row plus monitoring. Those are the same two keys that
        ''' ConsultarMotIncumplimientoBcpPorGuiaAndMonitoreo uses to list the reasons.
        ''' </summary>
        Sub EliminarRelacionConMotivoIncumplimientoBcp(ByVal idGuiaCumplimientoRequerimiento As Integer, ByVal idMonitoreoBcp As Integer)
        ''' <summary>
        ''' This is the batch counterpart of the per-row answer saves. It receives a whole
        ''' DsGuiaCumplimientoRequerimiento rather than one row id, so every row the caller leaves
        ''' in the dataset is offered for saving.
        ''' </summary>
        Sub GuardarEvaluacionMonitoreoCumplimientoPorRequerimiento(ByVal dsGuiaCumplimiento As DsGuiaCumplimientoRequerimiento)
        ''' <summary>
        ''' The activity-level update needs activity, monitoring and office together. The office and
        ''' area variants further down take only idMonitoreoBcp, so their scope is the whole
        ''' monitoring rather than one office or activity.
        ''' </summary>
        Sub ActualizarProteccionExistentePorActividad(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer, ByVal idOficina As Integer)


        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta la información asociada a una fila de una guia dada
        ''' su identificador
        ''' </summary>
        ''' <param name="idGuia">Dado el identificador de una fila de guia de cumplimiento</param>
        ''' <returns>Retorna un DataSet con la información de una fila de guia</returns>
        ''' -------------------------------------------------------------
        Function ConsultarFilaGuiaCumplimientoReqPoridGuia(ByVal idGuia As Integer) As DsGuiaCumplimientoRequerimiento
        
        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta los datos asociados a los motivos seleccionados por
        ''' oficina+actividad de incumplimiento de un requerimiento de BCP verificado
        ''' </summary>
        ''' <param name="idGuia">Identificador de la guia</param>
        ''' <param name="idMonitoreoBcp">Identificador del monitoreo</param>
        ''' <returns>Retorna un DataSet con los motivos de incumplimiento</returns>
        ''' -------------------------------------------------------------
        Function ConsultarMotIncumplimientoBcpPorGuiaAndMonitoreo(ByVal idGuia As Integer, _
                                                                ByVal idMonitoreoBcp As Integer) As DsMotivoIncumplimientoBcp
        
        ''' <summary>
        ''' The reason is deleted by its own identifier alone; nothing ties the call to a monitoring
        ''' or guide row.
        ''' </summary>
        Sub EliminarMotivoIncumplimiento(ByVal idMotivoIncBcp As Integer)
        ''' <summary>
        ''' The office-to-reason relation is saved from a DsMotivoIncumplimientoBcp, the same type
        ''' that ConsultarMotIncumplimientoBcpPorGuiaAndMonitoreo and CargarMotivoIncBcpPorId
        ''' return.
        ''' </summary>
        Sub GuardarRelOficinaMotivoIncumplimientoBcp(ByVal dsMotivo As DsMotivoIncumplimientoBcp)
        
        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Edita la respuesta y comentario que el usuario seleccionó
        ''' para una pregunta en una guia
        ''' </summary>
        ''' <param name="idGuia">Indicador de la guia a editar</param>
        ''' <param name="idRespuestaEmpresa">Identificador de la respuesta</param>
        ''' <param name="Comentario">Comentario por el usuario</param>
        ''' -------------------------------------------------------------
        Sub GuardarRespuestaDePreguntaGuiaBcp(ByVal idGuia As Integer, _
                                            ByVal idRespuestaEmpresa As Integer, _
                                            ByVal Comentario As String)
        
        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta los datos asociados al motivo de incumplimiento que se requiere
        ''' editar
        ''' </summary>
        ''' <param name="idMotivoIncBcp">Identificador del motivo</param>
        ''' <returns>Retorna el DataSet con los motivos encontrados</returns>
        ''' -------------------------------------------------------------
        Function CargarMotivoIncBcpPorId(ByVal idMotivoIncBcp As Integer) As DsMotivoIncumplimientoBcp
        ''' <summary>
        ''' This pairs with CargarMotivoIncBcpPorId above: load one reason by id, edit its rows, and
        ''' hand the same dataset back here.
        ''' </summary>
        Sub GuardarMotivoIncBcp(ByVal motivo As DsMotivoIncumplimientoBcp)
        
        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta el identificador de una empresa dado el identificador 
        ''' de un monitoreo de BCP
        ''' </summary>
        ''' <param name="idMonitoreoBcp">Identificador del Monitoreo</param>
        ''' <returns>Retorna un DataSet con el identificador de la empresa</returns>
        ''' -------------------------------------------------------------
        Function ConsultarEmpresaPorIdMonitoreo(ByVal idMonitoreoBcp As Integer) As DsMonitoreoBcp
        
        ''' <summary>
        ''' Scoped by monitoring only; compare the activity variant above, which also needs office
        ''' and activity.
        ''' </summary>
        Sub ActualizarProteccionExistentePorOficina(ByVal idMonitoreoBcp As Integer)
        Sub ActualizarProteccionExistentePorArea(ByVal idMonitoreoBcp As Integer)
        ''' <summary>
        ''' The step-state Subs in this region take idEmpresa and no monitoring id. This differs
        ''' from the data calls beside them, which are keyed by idMonitoreoBcp.
        ''' </summary>
        Sub ActualizarEstadoSeleccionOficinasParaMonitoreo(ByVal idEmpresa As Integer)
        ''' <summary>
        ''' The new state arrives as a plain Integer with no enumeration type, so the contract
        ''' itself does not restrict which values may be passed.
        ''' </summary>
        Sub ActualizarEstadoResponderGuiaMonitoreo(ByVal idEmpresa As Integer, _
                                                ByVal estado As Integer)
        ''' <summary>
        ''' The report returns the same DsGuiaCumplimientoRequerimiento type as the guide generator
        ''' and the guide queries, so it can be consumed the same way.
        ''' </summary>
        Function GenerarReporteGuiasBcpDiligenciadas(ByVal idEmpresa As Integer, _
                                                    ByVal idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento
        Sub ActualizarEstadoGuiaBcpDiligeniada(ByVal idEmpresa As Integer)

#End Region

#Region "Paso 3. Analizar Información de Responsables "
        ''' <summary>
        ''' This lists the reasons across a whole monitoring.
        ''' ConsultarNumVecesDeMotivoIncumplimientoPorOficina below instead returns a bare Integer
        ''' count for one office and reason, with no monitoring argument.
        ''' </summary>
        Function ConsultarMotivosIncumplimientoReqBcpPorIdMonitoreo(ByVal idMonitoreoBcp As Integer) As DsMotivoIncumplimientoBcp

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta el número de veces que un motivo se ha seleccionado por
        ''' diferentes actividades repectivaes a una oficina
        ''' </summary>
        ''' <param name="idOficina">Identificador de la oficina</param>
        ''' <param name="idMotivoIncumplimientoBcp">Identificador del motivo</param>
        ''' <returns>Retorna el total de veces seleccionado un mismo motivo
        ''' por una misma oficina</returns>
        ''' -------------------------------------------------------------
        Function ConsultarNumVecesDeMotivoIncumplimientoPorOficina(ByVal idOficina As Integer, ByVal idMotivoIncumplimientoBcp As Integer) As Integer
        ''' <summary>
        ''' Closes step 3 with a state Sub keyed by company alone, like the state Subs of step 2.
        ''' </summary>
        Sub ActualizarEstadoDeAnalisisIncumplimientosBcp(ByVal idEmpresa As Integer)

#End Region

#Region "Paso: Ver Proteccion Existente"

        ''' <summary>
        ''' The four Calcular…ParaHistorico Subs share the signature (idEmpresa, idMonitoreoBcp) and
        ''' return nothing. They differ only in grain: area type, key activity, category, and
        ''' category with model change.
        ''' </summary>
        Sub CalcularPromedioPEyRRParaHistoricoPorTipoArea(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        ''' <summary>
        ''' Each "Ver Proteccion Existente" view follows one pattern. A top-level list is keyed by
        ''' company and monitoring, sub-lists are keyed by one entity id, and requirement lists of
        ''' type DsRequerimientoBcp are keyed by a pair of entity ids plus monitoring.
        ''' </summary>
        Function ConsultarProteccionExtenteDeTiposAreaEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo
        Sub CalcularPromedioPEyRRParaHistoricoPorActividadClave(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        Sub CalcularPromedioPEyRRParaHistoricoPorCategoria(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        ''' <summary>
        ''' This has exactly the same signature as the plain category variant above, so the
        ''' arguments cannot tell the two apart; the caller decides which one applies.
        ''' </summary>
        Sub CalcularPromedioPEyRRParaHistoricoPorCategoriaConCambioModelo(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        Function ConsultarProteccionExtenteDeActividadesPorTipoAreaEnMonitoreoActual(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo
        ''' <summary>
        ''' The argument order is activity, then area type, then monitoring. Because all three are
        ''' Integer, swapping them still compiles.
        ''' </summary>
        Function ConsultarRequerimientosAsociadosActividadAndTipoAreaEnMonitoreoActual(ByVal idActividadCritica As Integer, ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp
        Function ConsultarProteccionExtenteDeCategoriasPorTipoAreaEnMonitoreoActual(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo
        Function ConsultarRequerimientosAsociadosACategoriaAndTipoAreaEnMonitoreoActual(ByVal idCategoriaBcp As Integer, ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp

        ''' <summary>
        ''' This step-state Sub takes only idEmpresa.
        ''' </summary>
        Sub ActualizarEstadoPasoVerPEPorTipoArea(ByVal idEmpresa As Integer)

        ''' <summary>
        ''' This is the area view. It follows the same top-level, sub-list and requirement-pair
        ''' pattern as the area-type view, with results in DsAreaMonitoreoBcp.
        ''' </summary>
        Function ConsultarProteccionExtenteDeAreasEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp
        Sub ActualizarEstadoPasoVerPEPorArea(ByVal idEmpresa As Integer)
        Function ConsultarProteccionExtenteDeActividadesPorAreaEnMonitoreoActual(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp
        Function ConsultarProteccionExtenteDeCategoriasPorAreaEnMonitoreoActual(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp
        Function ConsultarRequerimientosAsociadosActividadAndAreaEnMonitoreoActual(ByVal idActividadCritica As Integer, ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp
        Function ConsultarRequerimientosAsociadosACategoriaAndAreaEnMonitoreoActual(ByVal idCategoriaBcp As Integer, ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp

        ''' <summary>
        ''' Unlike the other top-level lists, the office view is keyed by idArea rather than
        ''' idEmpresa, so offices are reached from one area at a time.
        ''' </summary>
        Function ConsultarProteccionExtenteDeOficinasEnMonitoreoActual(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp
        Function ConsultarProteccionExtenteDeActividadesPorOficinaEnMonitoreoActual(ByVal idOficina As Integer, ByVal idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp
        Function ConsultarRequerimientosAsociadosActividadAndOficinaEnMonitoreoActual(ByVal idActividadCritica As Integer, ByVal idOficina As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp
        Function ConsultarProteccionExtenteDeCategoriasPorOficinaEnMonitoreoActual(ByVal idOficina As Integer, ByVal idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp
        Function ConsultarRequerimientosAsociadosCategoriaAndOficinaEnMonitoreoActual(ByVal idCategoriaBcp As Integer, ByVal idOficina As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp

        ''' <summary>
        ''' In the category view, the sub-lists drill down to activities and to areas, rather than
        ''' to activities and categories as in the other views.
        ''' </summary>
        Function ConsultarProteccionExtenteDeCategoriasEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp
        Sub ActualizarEstadoPasoVerPEPorCategoria(ByVal idEmpresa As Integer)
        Function ConsultarProteccionExtenteDeActividadesPorCategoriaEnMonitoreoActual(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp
        Function ConsultarProteccionExtenteDeAreasPorCategoriaEnMonitoreoActual(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp
        Function ConsultarRequerimientosAsociadosActividadAndCategoriaEnMonitoreoActual(ByVal idActividadCritica As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp
        ''' <summary>
        ''' The argument order here follows the name (area, then category). The
        ''' activity-and-category lookup just above puts the activity first.
        ''' </summary>
        Function ConsultarRequerimientosAsociadosAreaAndCategoriaEnMonitoreoActual(ByVal idArea As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp

        ''' <summary>
        ''' The key-activity view returns DsActividadMonitoreo at every level and drills down to
        ''' areas and categories.
        ''' </summary>
        Function ConsultarProteccionExistenteDeActividadesClaveEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo
        Sub ActualizarEstadoPasoVerPEPorActividadClave(ByVal idEmpresa As Integer)
        Function ConsultarProteccionExistenteDeAreasPorActividadEnMonitoreoActual(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo
        ''' <summary>
        ''' The name lists area before activity, but the first argument is idActividadCritica and
        ''' the second is idArea. Passing them in name order compiles and swaps the keys.
        ''' </summary>
        Function ConsultarRequerimientosAsociadosAreaAndActividadClaveEnMonitoreoActual(ByVal idActividadCritica As Integer, ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp
        Function ConsultarProteccionExistenteDeCategoriasPorActividadEnMonitoreoActual(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo
        ''' <summary>
        ''' As in the area lookup above, the first argument is the activity even though the name
        ''' lists category first.
        ''' </summary>
        Function ConsultarRequerimientosAsociadosCategoriaAndActividadClaveEnMonitoreoActual(ByVal idActividadCritica As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp

#End Region

#Region "Paso: Visualizar Historico de Monitoreos Anteriores"

        ''' <summary>
        ''' These four queries take only idEmpresa and list entities that appear in past
        ''' monitorings. They feed the ids used by the per-entity history queries below.
        ''' </summary>
        Function ConsultarTipoAreasQueHanSidoMonitoreadas(ByVal idEmpresa As Integer) As DsTipoAreaMonitoreo
        Function ConsultarAreasQueHanSidoMonitoreadas(ByVal idEmpresa As Integer) As DsAreaMonitoreoBcp
        Function ConsultarActividadesQueHanSidoMonitoreadas(ByVal idEmpresa As Integer) As DsActividadMonitoreo
        Function ConsultarCAtegoriasQueHanSidoMonitoreadas(ByVal idEmpresa As Integer) As DsCategoriaMonitoreoBcp
        ''' <summary>
        ''' The history queries take a single entity id, with no company or monitoring argument, so
        ''' the scope of the history is set by the entity alone.
        ''' </summary>
        Function ConsultarHistoricoMonitoreosPorTipoArea(ByVal idTipoArea As Integer) As DsHistoricoMonitoreo
        Function ConsultarHistoricoMonitoreosPorArea(ByVal idArea As Integer) As DsHistoricoMonitoreo
        Function ConsultarHistoricoMonitoreosPorActividadClave(ByVal idActividadCritica As Integer) As DsHistoricoMonitoreo
        Function ConsultarHistoricoMonitoreosPorCategoria(ByVal idCategoriaBcp As Integer) As DsHistoricoMonitoreo
        ''' <summary>
        ''' This is the state Sub for the history step, keyed by company.
        ''' </summary>
        Sub ActualizarEstadoPasoVerHistoricoMonitoreos(ByVal idEmpresa As Integer)


        ''' <summary>
        ''' The office history uses the same single-id shape as the other history queries.
        ''' </summary>
        Function ConsultarHistoricoMonitoreosPorOficina(ByVal idOficina As Integer) As DsHistoricoMonitoreo

#End Region

#Region "Paso: Ver Exposición al Riesgo Actual - ERP"

        ''' <summary>
        ''' Exposure lookups for one entity and category take the entity id first, then the
        ''' category, then the monitoring. They return the monitoring dataset type of the entity,
        ''' not of the category.
        ''' </summary>
        Function ConsultarExpoRiesgoDeAreaPorCategoria(ByVal idArea As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp
        Function ConsultarExpoRiesgoDeTipoAreaPorCategoria(ByVal idTipoArea As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo
        ''' <summary>
        ''' The area-type, activity and category selections return the plain catalog types
        ''' (DsTipoArea, DsActividadCritica, DsCategoriaBcp) and take company plus monitoring. The
        ''' area selection returns DsAreaMonitoreoBcp and takes only idMonitoreoBcp.
        ''' </summary>
        Function ConsultarTiposAreaSeleccionadasEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoArea
        Function ConsultarAreasSeleccionadasEnMonitoreoActual(ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp
        Function ConsultarActividadesSeleccionadasEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadCritica
        Function ConsultarCategoriasSeleccionadasEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsCategoriaBcp

        ''' <summary>
        ''' These are the state Subs for the exposure views, keyed by company.
        ''' </summary>
        Sub ActualizarEstadoPasoVerExpoRiesgoPorTipoArea(ByVal idEmpresa As Integer)
        Sub ActualizarEstadoPasoVerExpoRiesgoPorArea(ByVal idEmpresa As Integer)
        ''' <summary>
        ''' This stores a total for one area type and monitoring without returning it. The ranking
        ''' queries below are the returning side of this step.
        ''' </summary>
        Sub GuardarValorTotalExpoRiesgoPorTipoArea(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer)

        ''' <summary>
        ''' This ranks categories for company and monitoring. The area-type ranking just below needs
        ''' only the monitoring id.
        ''' </summary>
        Function ConsultarRankingExpoRiesgoPorCategoria(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp
        Function ConsultarRankingExpoRiesgoPorTipoAreaEnMonitoreoActual(ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo

        ''' <summary>
        ''' The area equivalents of the area-type save and rankings, with the same argument shapes.
        ''' </summary>
        Sub GuardarValorTotalExpoRiesgoPorArea(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer)
        Function ConsultarRankingExpoRiesgoPorCategoriaVistaPorArea(ByVal idEmpresa As Integer, ByVal idMonitoreobcp As Integer) As DsCategoriaMonitoreoBcp
        Function ConsultarRankingExpoRiesgoPorAreaEnMonitoreoActual(ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp

        ''' <summary>
        ''' The activity equivalents, with the same pattern: a per-category lookup, a total save, a
        ''' category ranking and an activity ranking.
        ''' </summary>
        Function ConsultarExpoRiesgoDeActividadPorCategoria(ByVal idActividadCritica As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo
        Sub GuardarValorTotalExpoRiesgoPorActividad(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer)
        Function ConsultarRankingExpoRiesgoPorCategoriaVistaPorActividad(ByVal idEmpresa As Integer, ByVal idMonitoreobcp As Integer) As DsCategoriaMonitoreoBcp
        Function ConsultarRankingExpoRiesgoPorActividadEnMonitoreoActual(ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo

        ''' <summary>
        ''' This is the state Sub for the activity exposure view, keyed by company.
        ''' </summary>
        Sub ActualizarEstadoPasoVerExpoRiesgoPorActividad(ByVal idEmpresa As Integer)

        ''' <summary>
        ''' The exposure histories take a single entity id, except the category history below, which
        ''' also takes idMonitoreoBcp.
        ''' </summary>
        Function ConsultarHistoricoMonitoreosExpoRiesgoPorTipoArea(ByVal idTipoArea As Integer) As DsHistoricoMonitoreo
        Function ConsultarHistoricoMonitoreosExpoRiesgoPorArea(ByVal idArea As Integer) As DsHistoricoMonitoreo
        Function ConsultarHistoricoMonitoreosExpoRiesgoPorActividadClave(ByVal idActividadCritica As Integer) As DsHistoricoMonitoreo
        ''' <summary>
        ''' This is the one history query in this region with a second argument, the monitoring id.
        ''' </summary>
        Function ConsultarHistoricoMonitoreosExpoRiesgoPorCategoria(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsHistoricoMonitoreo
        ''' <summary>
        ''' Keyed by company, like the other state Subs.
        ''' </summary>
        Sub ActualizarEstadoPasoVerHistoricoMonitoreosExpoRiesgo(ByVal idEmpresa As Integer)

#End Region

#Region "Paso: Acciones de Mejoramiento"

        ''' <summary>
        ''' The state for the step that draws on the previous monitoring's actions is keyed by
        ''' company. The matching data comes from ConsultarAccionesMejDeMonitoreoAnterior, which
        ''' takes a monitoring id.
        ''' </summary>
        Sub ActualizarEstadoPasoAccionesMejDeMonitoreoAnterior(ByVal idEmpresa As Integer)
        ''' <summary>
        ''' This lists activities selected in the current monitoring, in the DsActividadMonitoreo
        ''' shape used by the plan queries below.
        ''' </summary>
        Function ConsultarPEActividadesSeleccionadasEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo

        ''' <summary>
        ''' This returns a DsPlanMejoramientoBcp for one activity and monitoring.
        ''' AdicionarActividadEnPlanMejoramientoBcp returns nothing, so this query is how a caller
        ''' can see the plan row for that pair.
        ''' </summary>
        Function ConsultarExistenciaDeActividadEnPlanMejoramientoBcp(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As DsPlanMejoramientoBcp
        ''' <summary>
        ''' The argument order is company, monitoring, activity. The delete below is ordered plan
        ''' id, monitoring, company, and takes no activity.
        ''' </summary>
        Sub AdicionarActividadEnPlanMejoramientoBcp(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer)
        ''' <summary>
        ''' The removal is keyed by plan id rather than by activity, so the caller first needs the
        ''' plan id, for example from the existence query above.
        ''' </summary>
        Sub EliminarActividadEnPlanMejoramientoBcp(ByVal idPlanMejoramientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idEmpresa As Integer)
        Function ConsultarActividadesQueRequierenPlanMejoramiento(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo
        ''' <summary>
        ''' Despite "Actividad" in the name, the key is idPlanMejoramientoBcp.
        ''' </summary>
        Function ConsultarAccionesDeMejoramientoAsociadasActividad(ByVal idPlanMejoramientoBcp As Integer) As DsAccionMejoramientoBcp
        Function ConsultaAccionMejoramientoBcpPorId(ByVal idAccionMejoramientoBcp As Integer) As DsAccionMejoramientoBcp
        ''' <summary>
        ''' This Function has no As clause, so its declared return type is Object, and callers must
        ''' convert whatever comes back.
        ''' </summary>
        Function GuardarAccionMejoramientoBcp(ByVal accionMejoramiento As DsAccionMejoramientoBcp)
        ''' <summary>
        ''' The reasons are found through the plan id plus monitoring, not through an activity id.
        ''' </summary>
        Function ConsultarMotivosIncumplimientoPorActividadEnMonitoreoActual(ByVal idPlanMejoramientoBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsMotivoIncumplimientoBcp
        Function ConsultarDatosActividadPorIdPlanMejoramientoBcp(ByVal idPlanMejoramientoBcp As Integer) As DsActividadCritica
        ''' <summary>
        ''' This lists actions at company level for one monitoring, across all plans.
        ''' </summary>
        Function ConsultarAccionesDeMejoramientoPorEmpresa(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsAccionMejoramientoBcp

        ''' <summary>
        ''' Unlike the other state Subs, this one takes the monitoring id as well as the company.
        ''' </summary>
        Sub ActulizarEstadoPasoDefinicionPlanMejoramiento(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)

#End Region

#Region "Paso: Planeacion y Seguimiento"
        ''' <summary>
        ''' The actualizarEstado flag means this query may carry a side effect. The execution-step
        ''' query has the same flag, so pass False where only the list is wanted.
        ''' </summary>
        Function ConsultarActividadesParaPlaneacionSeguimientoBcp(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer, ByVal actualizarEstado As Boolean) As DsActividadMonitoreo
        ''' <summary>
        ''' The reminders for one action return DsRecordatorioBcp, the same type used for a single
        ''' reminder and for its alerted staff.
        ''' </summary>
        Function ConsultarAlertasAsociadasAccionMejoramiento(ByVal idAccionMejoramientoBcp As Integer) As DsRecordatorioBcp
        Sub GuardarPlaneacionSeguimientoAccionMejoramientoBcp(ByVal accionMejoramiento As DsAccionMejoramientoBcp)
        Function ConsultarRecordatorioBcpPorId(ByVal idAlertaBcp As Integer) As DsRecordatorioBcp
        Function ConsultarFuncionariosAlertadosPorRecordatorioBcp(ByVal idAlertaBcp As Integer) As DsRecordatorioBcp
        ''' <summary>
        ''' This is the only save in this region with an Integer result; the staff and delete calls
        ''' are keyed by idAlertaBcp.
        ''' </summary>
        Function GuardarRecordatorioBcp(ByVal recordatorio As DsRecordatorioBcp) As Integer
        Sub GuardarFuncionariosAlertados(ByVal funcionarioAlertado As DsRecordatorioBcp)
        ''' <summary>
        ''' This removes one staff-to-reminder link, while the next member removes the reminder by
        ''' id alone.
        ''' </summary>
        Sub EliminarRelacionRecordatorioFuncionario(ByVal idFuncionario As Integer, ByVal idAlertaBcp As Integer)
        Sub EliminarRecordatorio(ByVal idAlertaBcp As Integer)

#End Region

#Region "Paso: Ejecución y Seguimiento"

        ''' <summary>
        ''' This query carries the same actualizarEstado flag as the planning-step query.
        ''' </summary>
        Function ConsultarActividadesParaEjecucionSeguimiento(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer, ByVal actualizarEstado As Boolean) As DsActividadMonitoreo
        ''' <summary>
        ''' Effectiveness is saved from a DsActividadMonitoreo, the type the execution query
        ''' returns, so that result can be edited and passed back.
        ''' </summary>
        Sub GuardarEfectividadAccionesPorActividad(ByVal efectividadAcciones As DsActividadMonitoreo)
        ''' <summary>
        ''' State and comment go in as scalars keyed by the action id. GuardarSeleccionEstadoAccion
        ''' below takes a whole DsMotivoEstadoAccionBcp instead.
        ''' </summary>
        Sub GuardarEstadoDeAccionMejoramiento(ByVal idAccionMejoramientoBcp As Integer, ByVal idEstadoAccion As Integer, ByVal comentario As String)
        Function ConsultarMotivosDeEstadoPorAccionMejoramiento(ByVal idAccionMejoramientoBcp As Integer) As DsMotivoEstadoAccionBcp
        Sub GuardarSeleccionEstadoAccion(ByVal dsMotivoEstado As DsMotivoEstadoAccionBcp)
        ''' <summary>
        ''' Load one state reason by id, edit it, and save it through GuardarMotivoEstadoAccionBcp;
        ''' deletion is by the same id.
        ''' </summary>
        Function ConsultaMotivoEstadoAccionporId(ByVal idMotivoEstadoAccionBcp As Integer) As DsMotivoEstadoAccionBcp
        Sub GuardarMotivoEstadoAccionBcp(ByVal motivoEstado As DsMotivoEstadoAccionBcp)
        Sub EliminarMotivoEstadoAccionBcp(ByVal idMotivoEstadoAccionBcp As Integer)
        ''' <summary>
        ''' This returns a bare Integer count of actions in one state, scoped to one monitoring.
        ''' </summary>
        Function ConsultarNumeroAccionesMejoramientoPorIdEstadoAccion(ByVal idEstadoAccion As Integer, ByVal idMonitoreoBcp As Integer) As Integer

#End Region

#Region "Paso: Analizar Nueva Exposicion al Riesgo"

        ''' <summary>
        ''' This takes only idEmpresa and returns a DsModRiesgo.
        ''' </summary>
        Function ConsultarCambioEnModeloRiesgo(ByVal idEmpresa As Integer) As DsModRiesgo
        ''' <summary>
        ''' Each Calcular…AndCategoria Sub takes (idEmpresa, idMonitoreoBcp) and returns nothing.
        ''' Its numbers are read back through Obtener… members: a weighting (Decimal) and a ranking
        ''' (Integer) per entity, plus a total, weighting and ranking per category.
        ''' </summary>
        Sub CalcularExposicionARiesgoDeTipoAreaAndCategoria(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        ''' <summary>
        ''' Totals and weightings are Decimal and rankings are Integer throughout this region, so a
        ''' ranking cannot carry a fractional value.
        ''' </summary>
        Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaATipoArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Decimal
        Function ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaATipoArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Decimal
        Function ObtenerRankingExpoRiesgoPorCategoriaAsociadaATipoArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Integer
        ''' <summary>
        ''' This returns the plan's category data for one monitoring in the DsCategoriaMonitoreoBcp
        ''' shape used by the category views.
        ''' </summary>
        Function ConsultarDatosExposicionARiesgosDelPlanPorCategoria(ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp
        Function ObtenerPonderacionExpoRiesgoPorTipoSegunCategorias(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As Decimal
        Function ObtenerRankingExpoRiesgoPorTipoSegunCategorias(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As Integer
        ''' <summary>
        ''' The area counterpart of the area-type calculation, with the same argument shape.
        ''' </summary>
        Sub CalcularExposicionARiesgoDeAreaAndCategoria(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        Function ObtenerPonderacionExpoRiesgoPorAreaSegunCategorias(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As Decimal
        Function ObtenerRankingExpoRiesgoPorAreaSegunCategorias(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As Integer
        Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaAArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Decimal
        Function ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Decimal
        Function ObtenerRankingExpoRiesgoPorCategoriaAsociadaAArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Integer
        ''' <summary>
        ''' The activity counterpart, with the same argument shape.
        ''' </summary>
        Sub CalcularExposicionARiesgoDeActividadAndCategoria(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        Function ObtenerPonderacionExpoRiesgoPorActividadSegunCategorias(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As Decimal
        Function ObtenerRankingExpoRiesgoPorActividadSegunCategorias(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As Integer
        Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaAActividad(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Decimal
        Function ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAActividad(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Decimal
        Function ObtenerRankingExpoRiesgoPorCategoriaAsociadaAActividad(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Integer
        ''' <summary>
        ''' The requirement-level calculations add a third argument, the entity id, after company
        ''' and monitoring.
        ''' </summary>
        Sub CalcularExposicionARiesgoDeRequerimientosPorTipoArea(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer)
        ''' <summary>
        ''' Here the monitoring comes first and the area type second, the reverse of the view-step
        ''' queries above. Both are Integer, so a swap compiles.
        ''' </summary>
        Function ConsultarRequerimientosAsociadosATipoArea(ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As DsRequerimientoBcp
        ''' <summary>
        ''' This takes four Integers in the order requirement, category, monitoring, area type.
        ''' </summary>
        Function ConsultarExpoRiesgoDeRequerimientoPorCategoria(ByVal idRequerimientoBcp As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As DsTipoAreaMonitoreo
        ''' <summary>
        ''' The requirement argument is named idRequerimiento here and idRequerimientoBcp in the
        ''' ranking below. Only the name differs, and the position is the same.
        ''' </summary>
        Function ObtenerPonderacionExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(ByVal idRequerimiento As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As Decimal
        Function ObtenerRankingExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As Integer
        ''' <summary>
        ''' Category totals for requirements are scoped by category, monitoring and area type, in
        ''' that order.
        ''' </summary>
        Function ObtenerTotalExpoRiesgoDeCategoriaPorReqDeTipoArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As Decimal
        Function ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeTipoArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As Decimal
        Function ObtenerRankingExpoRiesgoDeCategoriaPorReqDeTipoArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As Integer
        ''' <summary>
        ''' The area counterpart of the requirement calculation: company, monitoring, then area.
        ''' </summary>
        Sub CalcularExposicionARiesgoDeRequerimientosPorArea(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer)
        ''' <summary>
        ''' The monitoring comes first and the area second, as in the area-type lookup above.
        ''' </summary>
        Function ConsultarRequerimientosAsociadosAArea(ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As DsRequerimientoBcp
        Function ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorArea(ByVal idRequerimientoBcp As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As DsAreaMonitoreoBcp
        Function ObtenerPonderacionExpoRiesgoDeReqAsociadoAreaSegunCategorias(ByVal idRequerimiento As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Decimal
        Function ObtenerRankingExpoRiesgoDeReqAsociadoAreaSegunCategorias(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Integer
        Function ObtenerTotalExpoRiesgoDeCategoriaPorReqDeArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Decimal
        Function ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Decimal
        Function ObtenerRankingExpoRiesgoDeCategoriaPorReqDeArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Integer
        ''' <summary>
        ''' The activity counterpart: company, monitoring, then activity.
        ''' </summary>
        Sub CalcularExposicionARiesgoDeRequerimientosPorActividad(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer)
        ''' <summary>
        ''' The monitoring comes first and the activity second.
        ''' </summary>
        Function ConsultarRequerimientosAsociadosAActividad(ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As DsRequerimientoBcp
        Function ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorActividad(ByVal idRequerimientoBcp As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As DsActividadMonitoreo
        Function ObtenerPonderacionExpoRiesgoDeReqAsociadoActividadSegunCategorias(ByVal idRequerimiento As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Decimal
        Function ObtenerRankingExpoRiesgoDeReqAsociadoActividadSegunCategorias(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Integer
        Function ObtenerTotalExpoRiesgoDeCategoriaPorReqDeActividad(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Decimal
        Function ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeActividad(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Decimal
        Function ObtenerRankingExpoRiesgoDeCategoriaPorReqDeActividad(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Integer

#End Region

#Region "Funciones Generales"

        ''' <summary>
        ''' This is the counterpart of CargarMonitoreoActualDeBcp, keyed by company and returning
        ''' DsMonitoreoBcp.
        ''' </summary>
        Function CargarMonitoreoAnteriorDeBcp(ByVal idEmpresa As Integer) As DsMonitoreoBcp
        ''' <summary>
        ''' This takes a monitoring id, not a company id, so the previous monitoring's id must be
        ''' supplied, for example from the dataset returned by CargarMonitoreoAnteriorDeBcp.
        ''' </summary>
        Function ConsultarAccionesMejDeMonitoreoAnterior(ByVal idMonitoreoBcp As Integer) As DsAccionMejoramientoBcp


#End Region


    End Interface
End Namespace
