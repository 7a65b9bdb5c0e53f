Imports Com.Alvozo.Reportes
Imports System.Web.UI.WebControls

''' <summary>
''' Página del reporte ReporteCantidadCuantiaPerdidasPorLineaOperativa_Detalle de RERO, abierta desde ReportesRERO con el IdEmpresa en la consulta.
''' </summary>
Public Class ReporteCantidadCuantiaPerdidasPorLineaOperativa_Detalle
    Inherits BasePage

    Protected WithEvents rvReporteCantidadCuantiaPerdidasPorLineaOperativa_Detalle As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The type is qualified with Com.Alvozo.Reportes because the page and the report share one
        ' name, and here the unqualified name would mean the page class.
        Dim report As Com.Alvozo.Reportes.ReporteCantidadCuantiaPerdidasPorLineaOperativa_Detalle = _
            CType(rvReporteCantidadCuantiaPerdidasPorLineaOperativa_Detalle.Report, Com.Alvozo.Reportes.ReporteCantidadCuantiaPerdidasPorLineaOperativa_Detalle)

        ' Only presence is tested: without IdEmpresa the report keeps its current IdEmpresa,
        ' ?IdEmpresa=12 makes it 12, and non-numeric text throws InvalidCastException.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            report.IdEmpresa = CType(Request.Item("IdEmpresa"), Integer)
        End If

    End Sub

End Class
