' Contract for standards-compliance guides. It builds chapter and norm lists for a company and
' audit option, and stores guide rows and their evaluations. It generates blank guides by plan and
' audit type. It reads chapters, norms, single rows and a filled-guide report per office or plan.
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
Public Interface IDaoGuiaCumplimientoNorma
    ''' <summary>
    ''' Unlike the other queries here, it takes an IDataBase, so chapters and norms can be read on
    ''' the same object that later writes the guide rows.
    ''' </summary>
    Function ConsultarCapitulosAndNormasParaGuiaCumpl(ByVal idEmpresa As Int32, ByVal opcionAuditoria As Int32, ByVal db As IDataBase) As DsGuiaGuiaCumplimientoNorma
    ''' <summary>
    ''' Stores one guide row per call on the caller's IDataBase, so a full guide takes one call per
    ''' row inside whatever transaction the caller opened.
    ''' </summary>
    Sub GuardarFilaGuiaCumplimientoNorma(ByVal filaGuia As DsGuiaGuiaCumplimientoNorma.TblGuiaGuiaCumplimientoNormaRow, ByVal db As IDataBase)
    Function GenerarGuiasCumplimientoNormasSinResponder(ByVal idPlanAuditoria As Integer, ByVal tipoAuditoria As Integer) As DsGuiaGuiaCumplimientoNorma
    Function ConsultarCapitulosDeGuiaPorOficinaParaAuditoriaCumplNormas(ByVal idOficinaAuditoria As Integer) As DsCapituloOficinaAuditoria
    Function ConsultarNormasDeGuiaPorOficinaAndCapituloParaAuditoriaCumplNormas(ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As DsGuiaGuiaCumplimientoNorma
    Sub GuardarEvaluacionAuditoriaCumplimientoNormaPorCapitulo(ByVal filaGuia As DsGuiaGuiaCumplimientoNorma.TblGuiaGuiaCumplimientoNormaRow, ByVal db As IDataBase)
    Function ConsultarGuiaPorIdOficinaParaAuditoriaCumplControles(ByVal idOficinaAuditoria As Integer, ByVal idPlanAuditoria As Integer) As DsGuiaGuiaCumplimientoNorma
    Function ConsultarFilaGuiaAuditoriaCumplNormaPoridGuia(ByVal idGuia As Integer) As DsGuiaGuiaCumplimientoNorma
    Function GenerarReporteGuiasCumplNormasDiligenciada(ByVal idPlanAuditoria As Integer) As DsGuiaGuiaCumplimientoNorma
End Interface
End Namespace
