Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Partial Public Class ReporteConsolidadoGeneralRiesgoResidualProceso
    Inherits BasePage

#Region "Eventos"

    ''' <summary>
    ''' Copies request values onto the report shown by the viewer on every load, postbacks included,
    ''' because nothing checks IsPostBack. Request("key") searches the query string, form, cookies
    ''' and server variables and returns Nothing when the key is absent in all of them.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The viewer's own Report instance is taken, so the properties set below are the filters
        ' that report renders with.
        Dim report As Com.Alvozo.Reportes.ReporteConsolidadoGralRRPorProcesos = rvReporteConsolidadoGralRRPorProcesos.Report

        ' When IdEmpresa is absent, the report keeps whatever company value it already holds.
        If (Not IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
        End If

        ' The request key IdTipoProceso fills the property IdTipoMacroproceso. When the key is
        ' missing, 0 is written explicitly, so a request carrying only IdEmpresa=5 ends with
        ' IdEmpresa 5 and IdTipoMacroproceso 0.
        If (Not IsNothing(Request("IdTipoProceso"))) Then
            report.IdTipoMacroproceso = Request("IdTipoProceso")
        Else
            report.IdTipoMacroproceso = 0
        End If

    End Sub

#End Region

End Class

Partial Public Class ReporteConsolidadoGeneralRiesgoResidualProcesoCategoria
    Inherits BasePage

#Region "Eventos"

    ''' <summary>
    ''' Follows the same steps as the per-process report and adds IdEstudio. IdEmpresa and IdEstudio
    ''' are optional and keep the report's values when absent. Only the process type falls back to
    ''' 0.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteConsolidadoGralRRPorProcesosAndCategorias = rvReporteConsolidadoGralRRPorProcesosAndCategorias.Report

        If (Not IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
        End If

        ' Each filter is checked on its own, so a study can be set without a company and the other
        ' way round.
        If (Not IsNothing(Request("IdEstudio"))) Then
            report.IdEstudio = Request("IdEstudio")
        End If

        If (Not IsNothing(Request("IdTipoProceso"))) Then
            report.IdTipoMacroproceso = Request("IdTipoProceso")
        Else
            report.IdTipoMacroproceso = 0
        End If

    End Sub

#End Region

End Class

Partial Public Class ReporteConsolidadoGeneralRiesgoResidualProcesoCategoriaAmenaza
    Inherits BasePage

#Region "Eventos"

    ''' <summary>
    ''' Adds IdCategoriaRiesgo to the company, study and process-type filters. Three of the four
    ''' keys are simply skipped when absent, while the process type is forced to 0.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteConsolidadoGralRRPorProcesosAndCategoriasAndAmenazas = rvReporteConsolidadoGralRRPorProcesosAndCategoriasAndAmenazas.Report

        If (Not IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
        End If

        If (Not IsNothing(Request("IdEstudio"))) Then
            report.IdEstudio = Request("IdEstudio")
        End If

        If (Not IsNothing(Request("IdCategoriaRiesgo"))) Then
            report.IdCategoriaRiesgo = Request("IdCategoriaRiesgo")
        End If

        If (Not IsNothing(Request("IdTipoProceso"))) Then
            report.IdTipoMacroproceso = Request("IdTipoProceso")
        Else
            report.IdTipoMacroproceso = 0
        End If

    End Sub

#End Region

End Class

Partial Public Class ReporteDeFechasUltimosMonitoreos
    Inherits BasePage

#Region "Eventos"

    ''' <summary>
    ''' Only the company filter is read. Any other request key has no effect on this report.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteDeFechasUltimosMonitoreos = rvReporteDeFechasUltimosMonitoreos.Report

        If (Not IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
        End If


    End Sub

#End Region

End Class

Partial Public Class ReportePerfilRiesgoRRPorArea
    Inherits BasePage

#Region "Eventos"

    ''' <summary>
    ''' Takes the company and process type in the same way as the consolidated per-process page,
    ''' with 0 when IdTipoProceso is missing.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReportePerfilRiesgoRRPorArea = rvReportePerfilRiesgoRRPorArea.Report

        If (Not IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
        End If

        If (Not IsNothing(Request("IdTipoProceso"))) Then
            report.IdTipoMacroproceso = Request("IdTipoProceso")
        Else
            report.IdTipoMacroproceso = 0
        End If

    End Sub

#End Region

End Class

Partial Public Class ReportePerfilRiesgoRRPorCategoria
    Inherits BasePage

#Region "Eventos"

    ''' <summary>
    ''' Works like the by-area profile page. A missing IdTipoProceso gives 0, and a missing
    ''' IdEmpresa leaves the company unchanged.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReportePerfilRiesgoRRPorCategoria = rvReportePerfilRiesgoRRPorCategoria.Report

        If (Not IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")

        End If

        If (Not IsNothing(Request("IdTipoProceso"))) Then
            report.IdTipoMacroproceso = Request("IdTipoProceso")
        Else
            report.IdTipoMacroproceso = 0
        End If

    End Sub

#End Region

End Class

Partial Public Class ReportePerfilRiesgoRRPorProceso
    Inherits BasePage

#Region "Eventos"

    ''' <summary>
    ''' Same two filters as the other profile pages. IdTipoProceso is read under that name and
    ''' stored as IdTipoMacroproceso.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReportePerfilRiesgoRRPorProceso = rvReportePerfilRiesgoRRPorProceso.Report

        If (Not IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
        End If

        If (Not IsNothing(Request("IdTipoProceso"))) Then
            report.IdTipoMacroproceso = Request("IdTipoProceso")
        Else
            report.IdTipoMacroproceso = 0
        End If

    End Sub

#End Region

End Class

Partial Public Class ReporteCaracterizacionAplicacion
    Inherits BasePage

#Region "Eventos"

    ''' <summary>
    ''' IdEstudio is copied only inside the IdEmpresa branch. A request with a study but no company
    ''' sets neither value. A request with a company but no study assigns the Nothing returned for
    ''' IdEstudio.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteCaracterizacionAplicacion = rvReporteCaracterizacionAplicacion.Report

        If (Not IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")
        End If

    End Sub

#End Region

End Class

Partial Public Class ReporteCaracterizacionProcesos
    Inherits BasePage

#Region "Eventos"

    ''' <summary>
    ''' Pairs company and study in the same way, with the study read only when IdEmpresa is present.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteCaracterizacionProcesos = rvReporteCaracterizacionProcesos.Report

        If (Not IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")
        End If

    End Sub

#End Region

End Class

Partial Public Class ReporteFichaTecnicaAplicacion
    Inherits BasePage

#Region "Eventos"

    ''' <summary>
    ''' Same company-then-study pairing, gated on IdEmpresa alone.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteFichaTecnicaAplicacion = rvReporteFichaTecnicaAplicacion.Report

        If (Not IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")
        End If

    End Sub

#End Region

End Class

Partial Public Class ReporteAmenazaDependencia
    Inherits BasePage

#Region "Eventos"

    ''' <summary>
    ''' Queries the data before setting up the report. The viewer is configured only when the study
    ''' returns rows; otherwise a message is shown in place of the viewer.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteAmenazaDependencia = rvReporteAmenazaDependencia.Report

        ' Obtains the stage-two risk service through LocalizadorServicios and uses it only through
        ' the ISistemaGestionRiesgosEtapaDos interface.
        Dim gestionRiesgosEtapaDos As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        ' The raw IdEstudio request value is passed straight to the query. The first table of the
        ' returned dataset decides which branch runs.
        Dim dsRpt As DsEstudioAmenazaArea = gestionRiesgosEtapaDos.ConsultarRiesgoInherentePorAreaOrganizacional(Request("IdEstudio"))

        ' Hides the message before the check, so it only appears when the query came back empty.
        lblNoInfo.Style("display") = "none"

        ' With rows present, the company and study are set, but only when IdEmpresa is present, as
        ' on the pages without a query.
        If (dsRpt.Tables(0).Rows.Count > 0) Then
            If (Not IsNothing(Request("IdEmpresa"))) Then
                report.IdEmpresa = Request("IdEmpresa")
                report.IdEstudio = Request("IdEstudio")
            End If
        Else
            ' With no rows, the label is switched to inline display and the viewer's Visible is
            ' set to False, so the report is not rendered.
            lblNoInfo.Style("display") = "inline"
            rvReporteAmenazaDependencia.Visible = False
        End If

    End Sub

#End Region

End Class

Partial Public Class ReporteAmenazaEscenario
    Inherits BasePage

#Region "Eventos"

    ''' <summary>
    ''' Same query-then-configure flow as the area page, checking threat data per scenario for the
    ''' requested study.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteAmenazaEscenario = rvReporteAmenazaEscenario.Report

        Dim gestionRiesgosEtapaDos As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        ' Only the row count of the first table is used here. The dataset itself is not passed to
        ' the report.
        Dim dsRpt As DsEstudioAmenazaEscenario = gestionRiesgosEtapaDos.ConsultarRiesgoInherentePorEscenario(Request("IdEstudio"))

        ' In this handler, only the empty branch sets the label's display style. The label is not
        ' hidden beforehand.
        If (dsRpt.Tables(0).Rows.Count > 0) Then

            If (Not IsNothing(Request("IdEmpresa"))) Then
                report.IdEmpresa = Request("IdEmpresa")
                report.IdEstudio = Request("IdEstudio")
            End If
        Else
            lblNoInfo.Style("display") = "inline"
            rvReporteAmenazaEscenario.Visible = False
        End If

    End Sub

#End Region

End Class

Partial Public Class ReporteAmenazasAgenteGenerador
    Inherits BasePage

#Region "Eventos"

    ''' <summary>
    ''' Sets company and study from the request, with the study copied only when IdEmpresa is
    ''' present.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteAmenazasAgenteGenerador = rvReporteAmenazasAgenteGenerador.Report

        If (Not IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")
        End If

    End Sub

#End Region

End Class

Partial Public Class ReporteAmenazaSegmento
    Inherits BasePage

#Region "Eventos"

    ''' <summary>
    ''' Same IdEmpresa-gated pair of assignments, with no data check before the report is
    ''' configured.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteAmenazaSegmento = rvReporteAmenazaSegmento.Report

        If (Not IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")
        End If

    End Sub

#End Region

End Class

Partial Public Class ReporteAmenazasEstudio
    Inherits BasePage

#Region "Eventos"

    ''' <summary>
    ''' Company and study are assigned together, and both are skipped when IdEmpresa is absent.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteAmenazasEstudio = rvReporteAmenazasEstudio.Report

        If (Not IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")
        End If

    End Sub

#End Region

End Class

Partial Public Class ReporteAmenazasPosiblesRiesgoCritico
    Inherits BasePage

#Region "Eventos"

    ''' <summary>
    ''' Same pattern again, with IdEstudio read inside the IdEmpresa check.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteAmenazasPosiblesRiesgoCritico = rvReporteAmenazasPosiblesRiesgoCritico.Report

        If (Not IsNothing(Request("IdEmpresa"))) Then
            report.IdEmpresa = Request("IdEmpresa")
            report.IdEstudio = Request("IdEstudio")
        End If

    End Sub

#End Region

End Class
