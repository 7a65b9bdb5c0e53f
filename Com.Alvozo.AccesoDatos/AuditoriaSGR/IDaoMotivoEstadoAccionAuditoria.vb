' Contract for the state reasons of improvement actions in standards-compliance audits. It lists,
' finds, saves, deletes and selects reasons per action. It also counts actions by state within a
' plan and returns a statistics report.
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
Public Interface IDaoMotivoEstadoAccionAuditoria
    Function ConsultarMotivosDeEstadoPorAccionMejoramientoParaCumplNormas(ByVal idAccionMejoramientoAuditoria As Integer) As DsMotivoEstadoAccionAuditoria
    ''' <summary>
    ''' Takes no IDataBase, so unlike the save and selection writes it is not handed the caller's
    ''' database object.
    ''' </summary>
    Sub EliminarMotivoEstadoAccionMejCumplNormas(ByVal idMotivoEstadoAccionAuditoria As Integer)
    Function ConsultaMotivoEstadoAccionMejCumplNormasPorId(ByVal idMotivoEstadoAccionAuditoria As Integer) As DsMotivoEstadoAccionAuditoria
    Function ConsultarMotivoPorDescripcionAndAccionMejoramientoParaCumplNormas(ByVal idAccionMejoramientoAuditoria As Integer, ByVal motivo As String) As DsMotivoEstadoAccionAuditoria
    Function GuardarMotivoEstadoAccionMejCumplNormas(ByVal motivoEstado As DsMotivoEstadoAccionAuditoria, ByVal db As IDataBase) As Integer
    Sub GuardarSeleccionMotivoEstadoParaAccionCumplNormas(ByVal idMotivoEstadoAccionAuditoria As Integer, ByVal seleccionado As Boolean, ByVal db As IDataBase)
    ''' <summary>
    ''' Returns a bare Integer count instead of a dataset.
    ''' </summary>
    Function ConsultarNumeroAccionesMejoramientoPorIdEstadoAccionParaCumplNormas(ByVal idEstadoAccion As Integer, ByVal idPlanAuditoria As Integer) As Integer
    ''' <summary>
    ''' Returns an untyped DataSet, unlike the typed datasets of the other queries.
    ''' </summary>
    Function ReporteEstadisticaEstadoAccionesMejoramientoParaCumplNormas(ByVal idPlanAuditoria As Integer) As DataSet
End Interface
End Namespace
