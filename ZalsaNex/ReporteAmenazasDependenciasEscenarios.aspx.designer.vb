Option Strict On
Option Explicit On


Partial Public Class ReporteAmenazasDependenciasEscenarios

    '''<summary>
    '''rvReporteAmenazasEscenariosCategorias control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteAmenazasEscenariosCategorias As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
