Imports Com.Alvozo.Reportes

''' <summary>
''' Unlike the other pages here, it derives from BasePage instead of directly from Page.
''' </summary>
Public Class ReporteAccionesMejoraAgrupadasPorArea
    Inherits BasePage

    Protected WithEvents rvReporteAccionesMejoraPorArea As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim oReporte As Com.Alvozo.Reportes.ReporteAccionesMejoraAgrupadasPorArea
        oReporte = rvReporteAccionesMejoraPorArea.Report

        ' Request.Item searches the query string, form, cookies and server variables, and keys
        ' match case-insensitively, so the IdplanMejoramientoGeneral key below still reads
        ' IdPlanMejoramientoGeneral.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            oReporte.IdEmpresa = Request.Item("IdEmpresa")
            oReporte.IdEstudio = Request.Item("IdEstudio")
            oReporte.IdPlanMejoramientoGeneral = Request.Item("IdplanMejoramientoGeneral")
        End If

    End Sub

End Class
