Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.ReportViewer.WebForms

''' <summary>
''' Page that shows one Telerik report and passes it the identifiers found in the request.
''' </summary>
Public Class ReportePEPorAreaAndCategoria
    Inherits BasePage

    ''' <summary>
    ''' Viewer declared in the markup. Page_Load casts its Report to ReportePEPorAreaAndCategoria,
    ''' so any other report type there throws InvalidCastException.
    ''' </summary>
    Protected WithEvents rvReportePEPorAreaAndCategoria As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Obtiene una instancia del reporte
        Dim reporte As Com.Alvozo.Reportes.ReportePEPorAreaAndCategoria = CType(Me.rvReportePEPorAreaAndCategoria.Report, Com.Alvozo.Reportes.ReportePEPorAreaAndCategoria)

        'Asigna los parámetros por URL (si es que existen) al reporte
        If Not IsNothing(Request("IdEmpresa")) Then
            ' Only IdEmpresa is tested. IdMonitoreoBcp and IdArea are assigned even when absent,
            ' as Nothing.
            reporte.IdEmpresa = Request("IdEmpresa")
            reporte.IdMonitoreoBcp = Request("IdMonitoreoBcp")
            reporte.IdArea = Request("IdArea")
        End If
    End Sub

End Class
