#Region "Imports"
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.ReportViewer.WebForms
Imports Com.Alvozo.Reportes

#End Region

''' <summary>
''' Passes the request's company and process values to the report shown by this page's ReportViewer.
''' </summary>
Public Class ReporteAnalisisEventoPorProceso
    Inherits BasePage

    Protected WithEvents rvReporteAnalisisEventoPorProceso As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim reporte As Com.Alvozo.Reportes.ReporteAnalisisEventoPorProceso = rvReporteAnalisisEventoPorProceso.Report
        ' Without IdEmpresa nothing is assigned, so the report renders with the values it already
        ' holds.
        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = Request("IdEmpresa")
            ' The process id comes from the request key IdElemento.
            reporte.IdProcesoEmpresa = Request("IdElemento")

        End If

    End Sub
End Class
