Option Strict On
Option Explicit On


Partial Public Class ReporteVulnerabilidad

    '''<summary>
    '''rvVulnerabilidad control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvVulnerabilidad As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
