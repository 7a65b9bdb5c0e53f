' Declares data access for the improvement plan of a monitoring round. It checks for and adds
' activities, lists and deletes their improvement actions, finds activities that need a plan, and
' stores action effectiveness.
#Region "Importa"

Imports Com.Alvozo.LogicaNegocio

#End Region

Imports Com.Alvozo.Comunes

Namespace PlanContinuidadNegocio

#Region "Interfaz DaoPlanMejoramientoBcp"

    Public Interface IDaoPlanMejoramientoBcp

#Region "Metodos Interfaz"

        ''' <summary>
        ''' Lets a caller check whether an activity is already in the plan before adding it.
        ''' </summary>
        Function ConsultarExistenciaDeActividadEnPlanMejoramientoBcp(ByVal idActividadCritica As Integer, _
                                        ByVal idMonitoreoBcp As Integer) As DsPlanMejoramientoBcp

        ''' <summary>
        ''' Takes no database object, so the add runs on its own.
        ''' </summary>
        Sub AdicionarActividadEnPlanMejoramientoBcp(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer, _
                                                    ByVal idActividadCritica As Integer)

        Function ConsultarAccionesDeMejoraAsociadasAActidivad(ByVal idPlanMejoramientoBcp As Integer) As DsAccionMejoramientoBcp

        ''' <summary>
        ''' Deletes the actions under a plan entry. It takes the same plan id and database object as
        ''' the activity delete below, so both can run on one object.
        ''' </summary>
        Sub EliminarAccionesAsociadasAActividadPorIdPlanMejoramientoBcp(ByVal idPlanMejoramientoBcp As Integer, ByVal db As IDataBase)

        Sub EliminarActividadEnPlanMejoramientoBcp(ByVal idPlanMejoramientoBcp As Integer, ByVal db As IDataBase)

        ''' <summary>
        ''' Takes the previous and the current round ids to find plan activities found in neither
        ''' round.
        ''' </summary>
        Function ConsultarActividadesDePlanQueNoEstanEnMonitoreoActualNiAnterior(ByVal idMonitoreoAnterior As Integer, _
                                                                                 ByVal idMonitoreoBcp As Integer) As DsAccionMejoramientoBcp

        Function ConsultarActividadesQueRequierenPlanMejoramiento(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo

        ''' <summary>
        ''' Stores effectiveness from an activity-monitoring row on the caller's database object.
        ''' </summary>
        Sub GuardarEfectividadAccionesPorActividad(ByVal fila As DsActividadMonitoreo.TblActividadMonitoreoRow, ByVal db As IDataBase)
#End Region

    End Interface

#End Region

End Namespace
