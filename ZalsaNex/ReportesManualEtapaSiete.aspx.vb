' Serves a menu of stage-seven risk reports, where each link redirects to a report page carrying
' the company, study and, for some reports, plan or monitoring identifiers. On first load,
' Page_Load takes IdEmpresa and IdEstudio from the request. It then loads the study and company
' names and the current monitoring id into labels, and looks up the general improvement plan id
' for the mitigation plan type. The labels keep these values across postbacks. On every request,
' Page_Load parses the label text back into the fields, so click handlers, which run after Load,
' can build their URLs from the fields.
Imports Com.Alvozo.Utilitarios
Imports Com.Alvozo
Imports System.Data.SqlClient
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Partial Public Class ReportesManualEtapaSiete
    Inherits BasePage

#Region "Variables"

    ''' <summary>
    ''' These fields start at zero on each request and get their values only from Page_Load, so they
    ''' stay zero when the matching label is empty.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idPlanMejoramientoGeneral As Integer
    Dim idMonitoreo As Integer
    Dim tipoPlan As Integer

#End Region

#Region "Sub Eventos"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' Both ids are parsed only when the key is present; a non-numeric value makes CInt
            ' throw.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                ' This call fills the name labels and lblIdMonitoreo as a side effect; its return
                ' value is not used here.
                obtenerNombreEmpresaAndEstudio(idEstudio)
                ' The plan type passed here is the same value sent as TipoPlan in the history
                ' links.
                lblIdPlanMejoramientoGeneral.Text = ConsultarIdentificadorPlanMejoramientoGeneral(idEstudio, Enumerados.TipoPlan.PlanMitigacionRiesgos)
            End If
            ' The raw request strings are stored in labels so that postbacks, which skip this
            ' block, can recover the ids below.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
        End If
        ' This runs on every request, postbacks included, restoring the fields before any link
        ' handler builds its URL.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

        ' This stays zero when no study was given on first load, and the plan-based links then
        ' send IdPlanMejoramientoGeneral=0.
        If lblIdPlanMejoramientoGeneral.Text <> "" Then
            idPlanMejoramientoGeneral = CInt(lblIdPlanMejoramientoGeneral.Text)
        End If
    End Sub
#End Region

#Region "Funciones"
    ''' <summary>
    ''' Reads only the first row of TblEstudio, so an empty result throws. It writes three labels
    ''' and returns the monitoring id text; with no declared return type, the result is an Object.
    ''' </summary>
    Public Function obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim ds As DsEstudio = servicio.CargarEstudio(idEstudio)
        Me.lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        Me.lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa
        Me.lblIdMonitoreo.Text = ds.TblEstudio(0).idMonitoreoActual
        Return lblIdMonitoreo.Text
    End Function
    ''' <summary>
    ''' Takes the first row returned for the study and plan type and writes its id into
    ''' lblIdPlanMejoramientoGeneral before returning it, so the caller's assignment stores the same
    ''' value again.
    ''' </summary>
    Protected Function ConsultarIdentificadorPlanMejoramientoGeneral(ByVal idEstudio As Integer, ByVal tipoPlan As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaCuatro
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim ds As DsPlanMejoramientoGeneral = servicio.ConsultarExistenciaPlanMejoramientoGeneral(idEstudio, tipoPlan)
        lblIdPlanMejoramientoGeneral.Text = ds.TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral
        Return lblIdPlanMejoramientoGeneral.Text
    End Function
#End Region

#Region "Eventos Controles"
    Protected Sub lnkUrlOficinasMonitoreadas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlOficinasMonitoreadas.Click
        ' These report links pass only the company and study ids taken from the fields restored in
        ' Page_Load.
        Response.Redirect("../Reportes/Etapa7/ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
    Protected Sub lnkUrlAmenazaSinControles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlAmenazaSinControles.Click
        Response.Redirect("../Reportes/Etapa7/ReporteAmenazasSinControlesPendientesDeImplantarAccionesDeTratamiento.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
    Protected Sub lnkUrlReporteRRPorArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlReporteRRPorArea.Click
        Response.Redirect("../Reportes/Etapa7/ReporteRiesgoResidualYProteccionExistentePorArea.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
    Protected Sub lnkUrlReporteRRPorOficina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlReporteRRPorOficina.Click
        Response.Redirect("../Reportes/Etapa7/ReporteRiesgoResidualYProteccionExistentePorOficina.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
    Protected Sub lnkUrlReporteRRPorEscenario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlReporteRRPorEscenario.Click
        Response.Redirect("../Reportes/Etapa7/ReporteRiesgoResidualYProteccionExistentePorEscenario.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
    Protected Sub lnkUrlReporteRRPorCategoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlReporteRRPorCategoria.Click
        Response.Redirect("../Reportes/Etapa7/ReporteRiesgoResidualYProteccionExistentePorCategoriaRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
    Protected Sub lnkUrlReporteHistoricoPorArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlReporteHistoricoPorArea.Click
        ' The history links share one selection page and differ only in VistaReporte: area sends
        ' 2, office 4, scenario 3 and category 1.
        Response.Redirect("SeleccionElementoParaVerReporte.aspx?IdEstudio=" & idEstudio & "&VistaReporte=" & 2 & "&TipoPlan=" & Enumerados.TipoPlan.PlanMitigacionRiesgos)
    End Sub
    Protected Sub lnkUrlReporteHistoricoPorOficina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlReporteHistoricoPorOficina.Click
        Response.Redirect("SeleccionElementoParaVerReporte.aspx?IdEstudio=" & idEstudio & "&VistaReporte=" & 4 & "&TipoPlan=" & Enumerados.TipoPlan.PlanMitigacionRiesgos)
    End Sub
    Protected Sub lnkUrlReporteHistoricoPorEscenario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlReporteHistoricoPorEscenario.Click
        Response.Redirect("SeleccionElementoParaVerReporte.aspx?IdEstudio=" & idEstudio & "&VistaReporte=" & 3 & "&TipoPlan=" & Enumerados.TipoPlan.PlanMitigacionRiesgos)
    End Sub
    Protected Sub lnkUrlReporteHistoricoPorCategoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlReporteHistoricoPorCategoria.Click
        Response.Redirect("SeleccionElementoParaVerReporte.aspx?IdEstudio=" & idEstudio & "&VistaReporte=" & 1 & "&TipoPlan=" & Enumerados.TipoPlan.PlanMitigacionRiesgos)
    End Sub
    Protected Sub lnkUrlAccionesMejoramiento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlAccionesMejoramiento.Click
        ' These three links also forward the plan id resolved on first load.
        Response.Redirect("../Reportes/Etapa7/ReporteAccionesTratamientoEtapa7.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdPlanMejoramientoGeneral=" & idPlanMejoramientoGeneral)
    End Sub
    Protected Sub lnkUrlPlaneacionAccionMejoramiento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlPlaneacionAccionMejoramiento.Click
        Response.Redirect("../Reportes/Etapa7/ReportePlaneacionDelSeguimiento.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdPlanMejoramientoGeneral=" & idPlanMejoramientoGeneral)
    End Sub
    Protected Sub lnkUrlEstadisticasPorEstado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlEstadisticasPorEstado.Click
        Response.Redirect("../Reportes/Etapa7/ReporteEstadisticasPorEstadoAccionDeMejoramieno.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdPlanMejoramientoGeneral=" & idPlanMejoramientoGeneral)
    End Sub
    Protected Sub lnkUrlIncumplimientosPorArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlIncumplimientosPorArea.Click
        ' The monitoring id is parsed straight from the label rather than a field, so an empty
        ' label makes CInt throw before the redirect.
        Dim idMonitoreo As Integer = CInt(Me.lblIdMonitoreo.Text)
        Response.Redirect("../Reportes/Etapa7/ReporteIncumplimientosPorAreaOrganizacional.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdMonitoreo=" & idMonitoreo)
    End Sub
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the manual-generation page with the same company and study ids.
        Response.Redirect("GenerarManualAdmonRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
#End Region


End Class
