' Copies IdEmpresa, IdArea and IdTipoProceso from the request into the viewer's report on each
' load, each one only when its key is present.
Imports Com.Alvozo.Reportes

Public Class ReporteConsolidadoGeneralRiesgoInherenteAreasYCategorias
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteAreasYCategorias = CType(rvReporteConsolidadoGeneralRiesgoInherenteAreasYCategorias.Report, Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteAreasYCategorias)

        ' A key that is left out keeps the report's own value, while a key that is present but
        ' non-numeric makes CInt throw.
        If Not IsNothing(Request("IdEmpresa")) Then
            report.IdEmpresa = CInt(Request("IdEmpresa"))
        End If

        If Not IsNothing(Request("IdArea")) Then
            report.IdArea = CInt(Request("IdArea"))
        End If

        If Not IsNothing(Request("IdTipoProceso")) Then
            report.IdTipoProceso = CInt(Request("IdTipoProceso"))
        End If

    End Sub

End Class
