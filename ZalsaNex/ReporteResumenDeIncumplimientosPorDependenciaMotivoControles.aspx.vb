#Region "Imports"
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.ReportViewer.WebForms
#End Region

''' <summary>
''' Passes the company, study and an option value from the request to the report in this page's
''' ReportViewer.
''' </summary>
Public Class ReporteResumenDeIncumplimientosPorDependenciaMotivoControles
    Inherits System.Web.UI.Page

    Protected WithEvents rvReporteResumenDeIncumplimientosPorDependenciaMotivoControles As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim reporte As Com.Alvozo.Reportes.ReporteResumenDeIncumplimientosPorDependenciaMotivoControles = rvReporteResumenDeIncumplimientosPorDependenciaMotivoControles.Report
        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = Request("IdEmpresa")
            reporte.IdEstudio = Request("IdEstudio")
            ' Opcion is copied as received, with no validation here, so whatever the request
            ' carries reaches the report.
            reporte.Opcion = Request("Opcion")
        End If

    End Sub

End Class
