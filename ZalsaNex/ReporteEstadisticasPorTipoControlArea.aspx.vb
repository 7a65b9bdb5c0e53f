Imports Com.Alvozo.Reportes
Imports Com.Alvozo.Comunes
Imports Telerik.Reporting
Imports Telerik.ReportViewer.WebForms

Public Class ReporteEstadisticasPorTipoControlArea
    Inherits BasePage

    ''' <summary>
    ''' Sets the viewer's report to the request's IdEmpresa and IdEstudio; with no IdEmpresa nothing
    ''' is assigned, and a viewer holding another report type makes the cast throw.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As Com.Alvozo.Reportes.ReporteEstadisticasPorTipoControlArea = CType(rvReporteEstadisticasPorTipoControlArea.Report, Com.Alvozo.Reportes.ReporteEstadisticasPorTipoControlArea)

        If Not IsNothing(Request.Item("IdEmpresa")) Then
            report.IdEmpresa = Request.Item("IdEmpresa")
            report.IdEstudio = Request.Item("IdEstudio")
        End If
    End Sub

End Class
