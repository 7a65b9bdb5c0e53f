Option Strict On
Option Explicit On


Partial Public Class ReporteHistMonitBcpExpoRiesgoPorActividad

    '''<summary>
    '''rvReporteHistMonitBcpExpoRiesgoPorActividad control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteHistMonitBcpExpoRiesgoPorActividad As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
