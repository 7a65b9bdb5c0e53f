Option Strict On
Option Explicit On


Partial Public Class ReportePEPorActividad

    '''<summary>
    '''Control rvReportePEPorActividad.
    '''</summary>
    Protected WithEvents rvReportePEPorActividad As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
