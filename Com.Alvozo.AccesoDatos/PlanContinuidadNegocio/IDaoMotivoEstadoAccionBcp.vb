' Declares data access for the reasons attached to improvement-action states. It looks them up,
' saves and deletes them, counts actions per state in a round, and returns a statistics report.
#Region "Importa"

Imports Com.Alvozo.LogicaNegocio

#End Region

Imports Com.Alvozo.Comunes

Namespace PlanContinuidadNegocio

#Region "Interfaz DaoMotivoEstadoAccion"

    Public Interface IDaoMotivoEstadoAccionBcp

#Region "Metodos Interfaz"

        Function ConsultaMotivoEstadoAccionporId(ByVal idMotivoEstadoAccionBcp As Integer) As DsMotivoEstadoAccionBcp

        ''' <summary>
        ''' Deletes by id with no database object, so it runs on its own.
        ''' </summary>
        Sub EliminarMotivoEstadoAccionBcp(ByVal idMotivoEstadoAccionBcp As Integer)

        ''' <summary>
        ''' No As clause, so it returns Object. It saves a whole dataset on the caller's database
        ''' object.
        ''' </summary>
        Function GuardarMotivoEstadoAccionBcp(ByVal motivoEstado As DsMotivoEstadoAccionBcp, _
                                            ByVal db As IDataBase)

        Function ConsultarMotivoPorDescripcionAndAccionMejoramiento(ByVal idAccionMejoramientoBcp As Integer, _
                                                            ByVal motivo As String) As DsMotivoEstadoAccionBcp

        ''' <summary>
        ''' Counts improvement actions in one state within one round.
        ''' </summary>
        Function ConsultarNumeroAccionesMejoramientoPorIdEstadoAccion(ByVal idEstadoAccion As Integer, ByVal idMonitoreoBcp As Integer) As Integer

        ''' <summary>
        ''' Returns an untyped Data.DataSet, unlike the typed datasets of the other members.
        ''' </summary>
        Function ReporteEstadisticaEstadoAccionesMejoramiento(ByVal IdMonitoreoBcp As Integer) As Data.DataSet

#End Region

    End Interface

#End Region

End Namespace
