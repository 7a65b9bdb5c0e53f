Imports Com.Alvozo.Reportes

Public Class ReporteAmenazasPorRangoPerdida
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Bound to the report viewer in the page markup; Page_Load reads its Report to set IdEmpresa
    ''' and IdEstudio.
    ''' </summary>
    Protected WithEvents rvReporteAmenazasPorRangoPerdida As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim oReporte As Com.Alvozo.Reportes.ReporteAmenazasPorRangoPerdida
        oReporte = rvReporteAmenazasPorRangoPerdida.Report

        ' IdEstudio is copied even when it is absent from the request, since only IdEmpresa is
        ' tested.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            oReporte.IdEmpresa = Request.Item("IdEmpresa")
            oReporte.IdEstudio = Request.Item("IdEstudio")
        End If

    End Sub

End Class
