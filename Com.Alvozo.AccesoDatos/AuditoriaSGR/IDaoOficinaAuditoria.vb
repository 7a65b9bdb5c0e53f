' Contract for audited offices in standards-compliance audits. It lists areas and offices by plan
' and audit type, checks for an office and saves it, and flags it for printing. It reads names and
' findings, stores PE and RR for a chapter in an office, and reports percentages per area.
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
Public Interface IDaoOficinaAuditoria
    Function ConsultarAreasOficinasParaAuditoriaCumplNormas(ByVal idPlanAuditoria As Integer, ByVal tipoAuditoria As Integer) As DsOficinaAuditoria
    ''' <summary>
    ''' Declares no return type, so it returns Object.
    ''' </summary>
    Function ConsultarExistenciaOficinaEnAuditoriaActualSegunTipoAuditoria(ByVal areaOficina As DsOficinaAuditoria)
    ''' <summary>
    ''' Runs on the caller's IDataBase.
    ''' </summary>
    Function GuardarOficinaParaAuditoriaCumplNormas(ByVal areaOficina As DsOficinaAuditoria, ByVal db As IDataBase) As Int32
    Sub ActualizarSeleccionImprimirDeOficinaAudiotiraParaCumplimientoNormas(ByVal idOficinaAuditoria As Integer, ByVal seleccionImpromir As Boolean)
    Function ConsultarNombresAreaYOficinaParaAudCumplNormas(ByVal idOficinaAuditoria As Integer) As DsOficinaAuditoria
    Sub GuardarPEyRRDeAuditoriaCumplNormaDeCapituloPorOficina(ByVal capituloOficina As DsCapituloOficinaAuditoria)
    Function ConsultarIdentificadoresOficinaAndCapitulo(ByVal idCapituloOficinaAuditoria As Integer) As DsCapituloOficinaAuditoria
    Function ConsultarPorcentajeCumplimientoNormasPorAreas(ByVal idPlanAuditoria As Integer) As DsAreaAuditoria
    Function ConsultarHallazgosCumplNormasPorOficina(ByVal idOficina As Integer, ByVal idPlanAuditoria As Integer) As DsHallazgoCumplimientoNorma
End Interface
End Namespace
