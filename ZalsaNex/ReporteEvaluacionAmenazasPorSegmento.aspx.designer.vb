Partial Public Class ReporteEvaluacionAmenazasPorSegmento

    '''<summary>
    '''rvReporteEvaluacionAmenazasPorSegmento control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteEvaluacionAmenazasPorSegmento As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
