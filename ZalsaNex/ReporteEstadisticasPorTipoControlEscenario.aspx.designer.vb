Partial Public Class ReporteEstadisticasPorTipoControlEscenario

    '''<summary>
    '''rvReporteEstadisticasPorTipoControlEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteEstadisticasPorTipoControlEscenario As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
