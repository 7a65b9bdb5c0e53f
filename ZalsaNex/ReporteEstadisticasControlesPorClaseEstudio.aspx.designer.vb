Partial Public Class ReporteEstadisticasControlesPorClaseEstudio

    '''<summary>
    '''rvReporteEstadisticasControlesPorClaseEstudio control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteEstadisticasControlesPorClaseEstudio As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
