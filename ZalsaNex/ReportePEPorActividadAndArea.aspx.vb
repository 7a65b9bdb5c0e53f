Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.ReportViewer.WebForms

Public Class ReportePEPorActividadAndArea
    Inherits BasePage

    Protected WithEvents rvReportePEPorActividadAndArea As Global.Telerik.ReportViewer.WebForms.ReportViewer

    ''' <summary>
    ''' Page_Load runs on each request, postbacks included, so the three ids are copied into the
    ''' report again every time.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Obtiene una instancia del reporte
        Dim reporte As Com.Alvozo.Reportes.ReportePEPorActividadAndArea = CType(Me.rvReportePEPorActividadAndArea.Report, Com.Alvozo.Reportes.ReportePEPorActividadAndArea)

        'Asigna los parámetros por URL (si es que existen) al reporte
        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = Request("IdEmpresa")
            reporte.IdMonitoreoBcp = Request("IdMonitoreoBcp")
            ' These are set from the request as strings, and only when IdEmpresa is present;
            ' IdMonitoreoBcp and IdActividadCritica are not checked and arrive as Nothing when
            ' missing.
            reporte.IdActividadCritica = Request("IdActividadCritica")
        End If
    End Sub

End Class
