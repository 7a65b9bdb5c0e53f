' Contract for audit improvement plans by chapter. It checks whether a chapter or plan exists,
' adds a chapter, and lists the chapter's actions. It runs deletions keyed by plan id and saves
' action effectiveness for a plan row.
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
Public Interface IDaoPlanMejoramientoAuditoria
    Function ConsultarExistenciaDeCapituloEnPlanMejoramientoAuditoria(ByVal idCapitulo As Int32, ByVal idPlanAuditoria As Int32) As DsPlanMejoramientoAuditoria
    Function ConsultarAccionesDeMejoraAsociadasACapitulo(ByVal idPlanMejoramientoAuditoria As Int32) As DsAccionMejoramientoCapitulo
    ''' <summary>
    ''' Both deletions take the plan id and the caller's IDataBase, so they can be committed or
    ''' rolled back together.
    ''' </summary>
    Sub EliminarAccionesAsociadasACapituloPorIdPlanMejoramientoAuditoria(ByVal idPlanMejoramientoAuditoria As Int32, ByVal db As IDataBase)
    Sub EliminarActividadEnPlanMejoramientoBcp(ByVal idPlanMejoramientoAuditoria As Int32, ByVal db As IDataBase)
    Sub AdicionarCapituloEnPlanMejoramientoAuditoria(ByVal idEmpresa As Int32, ByVal idPlanAuditoria As Int32, ByVal idCapitulo As Int32)
    Function ConsultarExistenciaPlanMejoramientoAuditoriaParaCumplNormas(ByVal idPlanAuditoria As Integer) As DsPlanMejoramientoAuditoria
    Sub GuardarEfectividadAccionesPorCapituloEnEjecucionCumplNormas(ByVal fila As DsPlanMejoramientoAuditoria.TblPlanMejoramientoAuditoriaRow)
End Interface
End Namespace
