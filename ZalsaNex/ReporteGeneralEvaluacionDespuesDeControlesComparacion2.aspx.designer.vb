Option Strict On
Option Explicit On


Partial Public Class ReporteGeneralEvaluacionDespuesDeControlesComparacion2

    '''<summary>
    '''rvReporteGeneralEvaluacionDespuesDeControlesComparacion2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteGeneralEvaluacionDespuesDeControlesComparacion2 As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
