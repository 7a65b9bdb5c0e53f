' Copies the request's IdEmpresa and IdTipoProceso into the report in the page's viewer on each
' load, postbacks included.
Imports System.Web.UI

Imports Com.Alvozo.Reportes

Public Class ReporteConsolidadoGeneralRiesgoInherenteAreas
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As ReporteConsolidadoGeneralRiesgoInherenteAreasR = CType(rvReporteConsolidadoGeneralRiesgoInherenteAreasR.Report, ReporteConsolidadoGeneralRiesgoInherenteAreasR)

        ' IdTipoProceso is set only inside this check, so it takes effect only when IdEmpresa is
        ' also sent, and both must be integers.
        If Not IsNothing(Request("IdEmpresa")) Then
            report.IdEmpresa = CInt(Request("IdEmpresa"))
            report.IdTipoProceso = CInt(Request("IdTipoProceso"))
        End If

    End Sub

End Class
