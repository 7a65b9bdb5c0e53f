Imports Com.Alvozo.Reportes

Public Class ReporteAccionesTratamientoEtapa7
    Inherits System.Web.UI.Page

    Protected WithEvents rvReporteAccionesTratamientoEtapa7 As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim oReporte As Com.Alvozo.Reportes.ReporteAccionesTratamientoEtapa7
        ' Page_Load runs on every request, postbacks included, so the report parameters are
        ' reassigned each time from the current request.
        oReporte = rvReporteAccionesTratamientoEtapa7.Report

        ' Without IdEmpresa, the report keeps the parameter values it already has.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            oReporte.IdEmpresa = Request.Item("IdEmpresa")
            oReporte.IdEstudio = Request.Item("IdEstudio")
            oReporte.IdPlanMejoramientoGeneral = Request.Item("IdPlanMejoramientoGeneral")
        End If

    End Sub

End Class
