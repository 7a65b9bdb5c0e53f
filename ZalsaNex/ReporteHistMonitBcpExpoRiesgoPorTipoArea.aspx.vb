Imports Com.Alvozo.Reportes

Public Class ReporteHistMonitBcpExpoRiesgoPorTipoArea
    Inherits BasePage

    ''' <summary>
    ''' Handles Load on every request, postbacks included, with no IsPostBack test.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim objReporte As Com.Alvozo.Reportes.ReporteHistMonitBcpExpoRiesgoPorTipoArea
        objReporte = DirectCast(rvReporteHistMonitBcpExpoRiesgoPorTipoArea.Report, Com.Alvozo.Reportes.ReporteHistMonitBcpExpoRiesgoPorTipoArea)

        ' Request searches the query string, form, cookies and server variables; IdTipoArea rides
        ' on this same IdEmpresa check.
        If Not IsNothing(Request("IdEmpresa")) Then
            objReporte.IdEmpresa = Request("IdEmpresa")
            objReporte.IdTipoArea = Request("IdTipoArea")
        End If

    End Sub

End Class
