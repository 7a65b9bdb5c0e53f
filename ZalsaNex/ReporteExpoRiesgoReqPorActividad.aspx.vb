Imports Com.Alvozo.Reportes

Public Class ReporteExpoRiesgoReqPorActividad
    Inherits BasePage

    ''' <summary>
    ''' Runs for every Load, postbacks included, and only copies three request values onto the
    ''' report.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim objReporte As Com.Alvozo.Reportes.ReporteExpoRiesgoReqPorActividad
        objReporte = DirectCast(rvReporteExpoRiesgoReqPorActividad.Report, Com.Alvozo.Reportes.ReporteExpoRiesgoReqPorActividad)

        ' Only IdEmpresa is tested; IdMonitoreoBcp and IdActividadCritica are copied as found, and
        ' become Nothing when their keys are absent.
        If Not IsNothing(Request("IdEmpresa")) Then
            objReporte.IdEmpresa = Request("IdEmpresa")
            objReporte.IdMonitoreoBcp = Request("IdMonitoreoBcp")
            objReporte.IdActividadCritica = Request("IdActividadCritica")
        End If

    End Sub

End Class
