Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.ReportViewer.WebForms

Partial Public Class ReporteEscenarios
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Obtiene una instancia del reporte

        Dim reporte As Com.Alvozo.Reportes.ReporteEscenarios = CType(Me.rvEscenarios.Report, Com.Alvozo.Reportes.ReporteEscenarios)

        'Asigna los parámetros por URL (si es que existen) al reporte
        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = Request("IdEmpresa")
            reporte.IdTipoEscenario = Request("IdTipoEscenario")
            reporte.IdEstudio = Request("IdEstudio")
        End If
    End Sub
End Class
