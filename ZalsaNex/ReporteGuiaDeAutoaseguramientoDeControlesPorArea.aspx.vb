Imports Com.Alvozo.Reportes

Public Class ReporteGuiaDeAutoaseguramientoDeControlesPorArea
    Inherits System.Web.UI.Page

    Protected WithEvents rvReporteGuiaDeAutoaseguramientoDeControlesPorArea As Global.Telerik.ReportViewer.WebForms.ReportViewer

    ''' <summary>
    ''' On every load, postbacks included, copies IdEmpresa, IdEstudio and Opcion onto the viewer's
    ''' report.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim oReporte As Com.Alvozo.Reportes.ReporteGuiaDeAutoaseguramientoDeControlesPorArea
        oReporte = rvReporteGuiaDeAutoaseguramientoDeControlesPorArea.Report

        ' Request.Item looks in the query string, form, cookies and server variables; only
        ' IdEmpresa is required for the assignments to run.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            oReporte.IdEmpresa = Request.Item("IdEmpresa")
            oReporte.IdEstudio = Request.Item("IdEstudio")
            oReporte.Opcion = Request.Item("Opcion")
        End If

    End Sub

End Class
