' Sets IdEmpresa and IdPlanAuditoria on the viewer's report from the request. For example,
' IdEmpresa=3&IdPlanAuditoria=12 sets 3 and 12, and without IdEmpresa neither is set.
Imports Com.Alvozo.Reportes

Partial Public Class ReporteCumplControlesPorAreas
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim rp = CType(rvReporteCumplControlesPorAreas.Report, Com.Alvozo.Reportes.ReporteCumplControlesPorAreas)
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            rp.IdEmpresa = CInt(Request.Item("IdEmpresa"))
            rp.IdPlanAuditoria = CInt(Request.Item("IdPlanAuditoria"))
        End If
    End Sub
End Class
