Option Strict On
Option Explicit On


Partial Public Class ReporteGuiaCumpReqDiligenciadaPorArea

    '''<summary>
    '''rvReporteGuiaCumpReqDiligenciadaPorArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteGuiaCumpReqDiligenciadaPorArea As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
