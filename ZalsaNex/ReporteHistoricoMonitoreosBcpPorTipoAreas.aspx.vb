''' <summary>
''' Copies the company and area-type ids from the request into the viewer's report.
''' </summary>
Public Class ReporteHistoricoMonitoreosBcpPorTipoAreas
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim objReporte As Com.Alvozo.Reportes.ReporteHistoricoMonitoreosBcpPorTipoAreas
        ' DirectCast, unlike CType, tries no conversion, so the viewer's report must already be of
        ' this type.
        objReporte = DirectCast(rvReporteHistoricoMonitoreosBcpPorTipoAreas.Report, Com.Alvozo.Reportes.ReporteHistoricoMonitoreosBcpPorTipoAreas)

        If Not IsNothing(Request("IdEmpresa")) Then
            objReporte.IdEmpresa = Request("IdEmpresa")
            objReporte.IdTipoArea = Request("IdTipoArea")
        End If

    End Sub

End Class
