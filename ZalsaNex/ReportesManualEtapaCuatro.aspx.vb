' Gives links from a stage-four risk-management manual to its separate report pages, passing the
' company and study identifiers in the query string. On the first request it reads IdEmpresa and
' IdEstudio from the request. It looks up the general improvement plan identifier for the study
' with plan type 4 and fills the study and company name labels. The identifiers are stored as
' label text, and on every request Page_Load copies them back into the private fields. The click
' handlers, which run after Page_Load, redirect using those fields, and three of them also pass
' the plan identifier.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Class ReportesManualEtapaCuatro
    Inherits BasePage

    ''' <summary>
    ''' These fields start at 0 on each request and are only refilled from the labels in Page_Load,
    ''' so a redirect made without them set sends 0.
    ''' </summary>
    Private idEmpresa, idEstudio, idPlanMejoramientoGeneral As Integer
    ''' <summary>
    ''' Fixed plan type passed to the plan lookup, so only the type-4 plan for the study is used.
    ''' </summary>
    Private tipoPlan As Integer = 4

#Region "Manejadores de Eventos"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The query string is only read on the first request; postbacks depend on the values kept
        ' in the labels.
        If Not (IsPostBack) Then
            ''Consultamos los parametros de entrada 
            If Not IsNothing(Request("IdEmpresa")) Then
                ' CInt throws on a value that is not numeric, so a malformed IdEmpresa fails the
                ' page load.
                idEmpresa = CInt(Request("IdEmpresa"))
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                ' The plan lookup needs the study identifier, so it runs only when IdEstudio is
                ' present, and the plan label is then parsed into the field.
                lblIdPlanMejoramientoGeneral.Text = ConsultarIdentificadorPlanMejoramientoGeneral(idEstudio, tipoPlan)
                idPlanMejoramientoGeneral = CInt(lblIdPlanMejoramientoGeneral.Text)
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            ' The raw request strings are stored even when absent; an absent parameter leaves the
            ' label empty, and the checks below then skip it.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
        End If

        ' This runs on postbacks too, which is what lets the click handlers see the identifiers
        ' read on the first request.
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        ' When IdEstudio was absent the plan label stays empty, so idPlanMejoramientoGeneral
        ' remains 0 and the plan-based reports receive IdPlanMejoramientoGeneral=0.
        If lblIdPlanMejoramientoGeneral.Text <> "" Then
            idPlanMejoramientoGeneral = CInt(lblIdPlanMejoramientoGeneral.Text)
        End If
    End Sub

#End Region

#Region "Métodos de Carga"

    ''' <summary>
    ''' Loads the study through the stage-one service and takes the names from its first row;
    ''' Item(0) throws if the study returns no rows.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim dtsEstudio As DsEstudio
        Dim servicio As ISistemaGestionRiesgosEtapaUno
        servicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        dtsEstudio = servicio.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dtsEstudio.TblEstudio.Item(0).nombreEstudio
        lblNombreEmpresa.Text = dtsEstudio.TblEstudio.Item(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Writes the first plan row's identifier into the plan label and returns that label's text as
    ''' a string, which Page_Load parses with CInt; Item(0) throws when no plan of this type exists.
    ''' </summary>
    Protected Function ConsultarIdentificadorPlanMejoramientoGeneral(ByVal idEstudio As Integer, ByVal tipoPlan As Integer)
        Dim servicioEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro
        Dim dts As DsPlanMejoramientoGeneral

        servicioEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        dts = servicioEtapaCuatro.ConsultarExistenciaPlanMejoramientoGeneral(idEstudio, tipoPlan)
        lblIdPlanMejoramientoGeneral.Text = CStr(dts.TblPlanMejoramientoGeneral.Item(0).idPlanMejoramientoGeneral)
        Return lblIdPlanMejoramientoGeneral.Text
    End Function

#End Region

#Region "Metodos Redireccionamiento a los reportes del Manual de Administracion de Riesgos Etapa Cuatro"


    Protected Sub lnkUrlSAPEPorCategoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlSAPEPorCategoria.Click
        ' The integer fields are concatenated into the URL. For example, idEmpresa 5 and idEstudio
        ' 12 give "...SAPEPorCategoria.aspx?IdEmpresa=5&IdEstudio=12".
        Response.Redirect("../Reportes/Etapa4/ReporteProteccionExistenteYRiesgoResidualSAPEPorCategoria.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlSAPEPorArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlSAPEPorArea.Click
        Response.Redirect("../Reportes/Etapa4/ReporteProteccionExistenteYRiesgoResidualSAPEPorArea.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlSAPEPorEscenario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlSAPEPorEscenario.Click
        Response.Redirect("../Reportes/Etapa4/ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlObjetivoControlPorEscenario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlObjetivoControlPorEscenario.Click
        Response.Redirect("../Reportes/Etapa4/ReporteObjetivosControlPorEscenariosDetalle.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlEstadisticasObjetivosControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlEstadisticasObjetivosControl.Click
        Response.Redirect("../Reportes/Etapa4/ReporteControlesQueSatisfacenObjetivosDeControl.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlEvalAmenazasDDC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlEvalAmenazasDDC.Click
        Response.Redirect("../Reportes/Etapa4/ReporteGeneralEvaluacionDespuesDeControlesComparacion1.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlEvalAmenazasDDCPorCategoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlEvalAmenazasDDCPorCategoria.Click
        Response.Redirect("../Reportes/Etapa4/ReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlEvalAmenazasPorAgente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlEvalAmenazasPorAgente.Click
        Response.Redirect("../Reportes/Etapa4/ReporteEvaluacionAmenazasPorAgente.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio)
    End Sub


    Protected Sub lnkUrlEvalAmenazasPorAgenteySegmento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlEvalAmenazasPorAgenteySegmento.Click
        Response.Redirect("../Reportes/Etapa4/ReporteResumenEvaluacionAmenazasPorAgenteYSegmento.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlEvalAmenazasPorSegmento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlEvalAmenazasPorSegmento.Click
        Response.Redirect("../Reportes/Etapa4/ReporteEvaluacionAmenazasPorSegmento.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlAccionesTratamiento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlAccionesTratamiento.Click
        ' The treatment-action reports also need the plan, so IdPlanMejoramientoGeneral is
        ' appended as a third parameter.
        Response.Redirect("../Reportes/Etapa4/ReporteAccionesTratamiento.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio & "&" & "IdPlanMejoramientoGeneral=" & idPlanMejoramientoGeneral)
    End Sub

    Protected Sub lnkUrlSeguimientoAccionesTratamiento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlSeguimientoAccionesTratamiento.Click
        Response.Redirect("../Reportes/Etapa4/ReportePlaneacionDelSeguimiento.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio & "&" & "IdPlanMejoramientoGeneral=" & idPlanMejoramientoGeneral)
    End Sub

    Protected Sub lnkUrlAccionesTratamientoPorEstado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlAccionesTratamientoPorEstado.Click
        Response.Redirect("../Reportes/Etapa4/ReporteSeguimientoAccionesTratamientoPorEstado.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio & "&" & "IdPlanMejoramientoGeneral=" & idPlanMejoramientoGeneral)
    End Sub

    Protected Sub lnkUrlEstadisticasAtPorEstado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlEstadisticasAtPorEstado.Click
        ' Unlike the three reports above, this statistics report gets only the company and study,
        ' not the plan identifier.
        Response.Redirect("../Reportes/Etapa4/ReporteEstadisticasPorEstadoAccionTratamiento.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlOtrosReportes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlOtrosReportes.Click
        ' Opcion is always 1 from this page, and the target stays in the same folder rather than
        ' under Reportes/Etapa4.
        Response.Redirect("CRG3.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio & "&" & "Opcion=" & 1)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the manual generation page with the same company and study so that page can
        ' reload them.
        Response.Redirect("GenerarManualAdmonRiesgo.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio)
    End Sub

#End Region

End Class
