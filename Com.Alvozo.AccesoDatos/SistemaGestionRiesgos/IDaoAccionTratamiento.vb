' Declares the data-access contract for treatment actions and their alerts. It covers lookups by
' action, improvement-plan threat, general improvement plan and study; saving, state changes and
' deletion of actions, alerts and alert-to-employee links; and report queries. Results come back
' as the typed datasets DsAccionTratamiento, DsAlerta and DsMotivoEstadoRecomendacion, as Integer
' ids and counts, or as plain DataSets. Members with an IDataBase parameter take the database
' object from the caller, so one object can be passed to several calls in a row.
Imports Com.Alvozo.LogicaNegocio
Namespace SistemaGestionRiesgos
    Public Interface IDaoAccionTratamiento
        Function ConsultarAccionTratamiento(ByVal idAccionTratamiento As Integer) As DsAccionTratamiento
        Function ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer) As DsAccionTratamiento
        Function ConsultarAccionTratamientoEnEjecutarSeguimientoPorIdAccionTratamiento(ByVal idAccionTratamiento As Integer) As DsAccionTratamiento
        Sub GuardarComentarioYEstadoAT(ByVal accionTratamiento As DsAccionTratamiento)
        ''' <summary>
        ''' No As clause, so under VB rules the declared return type is Object and callers must cast
        ''' whatever the implementation returns.
        ''' </summary>
        Function ActualizarManejoRiesgoEnPlanMejoramientoAmenaza(ByVal amenaza As DsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenazaRow, ByVal db As IDataBase)
        Function ConsultarMotivosPorIdAccionTratamiento(ByVal idAccionTratamiento As Integer) As DsMotivoEstadoRecomendacion
        Sub GuardarEstadoAccionTratamiento(ByVal idAccionTratamiento As Integer, ByVal idEstadoAccion As Integer)
        Function ConsultarAccionTratamientoPorDescripcionAccionAndidPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer, ByVal descripcionAccion As String) As DsAccionTratamiento
        ''' <summary>
        ''' Returns an Integer and takes the caller's IDataBase, unlike GuardarComentarioYEstadoAT
        ''' and GuardarPlaneacionSeguimientoAccionTratamiento, which take only the dataset.
        ''' </summary>
        Function GuardarAccionTratamiento(ByVal accionTratamiento As DsAccionTratamiento, ByVal db As IDataBase) As Integer
        Function ConsultarAccionesTratamientoPorIdEstudio(ByVal idEstudio As Integer) As DsAccionTratamiento
        ''' <summary>
        ''' Overloaded at the end of the interface by a version without IDataBase; the argument
        ''' count picks which one runs.
        ''' </summary>
        Sub EliminarAccionTratamientoPorIdPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer, ByVal db As IDataBase)
        Sub EliminarAccionTratamiento(ByVal idAccionTratamiento As Integer, ByVal db As IDataBase)
        ''' <summary>
        ''' Returns a DsAccionTratamiento rather than a Boolean, so the caller decides existence
        ''' from the returned rows.
        ''' </summary>
        Function ConsultarExistenciaDeAccionesTratamientoPorIdPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer, ByVal db As IDataBase) As DsAccionTratamiento
        Function ConsultarAccionesTratamientoPorIdPlanMejoramientoGeneral(ByVal idPlanMejoramientoGeneral As Integer) As DsAccionTratamiento
        ''' <summary>
        ''' Count filtered by both an action state id and a general improvement plan id, returned as
        ''' Integer.
        ''' </summary>
        Function ConsultarNumeroAccionesTratamientoPorIdEstadoAccion(ByVal idEstadoAccion As Integer, ByVal idPlanMejoramientoGeneral As Integer) As Integer
        Function ConsultarAlertasPorAccionTratamiento(ByVal idAccionTratamiento As Integer) As DsAlerta
        Function ConsultarFuncionariosAlertadosPorIdAlerta(ByVal idAlerta As Integer) As DsAlerta
        Sub GuardarPlaneacionSeguimientoAccionTratamiento(ByVal accionTratamiento As DsAccionTratamiento)
        ''' <summary>
        ''' No return type is declared, so it returns Object.
        ''' </summary>
        Function GuardarAlertaAccionTratamiento(ByVal alerta As DsAlerta, ByVal db As IDataBase)
        ''' <summary>
        ''' Return type is Object; the lookup is keyed by action id, alert type id and the message
        ''' text together.
        ''' </summary>
        Function ConsultarExistenciaDeAlerta(ByVal idAccionTratamiento As Integer, ByVal idTipoAlerta As Integer, ByVal mensajeAlerta As String)
        Function ConsultarRelacionAlertaFuncionarioPorIdAlertaAndIdFuncionario(ByVal idAlerta As Integer, ByVal idFuncionario As Integer) As DsAlerta
        ''' <summary>
        ''' Takes one TblAlertaRow from DsAlerta plus the caller's IDataBase, and returns Object.
        ''' </summary>
        Function GuardarFuncionariosAlertados(ByVal alertaFuncionario As DsAlerta.TblAlertaRow, ByVal db As IDataBase)
        Function ConsultarTipoAlerta() As DsAlerta
        Function ConsultarAlertaPorIdAlerta(ByVal idAlerta As Integer) As DsAlerta
        Sub EliminarAlerta(ByVal idAlerta As Integer)
        Function ConsultarIdAlertaEnAlertaFuncionario(ByVal idAlerta As Integer) As DsAlerta
        Sub EliminarRelacionAlertaFuncionarioPorIdAlerta(ByVal idAlerta As Integer)
        Function ConsultarRelacionAlertaFuncionario(ByVal idAlertaFuncionario As Integer) As DsAlerta
        Sub EliminarRelacionAlertaFuncionario(ByVal idAlertaFuncionario As Integer)
        ''' <summary>
        ''' These report members return an untyped DataSet, so callers read tables and columns by
        ''' name rather than through typed rows.
        ''' </summary>
        Function ReporteAccionesTratamiento(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DataSet
        Function ReporteAccionesMejoramiento(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DataSet
        Function ReporteEstadisticaAccionesTratamiento(ByVal idPlanMejoramientoGeneral As Integer) As DataSet
        Function ConsultarIdEstudioPorIdPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer, ByVal db As IDataBase) As Integer
        Function ConsultarIdEstudioPorIdPlanMejoramientoGeneral(ByVal idPlanMejoramientoGeneral As Integer, ByVal db As IDataBase) As Integer
        Function ReporteAccionesTratamientoParaAgrupamientoPorAreas(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DataSet
        Function ReporteAccionesMejoramientoParaAgrupamientoPorAreas(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DataSet
    Sub EliminarAccionTratamientoPorIdPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer)

    End Interface
End Namespace
