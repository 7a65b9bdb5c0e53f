Imports System.Web.UI.WebControls
Imports Telerik.ReportViewer.WebForms
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.Reportes


Public Class ReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle
    Inherits BasePage


    '''<summary>
    '''Control rvReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle As Global.Telerik.ReportViewer.WebForms.ReportViewer

    ''' <summary>
    ''' This runs on every request, postbacks included, so company and study are set again each
    ''' time.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle = Me.rvReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle.Report

        ' The study is applied only alongside a company. With no IdEmpresa the report keeps its
        ' own values.
        If Not (IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")

        End If

        Exit Sub

    End Sub
End Class
