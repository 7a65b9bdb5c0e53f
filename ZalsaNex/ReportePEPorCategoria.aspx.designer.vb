Option Strict On
Option Explicit On


Partial Public Class ReportePEPorCategoria

    '''<summary>
    '''Control rvReportePEPorCategoria.
    '''</summary>
    Protected WithEvents rvReportePEPorCategoria As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
