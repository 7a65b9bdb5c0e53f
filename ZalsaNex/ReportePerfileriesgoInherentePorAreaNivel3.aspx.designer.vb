Option Strict On
Option Explicit On


Partial Public Class ReportePerfileriesgoInherentePorAreaNivel3

    '''<summary>
    '''rvReportePerfileriesgoInherentePorAreaNivel3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReportePerfileriesgoInherentePorAreaNivel3 As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
