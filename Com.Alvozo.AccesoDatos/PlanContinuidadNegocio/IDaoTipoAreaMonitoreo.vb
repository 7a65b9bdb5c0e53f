Imports Com.Alvozo.LogicaNegocio

Namespace PlanContinuidadNegocio
''' <summary>
''' Contract for exposure data of area types within a continuity-plan review. Most ids here are
''' plain Integer parameters in orders that vary between methods, so a swapped argument still
''' compiles.
''' </summary>
Public Interface IDaoTipoAreaMonitoreo

#Region "CU018-AC001-Visualizar el análisis de impacto al negocio"

    ''' <summary>
    ''' Obtener los tipos de areas que fueron analizadas en un plan de continuidad de negocio
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <param name="idMonitoreoBcp">Identificador del plan de continuidad de negocio</param>
    ''' <returns>Dataset que contiene los tipos de area</returns>
    Function ConsultarTiposAreaSeleccionadasParaMonitoreo(ByVal idEmpresa As Integer, _
                                                        ByVal idMonitoreoBcp As Integer) As DsTipoArea

#End Region

#Region "CU021-AC001- Realizar monitoreo del plan de continuidad de negocio"

    'GUARDAR EL FACTOR DE EXPOSICION DE RIESGO PARA UN TIPO DE AREA

#Region "Medir la exposición al riesgo por Área"

    ''' <summary>
    ''' Takes the caller's IDataBase, like the count, insert and update below, so all four can run
    ''' on one instance. It returns a typed dataset, not a scalar average.
    ''' </summary>
    Function CalcularValorPromedioDeProteccionExistentePorTipoAreaEnMonitoreo(ByVal idTipoArea As Integer, _
                                                                              ByVal idMonitoreoBcP As Integer, _
                                                                              ByVal db As IDataBase) As DsTipoAreaMonitoreo

    ''' <summary>
    ''' Zero means no row exists yet for this area type and review, so InsertarProteccionExistente
    ''' applies; any other count means ActualizarProteccionExistente applies.
    ''' </summary>
    Function ContarTipoAreaAndMonitoreoEnTipoAreaMonitoreoBcp(ByVal idTipoArea As Integer, _
                                                              ByVal idMonitoreoBcp As Integer, _
                                                              ByVal db As IDataBase) As Integer

    ''' <summary>
    ''' Declared without a return type, so it returns Object and callers must convert the result
    ''' themselves.
    ''' </summary>
    Function InsertarProteccionExistentePorTipoAreaEnMonitoreoActual(ByVal tipoAreaMonitoreo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow, _
                                                ByVal db As IDataBase)

    ''' <summary>
    ''' Declared without a return type, so it returns Object. It writes from the same row type as
    ''' the insert above.
    ''' </summary>
    Function ActualizarProteccionExistentePorTipoAreaEnMonitoreoActual(ByVal tipoAreaMonitoreo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow, _
                                        ByVal db As IDataBase)

    ''' <summary>
    ''' Scoped by company and review, not by area type, so it returns every area type of the review.
    ''' </summary>
    Function ConsultarProteccionExtenteDeTiposAreaEnMonitoreoActual(ByVal idEmpresa As Integer, _
                                        ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo

#Region "Procedimiento de Creación / Actualización de Sub Etapas asociadas a un área"

    ''' <summary>
    ''' Takes no IDataBase, so the count runs apart from any write made through the db argument of
    ''' the methods above.
    ''' </summary>
    Function ContarNumeroDeActividadesAsociadasPorTipoArea(ByVal idTipoArea As Integer, _
                                                           ByVal idMonitoreoBcP As Integer) As Integer

#Region "Desviaciones en Tipos de Área"

    ''' <summary>
    ''' Returns a dataset rather than an Integer, so callers read the count from its table.
    ''' </summary>
    Function ConsultarNumeroDeCategoriasAsociadasPorTipoArea(ByVal idTipoArea As Integer, _
                                                     ByVal idMonitoreoBcP As Integer) As DsTipoAreaMonitoreo

#End Region

    ''' <summary>
    ''' Argument order is area type, then review. The same order is used by the category query
    ''' further down.
    ''' </summary>
    Function ConsultarProteccionExtenteDeActividadesPorTipoAreaEnMonitoreoActual(ByVal idTipoArea As Integer, _
                                                                                 ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo

    ''' <summary>
    ''' All three ids are Integer: activity, then area type, then review.
    ''' </summary>
    Function ConsultarRequerimientosAsociadosActividadPorTipoArea(ByVal idActividadCritica As Integer, _
                                                                  ByVal idTipoArea As Integer, _
                                                                  ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp

#End Region

#Region "Procedimiento de Creación / Actualización de categoría asociada a un área"

    ''' <summary>
    ''' Area type first and review second, the same order as the activity query.
    ''' </summary>
    Function ConsultarProteccionExtenteDeCategoriasPorTipoAreaEnMonitoreoActual(ByVal idTipoArea As Integer, _
                                                                                ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo

    ''' <summary>
    ''' Category, then area type, then review. Swapping any two still compiles.
    ''' </summary>
    Function ConsultarRequerimientosAsociadosACategoriaPorTipoArea(ByVal idCategoriaBcp As Integer, _
                                                               ByVal idTipoArea As Integer, _
                                                               ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp

#End Region

#End Region

#Region "Información para reporte 'Area Prioritaria'"

    ''' <summary>
    ''' Filters only by company, so every area type monitored in any review is returned.
    ''' </summary>
    Function ConsultarTipoAreasQueHanSidoMonitoreadas(ByVal idEmpresa As Integer) As DsTipoAreaMonitoreo

    ''' <summary>
    ''' Takes no review id and returns the history across all reviews of one area type.
    ''' </summary>
    Function ConsultarHistoricoMonitoreosPorTipoArea(ByVal idTipoArea As Integer) As DsHistoricoMonitoreo

#End Region

#End Region

#Region "CU021-AC003- Medir la exposición real al riesgo(MER)"

#Region "Medir la exposición al riesgo por Área"

    ''' <summary>
    ''' Area type first and review second.
    ''' </summary>
    Function ConsultarRequerimientosAndValoresRtaAsociadosATipoArea(ByVal idTipoArea As Integer, _
                                                                    ByVal idMonitoreoBcp As Integer) As DsRequerimientoCategoria

#End Region

#Region "Medir la exposición al riesgo por Categoría asociada a un área"

    'GUARDAR EL FACTOR DE EXPOSICION DE RIESGO PARA UNA CATEGORIA DE RIESGO DE UN TIPO DE AREA

    'Consultar id del tipo de area en monitoreo_bcp
    Function ConsultarSiExisteFactorRiesgoDeTipoAreaAndCategoria(ByVal idTipoArea As Integer, _
                             ByVal idCategoriaBcp As Integer, _
                             ByVal idMonitoreoBcp As Integer) As Integer

    ''' <summary>
    ''' Takes no IDataBase, so it is a standalone write. Call it only when
    ''' ConsultarSiExisteFactorRiesgoDeTipoAreaAndCategoria found no row.
    ''' </summary>
    Sub GuardarFactorExpoRiesgoDeTipoAreaAndCategoria(ByVal factoresExposicionRiesgo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow)

    ''' <summary>
    ''' Counterpart of the insert above, for when the existence check found a row. It also takes no
    ''' IDataBase.
    ''' </summary>
    Sub ActualizarFactorExpoRiesgoDeTipoAreaAndCategoria(ByVal factoresExposicionRiesgo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow)


#End Region
#End Region

#Region "CU021-AC004 - Realizar el ordenamiento de la prioridad de atención de riesgos"

#Region "Asignar exposición total del riesgo por Área"

    'OBTENER EL VALOR DE LA EXPOSICION AL RIESGO TOTAL PARA UN TIPO DE AREA
    Function ObtenerTotalExpoRiesgoPorTipoArea(ByVal idTipoArea As Integer, _
                        ByVal idMonitoreoBcp As Integer) As Decimal

    ''' <summary>
    ''' The Decimal total goes last, after both ids.
    ''' </summary>
    Sub GuardarTotalFactorExpoRiesgoPorTipoArea(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer, ByVal valorExpoRiesgo As Decimal)

#End Region

#End Region

#Region "CU021-AC005 - Analizar el resultado del planeamiento de riesgos del Plan"

#Region "Analizar la exposición al riesgo del Plan por categoría"

    ''' <summary>
    ''' Keyed by review only, so it covers every category in the plan.
    ''' </summary>
    Function ConsultarFactorExpoDelPlanPorCategorias(ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp

#End Region

#Region "Analizar la exposición al riesgo del Plan por área"

    ''' <summary>
    ''' Keyed by review only, so it returns every area type of the plan.
    ''' </summary>
    Function ConsultarExposicionARiesgoDelPlanPorTipoArea(ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo

#End Region

#Region "Ranking de la exposición al riesgo por área"

    ''' <summary>
    ''' Keyed by review only. The ranking read here comes from positions saved with
    ''' GuardarRankingExposicionRiesgosDelPlanPorTipoArea.
    ''' </summary>
    Function ConsultarRankingExpoRiesgoPorTipoAreaEnMonitoreoActual(ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo

    ''' <summary>
    ''' Takes no review id and returns the exposure history of one area type across reviews.
    ''' </summary>
    Function ConsultarHistoricoMonitoreosExpoRiesgoPorTipoArea(ByVal idTipoArea As Integer) As DsHistoricoMonitoreo

#End Region

#Region "Analizar la exposición al riesgo por Área - Categoría"

    'Aquí se obtiene el valor de la exposicion al riesgo total para una categoria y un tipo de area

    Function ConsultarTotalExpoRiesgoPorTipoAreaEnMonitoreoActual(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo

    ''' <summary>
    ''' Has no area-type argument, so the total is keyed only by category and review.
    ''' </summary>
    Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaATipoArea(ByVal idCategoriaBcp As Integer, _
                      ByVal idMonitoreoBcp As Integer) As Decimal

    ''' <summary>
    ''' Area type, then category, then review.
    ''' </summary>
    Function ConsultarExposicionRiesgoDeUnacategoriaAndUnTipoArea(ByVal idTipoArea As Integer, _
                                   ByVal idCategoriaBcp As Integer, _
                                   ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo

#End Region

#Region "Calcular la exposición al riesgo por Área"

    'CALCULAR EL TOTAL DE LA EXPOSICION DE RIESGO DE UN TIPO DE AREA
    Function ObtenerTotalExpoRiesgoPorTipoAreaSegunCategorias(ByVal idTipoArea As Integer, _
                              ByVal idMonitoreoBcp As Integer) As Decimal

    'Consultar si el idtipoarea ya está relacionado en la tabla de exposicion
    'riesgo del monitoreo bcp(sumó y se calcula ponderación) - GUARDAR
    Function ContarTipoAreaEnTablaExpoRiesgoTipoArea(ByVal idTipoArea As Integer, _
                        ByVal idMonitoreoBcp As Integer) As Integer

    ''' <summary>
    ''' Use this when ContarTipoAreaEnTablaExpoRiesgoTipoArea returns nonzero, and GuardarExposicion
    ''' otherwise. The stored sum is the numerator of the weighting saved next. For example, a sum
    ''' of 30 against a plan maximum of 120 gives 0.25.
    ''' </summary>
    Sub ActualizarExposicionRiesgosDelPlanPorTipoArea(ByVal sumatoriaExpoRiesgo As Decimal, _
                          ByVal idTipoArea As Integer, _
                          ByVal idMonitoreoBcp As Integer)

    ''' <summary>
    ''' The sum comes first and the ids follow, the same order as the update above.
    ''' </summary>
    Sub GuardarExposicionRiesgosDelPlanPorTipoArea(ByVal sumatoriaExpoRiesgo As Decimal, _
                          ByVal idTipoArea As Integer, _
                          ByVal idMonitoreoBcp As Integer)
    'GUARDAR PONDERACION DE LA EXPOSICION DE RIESGOS DEL PLAN POR TIPO DE AREA
    'La fórmula es valor exposicion riesgo de area/valor maximo a pagar riesgo
    Sub GuardarPonderacionExposicionRiesgosDelPlanPorTipoArea(ByVal ponderacionExpoRiesgo As Decimal, _
                          ByVal idTipoArea As Integer, _
                          ByVal idMonitoreoBcp As Integer)

#End Region

#Region "Calcular el ranking de exposición al riesgo del Plan por Área"

    ''' <summary>
    ''' Ranking positions passed to GuardarRankingExposicionRiesgosDelPlanPorTipoArea follow the
    ''' order of this list. Read it only after the area totals are saved.
    ''' </summary>
    Function ConsultarExposicionRiesgosDelPlanPorTipoAreaDescendente(ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo

    'GUARDAR RANKING DE LA EXPOSICION DE RIESGOS DEL PLAN POR TIPO DE AREA
    'Aquí se va guardando la posicion del tipo de area, para guardar el ranking
    Sub GuardarRankingExposicionRiesgosDelPlanPorTipoArea(ByVal posicionTipoArea As Integer, _
                                  ByVal idTipoArea As Integer, _
                                  ByVal idMonitoreoBcp As Integer)

#End Region

    'Obtener la ponderacion de exposicion al riesgo por tipo segun categorias para un area    
    Function ObtenerPonderacionExpoRiesgoPorTipoSegunCategorias(ByVal idTipoArea As Integer, _
                                ByVal idMonitoreoBcp As Integer) As Decimal

    'Obtener el ranking de exposicion al riesgo por tipo segun categorias para un area    
    Function ObtenerRankingExpoRiesgoPorTipoSegunCategorias(ByVal idTipoArea As Integer, _
                                ByVal idMonitoreoBcp As Integer) As Integer

#End Region

#Region "CU021-AC006 - Monitorear el requerimientos de las actividades críticas"
#Region "Medir exposición al riesgo por requerimiento"

    'CAPTURAR LOS FACTORES DE EXPOSICION DE RIESGO PARA UN REQUERIMIENTO

    'Consultar el id del requerimiento en monitoreobcpreq
    Function ConsultarSiExisteFactorRiesgoDeRequerimientoPorTipoArea(ByVal factoresExposicionRiesgo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow) As Integer

    ''' <summary>
    ''' Takes the whole row, the same type given to
    ''' ConsultarSiExisteFactorRiesgoDeRequerimientoPorTipoArea. Call it when that check found
    ''' nothing.
    ''' </summary>
    Sub GuardarFactorExpoRiesgoDeRequerimientoPorTipoArea(ByVal factoresExposicionRiesgo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow)

    ''' <summary>
    ''' Update counterpart of the insert above, for when the existence check found a row.
    ''' </summary>
    Sub ActualizarFactorExpoRiesgoDeRequerimientoPorTipoArea(ByVal factoresExposicionRiesgo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow)

    'OBTENER EL VALOR DE LA EXPOSICION AL RIESGO TOTAL PARA UN REQUERIMIENTO ASOCIADO AL TIPO DE AREA PARA UNA CATEGORIA DE RIESGO

    'Calcular el total de la exposicion de riesgo para un requerimiento segun la categoria de riesgo
    Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeTipoArea(ByVal idCategoriaBcp As Integer, _
                                ByVal idMonitoreoBcp As Integer, _
                                ByVal idTipoArea As Integer) As Decimal


#End Region

#Region "Medir exposición al riesgo del Plan por Categoría y Área"

    'Consultar en la tabla de exposicion riesgo del monitoreo bcp que no esta esa categoria
    'para no se repita, alguien ya lo habia registrado y se va a guardar otro factor de
    'exposicion para esta categoria
    Function ContarCategoriaEnTablaExpoRiesgoReqCategoriaEnTipoArea(ByVal idCategoriaBcp As Integer, _
                              ByVal idMonitoreoBcp As Integer, _
                              ByVal idTipoArea As Integer) As Integer

    'GUARDAR EXPOSICION DE RIESGOS DEL PLAN POR REQUERIMIENTO
    'aqui se guarda la sumatoria de expoicion riesgo por categoria y requerimiento
    Sub GuardarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeTipoArea(ByVal sumatoriaExpoRiesgo As Decimal, _
                                  ByVal idCategoriaBcp As Integer, _
                                  ByVal idMonitoreoBcp As Integer, _
                                  ByVal idTipoArea As Integer)

    ''' <summary>
    ''' Use this when ContarCategoriaEnTablaExpoRiesgoReqCategoriaEnTipoArea returns nonzero, and
    ''' the Guardar variant otherwise. Order is sum, category, review, area type.
    ''' </summary>
    Sub ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeTipoArea(ByVal sumatoriaExpoRiesgo As Decimal, _
                          ByVal idCategoriaBcp As Integer, _
                          ByVal idMonitoreoBcp As Integer, _
                          ByVal idTipoArea As Integer)

#End Region

#Region "Medir exposición al riesgo por Área"

    ''' <summary>
    ''' Review comes first here and area type second, the reverse of most methods in this interface.
    ''' </summary>
    Function ConsultarRequerimientosAsociadosATipoArea(ByVal idMonitoreoBcp As Integer, _
                                       ByVal idTipoArea As Integer) As DsRequerimientoBcp

    'Va a calcular el total de la exposicion de riesgo para un requerimiento asociado a un Area
    Function ObtenerTotalExpoRiesgoPorReqDeTipoAreaSegunCategoria(ByVal idRequerimientoBcp As Integer, _
                              ByVal idMonitoreoBcp As Integer, _
                              ByVal idTipoArea As Integer) As Decimal

    ''' <summary>
    ''' Order is review, area type, requirement. This differs from the save and update methods,
    ''' which take requirement, review, area type.
    ''' </summary>
    Function ContarRequerimientoEnTablaExpoRiesgoRequerimientoEnTipoArea(ByVal idMonitoreoBcp As Integer, _
                                                        ByVal idTipoArea As Integer, _
                                                        ByVal idRequerimientoBcp As Integer) As Integer

    'GUARDAR EXPOSICION DE RIESGOS DEL PLAN por REQUERIMIENTO para un AREA
    Sub GuardarExposicionRiesgosDelPlanPorRequerimientoAsociadoATipoArea(ByVal sumatoriaExpoRiesgo As Decimal, _
                                  ByVal idRequerimientoBcp As Integer, _
                                  ByVal idMonitoreoBcp As Integer, _
                                  ByVal idTipoArea As Integer)

    Sub ActualizarExposicionRiesgosDelPlanPorRequerimientoAsociadoATipoArea(ByVal sumatoriaExpoRiesgo As Decimal, _
                          ByVal idRequerimientoBcp As Integer, _
                          ByVal idMonitoreoBcp As Integer, _
                          ByVal idTipoArea As Integer)


    ''' <summary>
    ''' Returns Decimal. Passing it to the Integer sum parameters above drops the fraction by
    ''' rounding.
    ''' </summary>
    Function ObtenerTotalExpoRiesgoPorRequerimientoDeTipoAreaSegunCategorias(ByVal idRequerimientoBcp As Integer, _
                                     ByVal idMonitoreoBcp As Integer, _
                                     ByVal idTipoArea As Integer) As Decimal


#End Region

#Region "Analizar la exposición al riesgo del Plan por requerimiento asociado a un área"

    'CALCULAR LA PONDERACION DE EXPOSISICION DE RIESGO USANDO LA FORMULA: Valor expoiscion riesgobcp/valor maximo pagado riesgo del plan
    Sub GuardarPonderacionExposicionRiesgosDelPlanPorArea(ByVal ponderacionExpoRiesgo As Decimal, _
                              ByVal idRequerimientoBcp As Integer, _
                              ByVal idMonitoreoBcp As Integer, _
                              ByVal idTipoArea As Integer)

    ''' <summary>
    ''' Review first, then area type. Requirement ranking positions follow this descending order.
    ''' </summary>
    Function ConsultarExposicionRiesgosDelPlanPorRequerimientoDeTipoAreaDescendente(ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As DsRequerimientoBcp

    'GUARDAR RANKING DE LA EXPOSICION DE RIESGOS DEL PLAN POR REQUERIMIENTO
    'Aquí se va guardando la posicion del requerimiento, para guardar el ranking
    Sub GuardarRankingExposicionRiesgosDelPlanPorReqDeTipoArea(ByVal posicionRequerimiento As Integer, _
                                  ByVal idRequerimientoBcp As Integer, _
                                  ByVal idMonitoreoBcp As Integer, _
                                  ByVal idTipoArea As Integer)

#End Region

    'Obtener la exposición al riesgos por requerimiento y por categoria de riesgo
    Function ConsultarExpoRiesgoDeRequerimientoPorCategoria(ByVal idRequerimientoBcp As Integer, ByVal idCategoriaBcp As Integer, _
                    ByVal idMonitoreoBcp As Integer, _
                    ByVal idTipoArea As Integer) As DsTipoAreaMonitoreo

    'Obtener la ponderacion de exposicion al riesgo por requerimiento asociado a un area y segun categorias
    Function ObtenerPonderacionExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(ByVal idRequerimiento As Integer, _
                         ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As Decimal

    'Obtener el ranking de exposicion al riesgo por requerimiento asociado a un area y segun categorias
    Function ObtenerRankingExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(ByVal idRequerimientoBcp As Integer, _
                                ByVal idMonitoreoBcp As Integer, _
                                ByVal idTipoArea As Integer) As Integer

#End Region
End Interface
End Namespace
