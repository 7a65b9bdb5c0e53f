Option Strict On
Option Explicit On

Partial Public Class ReporteCantCuantiaPerdidasCategoriaPorRango_Detalle

    '''<summary>
    '''rvReporteCantCuantiaPerdidasCategoriaPorRango_Detalle control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteCantCuantiaPerdidasCategoriaPorRango_Detalle As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
