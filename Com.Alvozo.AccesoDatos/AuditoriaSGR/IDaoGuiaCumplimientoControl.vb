' Contract for control-compliance guides. It selects studies for an audit plan, stores guide rows,
' and generates blank and filled guides per study. It reads threats, controls and single guide
' rows per office. Both guide-row writers take one row plus the caller's IDataBase, so a whole
' guide can be written inside one transaction.
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
Public Interface IDaoGuiaCumplimientoControl
    Function ConsultarSeleccionEstudioParaVerificarCumplimientoControles(ByVal idPlanAuditoria As Integer) As DsEstudioAuditoria
    ''' <summary>
    ''' Has no As clause, so it returns Object.
    ''' </summary>
    Function ConsultarExistenciaRelacionAuditoriaEstudio(ByVal idPlanAuditoria As Integer, ByVal idEstudio As Integer)
    ''' <summary>
    ''' Takes the caller's IDataBase, unlike the existence check above, so the selection can join a
    ''' larger transaction.
    ''' </summary>
    Sub GuardarSeleccionEstudioParaAuditoriaCumplimientoControles(ByVal idPlanAuditoria As Integer, ByVal idEstudio As Integer, ByVal db As IDataBase)
    Sub GuardarFilaGuiaCumplimientoControl(ByVal filaGuia As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow, ByVal db As IDataBase)
    Function GenerarGuiasCumplimientoControlSinResponder(ByVal idEstudio As Integer) As DsGuiaAutoaseguramientoControl
    Function ConsultarAmenazasDeGuiaPorIdEstudioOficinaParaAuditoria(ByVal idEstudioOficinaAuditoria As Integer) As DsEstudioAmenazaOficina
    Function ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenazaParaAuditoria(ByVal idEstudioOficinaAuditoria As Integer, ByVal idEstudioAmenaza As Integer) As DsGuiaAutoaseguramientoControl
    Sub GuardarEvaluacionAuditoriaCumplimientoControlPorAmenaza(ByVal filaGuia As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow, ByVal db As IDataBase)
    Function ConsultarGuiaPorIdOficinaParaAuditoria(ByVal idEstudioOficinaAuditoria As Integer, ByVal idPlanAuditoria As Integer) As DsGuiaAutoaseguramientoControl
    Function ConsultarFilaGuiaAuditoriaCumplControlPoridGuia(ByVal idGuia As Integer) As DsGuiaAutoaseguramientoControl
    Function GenerarGuiasCumplimeintoControlesDiligenciada(ByVal idEstudio As Integer) As DsGuiaAutoaseguramientoControl
End Interface
End Namespace
