Option Strict On
Option Explicit On


Partial Public Class ReporteAmenazas

    '''<summary>
    '''Control rvAmenazas.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvAmenazas As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
