Imports Com.Alvozo.Reportes

Public Class ReporteEstadisticasPorEstadoAccionDeMejoramieno
    Inherits System.Web.UI.Page

    Protected WithEvents rvReporteEstadisticasPorEstadoAccionDeMejoramieno As Global.Telerik.ReportViewer.WebForms.ReportViewer

    ''' <summary>
    ''' Runs on each load, first visit and postback alike, rewriting the three ids from the current
    ''' request.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim oReporte As Com.Alvozo.Reportes.ReporteEstadisticasPorEstadoAccionDeMejoramieno
        oReporte = rvReporteEstadisticasPorEstadoAccionDeMejoramieno.Report

        ' A request lacking IdEmpresa leaves the report as loaded; with it, IdEstudio and
        ' IdPlanMejoramientoGeneral are copied whether or not they were sent.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            oReporte.IdEmpresa = Request.Item("IdEmpresa")
            oReporte.IdEstudio = Request.Item("IdEstudio")
            oReporte.IdPlanMejoramientoGeneral = Request.Item("IdPlanMejoramientoGeneral")
        End If

    End Sub

End Class
