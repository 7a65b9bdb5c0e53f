' Contract for study offices in control-compliance audits. It lists a plan's areas and offices,
' checks for an office and saves it, and flags it for printing. It reads names, PE values, threat
' compliance, percentages and findings per office, and stores PE and RR back.
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
Public Interface IDaoEstudioOficinaAuditoria
    Function ConsultarAreasOficinasParaAuditoriaCumplControl(ByVal idPlanAuditoria As Int32) As DsEstudioOficina
    ''' <summary>
    ''' Declares no return type, so Visual Basic treats the result as Object and callers must
    ''' convert it.
    ''' </summary>
    Function ConsultarExistenciaEstudioOficinaEnAuditoriaActual(ByVal estudioAreaOficina As DsEstudioOficina)
    ''' <summary>
    ''' Runs on the caller's IDataBase, so it can share a transaction with related writes.
    ''' </summary>
    Function GuardarEstudioOficinaParaAuditoria(ByVal estudioAreaOficina As DsEstudioOficina, ByVal db As IDataBase) As Int32
    Sub ActualizarSeleccionImprimirPorIdEstudioOficinaParaCumplimientoControles(ByVal idEstudioOficinaAuditoria As Int32, ByVal seleccionImprimir As Boolean)
    Function ConsultarNombresAreaYOficinaParaAuditoria(ByVal idEstudioOficinaAuditoria As Integer) As DsEstudioOficina
    Function ObtenerPEdeOficinaSegunAuditoriaCumplControles(ByVal idEstudioOficinaAuditoria As Integer) As DsEstudioOficina
    Sub GuardarPEyRRDeAuditoriaCumplControlesParaOficina(ByVal oficina As DsEstudioOficina)
    Function ConsultarCumplimientoControlesDeAmenazasPorOficina(ByVal idEstudioOficinaAuditoria As Integer) As DsEstudioAmenazaOficina
    Function ConsultarDatosAmenazaPorIdEstudioAmenazaAuditoria(ByVal idEstudioAmenazaAuditoria As Integer) As DsEstudioAmenazaOficina
    Function ConsultarPorcentajeCumplimientoControlesPorOficinas(ByVal idPlanAuditoria As Integer, ByVal idEstudioArea As Integer) As DsEstudioOficina
    Function ConsultarHallazgosCumplControlesPorOficina(ByVal idEstudioOficinaAuditoria As Integer) As DsHallazgoCumplimientoControl
End Interface
End Namespace
