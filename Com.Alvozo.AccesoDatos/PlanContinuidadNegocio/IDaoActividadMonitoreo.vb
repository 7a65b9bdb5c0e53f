' Declares the data access behind per-activity monitoring: protection values by activity, area and
' category in a round, past rounds, and risk-exposure factors stored, totalled, weighted and
' ranked per activity, per category and per requirement within an activity. Five of the writes
' come in insert and update pairs, each beside a Contar or ConsultarSiExiste member over the same
' keys. Only the four protection members near the top take a caller-supplied IDataBase.
Imports Com.Alvozo.LogicaNegocio

Namespace PlanContinuidadNegocio

Public Interface IDaoActividadMonitoreo
    Function ConsultarActividadesSeleccionadasParaMonitoreo(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadCritica
    ''' <summary>
    ''' Returns the average inside a DsActividadMonitoreo rather than as a scalar, and takes the
    ''' same IDataBase argument as the insert and update below.
    ''' </summary>
    Function CalcularValorPromedioDeProteccionExistentePorActividadClaveEnMonitoreo(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer, ByVal db As IDataBase) As DsActividadMonitoreo
    ''' <summary>
    ''' Integer count over the activity and round pair, taking the same IDataBase as the insert and
    ''' update that follow.
    ''' </summary>
    Function ContarActividadAndMonitoreoEnActividadMonitoreoBcp(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer, ByVal db As IDataBase) As Integer
    ''' <summary>
    ''' Declared as Function with no As clause, so its return type is Object; it takes one typed row
    ''' rather than a whole data set.
    ''' </summary>
    Function InsertarProteccionExistentePorActividadEnMonitoreoActual(ByVal actividadMonitoreo As DsActividadMonitoreo.TblActividadMonitoreoRow, ByVal db As IDataBase)
    ''' <summary>
    ''' Same Object return and row argument as the insert above.
    ''' </summary>
    Function ActualizarProteccionExistentePorActividadEnMonitoreoActual(ByVal actividadMonitoreo As DsActividadMonitoreo.TblActividadMonitoreoRow, ByVal db As IDataBase)
    Function ConsultarProteccionExtenteDeActividadesClaveEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo
    ''' <summary>
    ''' Returns a bare Integer count, while the category counterpart below returns a
    ''' DsCategoriaMonitoreoBcp set.
    ''' </summary>
    Function ContarNumeroDeAreasAsociadasPorActividad(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As Integer
    Function ConsultarNumeroDeCategoriasAsociadasPorActividad(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp
    Function ConsultarProteccionExistenteDeAreasPorActividadClaveEnMonitoreoActual(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo
    Function ConsultarRequerimientosAsociadosAreaPorActividad(ByVal idActividadCritica As Integer, ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp
    Function ConsultarProteccionExistenteDeCategoriasPorActividadClaveEnMonitoreoActual(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo
    Function ConsultarRequerimientosAsociadosCategoriaPorActividad(ByVal idActividadCritica As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp


    Function ConsultarActividadesQueHanSidoMonitoreadas(ByVal idEmpresa As Integer) As DsActividadMonitoreo
    Function ConsultarHistoricoMonitoreosPorActividadClave(ByVal idActividadCritica As Integer) As DsHistoricoMonitoreo

    Function ConsultarRequerimientosAndValoresRtaAsociadosAActividad(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoCategoria
    ''' <summary>
    ''' Integer count over activity, category and round, the keys of the Guardar and Actualizar pair
    ''' below, which take a whole TblActividadMonitoreoRow and no IDataBase.
    ''' </summary>
    Function ConsultarSiExisteFactorRiesgoDeActividadAndCategoria(ByVal idActividadCritica As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Integer
    Sub GuardarFactorExpoRiesgoDeActividadAndCategoria(ByVal factoresExposicionRiesgo As Com.Alvozo.LogicaNegocio.DsActividadMonitoreo.TblActividadMonitoreoRow)
    Sub ActualizarFactorExpoRiesgoDeActividadAndCategoria(ByVal factoresExposicionRiesgo As Com.Alvozo.LogicaNegocio.DsActividadMonitoreo.TblActividadMonitoreoRow)
    ''' <summary>
    ''' Decimal total for one activity and round; GuardarTotalFactorExpoRiesgoPorActividad takes the
    ''' same two ids with the Decimal value last.
    ''' </summary>
    Function ObtenerTotalExpoRiesgoPorActividad(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As Decimal
    Sub GuardarTotalFactorExpoRiesgoPorActividad(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer, ByVal valorExpoRiesgo As Decimal)
    Function ConsultarRankingExpoRiesgoPorActividadEnMonitoreoActual(ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo
    Function ConsultarFactorExpoDeActividades(ByVal IdMonitoreoBcp As Integer) As DsActividadMonitoreo

    'REVISION 1
    Function ConsultarFactorExpoDeCategoriasVistaPorActividad(ByVal IdMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp

    Function ConsultarHistoricoMonitoreosExpoRiesgoPorActividadClave(ByVal idActividadCritica As Integer) As DsHistoricoMonitoreo
    ''' <summary>
    ''' Returns the total as a row set rather than the Decimal of
    ''' ObtenerTotalExpoRiesgoPorActividad.
    ''' </summary>
    Function ConsultarTotalExpoRiesgoPorActividadEnMonitoreoActual(ByVal idActividadCritica As Integer, ByVal IdMonitoreoBcp As Integer) As DsActividadMonitoreo
    Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaAActividad(ByVal idCategoriaBcp As Integer, ByVal IdMonitoreoBcp As Integer) As Decimal
    Function ConsultarPEActividadesSeleccionadasEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo
    ''' <summary>
    ''' Puts the Decimal first, then activity and round, the reverse of
    ''' GuardarTotalFactorExpoRiesgoPorActividad where the value comes last.
    ''' </summary>
    Sub ActualizarExposicionRiesgosDelPlanPorActividad(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer)
    Sub GuardarPonderacionExposicionRiesgosDelPlanPorActividad(ByVal ponderacionExpoRiesgo As Decimal, ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer)
    Function ConsultarExposicionRiesgosDelPlanPorActividadDescendente(ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo
    ''' <summary>
    ''' The rank comes first in a parameter named posicionArea, then the activity and round ids; all
    ''' three are Integer, so a misordered call still compiles.
    ''' </summary>
    Sub GuardarRankingExposicionRiesgosDelPlanPorActividad(ByVal posicionArea As Integer, ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer)
    ''' <summary>
    ''' Reads back the weighting as a Decimal and, in the next member, the rank as an Integer, both
    ''' by activity and round.
    ''' </summary>
    Function ObtenerPonderacionExpoRiesgoPorActividadSegunCategorias(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As Decimal
    Function ObtenerRankingExpoRiesgoPorActividadSegunCategorias(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As Integer


    ''' <summary>
    ''' Takes a whole row instead of separate ids and returns an Integer; the Guardar and Actualizar
    ''' members below take the same row type.
    ''' </summary>
    Function ConsultarSiExisteFactorRiesgoDeRequerimientoPorActividad(ByVal factoresExposicionRiesgo As Com.Alvozo.LogicaNegocio.DsActividadMonitoreo.TblActividadMonitoreoRow) As Integer
    Sub GuardarFactorExpoRiesgoDeRequerimientoPorActividad(ByVal factoresExposicionRiesgo As Com.Alvozo.LogicaNegocio.DsActividadMonitoreo.TblActividadMonitoreoRow)
    Sub ActualizarFactorExpoRiesgoDeRequerimientoPorActividad(ByVal factoresExposicionRiesgo As Com.Alvozo.LogicaNegocio.DsActividadMonitoreo.TblActividadMonitoreoRow)

    ''' <summary>
    ''' Keys run category, round, activity, as in
    ''' ContarCategoriaEnTablaExpoRiesgoReqCategoriaActividad and the Guardar and Actualizar pair
    ''' after it, which add the Decimal sum in front.
    ''' </summary>
    Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeActividad(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Decimal
    Function ContarCategoriaEnTablaExpoRiesgoReqCategoriaActividad(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Integer
    Sub GuardarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeActividad(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer)
    Sub ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeActividad(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer)
    Function ConsultarRequerimientosAsociadosAActividad(ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As DsRequerimientoBcp
    Function ObtenerTotalExpoRiesgoPorReqDeActividadSegunCategoria(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Decimal
    ''' <summary>
    ''' Keys run round, activity, requirement, while
    ''' ObtenerTotalExpoRiesgoPorReqDeActividadSegunCategoria and the Guardar and Actualizar pair
    ''' put the requirement first; all are Integer, so passing (idRequerimientoBcp, idMonitoreoBcp,
    ''' idActividadCritica) here compiles but queries other keys.
    ''' </summary>
    Function ContarRequerimientoEnTablaExpoRiesgoReqActividad(ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer, ByVal idRequerimientoBcp As Integer) As Integer
    Sub GuardarExposicionRiesgosDelPlanPorRequerimientoAsociadoAActividad(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer)
    Sub ActualizarExposicionRiesgosDelPlanPorRequerimientoAsociadoAActividad(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer)
    Function ObtenerTotalExpoRiesgoPorRequerimientoDeActividadSegunCategorias(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Decimal
    Sub GuardarPonderacionExposicionRiesgosDelPlanPorActividadAndRequerimiento(ByVal ponderacionExpoRiesgo As Decimal, ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer)
    ''' <summary>
    ''' Lists requirements for one activity in one round;
    ''' GuardarRankingExposicionRiesgosDelPlanPorReqDeActividad then takes a position first and
    ''' requirement, round and activity ids after.
    ''' </summary>
    Function ConsultarExposicionRiesgosDelPlanPorRequerimientoDeActividadDescendente(ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As DsRequerimientoBcp
    Sub GuardarRankingExposicionRiesgosDelPlanPorReqDeActividad(ByVal posicionRequerimiento As Integer, ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer)
    Function ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorActividad(ByVal idRequerimientoBcp As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As DsActividadMonitoreo
    ''' <summary>
    ''' Its parameter is named idRequerimiento rather than idRequerimientoBcp, in the same first
    ''' position as in the ranking read below.
    ''' </summary>
    Function ObtenerPonderacionExpoRiesgoDeReqAsociadoActividadSegunCategorias(ByVal idRequerimiento As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Decimal
    Function ObtenerRankingExpoRiesgoDeReqAsociadoActividadSegunCategorias(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Integer

End Interface
End Namespace
