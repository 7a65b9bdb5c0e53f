''' <summary>
''' Hands the company and office ids from the request to the report held by the page's viewer
''' control.
''' </summary>
Public Class ReporteHistoricoMonitoreosBcpPorOficina
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim objReporte As Com.Alvozo.Reportes.ReporteHistoricoMonitoreosBcpPorOficina
        objReporte = DirectCast(rvReporteHistoricoMonitoreosBcpPorOficina.Report, Com.Alvozo.Reportes.ReporteHistoricoMonitoreosBcpPorOficina)

        If Not IsNothing(Request("IdEmpresa")) Then
            objReporte.IdEmpresa = Request("IdEmpresa")
            ' IdOficina is not checked on its own, so a missing one reaches the report as Nothing.
            objReporte.IdOficina = Request("IdOficina")
        End If

    End Sub

End Class
