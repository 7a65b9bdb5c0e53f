' Contract for findings in standards-compliance audits, keyed by office and chapter. It checks
' whether a finding exists and saves it along with its analysis and validation. It reads findings
' by id, description, chapter or plan, including the three-column report.
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
Public Interface IDaoHallazgoCumplimientoNorma
    Function ConsultarExistenciaHallazgoCumplNormaParaAuditoria(ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As DsHallazgoCumplimientoNorma
    ''' <summary>
    ''' This is the only member taking the caller's IDataBase, so the first save of a finding can
    ''' share a transaction with related writes.
    ''' </summary>
    Function GuardarHallazgoAuditoriaCumplimientoNorma(ByVal hallazgo As DsHallazgoCumplimientoNorma, ByVal db As IDataBase) As Integer
    Function ConsultarHallazgosAuditoriaPorCapitulo(ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As DsHallazgoCumplimientoNorma
    Function ConsultarHallazgoAuditoriaCumplimientoNormaPorId(ByVal idHallazgoCumplimientoNorma As Int32) As DsHallazgoCumplimientoNorma
    Function ConsultarHallazgoPorDescripcionAndCapitulo(ByVal descripcionHallazgo As String, ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As DsHallazgoCumplimientoNorma
    Function GuardarAnalisisHallazgoAuditoriaCumplimientoNormas(ByVal hallazgo As DsHallazgoCumplimientoNorma) As Integer
    ''' <summary>
    ''' Unlike its control-compliance counterpart, this validation save returns an Integer.
    ''' </summary>
    Function GuardarValidacionHallazgoAuditoriaCumplimientoNormas(ByVal hallazgo As DsHallazgoCumplimientoNorma) As Integer
    Function ConsultarInformeAuditoriaTresColumnasParaCumplNormas(ByVal idPlanAuditoria As Int32) As DsHallazgoCumplimientoNorma
    Function ConsultarHallazgosAuditoriaParaCumplNormas(ByVal IdPlanAuditoria As Int32) As DsHallazgoCumplimientoNorma
End Interface
End Namespace
