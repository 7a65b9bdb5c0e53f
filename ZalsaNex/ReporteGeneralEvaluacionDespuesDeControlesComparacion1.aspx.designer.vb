Option Strict On
Option Explicit On


Partial Public Class ReporteGeneralEvaluacionDespuesDeControlesComparacion1

    '''<summary>
    '''lnkSiguiente control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkSiguiente As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblSiguiente control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblSiguiente As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''rvReporteGeneralEvaluacionDespuesDeControlesComparacion1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteGeneralEvaluacionDespuesDeControlesComparacion1 As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
