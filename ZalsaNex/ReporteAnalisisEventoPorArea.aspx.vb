#Region "Imports"
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.ReportViewer.WebForms
Imports Com.Alvozo.Reportes

#End Region

''' <summary>
''' Page code that fills the ReportViewer's report with filter values read from the request.
''' </summary>
Public Class ReporteAnalisisEventoPorArea
    Inherits BasePage

    Protected WithEvents rvReporteAnalisisEventoPorArea As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim reporte As Com.Alvozo.Reportes.ReporteAnalisisEventoPorArea = rvReporteAnalisisEventoPorArea.Report
        ' Only the presence of IdEmpresa is checked; when it is absent the report keeps whatever
        ' values it already had.
        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = Request("IdEmpresa")
            ' IdArea is read from the request key IdElemento, not from a key named IdArea.
            reporte.IdArea = Request("IdElemento")

        End If

    End Sub
End Class
