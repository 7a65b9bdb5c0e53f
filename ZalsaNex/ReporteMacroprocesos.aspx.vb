' Copies the request's IdEmpresa into the report held by rvMacroProcesos on each load, and skips
' the assignment when the key is absent.
Imports Telerik
Imports Telerik.ReportViewer.WebForms
Imports Com.Alvozo.Reportes

Partial Public Class ReporteMacroprocesos
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteMacroprocesos = CType(rvMacroProcesos.Report, Com.Alvozo.Reportes.ReporteMacroprocesos)

        If Not IsNothing(Request("IdEmpresa")) Then
            report.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
    End Sub
End Class
