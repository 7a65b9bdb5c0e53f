' Declares queries that group a study's threats by generating agent: counts per risk level,
' inherent risk per agent, and the threats for an agent, optionally limited to one
' probability-impact cell.
Imports Com.Alvozo.LogicaNegocio
Namespace SistemaGestionRiesgos
    Public Interface IDaoEstudioAgente
        Function ObtenerTotalAmenazasPorNivel(ByVal idEstudio As Integer, ByVal idAgente As Integer) As DsAmenazasPorNivelRiesgo
        Function ConsultarRiesgoInherentePorAgenteGenerador(idEstudio As Integer) As DsEstudioAmenazaAgente
        Function ConsultarAmenazasPoridAgenteGeneradorAndidEstudio(ByVal idEstudio As Integer, ByVal idAgente As Integer) As DsEstudioAmenaza
        ''' <summary>
        ''' No return type is declared, so it returns Object.
        ''' </summary>
        Function ConsultarAmenazasPoridAgenteAndValorProbabilidadAndValorImpacto(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer)
    End Interface
End Namespace
