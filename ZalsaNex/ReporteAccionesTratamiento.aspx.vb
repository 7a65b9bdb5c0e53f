Imports Com.Alvozo.Reportes
Imports Com.Alvozo.Comunes
Imports Telerik.Reporting
Imports Telerik.ReportViewer.WebForms

Partial Class ReporteAccionesTratamiento
    Inherits BasePage

    ''' <summary>
    ''' Copies IdEmpresa, IdEstudio and IdPlanMejoramientoGeneral from the request into the report;
    ''' all three are skipped when IdEmpresa is absent, but the other two are copied even if
    ''' missing.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As Com.Alvozo.Reportes.ReporteAccionesTratamiento = CType(rvReporteAccionesTratamiento.Report, Com.Alvozo.Reportes.ReporteAccionesTratamiento)

        If Not IsNothing(Request.Item("IdEmpresa")) Then
            report.IdEmpresa = Request.Item("IdEmpresa")
            report.IdEstudio = Request.Item("IdEstudio")
            report.IdPlanMejoramientoGeneral = Request.Item("IdplanMejoramientoGeneral")
        End If

    End Sub

End Class
