Option Strict On
Option Explicit On


Partial Public Class ReportePEPorArea

    '''<summary>
    '''Control rvReportePEPorArea.
    '''</summary>
    Protected WithEvents rvReportePEPorArea As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
