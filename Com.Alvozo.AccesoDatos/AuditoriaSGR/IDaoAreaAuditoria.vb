' Contract for audited areas in standards-compliance audits. It checks for an area in the current
' audit plan, records it there and links chapters to it. It reads and stores the area's PE and RR
' values, its findings and the compliance percentages of its offices.
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
Public Interface IDaoAreaAuditoria
    Function ConsultarExistenciaAreaEnAuditoriaActual(ByVal idArea As Integer, ByVal idPlanAuditoria As Integer) As DsAreaAuditoria
    ''' <summary>
    ''' Takes no IDataBase and returns an Int32. The chapter-link write below is different, because
    ''' it must be handed the caller's database object.
    ''' </summary>
    Function GuardarAreaEnAuditoriaActual(ByVal idArea As Int32, ByVal idPlanAuditoria As Int32) As Int32
    ''' <summary>
    ''' Receives one chapter row per call along with the caller's IDataBase, so linking many
    ''' chapters can run inside a single transaction on that object.
    ''' </summary>
    Sub GuardarRelacionCapituloAreaParaCumplimientoNormas(ByVal idAreaAuditoria As Int32, ByVal fila As DsCapitulo.TblCapituloRow, ByVal db As IDataBase)
    Function ConsultarRelacionAreaCapituloEnAuditoriActual(ByVal idAreaAuditoria As Int32, ByVal idCapitulo As Int32, ByVal db As IDataBase) As DsAreaAuditoria
    Function ConsultarCapitulosPorAreaParaAuditoriaCumplNormas(ByVal idAreaAuditoria As Integer) As DsCapituloAreaAuditoria
    Function ObtenerPEdeAreaParaAuditoriaCumplNormas(ByVal idAreaAuditoria As Integer) As DsAreaAuditoria
    Sub GuardarPEyRRDeAuditoriaCumplNormasParaArea(ByVal areaAuditoria As DsAreaAuditoria)
    Function ConsultarPEdeAreasAsociadasACapituloEnAuditoriaActual(ByVal idCapitulo As Integer) As DsAreaAuditoria
    Function ConsultarHallazgosCumplNormasPorArea(ByVal idArea As Int32, ByVal idPlanAuditoria As Int32) As DsHallazgoCumplimientoNorma
    Function ConsultarPorcentajeCumplimientoNormasPorOficinas(ByVal idPlanAuditoria As Integer, ByVal idArea As Integer) As DsOficinaAuditoria
End Interface
End Namespace
