' Sets IdEmpresa, IdPlanAuditoria and Opcion on the viewer's report, each converted with CInt. For
' example, IdEmpresa=3&IdPlanAuditoria=12&Opcion=1 sets 3, 12 and 1; without IdEmpresa nothing is
' set.
Imports Com.Alvozo.Reportes

Partial Public Class ReporteHallazgosAuditoriaSGR
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim rp = CType(rvReporteHallazgosAuditoriaSGR.Report, Com.Alvozo.Reportes.ReporteHallazgosAuditoriaSGR)
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            rp.IdEmpresa = CInt(Request.Item("IdEmpresa"))
            rp.IdPlanAuditoria = CInt(Request.Item("IdPlanAuditoria"))
            rp.Opcion = CInt(Request.Item("Opcion"))
        End If
    End Sub

End Class
