Imports Com.Alvozo.Reportes

Public Class ReporteActividadesClave
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim objReporte As Com.Alvozo.Reportes.ReporteActividadesClave
        ' DirectCast throws InvalidCastException unless the viewer's Report is this report type or
        ' derives from it.
        objReporte = DirectCast(rvReporteActividadesClave.Report, Com.Alvozo.Reportes.ReporteActividadesClave)

        ' Request searches the query string, form, cookies and server variables; without IdEmpresa
        ' the report keeps its current value.
        If Not IsNothing(Request("IdEmpresa")) Then
            objReporte.IdEmpresa = Request("IdEmpresa")
        End If

    End Sub

End Class
