Option Strict On
Option Explicit On


Partial Public Class ReporteHistoricoMonitoreosBcpPorOficina

    '''<summary>
    '''Control rvReporteHistoricoMonitoreosBcpPorOficina.
    '''</summary>
    Protected WithEvents rvReporteHistoricoMonitoreosBcpPorOficina As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
