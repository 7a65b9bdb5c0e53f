Partial Public Class ReporteEvaluacionAmenazasPorAgente

    '''<summary>
    '''rvReporteEvaluacionAmenazasPorAgente control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteEvaluacionAmenazasPorAgente As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
