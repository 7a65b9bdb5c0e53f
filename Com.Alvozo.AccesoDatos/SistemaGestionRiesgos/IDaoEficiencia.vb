' Declares efficiency lookups over controls; cost and benefit lists return bare DsEficiencia
' tables, while relations and ids return the whole dataset.
Imports Com.Alvozo.LogicaNegocio
Namespace SistemaGestionRiesgos
    Public Interface IDaoEficiencia
        Function ConsultarCostoControles() As DsEficiencia.TblCostoDataTable
        Function ConsultarBeneficioControles() As DsEficiencia.TblBeneficioDataTable
        Function ConsultarRelacionBeneficioCosto(ByVal idBeneficio As Integer, ByVal idCosto As Integer) As DsEficiencia
        Function ConsultarIdentificadoresDeCostoBeneficio(ByVal idEficiencia As Integer) As DsEficiencia
    End Interface
End Namespace
