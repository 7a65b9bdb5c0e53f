Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.ReportViewer.WebForms

''' <summary>
''' Page that feeds request identifiers to the report shown by its Telerik viewer.
''' </summary>
Public Class ReportePEPorOficinaAndCategoria
    Inherits BasePage

    ''' <summary>
    ''' The cast in Page_Load requires this viewer's report to be a ReportePEPorOficinaAndCategoria.
    ''' </summary>
    Protected WithEvents rvReportePEPorOficinaAndCategoria As Global.Telerik.ReportViewer.WebForms.ReportViewer

    ''' <summary>
    ''' Runs on every load, so the parameters are reapplied on postbacks too.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Obtiene una instancia del reporte
        Dim reporte As Com.Alvozo.Reportes.ReportePEPorOficinaAndCategoria = CType(Me.rvReportePEPorOficinaAndCategoria.Report, Com.Alvozo.Reportes.ReportePEPorOficinaAndCategoria)

        'Asigna los parámetros por URL (si es que existen) al reporte
        If Not IsNothing(Request("IdEmpresa")) Then
            ' Request searches the query string before the form, cookies and server variables.
            ' IdMonitoreoBcp and IdOficina are not checked and may be Nothing.
            reporte.IdEmpresa = Request("IdEmpresa")
            reporte.IdMonitoreoBcp = Request("IdMonitoreoBcp")
            reporte.IdOficina = Request("IdOficina")
        End If
    End Sub

End Class
