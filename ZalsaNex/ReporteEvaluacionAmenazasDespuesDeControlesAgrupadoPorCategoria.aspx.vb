Imports Com.Alvozo.Reportes
Imports Com.Alvozo.Comunes
Imports Telerik.Reporting
Imports Telerik.ReportViewer.WebForms

Public Class ReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria
    Inherits BasePage

    ''' <summary>
    ''' Passes IdEmpresa, IdEstudio and IdEstudioCategoria from the request to the report on every
    ''' load, postbacks included.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As Com.Alvozo.Reportes.ReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria = CType(rvReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria.Report, Com.Alvozo.Reportes.ReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria)

        ' Only IdEmpresa is tested: when present all three are assigned, so a missing IdEstudio or
        ' IdEstudioCategoria reaches the report as Nothing; when absent none are set.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            report.IdEmpresa = Request.Item("IdEmpresa")
            report.IdEstudio = Request.Item("IdEstudio")
            report.IdEstudioCategoria = Request.Item("IdEstudioCategoria")
        End If
    End Sub
End Class
