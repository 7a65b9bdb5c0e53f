Partial Public Class AmenazasSinControles

    '''<summary>
    '''rvAmenazasSinControles control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvAmenazasSinControles As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
