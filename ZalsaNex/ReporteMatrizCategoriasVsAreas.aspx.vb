Imports Com.Alvozo.Reportes
Imports System.Web.UI.WebControls

''' <summary>
''' Página del reporte ReporteMatrizCategoriasVsAreas de RERO, abierta desde MatrizCategoriasVsAreas con el IdEmpresa en la consulta.
''' </summary>
Public Class ReporteMatrizCategoriasVsAreas
    Inherits BasePage

    Protected WithEvents rvReporteMatrizCategoriasVsAreas As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As Com.Alvozo.Reportes.ReporteMatrizCategoriasVsAreas = _
            CType(rvReporteMatrizCategoriasVsAreas.Report, Com.Alvozo.Reportes.ReporteMatrizCategoriasVsAreas)

        If Not IsNothing(Request.Item("IdEmpresa")) Then
            report.IdEmpresa = CType(Request.Item("IdEmpresa"), Integer)
        End If

    End Sub

End Class
