' Sets IdEmpresa and IdPlanAuditoria on the report in rvReporteGuiaDiligenciadaCumplNormasSGR from
' the request. This is skipped entirely when no IdEmpresa value arrives.
Imports Com.Alvozo.Reportes

Partial Public Class ReporteGuiaDiligenciadaCumplNormasSGR
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim rp = CType(rvReporteGuiaDiligenciadaCumplNormasSGR.Report, Com.Alvozo.Reportes.ReporteGuiaDiligenciadaCumplNormasSGR)
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            rp.IdEmpresa = CInt(Request.Item("IdEmpresa"))
            rp.IdPlanAuditoria = CInt(Request.Item("IdPlanAuditoria"))
        End If
    End Sub

End Class
