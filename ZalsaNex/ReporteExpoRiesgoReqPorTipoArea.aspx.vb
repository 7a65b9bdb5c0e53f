Imports Com.Alvozo.Reportes

Public Class ReporteExpoRiesgoReqPorTipoArea
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim objReporte As Com.Alvozo.Reportes.ReporteExpoRiesgoReqPorTipoArea
        ' DirectCast yields a typed reference for setting the three properties and throws if the
        ' report type differs.
        objReporte = DirectCast(rvReporteExpoRiesgoReqPorTipoArea.Report, Com.Alvozo.Reportes.ReporteExpoRiesgoReqPorTipoArea)

        ' Request searches the query string, form, cookies and server variables; IdMonitoreoBcp
        ' and IdTipoArea are assigned only under this IdEmpresa check.
        If Not IsNothing(Request("IdEmpresa")) Then
            objReporte.IdEmpresa = Request("IdEmpresa")
            objReporte.IdMonitoreoBcp = Request("IdMonitoreoBcp")
            objReporte.IdTipoArea = Request("IdTipoArea")
        End If

    End Sub

End Class
