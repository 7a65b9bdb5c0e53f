Partial Public Class ReporteEstadisticasPorTipoControlRiesgo

    '''<summary>
    '''rvReporteEstadisticasPorTipoControlRiesgo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteEstadisticasPorTipoControlRiesgo As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
