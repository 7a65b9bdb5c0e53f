Imports Com.Alvozo.Reportes

Public Class ReporteHistMonitBcpExpoRiesgoPorArea
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim objReporte As Com.Alvozo.Reportes.ReporteHistMonitBcpExpoRiesgoPorArea
        ' Throws InvalidCastException if the viewer carries a different report type.
        objReporte = DirectCast(rvReporteHistMonitBcpExpoRiesgoPorArea.Report, Com.Alvozo.Reportes.ReporteHistMonitBcpExpoRiesgoPorArea)

        ' Only IdEmpresa and IdArea are set; IdArea is assigned, possibly as Nothing, whenever
        ' IdEmpresa is present.
        If Not IsNothing(Request("IdEmpresa")) Then
            objReporte.IdEmpresa = Request("IdEmpresa")
            objReporte.IdArea = Request("IdArea")
        End If

    End Sub

End Class
