Partial Public Class ReporteEstadisticasControlesPorTipoEstudio

    '''<summary>
    '''rvReporteEstadisticasControlesPorTipoEstudio control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteEstadisticasControlesPorTipoEstudio As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
