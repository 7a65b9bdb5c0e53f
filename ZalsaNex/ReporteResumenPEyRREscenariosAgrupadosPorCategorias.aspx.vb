Imports System.Web.UI.WebControls
Imports Telerik.ReportViewer.WebForms
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.Reportes


Public Class ReporteResumenPEyRREscenariosAgrupadosPorCategorias
    Inherits BasePage


    '''<summary>
    '''Control rvReporteResumenPEyRREscenariosAgrupadosPorCategorias.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteResumenPEyRREscenariosAgrupadosPorCategorias As Global.Telerik.ReportViewer.WebForms.ReportViewer

    ''' <summary>
    ''' The filter is applied again on every load, postbacks included.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' This fails at run time unless the viewer holds this report type.
        Dim report As Com.Alvozo.Reportes.ReporteResumenPEyRREscenariosAgrupadosPorCategorias = Me.rvReporteResumenPEyRREscenariosAgrupadosPorCategorias.Report

        ' Request searches the query string, form, cookies and server variables. Without IdEmpresa
        ' nothing is set.
        If Not (IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")

        End If
    End Sub

End Class
