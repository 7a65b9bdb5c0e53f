Partial Public Class ReporteEstadisticasPorClaseDeControlArea

    '''<summary>
    '''rvReporteEstadisticasPorClaseDeControlArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteEstadisticasPorClaseDeControlArea As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
