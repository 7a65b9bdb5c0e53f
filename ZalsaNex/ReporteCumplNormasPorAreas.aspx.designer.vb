Option Strict On
Option Explicit On

Partial Public Class ReporteCumplNormasPorAreas

    '''<summary>
    '''Control rvReporteCumplNormasPorAreas.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteCumplNormasPorAreas As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
