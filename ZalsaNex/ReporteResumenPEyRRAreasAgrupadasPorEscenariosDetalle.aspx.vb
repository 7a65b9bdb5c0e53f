Imports System.Web.UI.WebControls
Imports Telerik.ReportViewer.WebForms
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.Reportes


Public Class ReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle
    Inherits BasePage


    '''<summary>
    '''Control rvReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle = Me.rvReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle.Report

        ' Request also reads form fields, cookies and server variables, not only the query string.
        If Not (IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            ' This is copied whenever IdEmpresa exists, so an absent IdEstudio is passed on as it
            ' is.
            report.IdEstudio = Request("IdEstudio")

        End If

    End Sub

End Class
