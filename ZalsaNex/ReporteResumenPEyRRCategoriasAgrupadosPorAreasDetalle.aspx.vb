Imports System.Web.UI.WebControls
Imports Telerik.ReportViewer.WebForms
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.Reportes


Public Class ReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle
    Inherits BasePage


    '''<summary>
    '''Control rvReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle As Global.Telerik.ReportViewer.WebForms.ReportViewer

    ''' <summary>
    ''' This runs on every request, postbacks included, so the filter is set again each time.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        Dim report As Com.Alvozo.Reportes.ReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle = Me.rvReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle.Report

        ' Without IdEmpresa nothing is set and the report keeps its own values.
        If Not (IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")

        End If

    End Sub

End Class
