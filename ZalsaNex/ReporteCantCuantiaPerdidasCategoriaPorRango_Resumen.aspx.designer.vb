Option Strict On
Option Explicit On

Partial Public Class ReporteCantCuantiaPerdidasCategoriaPorRango_Resumen

    '''<summary>
    '''rvReporteCantCuantiaPerdidasCategoriaPorRango_Resumen control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteCantCuantiaPerdidasCategoriaPorRango_Resumen As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
