Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.ReportViewer.WebForms

Partial Public Class ReportePlaneacionSeguimientoAccionesBcp
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Obtiene una instancia del reporte

        Dim reporte As Com.Alvozo.Reportes.ReportePlaneacionSeguimientoAccionesBcp = CType(Me.rvReportePlaneacionSeguimientoAccionesBcp.Report, Com.Alvozo.Reportes.ReportePlaneacionSeguimientoAccionesBcp)

        'Asigna los parámetros por URL (si es que existen) al reporte
        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = Request("IdEmpresa")
            reporte.IdMonitoreoBcp = Request("IdMonitoreoBcp")
        End If
    End Sub

End Class
