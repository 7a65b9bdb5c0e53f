Imports System.Web.UI.WebControls
Imports Telerik.ReportViewer.WebForms
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.Reportes


Public Class ReporteResumenPEyRREscenariosAgrupadosPorAreas
    Inherits BasePage


    '''<summary>
    '''Control rvReporteResumenPEyRREscenariosAgrupadosPorAreas.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteResumenPEyRREscenariosAgrupadosPorAreas As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The viewer's report is converted to this type, so another report type in the viewer
        ' fails here.
        Dim report As Com.Alvozo.Reportes.ReporteResumenPEyRREscenariosAgrupadosPorAreas = Me.rvReporteResumenPEyRREscenariosAgrupadosPorAreas.Report

        ' Without IdEmpresa nothing is set. IdEstudio is copied even when it is absent.
        If Not (IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")

        End If

        Exit Sub

    End Sub

End Class
