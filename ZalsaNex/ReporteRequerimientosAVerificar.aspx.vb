Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.ReportViewer.WebForms

Partial Public Class ReporteRequerimientosAVerificar
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Obtiene una instancia del reporte

        Dim reporte As Com.Alvozo.Reportes.ReporteRequerimientosAVerificar = CType(Me.rvReporteRequerimientosAVerificar.Report, Com.Alvozo.Reportes.ReporteRequerimientosAVerificar)

        'Asigna los parámetros por URL (si es que existen) al reporte
        If Not IsNothing(Request("IdEmpresa")) Then reporte.IdEmpresa = Request("IdEmpresa")
    End Sub

End Class
