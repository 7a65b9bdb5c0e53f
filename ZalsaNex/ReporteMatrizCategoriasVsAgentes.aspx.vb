Imports Com.Alvozo.Reportes
Imports System.Web.UI.WebControls

''' <summary>
''' Página del reporte ReporteMatrizCategoriasVsAgentes de RERO, abierta desde MatrizCategoriasVsAgentes con el IdEmpresa en la consulta.
''' </summary>
Public Class ReporteMatrizCategoriasVsAgentes
    Inherits BasePage

    Protected WithEvents rvReporteMatrizCategoriasVsAgentes As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As Com.Alvozo.Reportes.ReporteMatrizCategoriasVsAgentes = _
            CType(rvReporteMatrizCategoriasVsAgentes.Report, Com.Alvozo.Reportes.ReporteMatrizCategoriasVsAgentes)

        If Not IsNothing(Request.Item("IdEmpresa")) Then
            report.IdEmpresa = CType(Request.Item("IdEmpresa"), Integer)
        End If

    End Sub

End Class
