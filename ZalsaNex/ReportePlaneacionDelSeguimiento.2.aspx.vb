#Region "Imports"
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.ReportViewer.WebForms
Imports Com.Alvozo.Reportes

#End Region

''' <summary>
''' Sets company, study, general improvement plan and monitoring ids on the viewer's
''' improvement-action follow-up report.
''' </summary>
Public Class ReportePlaneacionDelSeguimiento1
    Inherits System.Web.UI.Page

    Protected WithEvents rvPlaneacionSeguimientoAccionMejora As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim reporte As PlaneacionSeguimientoAccionMejora = rvPlaneacionSeguimientoAccionMejora.Report
        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = Request("IdEmpresa")
            reporte.IdEstudio = Request("IdEstudio")
            ' Request key lookup ignores case, and VB identifiers do too, so the differing
            ' capitalisation between key and property has no effect.
            reporte.IdPlanMejoramientogeneral = Request("IdPlanMejoramientoGeneral")
            reporte.IdMonitoreo = Request("IdMonitoreo")
        End If

    End Sub

End Class
