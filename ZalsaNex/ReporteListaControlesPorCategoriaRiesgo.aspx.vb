Partial Public Class ReporteListaControlesPorCategoriaRiesgo
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim reporte As Com.Alvozo.Reportes.ReporteListaControlesPorCategoriaRiesgo
        ' Parameters go onto the report object the viewer exposes, so they affect this page's
        ' output.
        reporte = rvReporteListaControlesPorCategoriaRiesgo.Report
        ' Request checks the query string, form, cookies and server variables.
        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = Request("IdEmpresa")
            reporte.IdEstudio = Request("IdEstudio")
        End If
    End Sub

End Class
