Imports Com.Alvozo.Reportes
Imports System.Web.UI.WebControls

''' <summary>
''' Página del reporte ReporteCantidadCuantiaPerdidasCategoriaRiesgo_Resumen_ de RERO, abierta desde ReportesRERO con el IdEmpresa en la consulta.
''' </summary>
Public Class ReporteCantidadCuantiaPerdidasCategoriaRiesgo_Resumen
    Inherits BasePage

    Protected WithEvents rvReporteCantidadCuantiaPerdidasCategoriaRiesgo_Resumen As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The viewer's report is cast to ReporteCantidadCuantiaPerdidasCategoriaRiesgo_Resumen_,
        ' whose trailing underscore sets it apart from this page class; the cast throws if the
        ' viewer holds a different report.
        Dim report As Com.Alvozo.Reportes.ReporteCantidadCuantiaPerdidasCategoriaRiesgo_Resumen_ = _
            CType(rvReporteCantidadCuantiaPerdidasCategoriaRiesgo_Resumen.Report, Com.Alvozo.Reportes.ReporteCantidadCuantiaPerdidasCategoriaRiesgo_Resumen_)

        ' Request.Item looks in the query string, form fields, cookies and server variables, so
        ' IdEmpresa may come from any of them.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            report.IdEmpresa = CType(Request.Item("IdEmpresa"), Integer)
        End If

    End Sub

End Class
