#Region "Importa"

Imports Com.Alvozo.LogicaNegocio
#End Region

Imports Com.Alvozo.Comunes

Namespace PlanContinuidadNegocio

#Region "Interfaz DaoRecordatorioBcp"

    ''' <summary>
    ''' Reminders and the staff alerted by each. Saves and deletes take a caller-supplied IDataBase;
    ''' lookups do not.
    ''' </summary>
    Public Interface IDaoRecordatorioBcp
#Region "Metodos Interfaz"

        Function GuardarRecordatorioBcp(ByVal recordatorio As DsRecordatorioBcp, ByVal db As IDataBase) As Integer

        ''' <summary>
        ''' Takes the same reminder and staff id pair as
        ''' ConsultarExistenciaRelacionRecordatorioFuncionario, plus the database for the write.
        ''' </summary>
        Function GuardarFuncionarioAlertado(ByVal idAlertaBcp As Integer, ByVal idFuncionario As Integer, ByVal db As IDataBase) As Integer

        Function ConsultarRecordatorioBcpPorId(ByVal idAlertaBcp As Integer) As DsRecordatorioBcp

        ''' <summary>
        ''' Keyed by idAlertaBcp like the lookup above and returning the same DsRecordatorioBcp
        ''' type, but for the alerted staff.
        ''' </summary>
        Function ConsultarFuncionariosAlertadosPorRecordatorioBcp(ByVal idAlertaBcp As Integer) As DsRecordatorioBcp

        ''' <summary>
        ''' Finds reminders by improvement action plus subject and message text, the only lookup
        ''' here with String arguments.
        ''' </summary>
        Function ConsultarRecordatorioPorAccionAndAsuntoAndMensaje(ByVal idAccionMejoramientoBcp As Integer, ByVal asuntoAlerta As String, _
                                                                    ByVal mensajeAlerta As String) As DsRecordatorioBcp

        ''' <summary>
        ''' Returns an Integer for the reminder and staff pair rather than rows.
        ''' </summary>
        Function ConsultarExistenciaRelacionRecordatorioFuncionario(ByVal idAlertaBcp As Integer, _
                                                                    ByVal idFuncionario As Integer) As Integer

        ''' <summary>
        ''' Removes one reminder and staff pair, the counterpart of GuardarFuncionarioAlertado.
        ''' </summary>
        Sub EliminarFuncionarioAlertado(ByVal idAlertaBcp As Integer, ByVal idFuncionario As Integer, ByVal db As IDataBase)

        Sub EliminarRecordatorioBcp(ByVal idAlertaBcp As Integer, ByVal db As IDataBase)
#End Region

    ''' <summary>
    ''' Sits outside the region but still inside the interface, so every implementer must provide
    ''' it; its signature matches GuardarRecordatorioBcp.
    ''' </summary>
    Function InsertarRecordatorio(ByVal recordatorio As DsRecordatorioBcp, ByVal db As IDataBase) As Integer

    ''' <summary>
    ''' Same parameters and Integer return as InsertarRecordatorio.
    ''' </summary>
    Function ActualizarRecordatorio(ByVal recordatorio As DsRecordatorioBcp, ByVal db As IDataBase) As Integer

    End Interface

#End Region

End Namespace
