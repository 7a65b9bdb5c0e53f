Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.ReportViewer.WebForms

Partial Public Class ReporteResumenReqPoIncAndArea
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Obtiene una instancia del reporte

        Dim reporte As Com.Alvozo.Reportes.ReporteResumenReqPoIncAndArea = CType(Me.rvReporteResumenReqPoIncAndArea.Report, Com.Alvozo.Reportes.ReporteResumenReqPoIncAndArea)

        'Asigna los parámetros por URL (si es que existen) al reporte
        If Not IsNothing(Request("IdEmpresa")) Then reporte.IdEmpresa = Request("IdEmpresa")
    End Sub

End Class
