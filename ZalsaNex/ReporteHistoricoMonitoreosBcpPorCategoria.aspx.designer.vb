Option Strict On
Option Explicit On


Partial Public Class ReporteHistoricoMonitoreosBcpPorCategoria

    '''<summary>
    '''Control rvReporteHistoricoMonitoreosBcpPorCategoria.
    '''</summary>
    Protected WithEvents rvReporteHistoricoMonitoreosBcpPorCategoria As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
