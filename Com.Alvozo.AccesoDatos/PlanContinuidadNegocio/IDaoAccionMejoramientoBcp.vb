' Declares data access for improvement actions: lookups by plan, id, company and monitoring round,
' saving actions and their follow-up planning, updating state with a comment, reason-state
' selections, and DataSet reports. Writes take a caller-supplied IDataBase and reads do not.
' GuardarAccionMejoramientoBcp returns an Integer, while the follow-up save on the same
' DsAccionMejoramientoBcp type returns nothing.
Imports Com.Alvozo.LogicaNegocio

Namespace PlanContinuidadNegocio


Public Interface IDaoAccionMejoramientoBcp
    Function ConsultarAccionesDeMejoramientoPorActividad(ByVal idPlanMejoramientoBcp As Integer) As DsAccionMejoramientoBcp
    Function ConsultaAccionMejoramientoBcpPorId(ByVal idAccionMejoramientoBcp As Integer) As DsAccionMejoramientoBcp
    ''' <summary>
    ''' Keyed by plan id and description text; the result is a DsAccionMejoramientoBcp, so any test
    ''' for a match is left to the caller.
    ''' </summary>
    Function ConsultarAccionPorDescripcionAndActividadParaGuardarAccionMejoramiento(ByVal idPlanMejoramientoBcp As Integer, ByVal descripcionAccion As String) As DsAccionMejoramientoBcp
    Function GuardarAccionMejoramientoBcp(ByVal accionMejoramiento As DsAccionMejoramientoBcp, ByVal db As IDataBase) As Integer

    Function ConsultarMotivosIncumplimientoPorActividadEnMonitoreoActual(ByVal idPlanMejoramientoBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsMotivoIncumplimientoBcp
    Function ConsultarAccionesDeMejoramientoPorEmpresa(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsAccionMejoramientoBcp
    Function ConsultarAlertasAsociadasAccionMejoramiento(ByVal idAccionMejoramientoBcp As Integer) As DsRecordatorioBcp

    Sub GuardarPlaneacionSeguimientoAccionMejoramientoBcp(ByVal accionMejoramiento As DsAccionMejoramientoBcp, ByVal db As IDataBase)
    Sub EliminarRelacionAccionConMotivosEstado(ByVal idAccionMejoramientoBcp As Integer, ByVal db As IDataBase)
    Sub ActualizarEstadoAccionAndComentario(ByVal idAccionMejoramientoBcp As Integer, ByVal idEstadoAccion As Integer, ByVal comentario As String, ByVal db As IDataBase)
    Function ConsultarMotivosDeEstadoPorAccionMejoramiento(ByVal idAccionMejoramientoBcp As Integer) As DsMotivoEstadoAccionBcp
    ''' <summary>
    ''' Keyed by the reason-state id alone plus the Boolean to store; no action id is passed.
    ''' </summary>
    Sub GuardarSeleccionMotivoEstado(ByVal idMotivoEstadoAccionBcp As Integer, ByVal seleccionado As Boolean, ByVal db As IDataBase)
    Function ReporteAccionesMejoramientoBcp(ByVal IdEmpresa As Integer, ByVal IdMonitoreoBcp As Integer) As DataSet
    Function ReportePlaneacionseguimientoAccionesMejoramientoBcp(ByVal IdEmpresa As Integer, ByVal IdMonitoreoBcp As Integer) As DataSet
    Function ReporteSeguimientoAccionMejoramientoPorestado(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DataSet
    ''' <summary>
    ''' Takes a monitoring id only; which earlier round it reads is settled inside the
    ''' implementation.
    ''' </summary>
    Function ConsultarAccionesMejDeMonitoreoAnterior(ByVal idMonitoreoBcp As Integer) As DsAccionMejoramientoBcp
End Interface

End Namespace
