' Fills one of two report viewers, chosen by idTipoImpacto, and hides the other; the back button
' returns to the range list with the same query values.
Imports Telerik
Imports Telerik.ReportViewer.WebForms
Imports Com.Alvozo.Reportes

Public Class ReporteRangosPerdida
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As RangosPerdida = CType(rvRangosPerdida.Report, RangosPerdida)
        Dim report2 As Com.Alvozo.Reportes.ReporteRangosPerdida = CType(rvRangoPerdidaEconomica.Report, Com.Alvozo.Reportes.ReporteRangosPerdida)
        ' The query string is converted to Double implicitly, so a non-numeric value throws at
        ' this point.
        Dim tipoImpacto As Double = Request("idTipoImpacto")

        ' For example, idTipoImpacto=2 fills RangosPerdida and hides rvRangoPerdidaEconomica,
        ' while 1 or 0.5 fills ReporteRangosPerdida and hides rvRangosPerdida.
        If tipoImpacto > 1 Then
            If Not IsNothing(Request("IdEmpresa")) Then
                report.IdEmpresa = Request("IdEmpresa")
                report.idTipoImpacto = Request("idTipoImpacto")
                ' The other viewer is hidden through CSS and its report is marked not visible;
                ' when IdEmpresa is absent, neither viewer is hidden.
                rvRangoPerdidaEconomica.Style("display") = "none"
                report2.Visible = False
            End If
        Else
            If Not IsNothing(Request("IdEmpresa")) Then
                report2.IdEmpresa = Request("IdEmpresa")
                report2.idTipoImpacto = Request("idTipoImpacto")
                rvRangosPerdida.Style("display") = "none"
                report.Visible = False
            End If
        End If


    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' The implicit Integer conversion throws on a non-numeric IdEmpresa before the redirect,
        ' and idTipoImpacto is passed on as raw text.
        Dim IdEmpresa As Integer = Request("IdEmpresa")
        Response.Redirect("../../Configuracion/ListarRangosPerdida.aspx?IdEmpresa=" & IdEmpresa & "&idTipoImpacto=" & Request("idTipoImpacto"))
    End Sub
End Class
