' Declares plan de auditoria access: one read by empresa and tipo, and two calls that take an
' IDataBase so both can share the caller's database object.
Imports Com.Alvozo.LogicaNegocio
Namespace PlanAuditoria
Public Interface IDaoAuditoria

    Function CargarAuditoriaActual(ByVal idEmpresa As Integer, ByVal tipoAuditoria As Integer) As DsPlanAuditoria

    Sub CambiarAuditoriaActual(ByVal idPlanAuditoria As Integer, ByVal db As IDataBase)

    Function AbrirNuevaAuditoria(ByVal auditoriaActual As DsPlanAuditoria, ByVal db As IDataBase) As Integer

End Interface
End Namespace
