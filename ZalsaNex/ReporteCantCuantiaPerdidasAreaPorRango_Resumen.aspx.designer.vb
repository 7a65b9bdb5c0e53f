Option Strict On
Option Explicit On

Partial Public Class ReporteCantCuantiaPerdidasAreaPorRango_Resumen

    '''<summary>
    '''rvReporteCantCuantiaPerdidasAreaPorRango_Resumen control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteCantCuantiaPerdidasAreaPorRango_Resumen As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
