' Declares the data-access contract for aspects impacted by a study threat. It has one query
' scoped by threat, company and monitoring, a save from a typed row returning an Integer, and a
' delete by one id; the save and delete take the caller's IDataBase.
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos

    Public Interface IDaoFactorImpactadoEstudioAmenaza

        Function ConsultarAspectosImpactadosPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer, _
                                                                ByVal idEmpresa As Integer, _
                                                                ByVal idMonitoreo As Integer) As DsFactorImpactadoEstudioAmenaza

        Function GuardarAspectosImpactadosPorAmenaza(ByVal aspecto As DsFactorImpactadoEstudioAmenaza.TblFactorImpactadoEstudioAmenazaRow, _
                                                     ByVal db As IDataBase) As Integer

        Sub EliminarAspectosImpactadosPorAmenaza(ByVal idFactorImpactadoEstudioAmenaza As Integer, ByVal db As IDataBase)

    End Interface

End Namespace
