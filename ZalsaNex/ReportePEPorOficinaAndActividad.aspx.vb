Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.ReportViewer.WebForms

''' <summary>
''' Page that copies identifiers from the request into the report of its Telerik viewer.
''' </summary>
Public Class ReportePEPorOficinaAndActividad
    Inherits BasePage

    ''' <summary>
    ''' Its Report must be a ReportePEPorOficinaAndActividad, or the CType in Page_Load throws
    ''' InvalidCastException.
    ''' </summary>
    Protected WithEvents rvReportePEPorOficinaAndActividad As Global.Telerik.ReportViewer.WebForms.ReportViewer

    ''' <summary>
    ''' No postback check, so every request reassigns the parameters.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Obtiene una instancia del reporte
        Dim reporte As Com.Alvozo.Reportes.ReportePEPorOficinaAndActividad = CType(Me.rvReportePEPorOficinaAndActividad.Report, Com.Alvozo.Reportes.ReportePEPorOficinaAndActividad)

        'Asigna los parámetros por URL (si es que existen) al reporte
        If Not IsNothing(Request("IdEmpresa")) Then
            ' IdEmpresa is the only value tested. IdMonitoreoBcp and IdOficina follow it even when
            ' absent, as Nothing.
            reporte.IdEmpresa = Request("IdEmpresa")
            reporte.IdMonitoreoBcp = Request("IdMonitoreoBcp")
            reporte.IdOficina = Request("IdOficina")
        End If
    End Sub

End Class
