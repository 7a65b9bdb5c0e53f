' Feeds the report in rvReporteCumplControlesPorCategoria its IdEmpresa and IdPlanAuditoria from
' Request.Item, which searches the query string, form, cookies and server variables. When
' IdEmpresa is absent, neither is set.
Imports Com.Alvozo.Reportes

Partial Public Class ReporteCumplControlesPorCategoria
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim rp = CType(rvReporteCumplControlesPorCategoria.Report, Com.Alvozo.Reportes.ReporteCumplControlesPorCategoria)
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            rp.IdEmpresa = CInt(Request.Item("IdEmpresa"))
            rp.IdPlanAuditoria = CInt(Request.Item("IdPlanAuditoria"))
        End If
    End Sub
End Class
