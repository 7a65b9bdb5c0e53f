Option Strict On
Option Explicit On


Partial Public Class ReportePerfileriesgoInherentePorEscenarioNivel2

    '''<summary>
    '''rvReportePerfileriesgoInherentePorEscenarioNivel2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReportePerfileriesgoInherentePorEscenarioNivel2 As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
