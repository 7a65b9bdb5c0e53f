' Copies the request's IdEmpresa into the TipoImpacto report shown by rvTipoImpacto on each load,
' but only when the key is present.
Imports Com.Alvozo.Reportes

Public Class ReporteTipoImpacto
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As Com.Alvozo.Reportes.TipoImpacto = CType(rvTipoImpacto.Report, Com.Alvozo.Reportes.TipoImpacto)

        If Not IsNothing(Request("IdEmpresa")) Then
            report.IdEmpresa = CInt(Request("IdEmpresa"))
        End If

    End Sub

End Class
