Imports Com.Alvozo.Reportes

Partial Public Class ReporteCumplNormasPorAreas
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The namespace is given because the page class has the same name.
        Dim rp = CType(rvReporteCumplNormasPorAreas.Report, Com.Alvozo.Reportes.ReporteCumplNormasPorAreas)
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            rp.IdEmpresa = CInt(Request.Item("IdEmpresa"))
            ' This is set only when IdEmpresa is present; a non-numeric IdPlanAuditoria makes CInt
            ' throw.
            rp.IdPlanAuditoria = CInt(Request.Item("IdPlanAuditoria"))
        End If
    End Sub
End Class
