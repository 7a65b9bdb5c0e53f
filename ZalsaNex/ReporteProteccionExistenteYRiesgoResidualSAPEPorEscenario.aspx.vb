Imports System.Web.UI.WebControls
Imports Telerik.ReportViewer.WebForms
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.Reportes


Public Class ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario
    Inherits BasePage


    '''<summary>
    '''Control rvReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The viewer's report is converted to this report type, so a different report set on the
        ' viewer fails here at run time.
        Dim report As Com.Alvozo.Reportes.ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario = Me.rvReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario.Report

        ' Without IdEmpresa the report keeps its own values. IdEstudio is copied even if it is
        ' absent.
        If Not (IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")

        End If

    End Sub

End Class
