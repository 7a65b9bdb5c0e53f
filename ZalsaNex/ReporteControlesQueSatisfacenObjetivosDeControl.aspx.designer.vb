Partial Public Class ReporteControlesQueSatisfacenObjetivosDeControl

    '''<summary>
    '''rvReporteControlesQueSatisfacenObjetivosDeControl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteControlesQueSatisfacenObjetivosDeControl As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
