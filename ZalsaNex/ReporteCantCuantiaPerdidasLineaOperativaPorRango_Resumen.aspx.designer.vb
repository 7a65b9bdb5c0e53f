Option Strict On
Option Explicit On

Partial Public Class ReporteCantCuantiaPerdidasLineaOperativaPorRango_Resumen

    '''<summary>
    '''rvReporteCantCuantiaPerdidasLineaOperativaPorRango_Resumen control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteCantCuantiaPerdidasLineaOperativaPorRango_Resumen As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
