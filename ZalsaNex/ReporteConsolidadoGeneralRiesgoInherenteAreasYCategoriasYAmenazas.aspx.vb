' Passes IdEmpresa, IdArea, IdCategoria and IdTipoProceso from the request to the viewer's report
' on each load, applying each filter on its own.
Imports Com.Alvozo.Reportes

Public Class ReporteConsolidadoGeneralRiesgoInherenteAreasYCategoriasYAmenazas
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteAreasYCategoriasYAmenazas = CType(rvReporteConsolidadoGeneralRiesgoInherenteAreasYCategoriasYAmenazas.Report, Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteAreasYCategoriasYAmenazas)

        ' Each block guards only against a missing key: "abc" makes CInt throw, while "3.6" rounds
        ' to 4.
        If Not IsNothing(Request("IdEmpresa")) Then
            report.IdEmpresa = CInt(Request("IdEmpresa"))
        End If

        If Not IsNothing(Request("IdArea")) Then
            report.IdArea = CInt(Request("IdArea"))
        End If

        If Not IsNothing(Request("IdCategoria")) Then
            report.IdCategoria = CInt(Request("IdCategoria"))
        End If

        ' IdTipoProceso is checked separately here, unlike the
        ' ReporteConsolidadoGeneralRiesgoInherenteAreas page, where it depends on IdEmpresa.
        If Not IsNothing(Request("IdTipoProceso")) Then
            report.IdTipoProceso = CInt(Request("IdTipoProceso"))
        End If

    End Sub

End Class
