Imports Com.Alvozo
Public Class ReporteCuantificacionAlcanceControlesEscenarioRiesgo
    Inherits BasePage
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim reporte As Com.Alvozo.Reportes.ReporteCuantificacionAlcanceControlesEscenarioRiesgo
        ' The IDs taken from the request become parameters on the viewer's report object.
        reporte = rvReporteCuantificacionAlcanceControlesEscenarioRiesgo.Report
        ' Only IdEmpresa is tested. ?IdEmpresa=1&IdEstudio=8 sets 1 and 8, and omitting IdEstudio
        ' gives 0.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            reporte.IdEmpresa = CType(Request.Item("IdEmpresa"), Integer)
            reporte.IdEstudio = CType(Request.Item("IdEstudio"), Integer)
        End If
    End Sub
End Class
