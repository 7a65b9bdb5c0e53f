Imports System.Web.UI.WebControls
Imports Telerik.ReportViewer.WebForms
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.Reportes


Public Class ReporteResumenPEyRRAreasAgrupadasPorEscenarios
    Inherits BasePage


    '''<summary>
    '''Control rvReporteResumenPEyRRAreasAgrupadasPorEscenarios.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteResumenPEyRRAreasAgrupadasPorEscenarios As Global.Telerik.ReportViewer.WebForms.ReportViewer

    ''' <summary>
    ''' The request's filter is applied again on every load, including postbacks.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' This is an implicit conversion from the viewer's report. It fails if the viewer holds
        ' another report type.
        Dim report As Com.Alvozo.Reportes.ReporteResumenPEyRRAreasAgrupadasPorEscenarios = Me.rvReporteResumenPEyRRAreasAgrupadasPorEscenarios.Report

        ' The study is taken only together with a company.
        If Not (IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")

        End If

    End Sub

End Class
