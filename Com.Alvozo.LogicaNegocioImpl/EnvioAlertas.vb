' Exposes the alert-sending contract by forwarding each call to the shared instance from
' GestorEnvioAlertas.getInstance. One method returns the alerts found for a given date as a
' DSEnvioAlertas. The other passes such a dataset on to be sent to staff.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Alerta
Imports Com.Alvozo.LogicaNegocioImpl.GestorEnvioDeAlertas

Public Class EnvioAlertas
    Implements IEnvioAlerta


    Public Function ConsultarAlertasSegunFechaActual(ByVal fecha As System.DateTime) As DSEnvioAlertas Implements Alerta.IEnvioAlerta.ConsultarAlertasSegunFechaActual
        Dim gestorAlertas As GestorEnvioAlertas
        gestorAlertas = GestorEnvioAlertas.getInstance()
        Return gestorAlertas.ConsultarAlertasSegunFechaActual(fecha)
    End Function

    Public Sub EnviarAlertasAFuncionarios(ByVal alertas As DSEnvioAlertas) Implements Alerta.IEnvioAlerta.EnviarAlertasAFuncionarios
        Dim gestorAlertas As GestorEnvioAlertas
        gestorAlertas = GestorEnvioAlertas.getInstance()
        gestorAlertas.EnviarAlertasAFuncionarios(alertas)
    End Sub

End Class
