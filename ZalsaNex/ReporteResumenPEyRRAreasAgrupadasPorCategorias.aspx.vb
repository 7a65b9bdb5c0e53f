Imports System.Web.UI.WebControls
Imports Telerik.ReportViewer.WebForms
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.Reportes


Public Class ReporteResumenPEyRRAreasAgrupadasPorCategorias
    Inherits BasePage


    '''<summary>
    '''Control rvReporteResumenPEyRRAreasAgrupadasPorCategorias.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteResumenPEyRRAreasAgrupadasPorCategorias As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The viewer must hold this report type, or this conversion fails at run time.
        Dim report As Com.Alvozo.Reportes.ReporteResumenPEyRRAreasAgrupadasPorCategorias = Me.rvReporteResumenPEyRRAreasAgrupadasPorCategorias.Report

        ' Only IdEmpresa is checked. IdEstudio is copied as given, even when it is absent.
        If Not (IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")

        End If


    End Sub

End Class
