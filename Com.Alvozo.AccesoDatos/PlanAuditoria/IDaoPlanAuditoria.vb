' Declares data access for an audit plan in groups for objectives, activities, scope, auditors and
' schedule, each with lookups and save or delete members. Members that take an IDataBase get it
' from the caller, so one instance can be passed to several writes in turn; of the writes, only
' GuardarAlcanceAuditoria and GuardarTotalHorasCronograma take none.
' ReporteMemorandoPlaneacionAuditoria returns an untyped DataSet, unlike the typed sets elsewhere.
Imports Com.Alvozo.LogicaNegocio

Namespace PlanAuditoria


Public Interface IDaoPlanAuditoria
    Function ConsultarObjetivosAudPorEmpresaAndPertenecenAPlan(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsObjetivoAuditoria
    Function ConsultarDatosGeneralesPlanAuditoria(ByVal idPlanAuditoria As Integer) As DsPlanAuditoria
    ''' <summary>
    ''' Keyed only by audit type, not by plan or company;
    ''' EliminarActividadesSeleccionadasParaPlanAuditoriaAnterior uses the same tipoAuditoria key.
    ''' </summary>
    Function ConsultarActividadesSeleccionadasParaAuditoria(ByVal tipoAuditoria As Integer) As DsActividadAuditoria
    Function ConsultarRelacionPlanAuditoriaObjetivoAuditoria(ByVal idPlanAuditoria As Integer, ByVal idObjetivoAuditoria As Integer, ByVal db As IDataBase) As DsPlanAuditoriaObjetivo
    Sub GuardarSeleccionObjetivoParaPlanAuditoria(ByVal idObjetivoAuditoria As Integer, ByVal idPlanAuditoria As Integer, ByVal db As IDataBase)
    Sub EliminarSeleccionObjetivoParaPlanAuditoria(ByVal idObjetivoAuditoria As Integer, ByVal idPlanAuditoria As Integer, ByVal db As IDataBase)
    ''' <summary>
    ''' Takes only the activity id and no plan id, unlike the objective and auditor selection
    ''' writes.
    ''' </summary>
    Sub GuardarSeleccionActividadesParaPlanAuditoria(ByVal idActividadAuditoria As Integer, ByVal db As IDataBase)
    Sub EliminarActividadesSeleccionadasParaPlanAuditoriaAnterior(ByVal tipoAuditoria As Integer, ByVal db As IDataBase)

    Sub GuardarAlcanceAuditoria(ByVal idPlanAuditoria As Integer, ByVal alcance As String)

    Function ConsultarAuditoresParaAuditoriaPorEmpresa(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsAuditorPlanAuditoria
    Function ConsultarRelacionAuditorPlanAuditoria(ByVal idPlanAuditoria As Integer, ByVal idUsuario As Integer) As DsAuditorPlanAuditoria
    Sub GuardarAuditoresAuditoria(ByVal idPlanAuditoria As Integer, ByVal idUsuario As Integer, ByVal db As IDataBase)
    Sub EliminarAuditoresAuditoria(ByVal idPlanAuditoria As Integer, ByVal idUsuario As Integer, ByVal db As IDataBase)

    Function ConsultarCronogramaAuditoria(ByVal idPlanAuditoria As Integer) As DsCronogramaAuditoria
    ''' <summary>
    ''' Uses the plan and activity pair and IDataBase of the Guardar and Actualizar members below,
    ''' which receive a whole schedule row instead.
    ''' </summary>
    Function ConsultarExistenciaActividadEnCronograma(ByVal idPlanAuditoria As Integer, ByVal idActividadCronograma As Integer, ByVal db As IDataBase) As DsCronogramaAuditoria
    Sub GuardarProgramacionActividadCronograma(ByVal fila As DsCronogramaAuditoria.TblCronogramaAuditoriaRow, ByVal db As IDataBase)
    Sub ActualizarProgramacionActividadCronograma(ByVal fila As DsCronogramaAuditoria.TblCronogramaAuditoriaRow, ByVal db As IDataBase)
    Sub GuardarTotalHorasCronograma(ByVal idPlanAuditoria As Integer, ByVal horaTotal As Integer)
    Function ReporteMemorandoPlaneacionAuditoria(ByVal idPlanAuditoria As Integer) As DataSet


End Interface
End Namespace
