Imports Com.Alvozo.Reportes

Public Class ReporteHistMonitBcpExpoRiesgoPorCategoria
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim objReporte As Com.Alvozo.Reportes.ReporteHistMonitBcpExpoRiesgoPorCategoria
        ' DirectCast gives typed access to IdEmpresa and IdCategoriaBcp and fails fast on a
        ' mismatched report.
        objReporte = DirectCast(rvReporteHistMonitBcpExpoRiesgoPorCategoria.Report, Com.Alvozo.Reportes.ReporteHistMonitBcpExpoRiesgoPorCategoria)

        If Not IsNothing(Request("IdEmpresa")) Then
            objReporte.IdEmpresa = Request("IdEmpresa")
            ' Not checked separately, so an absent IdCategoriaBcp key assigns Nothing while
            ' IdEmpresa is still set.
            objReporte.IdCategoriaBcp = Request("IdCategoriaBcp")
        End If

    End Sub

End Class
