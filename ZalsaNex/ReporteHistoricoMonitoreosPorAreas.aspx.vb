Imports Com.Alvozo.Reportes

Public Class ReporteHistoricoMonitoreosPorAreas
    Inherits System.Web.UI.Page

    Protected WithEvents rvReporteHistoricoMonitoreosPorAreas As Global.Telerik.ReportViewer.WebForms.ReportViewer

    ''' <summary>
    ''' Copies four request values onto the viewer's report on each load, postbacks included.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim oReporte As Com.Alvozo.Reportes.ReporteHistoricoMonitoreosPorAreas
        oReporte = rvReporteHistoricoMonitoreosPorAreas.Report

        ' IdEmpresa gates the block; IdEstudioArea and TipoMonitoreo, read only by this page, are
        ' taken alongside IdEstudio without their own presence checks.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            oReporte.IdEmpresa = Request.Item("IdEmpresa")
            oReporte.IdEstudio = Request.Item("IdEstudio")
            oReporte.IdEstudioArea = Request.Item("IdEstudioArea")
            oReporte.TipoMonitoreo = Request.Item("TipoMonitoreo")
        End If

    End Sub

End Class
