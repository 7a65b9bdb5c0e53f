' Contract for chapters assigned to audited offices in standards-compliance audits. It links a
' chapter row to an office and reads chapters, percentages and PE data per office, area or
' company. It saves PE and RR values either for an office or for a chapter within an area.
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
Public Interface IDaoCapituloOficinaAuditoria
    ''' <summary>
    ''' Works row by row on the caller's IDataBase, like the area-chapter link, but this one also
    ''' returns an Int32.
    ''' </summary>
    Function GuardarRelacionCapituloOficinaParaCumplimientoNormas(ByVal idOficinaAuditoria As Int32, ByVal fila As DsCapitulo.TblCapituloRow, ByVal db As IDataBase) As Int32
    Function ConsultarCapitulosDeAuditoriaCumplControlesAsociadasAOficina(ByVal idOficinaAuditoria As Int32, ByVal idPlanAuditoria As Int32) As DsCapituloOficinaAuditoria
    Function ObtenerPEdeOficinaSegunAuditoriaCumplNormasSGR(ByVal idOficinaAuditoria As Integer) As DsCapituloOficinaAuditoria
    Sub GuardarPEyRRDeAuditoriaCumplNormasSGRParaOficina(ByVal oficina As DsCapituloOficinaAuditoria)
    Function ConsultarDatosPEParaCumplNormasDeAreaAndCapitulo(ByVal idArea As Integer, ByVal idCapitulo As Integer) As DsCapituloOficinaAuditoria
    Function ObtenerPEdeCapituloPorAreaParaAuditoriaCumplNormas(ByVal idArea As Integer, ByVal idCapitulo As Integer) As DsCapituloAreaAuditoria
    Sub GuardarPEyRRDeCapituloEnCumplNormasEnArea(ByVal capituloAreaAud As DsCapituloAreaAuditoria)
    Function ConsultarPorcentajeCumplimientoCapituloEnOficina(ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As DsCapituloOficinaAuditoria
    Function ConsultarPEdeCapitulosEnAuditoriaActual(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsCapitulo
End Interface
End Namespace
