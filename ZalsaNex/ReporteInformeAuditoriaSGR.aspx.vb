' Copies IdEmpresa and IdPlanAuditoria from the request onto the report in
' rvReporteInformeAuditoriaSGR. This happens only when IdEmpresa is present.
Imports Com.Alvozo.Reportes

Partial Public Class ReporteInformeAuditoriaSGR
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim rp = CType(rvReporteInformeAuditoriaSGR.Report, Com.Alvozo.Reportes.ReporteInformeAuditoriaSGR)
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            rp.IdEmpresa = CInt(Request.Item("IdEmpresa"))
            rp.IdPlanAuditoria = CInt(Request.Item("IdPlanAuditoria"))
        End If
    End Sub

End Class
