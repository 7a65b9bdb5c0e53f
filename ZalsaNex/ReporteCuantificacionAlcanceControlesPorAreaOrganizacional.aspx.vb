Imports Com.Alvozo
Public Class ReporteCuantificacionAlcanceControlesPorAreaOrganizacional
    Inherits BasePage
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim reporte As Com.Alvozo.Reportes.ReporteCuantificacionAlcanceControlesPorAreaOrganizacional
        ' The assignments below change the report instance that the viewer renders.
        reporte = rvReporteCuantificacionAlcanceControlesPorAreaOrganizacional.Report
        ' A present IdEmpresa with an absent IdEstudio sets IdEstudio to 0, and non-numeric values
        ' throw InvalidCastException.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            reporte.IdEmpresa = CType(Request.Item("IdEmpresa"), Integer)
            reporte.IdEstudio = CType(Request.Item("IdEstudio"), Integer)
        End If
    End Sub
End Class
