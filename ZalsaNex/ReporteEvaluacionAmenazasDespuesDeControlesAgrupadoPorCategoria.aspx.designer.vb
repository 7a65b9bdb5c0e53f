Partial Public Class ReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria

    '''<summary>
    '''rvReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
