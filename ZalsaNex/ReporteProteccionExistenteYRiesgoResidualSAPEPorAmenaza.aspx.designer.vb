Option Strict On
Option Explicit On


Partial Public Class ReporteProteccionExistenteYRiesgoResidualSAPEPorAmenaza

    '''<summary>
    '''rvReporteProteccionExistenteYRiesgoResidualSAPEPorAmenaza control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteProteccionExistenteYRiesgoResidualSAPEPorAmenaza As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
