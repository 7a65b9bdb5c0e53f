' Gives the viewer's report IdEmpresa, IdPlanAuditoria and Opcion from the request via CInt. The
' IdEmpresa check alone gates all three, and a value that is not numeric raises an
' InvalidCastException.
Imports Com.Alvozo.Reportes

Partial Public Class ReporteMotivosIncumplControlesPorArea
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim rp = CType(rvReporteMotivosIncumplControlesPorArea.Report, Com.Alvozo.Reportes.ReporteMotivosIncumplControlesPorArea)
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            rp.IdEmpresa = CInt(Request.Item("IdEmpresa"))
            rp.IdPlanAuditoria = CInt(Request.Item("IdPlanAuditoria"))
            rp.Opcion = CInt(Request.Item("Opcion"))
        End If
    End Sub


End Class
