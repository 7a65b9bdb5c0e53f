' Copies the request's IdEmpresa into the ReporteFuncionarios report in rvFuncionarios on each
' load; a missing key leaves the report's value as it is.
Imports Com.Alvozo.Reportes

Public Class ReporteFuncionarios
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteFuncionarios = CType(rvFuncionarios.Report, Com.Alvozo.Reportes.ReporteFuncionarios)

        If Not IsNothing(Request("IdEmpresa")) Then
            report.IdEmpresa = CInt(Request("IdEmpresa"))
        End If

    End Sub

End Class
