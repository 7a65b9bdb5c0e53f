' Contract for reminders on improvement actions in standards-compliance audits. It lists, finds,
' saves and deletes reminders, and links, lists, checks and removes the officials to be alerted.
' Every write takes the caller's IDataBase, so a reminder and its official links can be stored or
' deleted in one transaction.
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
Public Interface IDaoRecordatorioAuditoria
    Function ConsultarRecordatoriosAsociadosAccionMejoramientoCumplNormas(ByVal idAccionMejoramientoAuditoria As Integer) As DsRecordatorioAuditoria
    Function GuardarRecordatorioParaAudCumplNormas(ByVal recordatorio As DsRecordatorioAuditoria, ByVal db As IDataBase) As Integer
    ''' <summary>
    ''' Stores one reminder–official pair per call, so alerting several officials needs several
    ''' calls.
    ''' </summary>
    Sub GuardarFuncionarioAlertado(ByVal idRecordatorioAuditoria As Integer, ByVal idFuncionario As Integer, ByVal db As IDataBase)
    Function ConsultarFuncionariosAlertadosPorRecordatorioAuditoria(ByVal idRecordatorioAuditoria As Integer) As DsRecordatorioAuditoria
    Sub EliminarFuncionarioAlertadadoEnAccionMejoramiento(ByVal idRecordatorioAuditoria As Integer, ByVal idFuncionario As Integer, ByVal db As IDataBase)
    Sub EliminarRecordatorioAudCumplNormas(ByVal idRecordatorioAuditoria As Integer, ByVal db As IDataBase)
    Function ConsultarRecordatorioAuditoriaCumplNormasPorId(ByVal idRecordatorioAuditoria As Integer) As DsRecordatorioAuditoria
    ''' <summary>
    ''' Looks a reminder up by action id, subject and message together.
    ''' </summary>
    Function ConsultarRecordatorioPorAccionAndAsuntoAndMensaje(ByVal idAccionMejoramientoAuditoria As Integer, ByVal asuntoAlerta As String, ByVal mensajeAlerta As String) As DsRecordatorioAuditoria
    Function ConsultarExistenciaRelacionRecordatorioFuncionarioParaCumplNormas(ByVal idRecordatorioAuditoria As Integer, ByVal idFuncionario As Integer) As DsRecordatorioAuditoria
End Interface
End Namespace
