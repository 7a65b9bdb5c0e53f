Option Strict On
Option Explicit On

Partial Public Class ReporteCuantificacionAlcanceControlesPorAreaOrganizacional
    
    '''<summary>
    '''Control rvReporteCuantificacionAlcanceControlesPorAreaOrganizacional.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteCuantificacionAlcanceControlesPorAreaOrganizacional As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
