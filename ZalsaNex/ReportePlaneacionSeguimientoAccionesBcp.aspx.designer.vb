Option Strict On
Option Explicit On


Partial Public Class ReportePlaneacionSeguimientoAccionesBcp

    '''<summary>
    '''Control rvReportePlaneacionSeguimientoAccionesBcp.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReportePlaneacionSeguimientoAccionesBcp As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
