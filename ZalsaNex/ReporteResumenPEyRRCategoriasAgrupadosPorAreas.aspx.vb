Imports System.Web.UI.WebControls
Imports Telerik.ReportViewer.WebForms
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.Reportes


Public Class ReporteResumenPEyRRCategoriasAgrupadosPorAreas
    Inherits BasePage


    '''<summary>
    '''Control rvReporteResumenPEyRRCategoriasAgrupadosPorAreas.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteResumenPEyRRCategoriasAgrupadosPorAreas As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The conversion fails at run time unless the viewer's report is this type.
        Dim report As Com.Alvozo.Reportes.ReporteResumenPEyRRCategoriasAgrupadosPorAreas = Me.rvReporteResumenPEyRRCategoriasAgrupadosPorAreas.Report

        ' Company and study are set together, and only when IdEmpresa is present. Otherwise the
        ' report's own values stand.
        If Not (IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")

        End If

    End Sub

End Class
