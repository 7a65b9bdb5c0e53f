Partial Public Class AmenazaDebilidadControl

    '''<summary>
    '''lblNoInfo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblNoInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''rvAmenazaDebilidadControl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvAmenazaDebilidadControl As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
