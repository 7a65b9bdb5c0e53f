' Passes request values to the report shown by rvReporteAccionesMejoramientoBcp. IdEmpresa and
' IdMonitoreoBcp are converted with CInt and set only when IdEmpresa is present.
Imports Com.Alvozo.Reportes

Public Class ReporteAccionesMejoramientoBcp
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim rp = CType(rvReporteAccionesMejoramientoBcp.Report, Com.Alvozo.Reportes.ReporteAccionesMejoramientoBcp)
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            rp.IdEmpresa = CInt(Request.Item("IdEmpresa"))
            rp.IdMonitoreoBcp = CInt(Request.Item("IdMonitoreoBcp"))
        End If
    End Sub

End Class
