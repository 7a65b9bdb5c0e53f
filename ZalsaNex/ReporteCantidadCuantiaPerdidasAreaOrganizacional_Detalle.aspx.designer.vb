Option Strict On
Option Explicit On

Partial Public Class ReporteCantidadCuantiaPerdidasAreaOrganizacional_Detalle

    '''<summary>
    '''rvReporteCantidadCuantiaPerdidasAreaOrganizacional_Detalle control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteCantidadCuantiaPerdidasAreaOrganizacional_Detalle As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
