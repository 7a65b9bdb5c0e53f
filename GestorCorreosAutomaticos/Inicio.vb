' Looks up the alert service, reads the alerts matching today's date and passes that dataset on
' for sending to staff.
Imports Com.Alvozo.LogicaNegocio
Imports LN = Com.Alvozo.LogicaNegocio

Module Inicio

    <STAThread()> _
    Sub Main()
        Try
            Dim servicio As LN.Alerta.IEnvioAlerta = _
                CType(LN.LocalizadorServicios.ObtenerServicio( _
                        LN.LocalizadorServicios.EnvioAlerta), LN.Alerta.IEnvioAlerta)
            Dim hoy As Date = Date.Today
            Dim ds As LN.DsEnvioAlertas = servicio.ConsultarAlertasSegunFechaActual(hoy)
            servicio.EnviarAlertasAFuncionarios(ds)
        Catch ex As Exception
            ' Any failure in the lookup, query or sending is logged here rather than propagating
            ' out of Main.
            Com.Alvozo.Comunes.SysLogger.LogException(ex)
        End Try
    End Sub

End Module
