''' <summary>
''' Passes the company and BCP category from the request into the report shown by the page's viewer
''' control.
''' </summary>
Public Class ReporteHistoricoMonitoreosBcpPorCategoria
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim objReporte As Com.Alvozo.Reportes.ReporteHistoricoMonitoreosBcpPorCategoria
        objReporte = DirectCast(rvReporteHistoricoMonitoreosBcpPorCategoria.Report, Com.Alvozo.Reportes.ReporteHistoricoMonitoreosBcpPorCategoria)

        If Not IsNothing(Request("IdEmpresa")) Then
            objReporte.IdEmpresa = Request("IdEmpresa")
            ' This is assigned only when IdEmpresa exists, so an absent IdCategoriaBcp passes
            ' Nothing to the report.
            objReporte.IdCategoriaBcp = Request("IdCategoriaBcp")
        End If

    End Sub

End Class
