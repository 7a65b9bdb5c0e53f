Partial Public Class ReporteEstadisticasPorClaseDeControlEscenario

    '''<summary>
    '''rvReporteEstadisticasPorClaseDeControlEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteEstadisticasPorClaseDeControlEscenario As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
