Imports Com.Alvozo.Reportes

''' <summary>
''' Pagina que contiene el control para visualizar el reporte de Memorando de Planeación de Auditoria
''' </summary>
''' <remarks>Fecha última modificación: 23/03/2011</remarks>
Partial Public Class MemorandoPlaneacionAuditoria
    Inherits BasePage
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The cast fails if the viewer holds a report of any other type.
        Dim rp = CType(rvMemorandoPlaneacionAuditoria.Report, Com.Alvozo.Reportes.ReporteMemorandoPlaneacion)
        ' Without IdEmpresa the report keeps whatever parameter values it already has.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            rp.IdEmpresa = CInt(Request.Item("IdEmpresa"))
            rp.IdPlanAuditoria = CInt(Request.Item("IdPlanAuditoria"))
        End If
    End Sub

End Class
