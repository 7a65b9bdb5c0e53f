Option Strict On
Option Explicit On


Partial Public Class ReporteAmenazasSelPorCategoriaEnEstudio

    '''<summary>
    '''lblNoInfo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblNoInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''rvAmenazasSelPorCategoriaEnEstudio control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvAmenazasSelPorCategoriaEnEstudio As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
