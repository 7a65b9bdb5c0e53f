' Hands the request's IdEmpresa to the ReporteEstudios report in rvEstudios on each load; without
' that key the report keeps its own value.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.Reportes

Public Class ReporteEstudios
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteEstudios = CType(rvEstudios.Report, Com.Alvozo.Reportes.ReporteEstudios)

        If Not IsNothing(Request("IdEmpresa")) Then
            report.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
    End Sub
End Class
