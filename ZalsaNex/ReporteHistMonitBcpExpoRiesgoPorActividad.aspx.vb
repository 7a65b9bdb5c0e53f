Imports Com.Alvozo.Reportes

Public Class ReporteHistMonitBcpExpoRiesgoPorActividad
    Inherits BasePage

    ''' <summary>
    ''' Runs on every Load, postbacks included; unlike the per-monitoring pages, it sets no
    ''' IdMonitoreoBcp.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim objReporte As Com.Alvozo.Reportes.ReporteHistMonitBcpExpoRiesgoPorActividad
        objReporte = DirectCast(rvReporteHistMonitBcpExpoRiesgoPorActividad.Report, Com.Alvozo.Reportes.ReporteHistMonitBcpExpoRiesgoPorActividad)

        If Not IsNothing(Request("IdEmpresa")) Then
            objReporte.IdEmpresa = Request("IdEmpresa")
            ' Copied without its own presence check, so the report gets Nothing if
            ' IdActividadCritica is missing from the request.
            objReporte.IdActividadCritica = Request("IdActividadCritica")
        End If

    End Sub

End Class
