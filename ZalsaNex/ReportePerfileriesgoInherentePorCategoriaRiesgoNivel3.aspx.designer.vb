Option Strict On
Option Explicit On


Partial Public Class ReportePerfileriesgoInherentePorCategoriaRiesgoNivel3

    '''<summary>
    '''rvReportePerfileriesgoInherentePorCategoriaRiesgoNivel3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReportePerfileriesgoInherentePorCategoriaRiesgoNivel3 As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
