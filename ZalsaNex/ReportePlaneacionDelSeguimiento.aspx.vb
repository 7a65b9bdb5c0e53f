Partial Public Class ReportePlaneacionDelSeguimiento
    Inherits BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim reporte As Com.Alvozo.Reportes.ReportePlaneacionDelSeguimiento
        reporte = rvReportePlaneacionDelSeguimiento.Report
        ' IdEstudio and IdPlanMejoramientoGeneral are assigned only when IdEmpresa exists, without
        ' their own check.
        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = Request("IdEmpresa")
            reporte.IdEstudio = Request("IdEstudio")
            ' The property's casing differs from the request key; VB identifiers are
            ' case-insensitive, so this still binds.
            reporte.IdPlanMejoramientogeneral = Request("IdPlanMejoramientoGeneral")
        End If
    End Sub

End Class
