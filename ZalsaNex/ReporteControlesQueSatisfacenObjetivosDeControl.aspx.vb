Imports Com.Alvozo.Reportes
Imports Com.Alvozo.Comunes
Imports Telerik.Reporting
Imports Telerik.ReportViewer.WebForms

Public Class ReporteControlesQueSatisfacenObjetivosDeControl
    Inherits BasePage

    ''' <summary>
    ''' Sets the report's IdEmpresa and IdEstudio from the request when IdEmpresa is present;
    ''' otherwise the report keeps whatever values it already has. Runs on every load, postbacks
    ''' included.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As Com.Alvozo.Reportes.ReporteControlesQueSatisfacenObjetivosDeControl = CType(rvReporteControlesQueSatisfacenObjetivosDeControl.Report, Com.Alvozo.Reportes.ReporteControlesQueSatisfacenObjetivosDeControl)

        If Not IsNothing(Request.Item("IdEmpresa")) Then
            report.IdEmpresa = Request.Item("IdEmpresa")
            report.IdEstudio = Request.Item("IdEstudio")
        End If
    End Sub

End Class
