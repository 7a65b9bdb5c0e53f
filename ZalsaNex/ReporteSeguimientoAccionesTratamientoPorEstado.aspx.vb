Imports System.Web.UI.WebControls
Imports Telerik.ReportViewer.WebForms
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.Reportes


Public Class ReporteSeguimientoAccionesTratamientoPorEstado
    Inherits BasePage


    '''<summary>
    '''Control rvReporteSeguimientoAccionesTratamientoPorEstado.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteSeguimientoAccionesTratamientoPorEstado As Global.Telerik.ReportViewer.WebForms.ReportViewer

    ''' <summary>
    ''' This runs on every load, postbacks included, so all three filters are set again each time.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteSeguimientoAccionesTratamientoPorEstado = Me.rvReporteSeguimientoAccionesTratamientoPorEstado.Report

        ' Only IdEmpresa is checked. The study and improvement plan are copied as given, even when
        ' absent.
        If Not (IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")
            report.IdPlanMejoramientoGeneral = Request("IdPlanMejoramientoGeneral")

        End If

    End Sub

End Class
