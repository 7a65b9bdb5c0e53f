' Read-only contract for control-compliance audits. It lists the threats of a study or of a
' general improvement plan that need treatment or follow-up. It also reads a threat's protection
' value and the treatment actions of a threat's plan, each as a typed dataset.
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
Public Interface IDaoAccionTratamientoControlSGR
    Function ConsultarAmenazasConPENoApropiadaEnAuditoriaCumplControles(ByVal idEstudio As Int32) As DsEstudioAmenaza
    Function ConsultarValorProteccionAmenazaParaAuditoria(ByVal idEstudioAmenaza As Int32) As DsEstudioAmenaza
    Function ConsultarAmenazasQueRequierenPlanTratamientoAudCimplControles(ByVal idPlanMejoramientoGeneral As Int32) As DsEstudioAmenaza
    Function ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenazaParaAuditoriaCumplControles(ByVal idPlanMejoramientoAmenaza As Int32) As DsAccionTratamiento
    Function ConsultarAmenazasQueRequierenManejoParaPlanearSeguimientoAudCumplControles(ByVal idPlanMejoramientoGeneral As Int32) As DsEstudioAmenaza
End Interface
End Namespace
