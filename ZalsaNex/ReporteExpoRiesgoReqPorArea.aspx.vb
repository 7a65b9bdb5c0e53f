Imports Com.Alvozo.Reportes

Public Class ReporteExpoRiesgoReqPorArea
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim objReporte As Com.Alvozo.Reportes.ReporteExpoRiesgoReqPorArea
        ' InvalidCastException results if the viewer's report is not this type.
        objReporte = DirectCast(rvReporteExpoRiesgoReqPorArea.Report, Com.Alvozo.Reportes.ReporteExpoRiesgoReqPorArea)

        ' When IdEmpresa is present, IdArea is assigned alongside it even if the IdArea key is
        ' missing, which gives Nothing.
        If Not IsNothing(Request("IdEmpresa")) Then
            objReporte.IdEmpresa = Request("IdEmpresa")
            objReporte.IdMonitoreoBcp = Request("IdMonitoreoBcp")
            objReporte.IdArea = Request("IdArea")
        End If

    End Sub

End Class
