Partial Public Class ReporteEstadisticasPorEstadoAccionTratamiento

    '''<summary>
    '''rvReporteEstadisticasPorEstadoAccionTratamiento control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteEstadisticasPorEstadoAccionTratamiento As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
