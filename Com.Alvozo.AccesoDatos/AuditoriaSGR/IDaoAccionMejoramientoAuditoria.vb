' Data-access contract for improvement actions in standards-compliance audits. It finds the
' chapters that need a plan and looks up actions by id, description or company. It saves actions
' together with their follow-up planning, state and comment. The writing members take an
' IDataBase, so they run on the caller's database object and several writes can share one
' transaction begun there.
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
Public Interface IDaoAccionMejoramientoAuditoria
    Function ConsultarCapitulosQueRequierenPlanMejAudCumplNormas(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsCapitulo
    Function ConsultaAccionMejoramientoCumplNormaPorId(ByVal idAccionMejoramientoAuditoria As Integer) As DsAccionMejoramientoCapitulo
    ''' <summary>
    ''' Searches by plan id and description together, so a caller can check whether an action is
    ''' already present before saving it.
    ''' </summary>
    Function ConsultarAccionPorDescripcionAndCapituloParaGuardarAccionMejoramiento(ByVal idPlanMejoramientoAuditoria As Int32, ByVal descripcionAccion As String) As DsAccionMejoramientoCapitulo
    Function GuardarAccionMejoramientoAuditoriaCumplNorma(ByVal accionMejoramiento As DsAccionMejoramientoCapitulo, ByVal db As IDataBase) As Integer
    Function ConsultarAccionesDeMejoramientoPorEmpresaParaCumplNormas(ByVal idEmpresa As Integer) As DsAccionMejoramientoCapitulo
    Sub GuardarPlaneacionSeguimientoAccionMejoramientoCumplNorma(ByVal accionMejoramiento As DsAccionMejoramientoCapitulo, ByVal db As IDataBase)
    Sub EliminarRelacionAccionConMotivosEstadoParaCumplNormas(ByVal idAccionMejoramientoAuditoria As Integer, ByVal db As IDataBase)
    Sub ActualizarEstadoAccionAndComentarioDeAccionPorCapitulo(ByVal idAccionMejoramientoAuditoria As Integer, ByVal idEstadoAccion As Integer, ByVal comentario As String, ByVal db As IDataBase)
End Interface
End Namespace
