' Declares the data access behind per-area monitoring: linking areas to a round, a compliance
' guide, protection values by area, activity and category, history by area and by office, and
' risk-exposure factors stored, totalled, weighted and ranked by area and by requirement within an
' area. Four insert and update pairs each sit beside a Contar or ConsultarSiExiste member over the
' same keys. Only four members take an IDataBase: the link read and write, the guide read, and
' ActualizarProteccionExistentePorArea.
Imports Com.Alvozo.LogicaNegocio

Namespace PlanContinuidadNegocio

Public Interface IDaoAreaMonitoreoBcp
    ''' <summary>
    ''' Reads the area and round link on the caller's IDataBase, the same argument
    ''' GuardarRelacionAreaMonitoreoBcpActual takes for the write.
    ''' </summary>
    Function ConsultarRelacionAreaMonitoreoActual(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer, ByVal db As IDataBase) As DsAreaMonitoreoBcp
    Sub GuardarRelacionAreaMonitoreoBcpActual(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer, ByVal db As IDataBase)
    ''' <summary>
    ''' Keyed by area alone, not by round, and returns a DsGuiaCumplimientoRequerimiento set.
    ''' </summary>
    Function ConsultarActividadesClaveAndRequerimientosParaGuia(ByVal idArea As Integer, ByVal db As IDataBase) As DsGuiaCumplimientoRequerimiento
    Function ReporteAreasYOficinasSelEnElMonitoreoBcpActual(ByVal idEmpresa As Integer) As DataSet
    ''' <summary>
    ''' The parameter is spelled idMonitoreBcp; calls that pass it by name must use that spelling.
    ''' </summary>
    Function ConsultarAreasSeleccionadasEnMonitoreo(ByVal idMonitoreBcp As Integer) As DsAreaMonitoreoBcp

    'Inicio Referentes al Estado Actual

    Sub ActualizarProteccionExistentePorArea(ByVal promArea As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow, ByVal db As IDataBase)
    ''' <summary>
    ''' Takes a company id and no round id, and returns an untyped DataSet.
    ''' </summary>
    Function ReporteResumenRepPorMotivosDeIncumplAndArea(ByVal IdEmpresa As Integer) As DataSet
    Function ConsultarProteccionExtenteDeAreasEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp
    ''' <summary>
    ''' Returns an Integer count, while the category read below returns a DsAreaMonitoreoBcp set.
    ''' </summary>
    Function ContarNumeroDeActividadesAsociadasPorArea(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As Integer
    Function ConsultarNumeroDeCategoriasAsociadasPorArea(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp
    Function ConsultarProteccionExtenteDeActividadesPorAreaEnMonitoreoActual(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp
    ''' <summary>
    ''' Same argument order, activity then area then round, as
    ''' ConsultarRequerimientosAsociadosAreaPorActividad in IDaoActividadMonitoreo.
    ''' </summary>
    Function ConsultarRequerimientosAsociadosActividadPorArea(ByVal idActividadCritica As Integer, ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp
    Function ConsultarProteccionExtenteDeCategoriasPorAreaEnMonitoreoActual(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp
    ''' <summary>
    ''' The category id comes first here, while the activity-side counterpart puts it second.
    ''' </summary>
    Function ConsultarRequerimientosAsociadosCategoriaPorArea(ByVal idCategoriaBcp As Integer, ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp
    'Fin Referentes al Estado Actual

    'Inicio Referentes al Historico de Monitoreos
    Function ConsultarAreasQueHanSidoMonitoreadas(ByVal idEmpresa As Integer) As DsAreaMonitoreoBcp
    Function ConsultarHistoricoMonitoreosPorArea(ByVal idArea As Integer) As DsHistoricoMonitoreo
    ''' <summary>
    ''' Keyed by office rather than area, the only office-level member in these interfaces.
    ''' </summary>
    Function ConsultarHistoricoMonitoreosPorOficina(ByVal idOficina As Integer) As DsHistoricoMonitoreo
    'FIN Referentes al Historico de Monitoreos

    'INICIO Referentes a guardar y calcular FECTORES DE EXPOSICION AL RIESGO
    Function ConsultarRequerimientosAndValoresRtaAsociadosAArea(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoCategoria
    ''' <summary>
    ''' Integer count over area, category and round for the row-based Guardar and Actualizar pair
    ''' below, which take no IDataBase.
    ''' </summary>
    Function ConsultarSiExisteFactorRiesgoDeAreaAndCategoria(ByVal idArea As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Integer
    Sub GuardarFactorExpoRiesgoDeAreaAndCategoria(ByVal factoresExposicionRiesgo As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow)
    Sub ActualizarFactorExpoRiesgoDeAreaAndCategoria(ByVal factoresExposicionRiesgo As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow)

    ''' <summary>
    ''' Decimal total by area and round; GuardarTotalFactorExpoRiesgoPorArea takes the same ids with
    ''' the value last.
    ''' </summary>
    Function ObtenerTotalExpoRiesgoPorArea(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As Decimal
    Sub GuardarTotalFactorExpoRiesgoPorArea(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer, ByVal valorExpoRiesgo As Decimal)

    Function ConsultarRankingExpoRiesgoPorAreaEnMonitoreoActual(ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp
    ''' <summary>
    ''' Has the same signature as ConsultarFactorExpoDeAreas below; only the implementations tell
    ''' them apart.
    ''' </summary>
    Function ConsultarFactorExpoARiesgoPorAreas(ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp
    Function ConsultarFactorExpoDeAreas(ByVal IdMonitoreoBcp As Integer) As DsAreaMonitoreoBcp
    Function ConsultarHistoricoMonitoreosExpoRiesgoPorArea(ByVal idArea As Integer) As DsHistoricoMonitoreo
    ''' <summary>
    ''' Returns the total as a row set rather than the Decimal of ObtenerTotalExpoRiesgoPorArea.
    ''' </summary>
    Function ConsultarTotalExpoRiesgoPorAreaEnMonitoreoActual(ByVal idArea As Integer, ByVal IdMonitoreoBcp As Integer) As DsAreaMonitoreoBcp

    Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaAArea(ByVal idCategoriaBcp As Integer, ByVal IdMonitoreoBcp As Integer) As Decimal
    Function ObtenerTotalExpoRiesgoPorAreaSegunCategorias(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As Decimal
    ''' <summary>
    ''' Value first, then area and round, the opposite position from
    ''' GuardarTotalFactorExpoRiesgoPorArea.
    ''' </summary>
    Sub ActualizarExposicionRiesgosDelPlanPorArea(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer)
    Sub GuardarPonderacionExposicionRiesgosDelPlanPorArea(ByVal ponderacionExpoRiesgo As Decimal, ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer)
    Function ConsultarExposicionRiesgosDelPlanPorAreaDescendente(ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp
    ''' <summary>
    ''' Rank in posicionArea first, then area and round; all three are Integer, so a misordered call
    ''' compiles.
    ''' </summary>
    Sub GuardarRankingExposicionRiesgosDelPlanPorArea(ByVal posicionArea As Integer, ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer)
    Function ObtenerPonderacionExpoRiesgoPorAreaSegunCategorias(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As Decimal
    Function ObtenerRankingExpoRiesgoPorAreaSegunCategorias(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As Integer


    ''' <summary>
    ''' With no As clause its return type is Object, while the activity-side
    ''' ConsultarSiExisteFactorRiesgoDeRequerimientoPorActividad returns Integer.
    ''' </summary>
    Function ConsultarSiExisteFactorRiesgoDeRequerimientoPorArea(ByVal factoresExposicionRiesgo As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow)
    Sub GuardarFactorExpoRiesgoDeRequerimientoPorArea(ByVal factoresExposicionRiesgo As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow)
    Sub ActualizarFactorExpoRiesgoDeRequerimientoPorArea(ByVal factoresExposicionRiesgo As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow)

    ''' <summary>
    ''' Keys run category, round, area here and in the Contar, Guardar and Actualizar members that
    ''' follow, the two writes adding the Decimal sum in front.
    ''' </summary>
    Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Decimal
    Function ContarCategoriaEnTablaExpoRiesgoReqCategoriaArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Integer
    Sub GuardarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeArea(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer)
    Sub ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeArea(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer)
    Function ConsultarRequerimientosAsociadosAArea(ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As DsRequerimientoBcp
    Function ObtenerTotalExpoRiesgoPorReqDeAreaSegunCategoria(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Decimal
    ''' <summary>
    ''' Keys run round, area, requirement, while ObtenerTotalExpoRiesgoPorReqDeAreaSegunCategoria
    ''' and the Guardar and Actualizar pair put the requirement first; all are Integer, so swapped
    ''' arguments compile.
    ''' </summary>
    Function ContarRequerimientoEnTablaExpoRiesgoReqArea(ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer, ByVal idRequerimientoBcp As Integer) As Integer
    Sub GuardarExposicionRiesgosDelPlanPorRequerimientoAsociadoAArea(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer)
    Sub ActualizarExposicionRiesgosDelPlanPorRequerimientoAsociadoAArea(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer)
    Function ObtenerTotalExpoRiesgoPorRequerimientoDeAreaSegunCategorias(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Decimal
    Sub GuardarPonderacionExposicionRiesgosDelPlanPorAreaAndRequerimiento(ByVal ponderacionExpoRiesgo As Decimal, ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer)
    ''' <summary>
    ''' Round then area; GuardarRankingExposicionRiesgosDelPlanPorReqDeArea takes a position
    ''' followed by requirement, round and area ids.
    ''' </summary>
    Function ConsultarExposicionRiesgosDelPlanPorRequerimientoDeAreaDescendente(ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As DsRequerimientoBcp
    Sub GuardarRankingExposicionRiesgosDelPlanPorReqDeArea(ByVal posicionRequerimiento As Integer, ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer)
    ''' <summary>
    ''' The only member in this interface keyed by requirement, category, round and area together.
    ''' </summary>
    Function ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorArea(ByVal idRequerimientoBcp As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As DsAreaMonitoreoBcp
    ''' <summary>
    ''' The parameter is named idRequerimiento, not idRequerimientoBcp, in the same first position
    ''' as in the ranking read below.
    ''' </summary>
    Function ObtenerPonderacionExpoRiesgoDeReqAsociadoAreaSegunCategorias(ByVal idRequerimiento As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Decimal
    Function ObtenerRankingExpoRiesgoDeReqAsociadoAreaSegunCategorias(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Integer

    'FIN Referentes a guardar y calcular FECTORES DE EXPOSICION AL RIESGO

    'REVISION 1
    Function ConsultarFactorExpoDeCategoriasPorArea(ByVal IdMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp

    'Fin de la Revision 1

End Interface
End Namespace
