' Contract pairing a date-based alert query with a send step that consumes its result.
Namespace Alerta

Public Interface IEnvioAlerta

    Function ConsultarAlertasSegunFechaActual(ByVal fecha As Date) As DsEnvioAlertas
    Sub EnviarAlertasAFuncionarios(ByVal alertas As DsEnvioAlertas)

End Interface

End Namespace
