Imports Com.Alvozo.Reportes
Imports Com.Alvozo.Comunes
Imports Telerik.Reporting
Imports Telerik.ReportViewer.WebForms

Public Class ReporteEstadisticasPorEstadoAccionTratamiento
    Inherits BasePage

    ''' <summary>
    ''' Passes IdEmpresa, IdEstudio and IdPlanMejoramientoGeneral from the request to the report on
    ''' every load.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As Com.Alvozo.Reportes.ReporteEstadisticasPorEstadoAccionTratamiento = CType(rvReporteEstadisticasPorEstadoAccionTratamiento.Report, Com.Alvozo.Reportes.ReporteEstadisticasPorEstadoAccionTratamiento)

        ' IdEmpresa is the only value checked: if it is present, all three are assigned even when
        ' the other two are absent.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            report.IdEmpresa = Request.Item("IdEmpresa")
            report.IdEstudio = Request.Item("IdEstudio")
            report.IdPlanMejoramientoGeneral = Request.Item("IdPlanMejoramientoGeneral")
        End If
    End Sub

End Class
