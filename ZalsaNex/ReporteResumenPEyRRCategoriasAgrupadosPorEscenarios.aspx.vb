Imports System.Web.UI.WebControls
Imports Telerik.ReportViewer.WebForms
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.Reportes


Public Class WebForm1
    Inherits BasePage


    '''<summary>
    '''Control rvReporteResumenPEyRRCategoriasAgrupadosPorEscenarios.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteResumenPEyRRCategoriasAgrupadosPorEscenarios As Global.Telerik.ReportViewer.WebForms.ReportViewer

    ''' <summary>
    ''' This filters the report in rvReporteResumenPEyRRCategoriasAgrupadosPorEscenarios on each
    ''' load, postbacks included.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' This fails at run time if the viewer holds a report of another type.
        Dim report As Com.Alvozo.Reportes.ReporteResumenPEyRRCategoriasAgrupadosPorEscenarios = Me.rvReporteResumenPEyRRCategoriasAgrupadosPorEscenarios.Report

        ' IdEstudio is copied only when IdEmpresa is present.
        If Not (IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")

        End If
    End Sub

End Class
