Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.ReportViewer.WebForms

Partial Public Class ReporteAgentesGeneradores
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Obtiene una instancia del reporte

        Dim reporte As Com.Alvozo.Reportes.ReporteAgentesGeneradores = CType(Me.rvAgentesGeneradores.Report, Com.Alvozo.Reportes.ReporteAgentesGeneradores)

        'Asigna los parámetros por URL (si es que existen) al reporte
        If Not IsNothing(Request("IdEmpresa")) Then reporte.IdEmpresa = Request("IdEmpresa")
    End Sub

End Class
