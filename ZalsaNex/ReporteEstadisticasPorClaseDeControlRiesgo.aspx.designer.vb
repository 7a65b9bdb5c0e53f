Partial Public Class ReporteEstadisticasPorClaseDeControlRiesgo

    '''<summary>
    '''rvReporteEstadisticasPorClaseDeControlRiesgo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteEstadisticasPorClaseDeControlRiesgo As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
