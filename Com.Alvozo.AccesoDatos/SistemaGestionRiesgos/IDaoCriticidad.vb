' Declares lookups of risk criticality: the traffic-light color for one probability-impact cell,
' per-company color and meaning tables, and risk levels in two orderings, all returned as
' DsCriticidad.
Imports Com.Alvozo.LogicaNegocio
Namespace SistemaGestionRiesgos
    Public Interface IDaoCriticidad
        Function ObtenerColorSemaforoRiesgoInherente(ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer, ByVal idEmpresa As Integer) As DsCriticidad
        Function ObtenerColorAndSignificadoRiesgoInherente(ByVal idEmpresa As Integer) As DsCriticidad
        Function ObtenerColorAndSignificadoProteccionExistenteRiesgoResidual(ByVal idEmpresa As Integer) As DsCriticidad
        Function ConsultarNivelesRiesgo() As DsCriticidad
    Function ConsultarNivelesRiesgoOrdenColor() As DsCriticidad

    End Interface
End Namespace
