Imports Com.Alvozo.Reportes
Imports System.Web.UI.WebControls

''' <summary>
''' Página del reporte ReporteMatrizCategoriasVsLineas de RERO, abierta desde MatrizCategoriasVsLineasOperativas con el IdEmpresa en la consulta.
''' </summary>
Public Class ReporteMatrizCategoriasVsLineas
    Inherits BasePage

    Protected WithEvents rvReporteMatrizCategoriasVsLineas As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As Com.Alvozo.Reportes.ReporteMatrizCategoriasVsLineas = _
            CType(rvReporteMatrizCategoriasVsLineas.Report, Com.Alvozo.Reportes.ReporteMatrizCategoriasVsLineas)

        If Not IsNothing(Request.Item("IdEmpresa")) Then
            report.IdEmpresa = CType(Request.Item("IdEmpresa"), Integer)
        End If

    End Sub

End Class
