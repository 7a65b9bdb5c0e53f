Partial Public Class ReporteAccionesTratamiento

    '''<summary>
    '''rvReporteAccionesTratamiento control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteAccionesTratamiento As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
