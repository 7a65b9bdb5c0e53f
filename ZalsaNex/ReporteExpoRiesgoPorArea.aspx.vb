Imports Com.Alvozo.Reportes

Public Class ReporteExpoRiesgoPorArea
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim objReporte As Com.Alvozo.Reportes.ReporteExpoRiesgoPorArea
        ' Throws InvalidCastException if the viewer holds a different report type.
        objReporte = DirectCast(rvReporteExpoRiesgoPorArea.Report, Com.Alvozo.Reportes.ReporteExpoRiesgoPorArea)

        ' Without IdEmpresa in the request, neither property changes and the report uses its
        ' existing values.
        If Not IsNothing(Request("IdEmpresa")) Then
            objReporte.IdEmpresa = Request("IdEmpresa")
            ' A missing IdMonitoreoBcp key passes Nothing, since Request returns Nothing for
            ' unknown keys.
            objReporte.IdMonitoreoBcp = Request("IdMonitoreoBcp")
        End If

    End Sub

End Class
