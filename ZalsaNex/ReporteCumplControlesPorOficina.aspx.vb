' Hands the viewer's report three request values converted with CInt: IdEmpresa, IdPlanAuditoria
' and IdEstudioArea. Only the presence of IdEmpresa decides whether any of them is set, so the
' other two are not checked first.
Imports Com.Alvozo.Reportes
Imports System.Web.UI


Partial Public Class ReporteCumplControlesPorOficina
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim rp = CType(rvReporteCumplControlesPorOficina.Report, Com.Alvozo.Reportes.ReporteCumplControlesPorOficina)
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            rp.IdEmpresa = CInt(Request.Item("IdEmpresa"))
            rp.IdPlanAuditoria = CInt(Request.Item("IdPlanAuditoria"))
            rp.IdEstudioArea = CInt(Request.Item("IdEstudioArea"))
        End If

    End Sub
End Class
