Option Strict On
Option Explicit On


Partial Public Class ReporteExpoRiesgoReqPorActividad

    '''<summary>
    '''rvReporteExpoRiesgoReqPorActividad control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteExpoRiesgoReqPorActividad As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
