' Passes the request's IdEmpresa to the ReporteRiesgoAmenaza report in rvRiesgoAmenaza on each
' load, and leaves it unchanged when the key is absent.
Imports Telerik
Imports Telerik.ReportViewer.WebForms
Imports Com.Alvozo.Reportes

Public Class ReporteRiesgoAmenaza
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteRiesgoAmenaza = CType(rvRiesgoAmenaza.Report, Com.Alvozo.Reportes.ReporteRiesgoAmenaza)

        If Not IsNothing(Request("IdEmpresa")) Then
            report.IdEmpresa = CInt(Request("IdEmpresa"))
        End If

    End Sub
End Class
