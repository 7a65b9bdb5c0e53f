Option Strict On
Option Explicit On


Partial Public Class ReporteLocalizacionAmenazasEscenariosAreas

    '''<summary>
    '''rvReporteLocalizacionAmenazasEscenariosAreas control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteLocalizacionAmenazasEscenariosAreas As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
