' Declares reads of alerts for a given date and of a funcionario's correos, both as
' DsEnvioAlertas, plus a per-alert Boolean update.
Imports Com.Alvozo.LogicaNegocio
Namespace EnvioDeAlertas
Public Interface IDaoEnvioAlertas
    Function ConsultarAlertasSegunFechaActual(ByVal fecha As Date) As DsEnvioAlertas
    Function ConsultarCorreosDeFuncionario(ByVal idFuncionario As Integer) As DsEnvioAlertas
    Sub ActualizacionDeAlesrtaEnviada(ByVal idAlerta As Integer, ByVal enviada As Boolean)
End Interface
End Namespace
