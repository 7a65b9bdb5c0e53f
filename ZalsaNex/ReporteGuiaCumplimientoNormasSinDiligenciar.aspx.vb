Imports Com.Alvozo.Reportes

Partial Public Class ReporteGuiaCumplimientoNormasSinDiligenciar
    Inherits BasePage

    ''' <summary>
    ''' Runs on every load, postbacks included, since there is no IsPostBack check.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' CType throws if the viewer holds a report of another type.
        Dim rp = CType(rvReporteGuiaCumplimientoNormasSinDiligenciar.Report, Com.Alvozo.Reportes.ReporteGuiaCumplimientoNormasSinDiligenciar)
        ' Without IdEmpresa, the report keeps its current parameter values.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            rp.IdEmpresa = CInt(Request.Item("IdEmpresa"))
            ' A missing IdPlanAuditoria converts to 0, while a non-numeric value makes CInt throw.
            rp.IdPlanAuditoria = CInt(Request.Item("IdPlanAuditoria"))
            ' TipoAuditoria and OpcionAuditoria are converted like the IDs, and only when
            ' IdEmpresa is present.
            rp.TipoAuditoria = CInt(Request.Item("TipoAuditoria"))
            rp.OpcionAuditoria = CInt(Request.Item("OpcionAuditoria"))
        End If
    End Sub

End Class
