Option Strict On
Option Explicit On

Partial Public Class ReporteCantCuantiaPerdidasTipoPerdidaPorRango_Resumen

    '''<summary>
    '''rvReporteCantCuantiaPerdidasTipoPerdidaPorRango_Resumen control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteCantCuantiaPerdidasTipoPerdidaPorRango_Resumen As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
