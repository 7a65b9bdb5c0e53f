Imports Com.Alvozo.Reportes
Imports System.Web.UI.WebControls

''' <summary>
''' Página del reporte ReporteResumenUtilizacionProvisionPorCategoria de RERO, abierta desde ReportesRERO con el IdEmpresa en la consulta.
''' </summary>
Public Class ReporteResumenUtilizacionProvisionPorCategoria
    Inherits BasePage

    ''' <summary>
    ''' Viewer from the markup. Its report must be a ReporteResumenUtilizacionProvisionPorCategoria,
    ''' or the cast below throws.
    ''' </summary>
    Protected WithEvents rvReporteResumenUtilizacionProvisionPorCategoria As Global.Telerik.ReportViewer.WebForms.ReportViewer

    ''' <summary>
    ''' Runs on every request, postbacks included.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As Com.Alvozo.Reportes.ReporteResumenUtilizacionProvisionPorCategoria = _
            CType(rvReporteResumenUtilizacionProvisionPorCategoria.Report, Com.Alvozo.Reportes.ReporteResumenUtilizacionProvisionPorCategoria)

        ' Without IdEmpresa the report keeps whatever IdEmpresa it already has.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            ' Unlike the other report pages, this converts explicitly, so a non-numeric IdEmpresa
            ' throws InvalidCastException.
            report.IdEmpresa = CType(Request.Item("IdEmpresa"), Integer)
        End If

    End Sub

End Class
