Imports Com.Alvozo.Reportes
Imports System.Web.UI.WebControls

''' <summary>
''' Página del reporte ReporteCantidadCuantiaPerdidasZonaGeografica_Detalle de RERO, abierta desde ReportesRERO con el IdEmpresa en la consulta.
''' </summary>
Public Class ReporteCantidadCuantiaPerdidasZonaGeografica_Detalle
    Inherits BasePage

    Protected WithEvents rvReporteCantidadCuantiaPerdidasZonaGeografica_Detalle As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The name is written out in full because inside this class the short name means the page,
        ' not the report; a mismatched report in the viewer raises InvalidCastException.
        Dim report As Com.Alvozo.Reportes.ReporteCantidadCuantiaPerdidasZonaGeografica_Detalle = _
            CType(rvReporteCantidadCuantiaPerdidasZonaGeografica_Detalle.Report, Com.Alvozo.Reportes.ReporteCantidadCuantiaPerdidasZonaGeografica_Detalle)

        ' IdEmpresa may come from the query string, a form field or a cookie, since Request.Item
        ' searches each of them; an empty value passes this check and then fails the conversion.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            report.IdEmpresa = CType(Request.Item("IdEmpresa"), Integer)
        End If

    End Sub

End Class
