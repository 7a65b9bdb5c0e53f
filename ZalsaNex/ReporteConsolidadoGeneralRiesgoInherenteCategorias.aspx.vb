' Passes IdEmpresa and IdTipoProceso from the request to the report held by
' rvReporteConsolidadoGeneralRiPorCategorias on each load.
Imports Com.Alvozo.Reportes

Public Class ReporteConsolidadoGeneralRiesgoInherenteCategorias
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteCategorias = CType(rvReporteConsolidadoGeneralRiPorCategorias.Report, Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteCategorias)

        If Not IsNothing(Request("IdEmpresa")) Then
            report.IdEmpresa = CInt(Request("IdEmpresa"))
        End If

        ' This check is separate from the one for IdEmpresa, so a request can set either value
        ' without the other.
        If Not IsNothing(Request("IdTipoProceso")) Then
            report.IdTipoProceso = CInt(Request("IdTipoProceso"))
        End If
    End Sub

End Class
