Option Strict On
Option Explicit On


Partial Public Class ReporteResultadosEvaluacionDelphy

    '''<summary>
    '''lblNoInfo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblNoInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''rvReporteResultadosEvaluacionDelphy control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteResultadosEvaluacionDelphy As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
