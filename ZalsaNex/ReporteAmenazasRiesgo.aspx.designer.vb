Option Strict On
Option Explicit On


Partial Public Class ReporteAmenazasRiesgo

    '''<summary>
    '''lblNoInfo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblNoInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''rvReporteAmenazasRiesgo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteAmenazasRiesgo As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
