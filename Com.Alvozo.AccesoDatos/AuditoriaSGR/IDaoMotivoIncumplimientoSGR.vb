' Contract for non-compliance reasons shared by control- and standards-compliance audits. Reasons
' are read per guide row, plan or type, and are saved, counted, deleted, and linked to or unlinked
' from offices. Further members trace reasons to findings, controls, norms and threats or
' chapters. The link, unlink and delete writes take the caller's IDataBase, so several can run
' inside one transaction.
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
Public Interface IDaoMotivoIncumplimientoSGR
   'Metodos Para Cumplimiento de Controles y Cumplimiento de Normas
   Function ConsultarMotivosPorIdGuiaAndIdPlanAuditoria(ByVal idGuia As Int32, ByVal idPlanAuditoria As Int32) As DsMotivoIncumplimientoSgr
   ''' <summary>
   ''' Returns an Int32 count of how often one reason appears in office links, showing whether it is
   ''' still referenced before deletion.
   ''' </summary>
   Function ContarMotivoIncumplimientoEnOficinaMotivoIncumpControlAuditoria(ByVal idMotivoIncumplimientoSgr As Int32) As Int32
   Sub EliminarMotivoIncumplimiento(ByVal idMotivoIncumplimientoSgr As Int32, ByVal db As IDataBase)
   ''' <summary>
   ''' Takes a whole reason row plus the caller's IDataBase; the standards-compliance insert further
   ''' down has the same shape.
   ''' </summary>
   Sub InsertarRelacionOficinaMotivoIncumplimientoParaAuditoriaSGR(ByVal fila As DsMotivoIncumplimientoSgr.TblMotivoIncumplimientoSgrRow, ByVal db As IDataBase)
   Sub EliminarRelacionOficinaMotivoIncumplimientoParaAuditoriaSGR(ByVal idOficinaMotIncumpAuditoria As Int32, ByVal db As IDataBase)
   Function ConsultarMotivoIncumplimientoSGRParaAuditoria(ByVal idMotivoIncumplimientoSgr As Int32) As DsMotivoIncumplimientoSgr
   Function ConsultarMotivoIncumplimientoPorMotivoAndIdPlanAuditoria(ByVal motivo As String, ByVal idPlanAuditoria As Int32) As DsMotivoIncumplimientoSgr
   ''' <summary>
   ''' Has no As clause, so it returns Object, which callers must convert before use.
   ''' </summary>
   Function GuardarMotivoIncumplimientoParaAuditoria(ByVal motivo As DsMotivoIncumplimientoSgr, ByVal db As IDataBase)
   Function ConsultarMotivosIncumplimientoParaAuditoria(ByVal idPlanAuditoria As Int32, ByVal tipoMotivo As Int32) As DsMotivoIncumplimientoSgr
   ''' <summary>
   ''' Returns an Int32 count of how often one reason occurs in one study office.
   ''' </summary>
   Function ConsultarNumeroVecesDeMotivoIncControlEnOficina(ByVal idEstudioOficinaAuditoria As Int32, ByVal idMotivoIncumplimiento As Int32) As Int32
   Function ConsultarCausasDeHallazgoPorAmenazaAndOficina(ByVal idHallazgoCumplimientoControl As Int32, ByVal idEstudioAmenaza As Int32) As DsMotivoIncumplimientoSgr
   Function ConsultarControlesAsociadosCausaIncumpliemiento(ByVal idHallazgoCumplimientoControl As Int32, ByVal idMotivoIncumplimientoSgr As Int32, ByVal idEstudioAmenaza As Int32) As DsGuiaAutoaseguramientoControl
   Function ConsultarIncumplimientosPorAmenazaAndAuditoriaCumplControles(ByVal idEstudioAmenaza As Int32, ByVal idPlanAuditoria As Int32) As DsMotivoIncumplimientoSgr

   'Metodos Para Cumplimiento de Normas
   Function ConsultarMotivosPorIdGuiaAndIdPlanAuditoriaParaCumplNormas(ByVal idGuia As Int32, ByVal idPlanAuditoria As Int32) As DsMotivoIncumplimientoSgr
   ''' <summary>
   ''' Standards-compliance twin of the office-link insert above, with the same row and IDataBase
   ''' parameters.
   ''' </summary>
   Sub InsertarRelacionOficinaMotivoIncumplParaAuditoriaCumplNormasSGR(ByVal fila As DsMotivoIncumplimientoSgr.TblMotivoIncumplimientoSgrRow, ByVal db As IDataBase)
   Sub EliminarRelacionOficinaMotivoIncumplParaAuditoriaCumplNormasSGR(ByVal idOficinaMotIncumpAuditoria As Int32, ByVal db As IDataBase)
   Function ConsultarNumeroVecesDeMotivoIncNormaEnOficina(ByVal idOficinaAuditoria As Int32, ByVal idMotivoIncumplimientoSgr As Int32) As Int32
   Function ConsultarCausasDeHallazgoPorCapituloAndOficina(ByVal idOficinaAuditoria As Int32, ByVal idCapitulo As Int32) As DsMotivoIncumplimientoSgr
   ''' <summary>
   ''' Parameter order differs from the control-compliance variant. Here the reason id comes first,
   ''' while there the finding id does, so positional calls must follow each signature.
   ''' </summary>
   Function ConsultarNormasAsociadasCausaIncumpliemiento(ByVal idMotivoIncumplimientoSgr As Int32, ByVal idOficinaAuditoria As Int32, ByVal idCapitulo As Int32) As DsGuiaGuiaCumplimientoNorma
   Function ConsultarIncumplimientosPorCapituloAndAuditoriaCumplNormas(ByVal idCapitulo As Int32, ByVal idPlanAuditoria As Int32) As DsMotivoIncumplimientoSgr
End Interface
End Namespace
