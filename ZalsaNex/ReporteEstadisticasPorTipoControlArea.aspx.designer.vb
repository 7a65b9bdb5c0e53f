Partial Public Class ReporteEstadisticasPorTipoControlArea

    '''<summary>
    '''rvReporteEstadisticasPorTipoControlArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteEstadisticasPorTipoControlArea As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
