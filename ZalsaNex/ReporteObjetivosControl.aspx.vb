' Hands the request's IdEmpresa to the ReporteObjetivosControl report in rvObjetivosControl on
' each load; a non-numeric value makes CInt throw.
Imports Com.Alvozo.Reportes

Public Class ReporteObjetivosControl
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As Com.Alvozo.Reportes.ReporteObjetivosControl = CType(rvObjetivosControl.Report, Com.Alvozo.Reportes.ReporteObjetivosControl)

        If Not IsNothing(Request("IdEmpresa")) Then
            report.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
    End Sub

End Class
