' Contract for findings in control-compliance audits. It checks whether findings exist per threat
' or office, and saves a finding along with its analysis and validation. It reads findings by id,
' description, threat or plan, including the data for the three-column report.
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
Public Interface IDaoHallazgoCumplimientoControl
    Function ConsultarExistenciaHallazgoParaAuditoria(ByVal idPlanAuditoria As Integer, ByVal idEstudioAmenazaAuditoria As Integer) As DsHallazgoCumplimientoControl
    ''' <summary>
    ''' This is the only save here that takes the caller's IDataBase; the analysis and validation
    ''' saves below take none.
    ''' </summary>
    Function GuardarHallazgoAuditoriaCumplimientoControl(ByVal hallazgo As DsHallazgoCumplimientoControl, ByVal db As IDataBase) As Integer
    Function ConsultarExistenciaHallazgosParaOficina(ByVal idPlanAuditoria As Integer, ByVal idEstudioOficinaAuditoria As Integer) As DsHallazgoCumplimientoControl
    Function ConsultarHallazgosAuditoriaPorAmenaza(ByVal idEstudioAmenazaAuditoria As Integer) As DsHallazgoCumplimientoControl
    Function ConsultarHallazgoAuditoriaCumplimientoControlPorId(ByVal idHallazgoCumplimientoControl As Int32) As DsHallazgoCumplimientoControl
    Function ConsultarHallazgoPorDescripcionAndAmenaza(ByVal descripcionHallazgo As String, ByVal idEstudioAmenazaAuditoria As Integer) As DsHallazgoCumplimientoControl
    Function GuardarAnalisisHallazgoAuditoriaCumplimientoControles(ByVal hallazgo As DsHallazgoCumplimientoControl) As Integer
    ''' <summary>
    ''' Returns nothing, whereas the analysis save above returns an Integer.
    ''' </summary>
    Sub GuardarValidacionHallazgoAuditoriaCumplimientoControles(ByVal hallazgo As DsHallazgoCumplimientoControl)
    Function ConsultarDatosDeHallazgosParaGenerarReporteTresColumnasCumplControles(ByVal idPlanAuditoria As Int32) As DsHallazgoCumplimientoControl
    Function ConsultarHallazgosAuditoriaParaCumplControles(ByVal IdPlanAuditoria As Int32) As DsHallazgoCumplimientoControl
End Interface
End Namespace
