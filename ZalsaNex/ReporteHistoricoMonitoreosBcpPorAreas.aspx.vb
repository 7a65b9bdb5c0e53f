Imports Com.Alvozo.Reportes

Public Class ReporteHistoricoMonitoreosBcpPorAreas
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim objReporte As Com.Alvozo.Reportes.ReporteHistoricoMonitoreosBcpPorAreas
        ' DirectCast throws InvalidCastException if the viewer holds any other report type.
        objReporte = DirectCast(rvReporteHistoricoMonitoreosBcpPorAreas.Report, Com.Alvozo.Reportes.ReporteHistoricoMonitoreosBcpPorAreas)

        ' IdArea is assigned only under this IdEmpresa check and becomes Nothing when its own key
        ' is absent.
        If Not IsNothing(Request("IdEmpresa")) Then
            objReporte.IdEmpresa = Request("IdEmpresa")
            objReporte.IdArea = Request("IdArea")
        End If

    End Sub

End Class
