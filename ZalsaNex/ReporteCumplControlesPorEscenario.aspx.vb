' Copies IdEmpresa and IdPlanAuditoria from the request onto the viewer's report. IdPlanAuditoria
' is read only once IdEmpresa exists, and CInt throws on text that is not numeric.
Imports Com.Alvozo.Reportes
Imports System.Web.UI

Partial Public Class ReporteCumplControlesPorEscenario
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim rp = CType(rvReporteCumplControlesPorEscenario.Report, Com.Alvozo.Reportes.ReporteCumplControlesPorEscenario)
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            rp.IdEmpresa = CInt(Request.Item("IdEmpresa"))
            rp.IdPlanAuditoria = CInt(Request.Item("IdPlanAuditoria"))
        End If
    End Sub
End Class
