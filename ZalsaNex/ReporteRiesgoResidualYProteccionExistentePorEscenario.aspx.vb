#Region "Imports"
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.ReportViewer.WebForms
#End Region

''' <summary>
''' Sets the company, study and monitoring ids on the viewer's report from request values.
''' </summary>
Public Class ReporteRiesgoResidualYProteccionExistentePorEscenario
    Inherits System.Web.UI.Page

    Protected WithEvents rvReporteRiesgoResidualYProteccionExistentePorEscenario As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim reporte As Com.Alvozo.Reportes.ReporteRiesgoResidualYProteccionExistentePorEscenario = rvReporteRiesgoResidualYProteccionExistentePorEscenario.Report
        ' If IdEmpresa is absent, no property is set; if IdEmpresa is present but IdEstudio or
        ' IdMonitoreo is missing, those are still assigned as Nothing.
        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = Request("IdEmpresa")
            reporte.IdEstudio = Request("IdEstudio")
            reporte.IdMonitoreo = Request("IdMonitoreo")
        End If
    End Sub

End Class
