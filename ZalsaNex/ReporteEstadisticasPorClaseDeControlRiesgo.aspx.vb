Imports Com.Alvozo.Reportes
Imports Com.Alvozo.Comunes
Imports Telerik.Reporting
Imports Telerik.ReportViewer.WebForms

Public Class ReporteEstadisticasPorClaseDeControlRiesgo
    Inherits BasePage

    ''' <summary>
    ''' Fills the report's IdEmpresa and IdEstudio from the request when IdEmpresa is present;
    ''' IdEstudio is not checked separately and may be assigned Nothing.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As Com.Alvozo.Reportes.ReporteEstadisticasPorClaseDeControlRiesgo = CType(rvReporteEstadisticasPorClaseDeControlRiesgo.Report, Com.Alvozo.Reportes.ReporteEstadisticasPorClaseDeControlRiesgo)

        If Not IsNothing(Request.Item("IdEmpresa")) Then
            report.IdEmpresa = Request.Item("IdEmpresa")
            report.IdEstudio = Request.Item("IdEstudio")
        End If
    End Sub

End Class
