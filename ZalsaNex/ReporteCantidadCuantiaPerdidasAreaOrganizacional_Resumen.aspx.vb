Imports Com.Alvozo.Reportes
Imports System.Web.UI.WebControls

''' <summary>
''' Página del reporte ReporteCantidadCuantiaPerdidasAreaOrganizacional_Resumen de RERO, abierta desde ReportesRERO con el IdEmpresa en la consulta.
''' </summary>
Public Class ReporteCantidadCuantiaPerdidasAreaOrganizacional_Resumen
    Inherits BasePage

    Protected WithEvents rvReporteCantidadCuantiaPerdidasAreaOrganizacional_Resumen As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The namespace is spelled out because inside this page class the bare report name would
        ' bind to the page itself; if the viewer holds any other report type, this line throws
        ' InvalidCastException.
        Dim report As Com.Alvozo.Reportes.ReporteCantidadCuantiaPerdidasAreaOrganizacional_Resumen = _
            CType(rvReporteCantidadCuantiaPerdidasAreaOrganizacional_Resumen.Report, Com.Alvozo.Reportes.ReporteCantidadCuantiaPerdidasAreaOrganizacional_Resumen)

        ' A missing IdEmpresa leaves the report's own value; an empty ?IdEmpresa= passes this
        ' check and then throws in the conversion.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            report.IdEmpresa = CType(Request.Item("IdEmpresa"), Integer)
        End If

    End Sub

End Class
