' Declares the data-access contract that the business-logic layer uses for business-continuity
' categories within a monitoring round. The contract covers several jobs: selecting categories,
' reading and storing existing protection per category, drilling down from a category to its
' activities, areas and requirements, and keeping monitoring history. Its largest part stores and
' reads risk-exposure figures for each category: a summed value, a weighting and a ranking
' position. These figures come in general, per-area and per-activity views, and in variants keyed
' by area type, area or activity. Members that take an IDataBase run against the database object
' the caller passes, so a caller can group several of them on one object. The other members take
' only ids or a row.
#Region "Importa"

Imports Com.Alvozo.LogicaNegocio

#End Region

Imports Com.Alvozo.Comunes

Namespace PlanContinuidadNegocio

#Region "Interfaz DaoCategoriaMonitoreo"

    ''' <summary>Interfaz que se encarga de conectar  la capa de logica de negocio con el acceso a datos contienen los 
    ''' metodos que tienen operaciones, consultas, actualizaciones, eliminaciones.(BCP).
    ''' Fecha de creación: 2009, 05, 28, 1:20 PM</summary>

    Public Interface IDaoCategoriaMonitoreo

#Region "Metodos Interfaz"

        ''' <summary>
        ''' Returns the categories chosen for one company's monitoring round as a DsCategoriaBcp,
        ''' keyed by both the company id and the monitoring id.
        ''' </summary>
        Function ConsultarCategoriasSeleccionadasParaMonitoreo(ByVal idEmpresa As Integer, _
                                      ByVal idMonitoreoBcp As Integer) As DsCategoriaBcp

        ''' <summary>
        ''' Takes the same parameters and returns the same type as the query above, so a caller can
        ''' switch between the two without other changes; the caller decides which one applies.
        ''' </summary>
        Function ConsultarCategoriasSeleccionadasParaMonitoreoConCambioModelo(ByVal idEmpresa As Integer, _
                                                                          ByVal idMonitoreoBcp As Integer) As DsCategoriaBcp

        ''' <summary>
        ''' Returns the average inside a DsCategoriaMonitoreoBcp rather than as a Decimal, so the
        ''' caller reads it from a row. It runs on the caller's database object, which lets it sit
        ''' between other writes on that object.
        ''' </summary>
        Function CalcularValorPromedioDeProteccionExistentePorCategoriaEnMonitoreo(ByVal idCategoriaBcp As Integer, _
                                      ByVal idMonitoreoBcp As Integer, ByVal db As IDataBase) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Returns an Integer count for one category and monitoring pair. The insert and update
        ''' below take the same row type and database object, so this count lets a caller pick
        ''' between them: for example, 0 for a new row and 1 or more for an existing one.
        ''' </summary>
        Function ContarCategoriaAndMonitoreoEnCategoriaMonitoreoBcp(ByVal idCategoriaBcp As Integer, _
                                  ByVal idMonitoreoBcp As Integer, ByVal db As IDataBase) As Integer

        ''' <summary>
        ''' No As clause is given, so under Visual Basic rules the declared return type is Object.
        ''' The method takes a whole typed row, not separate ids.
        ''' </summary>
        Function InsertarProteccionExistentePorCategoriaEnMonitoreoActual(ByVal categoriaMonitoreo As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow, ByVal db As IDataBase)

        ''' <summary>
        ''' Has the same signature as the insert above, with the same row type and database object
        ''' and an Object return. Only the choice of method separates creating a row from changing
        ''' one.
        ''' </summary>
        Function ActualizarProteccionExistentePorCategoriaEnMonitoreoActual(ByVal categoriaMonitoreo As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow, ByVal db As IDataBase)

        ''' <summary>
        ''' Reads existing protection for all of one company's categories in a monitoring round as a
        ''' whole dataset, with no database object, so it stands apart from any caller-held one.
        ''' </summary>
        Function ConsultarProteccionExtenteDeCategoriasEnMonitoreoActual(ByVal idEmpresa As Integer, _
                                  ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' The change-of-model counterpart of the protection query above, with identical parameters
        ''' and return type.
        ''' </summary>
        Function ConsultarProteccionExtenteDeCategoriasEnMonitoreoActualConCambioModelo(ByVal idEmpresa As Integer, _
                                                           ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Despite the count in its name, returns a DsActividadMonitoreo dataset, so any number has
        ''' to be read from its rows.
        ''' </summary>
        Function ContarNumeroDeActividadesAsociadasPorCategoria(ByVal idCategoriaBcp As Integer, _
                                                                ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo

        ''' <summary>
        ''' Returns a DsAreaMonitoreoBcp keyed by category and monitoring.
        ''' </summary>
        Function ConsultarNumeroDeCategoriasAsociadasPorCategoria(ByVal idCategoriaBcp As Integer, _
                                                                  ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp

        ''' <summary>
        ''' Gives protection per activity within one category. Its rows supply the activity id that
        ''' the requirements query below needs as its first argument.
        ''' </summary>
        Function ConsultarProteccionExistenteDeActividadesPorCategoriaEnMonitoreoActual(ByVal idCategoriaBcp As Integer, _
                                             ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Narrows to one activity inside one category and round, so all three ids have to match a
        ''' single pairing for rows to come back.
        ''' </summary>
        Function ConsultarRequerimientosAsociadosActividadPorCategoria(ByVal idActividadCritica As Integer, _
                                           ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp

        ''' <summary>
        ''' Mirrors the activity drill-down for areas: protection per area within one category and
        ''' round.
        ''' </summary>
        Function ConsultarProteccionExistenteDeAreasPorCategoriaEnMonitoreoActual(ByVal idCategoriaBcp As Integer, _
                                             ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Requirements for one area inside one category and round; it takes the same three-key
        ''' shape as the activity variant.
        ''' </summary>
        Function ConsultarRequerimientosAsociadosAreaPorCategoria(ByVal idArea As Integer, _
                                           ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp

        ''' <summary>
        ''' Takes only the company id, so the result covers every monitoring round, not just one.
        ''' </summary>
        Function ConsultarCategoriasQueHanSidoMonitoreadas(ByVal idEmpresa As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Gives history for one category across rounds; no monitoring id limits it.
        ''' </summary>
        Function ConsultarHistoricoMonitoreosPorCategoria(ByVal idCategoriaBcp As Integer) As DsHistoricoMonitoreo

        ''' <summary>
        ''' Looks up a single category by its id alone, without company or monitoring context.
        ''' </summary>
        Function ConsultarDatosCategoriaPorIdParaBcp(ByVal idCategoriaBcp As Integer) As DsCategoriaBcp

        ''' <summary>
        ''' Keyed by requirement and category, with no monitoring id, so the weight is per pairing
        ''' and not per round.
        ''' </summary>
        Function ConsultarPesoRequerimientoPorCategoria(ByVal idRequerimientoBcp As Integer, _
                                                        ByVal idCategoriaBcp As Integer) As DsRequerimientoCategoria

        ''' <summary>
        ''' Ranking of categories by risk exposure for one company and round. This general view has
        ''' a change-of-model variant below.
        ''' </summary>
        Function ConsultarRankingExpoRiesgoPorCategoria(ByVal idEmpresa As Integer, _
                                                   ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Change-of-model variant of the general ranking; its parameters match the query above.
        ''' </summary>
        Function ConsultarRankingExpoRiesgoPorCategoriaConcambioModelo(ByVal idEmpresa As Integer, _
                                                          ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Area view of the ranking. Its pair below is named for a change of category rather than
        ''' of model.
        ''' </summary>
        Function ConsultarRankingExpoRiesgoPorCategoriaVistaPorArea(ByVal idEmpresa As Integer, _
                                                         ByVal idMonitoreobcp As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Area-view variant with the same parameters as the query above.
        ''' </summary>
        Function ConsultarRankingExpoRiesgoPorCategoriaVistaPorAreaConCambioCategoria(ByVal idEmpresa As Integer, _
                                                                             ByVal idMonitoreobcp As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Activity view of the ranking; unlike the general and area views, no variant is declared
        ''' for it.
        ''' </summary>
        Function ConsultarRankingExpoRiesgoPorCategoriaVistaPorActividad(ByVal idEmpresa As Integer, _
                                                       ByVal idMonitoreobcp As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Returns requirement and category rows together with an average answer for one category
        ''' and round.
        ''' </summary>
        Function ConsultarRequerimientosAndPromedioRtaMonitoreoAsociadosACategoria(ByVal idCategoriaBcp As Integer, _
                                                       ByVal idMonitoreoBcp As Integer) As DsRequerimientoCategoria

        ''' <summary>
        ''' Stores exposure factors from a whole row and takes no database object, so it cannot join
        ''' a caller-held one.
        ''' </summary>
        Sub GuardarFactorExpoRiesgoDeCategoriaEnMonitoreo(ByVal factoresExposicionRiesgo As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow)

        ''' <summary>
        ''' History of exposure figures for one category across all rounds.
        ''' </summary>
        Function ConsultarHistoricoMonitoreosExpoRiesgoPorCategoria(ByVal idCategoriaBcp As Integer) As DsHistoricoMonitoreo

        ''' <summary>
        ''' This count opens the area-type set, which runs: count, update or insert the sum, store
        ''' the weighting, query in descending order, store each ranking position, then read the
        ''' weighting and ranking back. The count tells a caller whether the row already exists
        ''' before choosing update or insert.
        ''' </summary>
        Function ContarCategoriaEnTablaExpoRiesgoCategoriaEnTipoArea(ByVal idCategoriaBcp As Integer, _
                                                                     ByVal idMonitoreoBcp As Integer) As Integer

        ''' <summary>
        ''' Update branch for the summed exposure; it takes the Decimal sum plus the category and
        ''' monitoring keys.
        ''' </summary>
        Sub ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgo(ByVal sumatoriaExpoRiesgo As Decimal, _
                                                                 ByVal idCategoriaBcp As Integer, _
                                                                 ByVal idMonitoreoBcp As Integer)

        ''' <summary>
        ''' Insert branch with the same parameters as the update above, so only existence decides
        ''' which one is called.
        ''' </summary>
        Sub GuardarExposicionRiesgosDelPlanPorCategoriaRiesgo(ByVal sumatoriaExpoRiesgo As Decimal, _
                                                                ByVal idCategoriaBcp As Integer, _
                                                                ByVal idMonitoreoBcp As Integer)

        ''' <summary>
        ''' Stores a weighting as a separate Decimal beside the sum, keyed the same way.
        ''' </summary>
        Sub GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgo(ByVal ponderacionExpoRiesgo As Decimal, _
                                                               ByVal idCategoriaBcp As Integer, _
                                                               ByVal idMonitoreoBcp As Integer)

        ''' <summary>
        ''' Takes only the monitoring id and returns every category of that round, so positions can
        ''' follow the row order: first row 1, second row 2, and so on.
        ''' </summary>
        Function ConusltarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendente(ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Takes a ready-made Integer position; nothing here computes it, so the caller supplies
        ''' it, for example from the descending query above.
        ''' </summary>
        Sub GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgo(ByVal posicionCategoria As Integer, _
                                                               ByVal idCategoriaBcp As Integer, _
                                                               ByVal idMonitoreoBcp As Integer)

        ''' <summary>
        ''' Reads all stored exposure data of one round in one dataset.
        ''' </summary>
        Function ConsultarDatosExposicionARiesgosDelPlanPorCategoria(ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Reads back one weighting as a Decimal scalar, keyed like the value stored above.
        ''' </summary>
        Function ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaATipoArea(ByVal idCategoriaBcp As Integer, _
                                                                           ByVal idMonitoreoBcp As Integer) As Decimal

        ''' <summary>
        ''' Reads back one ranking position as an Integer for the same keys.
        ''' </summary>
        Function ObtenerRankingExpoRiesgoPorCategoriaAsociadaATipoArea(ByVal idCategoriaBcp As Integer, _
                                                                       ByVal idMonitoreoBcp As Integer) As Integer

        ''' <summary>
        ''' Opens the area-view set, which has the same steps as the area-type set. Its read-back
        ''' methods appear further down.
        ''' </summary>
        Function ContarCategoriaEnTablaExpoRiesgoCategoriaEnArea(ByVal idCategoriaBcp As Integer, _
                                                                    ByVal idMonitoreoBcp As Integer) As Integer

        ''' <summary>
        ''' Update branch of the area view, chosen when the count above finds a row.
        ''' </summary>
        Sub ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunAreas(ByVal sumatoriaExpoRiesgo As Decimal, _
                                                                  ByVal idCategoriaBcp As Integer, _
                                                                  ByVal idMonitoreoBcp As Integer)

        ''' <summary>
        ''' Insert branch of the area view, with the same parameters as its update.
        ''' </summary>
        Sub GuardarExposicionRiesgosDelPlanPorCategoriaRiesgosegunAreas(ByVal sumatoriaExpoRiesgo As Decimal, _
                                                              ByVal idCategoriaBcp As Integer, _
                                                              ByVal idMonitoreoBcp As Integer)

        ''' <summary>
        ''' Stores the area-view weighting.
        ''' </summary>
        Sub GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoVistaPorAreas(ByVal ponderacionExpoRiesgo As Decimal, _
                                                              ByVal idCategoriaBcp As Integer, _
                                                              ByVal idMonitoreoBcp As Integer)

        ''' <summary>
        ''' Descending query for the area view, used to derive positions.
        ''' </summary>
        Function ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteVistaPorAreas(ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Stores an area-view position supplied by the caller.
        ''' </summary>
        Sub GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoVistaPorAreas(ByVal posicionCategoria As Integer, _
                                                             ByVal idCategoriaBcp As Integer, _
                                                             ByVal idMonitoreoBcp As Integer)

        ''' <summary>
        ''' Opens the activity-view set, again with the same steps: count, update or insert,
        ''' weighting, descending query, ranking.
        ''' </summary>
        Function ContarCategoriaEnTablaExpoRiesgoCategoriaEnActividad(ByVal idCategoriaBcp As Integer, _
                                                                    ByVal idMonitoreoBcp As Integer) As Integer

        ''' <summary>
        ''' Update branch of the activity view.
        ''' </summary>
        Sub ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunActividades(ByVal sumatoriaExpoRiesgo As Decimal, _
                                                                        ByVal idCategoriaBcp As Integer, _
                                                                        ByVal idMonitoreoBcp As Integer)

        ''' <summary>
        ''' Insert branch of the activity view, with the same parameters as its update.
        ''' </summary>
        Sub GuardarExposicionRiesgosDelPlanPorCategoriaRiesgosegunActividades(ByVal sumatoriaExpoRiesgo As Decimal, _
                                                                ByVal idCategoriaBcp As Integer, _
                                                                ByVal idMonitoreoBcp As Integer)

        ''' <summary>
        ''' Stores the activity-view weighting.
        ''' </summary>
        Sub GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoVistaPorActividades(ByVal ponderacionExpoRiesgo As Decimal, _
                                                              ByVal idCategoriaBcp As Integer, _
                                                              ByVal idMonitoreoBcp As Integer)


        ''' <summary>
        ''' Descending query for the activity view.
        ''' </summary>
        Function ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteVistaPorActividades(ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Stores an activity-view position.
        ''' </summary>
        Sub GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoVistaPorActividades(ByVal posicionCategoria As Integer, _
                                                             ByVal idCategoriaBcp As Integer, _
                                                             ByVal idMonitoreoBcp As Integer)

        ''' <summary>
        ''' Area-view read-back of the weighting.
        ''' </summary>
        Function ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAArea(ByVal idCategoriaBcp As Integer, _
                                                                       ByVal idMonitoreoBcp As Integer) As Decimal

        ''' <summary>
        ''' Area-view read-back of the ranking.
        ''' </summary>
        Function ObtenerRankingExpoRiesgoPorCategoriaAsociadaAArea(ByVal idCategoriaBcp As Integer, _
                                                                       ByVal idMonitoreoBcp As Integer) As Integer

        ''' <summary>
        ''' Activity-view read-back of the weighting.
        ''' </summary>
        Function ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAActividad(ByVal idCategoriaBcp As Integer, _
                                                                           ByVal idMonitoreoBcp As Integer) As Decimal

        ''' <summary>
        ''' Activity-view read-back of the ranking.
        ''' </summary>
        Function ObtenerRankingExpoRiesgoPorCategoriaAsociadaAActividad(ByVal idCategoriaBcp As Integer, _
                                                                       ByVal idMonitoreoBcp As Integer) As Integer

        ''' <summary>
        ''' Opens the per-area-type set, which adds a fourth key, idTipoArea, to every member, so
        ''' one category can hold separate figures for each area type in the same round. This set
        ''' has no count and no update branch, only stores and reads.
        ''' </summary>
        Sub GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqAsociadosATipoArea(ByVal ponderacionExpoRiesgo As Decimal, _
                                                              ByVal idCategoriaBcp As Integer, _
                                                              ByVal idMonitoreoBcp As Integer, _
                                                              ByVal idTipoArea As Integer)

        ''' <summary>
        ''' Descending query limited to one area type; each area type is ranked on its own.
        ''' </summary>
        Function ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteSegunReqAsociadosATipoArea(ByVal idMonitoreoBcp As Integer, _
                                                                                                          ByVal idTipoArea As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Stores a position under the same four keys as the weighting.
        ''' </summary>
        Sub GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeTipoArea(ByVal posicionCategoria As Integer, _
                                                             ByVal idCategoriaBcp As Integer, _
                                                             ByVal idMonitoreoBcp As Integer, _
                                                             ByVal idTipoArea As Integer)

        ''' <summary>
        ''' Reads back the weighting for one category, round and area type.
        ''' </summary>
        Function ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeTipoArea(ByVal idCategoriaBcp As Integer, _
                                                                         ByVal idMonitoreoBcp As Integer, _
                                                                         ByVal idTipoArea As Integer) As Decimal

        ''' <summary>
        ''' Reads back the ranking for the same four keys.
        ''' </summary>
        Function ObtenerRankingExpoRiesgoDeCategoriaPorReqDeTipoArea(ByVal idCategoriaBcp As Integer, _
                                                                     ByVal idMonitoreoBcp As Integer, _
                                                                     ByVal idTipoArea As Integer) As Integer

        ''' <summary>
        ''' Reads a total as a Decimal, a third figure beside weighting and ranking.
        ''' </summary>
        Function ObtenerTotalExpoRiesgoDeCategoriaPorReqDeTipoArea(ByVal idCategoriaBcp As Integer, _
                                                                     ByVal idMonitoreoBcp As Integer, _
                                                                     ByVal idTipoArea As Integer) As Decimal

        ''' <summary>
        ''' Lists the factors of all categories for one round and area type.
        ''' </summary>
        Function ConsultarFactorExpoDeCategoriasSegunReqDeTipoArea(ByVal IdMonitoreoBcp As Integer, _
                                                                     ByVal IdTipoArea As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Per-area counterpart of the area-type set, with idArea as its fourth key.
        ''' </summary>
        Sub GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqAsociadosAArea(ByVal ponderacionExpoRiesgo As Decimal, _
                                                             ByVal idCategoriaBcp As Integer, _
                                                             ByVal idMonitoreoBcp As Integer, _
                                                             ByVal idArea As Integer)

        ''' <summary>
        ''' Descending query for one area.
        ''' </summary>
        Function ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteSegunReqAsociadosAArea(ByVal idMonitoreoBcp As Integer, _
                                                                                                          ByVal idArea As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Stores a position for one area.
        ''' </summary>
        Sub GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeArea(ByVal posicionCategoria As Integer, _
                                                           ByVal idCategoriaBcp As Integer, _
                                                           ByVal idMonitoreoBcp As Integer, _
                                                           ByVal idArea As Integer)

        ''' <summary>
        ''' Reads back the weighting for one area.
        ''' </summary>
        Function ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeArea(ByVal idCategoriaBcp As Integer, _
                                                                         ByVal idMonitoreoBcp As Integer, _
                                                                         ByVal idArea As Integer) As Decimal

        ''' <summary>
        ''' Reads back the ranking for one area.
        ''' </summary>
        Function ObtenerRankingExpoRiesgoDeCategoriaPorReqDeArea(ByVal idCategoriaBcp As Integer, _
                                                                     ByVal idMonitoreoBcp As Integer, _
                                                                     ByVal idArea As Integer) As Integer

        ''' <summary>
        ''' Reads back the total for one area.
        ''' </summary>
        Function ObtenerTotalExpoRiesgoDeCategoriaPorReqDeArea(ByVal idCategoriaBcp As Integer, _
                                                                     ByVal idMonitoreoBcp As Integer, _
                                                                     ByVal idArea As Integer) As Decimal

        ''' <summary>
        ''' Lists all category factors for one area.
        ''' </summary>
        Function ConsultarFactorExpoDeCategoriasSegunReqDeArea(ByVal IdMonitoreoBcp As Integer, _
                                                                     ByVal IdArea As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Per-activity counterpart of the set, with idActividadCritica as its fourth key.
        ''' </summary>
        Sub GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqAsociadosAActividad(ByVal ponderacionExpoRiesgo As Decimal, _
                                                             ByVal idCategoriaBcp As Integer, _
                                                             ByVal idMonitoreoBcp As Integer, _
                                                             ByVal idActividadCritica As Integer)

        ''' <summary>
        ''' Descending query for one activity.
        ''' </summary>
        Function ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteSegunReqAsociadosAActividad(ByVal idMonitoreoBcp As Integer, _
                                                                                                           ByVal idActividadCritica As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Stores a position for one activity.
        ''' </summary>
        Sub GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeActividad(ByVal posicionCategoria As Integer, _
                                                           ByVal idCategoriaBcp As Integer, _
                                                           ByVal idMonitoreoBcp As Integer, _
                                                           ByVal idActividadCritica As Integer)

        ''' <summary>
        ''' Reads back the weighting for one activity.
        ''' </summary>
        Function ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeActividad(ByVal idCategoriaBcp As Integer, _
                                                                         ByVal idMonitoreoBcp As Integer, _
                                                                         ByVal idActividadCritica As Integer) As Decimal

        ''' <summary>
        ''' Reads back the ranking for one activity.
        ''' </summary>
        Function ObtenerRankingExpoRiesgoDeCategoriaPorReqDeActividad(ByVal idCategoriaBcp As Integer, _
                                                                     ByVal idMonitoreoBcp As Integer, _
                                                                     ByVal idActividadCritica As Integer) As Integer

        ''' <summary>
        ''' Reads back the total for one activity.
        ''' </summary>
        Function ObtenerTotalExpoRiesgoDeCategoriaPorReqDeActividad(ByVal idCategoriaBcp As Integer, _
                                                                     ByVal idMonitoreoBcp As Integer, _
                                                                     ByVal idActividadCritica As Integer) As Decimal

        ''' <summary>
        ''' Lists all category factors for one activity.
        ''' </summary>
        Function ConsultarFactorExpoDeCategoriasSegunReqDeActividad(ByVal IdMonitoreoBcp As Integer, _
                                                                     ByVal IdActividadCritica As Integer) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Keyed by requirement instead of category, and run on the caller's database object; the
        ''' average comes back inside a dataset.
        ''' </summary>
        Function CalcularValorPromedioDeProteccionExistentePorRequerimientoAndCategoriaEnMonitoreo(ByVal idRequerimientoBcp As Integer, _
                                                                    ByVal idMonitoreoBcp As Integer, _
                                                                    ByVal db As IDataBase) As DsCategoriaMonitoreoBcp

        ''' <summary>
        ''' Stores a Decimal compliance total per category and round without a database object.
        ''' </summary>
        Sub GuardarCumplimientoReqDeCategoriaPorMonitoreo(ByVal idCategoriaBcp As Integer, _
                                                          ByVal idMonitoreoBcp As Integer, _
                                                          ByVal totalCumplimiento As Decimal)

        ''' <summary>
        ''' Reads the compliance figure back as a Decimal. Unlike the save above, it takes the
        ''' caller's database object.
        ''' </summary>
        Function ObtenerCumplimientoReqPorCategoria(ByVal idCategoriaBcp As Integer, _
                                                    ByVal idMonitoreoBcp As Integer, _
                                                    ByVal db As IDataBase) As Decimal

#End Region

    End Interface

#End Region

End Namespace
