' Declares the data-access contract for protection evaluations. It covers an efficiency lookup by
' cost and benefit ids, saving a DsEvaluacionProteccionOfrecida on the caller's IDataBase, and
' mapping a company's protection value to an Integer.
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos

    Public Interface IDaoEvaluacionProteccionOfrecida

        Function ConsultarEficienciaPorIdCostoAndIdBeneficio(ByVal idCosto As Integer, _
                                                             ByVal idBeneficio As Integer) As DsEvaluacionProteccionOfrecida

        Function GuardarEvaluacionAmenaza(ByVal resultadoEvaluacion As DsEvaluacionProteccionOfrecida, ByVal db As IDataBase)

        Function ConsultarIdentificadorDeProteccion(ByVal idEmpresa As Integer, ByVal valorProteccion As Integer) As Integer

    End Interface

End Namespace
