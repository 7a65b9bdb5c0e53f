Imports Com.Alvozo.Reportes

Public Class ReporteEvaluacionDeProteccionExistentePorAreaYAmenaza
    Inherits System.Web.UI.Page

    Protected WithEvents rvReporteEvaluacionDeProteccionExistentePorAreaYAmenaza As Global.Telerik.ReportViewer.WebForms.ReportViewer

    ''' <summary>
    ''' Copies IdEmpresa, IdEstudio and IdMonitoreo from the request onto the viewer's report on
    ''' every load, including postbacks.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim oReporte As Com.Alvozo.Reportes.ReporteEvaluacionDeProteccionExistentePorAreaYAmenaza
        oReporte = rvReporteEvaluacionDeProteccionExistentePorAreaYAmenaza.Report

        ' IdEmpresa is the only key tested; Request.Item checks the query string, form, cookies
        ' and server variables in that order.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            oReporte.IdEmpresa = Request.Item("IdEmpresa")
            oReporte.IdEstudio = Request.Item("IdEstudio")
            oReporte.IdMonitoreo = Request.Item("IdMonitoreo")
        End If

    End Sub

End Class
