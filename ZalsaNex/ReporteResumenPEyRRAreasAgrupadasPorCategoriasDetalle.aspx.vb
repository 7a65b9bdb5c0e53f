Imports System.Web.UI.WebControls
Imports Telerik.ReportViewer.WebForms
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.Reportes


Public Class ReporteResumenPEyRRAreasAgrupadasPorCategoriasDetalle
    Inherits BasePage


    '''<summary>
    '''Control rvReporteResumenPEyRRAreasAgrupadasPorCategoriasDetalle.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteResumenPEyRRAreasAgrupadasPorCategoriasDetalle As Global.Telerik.ReportViewer.WebForms.ReportViewer

    ''' <summary>
    ''' This runs on every load, postbacks too, so the company and study are applied again each
    ''' time.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteResumenPEyRRAreasAgrupadasPorCategoriasDetalle = Me.rvReporteResumenPEyRRAreasAgrupadasPorCategoriasDetalle.Report

        ' If the request has no IdEmpresa, the report keeps its own values.
        If Not (IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")

        End If

    End Sub

End Class
