Partial Public Class ReporteAccionesTratamientoAgrupadasPorArea

    '''<summary>
    '''rvReporteAccionesTratamientoPorArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteAccionesTratamientoPorArea As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
