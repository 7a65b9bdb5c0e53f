Imports Com.Alvozo.Reportes

Public Class ReporteHistoricoMonitoreosBcpPorActividad
    Inherits BasePage

    ''' <summary>
    ''' Each Load copies IdEmpresa and IdActividadCritica from the request onto the typed report.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim objReporte As Com.Alvozo.Reportes.ReporteHistoricoMonitoreosBcpPorActividad
        objReporte = DirectCast(rvReporteHistoricoMonitoreosBcpPorActividad.Report, Com.Alvozo.Reportes.ReporteHistoricoMonitoreosBcpPorActividad)

        ' A missing IdEmpresa skips both assignments; a missing IdActividadCritica alone assigns
        ' Nothing to that property.
        If Not IsNothing(Request("IdEmpresa")) Then
            objReporte.IdEmpresa = Request("IdEmpresa")
            objReporte.IdActividadCritica = Request("IdActividadCritica")
        End If

    End Sub

End Class
