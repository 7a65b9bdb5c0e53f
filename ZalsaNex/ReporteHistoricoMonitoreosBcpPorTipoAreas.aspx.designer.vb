Option Strict On
Option Explicit On


Partial Public Class ReporteHistoricoMonitoreosBcpPorTipoAreas

    '''<summary>
    '''Control rvReporteHistoricoMonitoreosBcpPorTipoAreas.
    '''</summary>
    Protected WithEvents rvReporteHistoricoMonitoreosBcpPorTipoAreas As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
