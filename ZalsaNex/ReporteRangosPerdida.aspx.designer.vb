Option Strict On
Option Explicit On


Partial Public Class ReporteRangosPerdida

    '''<summary>
    '''rvRangosPerdida control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvRangosPerdida As Global.Telerik.ReportViewer.WebForms.ReportViewer

    '''<summary>
    '''rvRangoPerdidaEconomica control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvRangoPerdidaEconomica As Global.Telerik.ReportViewer.WebForms.ReportViewer

    '''<summary>
    '''btnVolver control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button
End Class
