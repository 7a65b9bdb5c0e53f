Option Strict On
Option Explicit On

Partial Public Class ReporteFuncionarios

    '''<summary>
    '''rvFuncionarios control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvFuncionarios As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
