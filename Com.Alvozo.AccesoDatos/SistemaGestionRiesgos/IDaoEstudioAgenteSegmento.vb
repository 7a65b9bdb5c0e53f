' Declares the segment-level version of the agent queries, adding a segment id to each filter,
' plus a count of how often a segment is used in threat-segment records.
Imports Com.Alvozo.LogicaNegocio
Namespace SistemaGestionRiesgos
    Public Interface IDaoEstudioAgenteSegmento
        Function ObtenerTotalAmenazasPorNivelAndSegmento(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal idSegmento As Integer) As DsAmenazasPorNivelRiesgo
        Function ConsultarRiesgoInherentePorSegmento(ByVal idEstudio As Integer, ByVal idAgente As Integer) As DsEstudioAmenazaSegmento
        Function ConsultarAmenazasPoridAgenteGeneradorAndidSegmentoAndidEstudio(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal idSegmento As Integer) As DsEstudioAmenaza
        ''' <summary>
        ''' No return type is declared, so it returns Object.
        ''' </summary>
        Function ConsultarAmenazasPoridSegmentoAndidAgenteAndValorProbabilidadAndValorImpacto(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal idSegmento As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer)
        ''' <summary>
        ''' Integer count, usable to check for zero before removing a segment.
        ''' </summary>
        Function ContarSegmentoEnEstudioAmenazaSegmento(ByVal id As Integer) As Integer
    End Interface
End Namespace
