Imports Com.Alvozo.Reportes

Public Class ReporteAmenazasQueRequierenAccionesDeMejoramiento
    Inherits System.Web.UI.Page

    Protected WithEvents rvReporteAmenazasQueRequierenAccionesDeMejoramiento As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim oReporte As Com.Alvozo.Reportes.ReporteAmenazasQueRequierenAccionesDeMejoramiento
        ' The cast to this report type relies on the viewer markup naming the same class.
        oReporte = rvReporteAmenazasQueRequierenAccionesDeMejoramiento.Report

        ' All four ids are taken together once IdEmpresa exists. Keys are looked up
        ' case-insensitively, so idMonitoreo matches IdMonitoreo, searching the query string,
        ' form, cookies, then server variables.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            oReporte.IdEmpresa = Request.Item("IdEmpresa")
            oReporte.IdEstudio = Request.Item("IdEstudio")
            oReporte.IdPlanMejoramientoGeneral = Request.Item("IdPlanMejoramientoGeneral")
            oReporte.IdMonitoreo = Request.Item("idMonitoreo")
        End If


    End Sub

End Class
