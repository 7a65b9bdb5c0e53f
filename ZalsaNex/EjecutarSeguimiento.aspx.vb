Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

''' <summary>
''' Ejecución del seguimiento del plan de manejo del riesgo (etapa 4, TipoPlan 4) o del plan de mejoramiento
''' (etapa 7): por escenario y amenaza del plan, la efectividad del tratamiento, el estado del riesgo y las
''' acciones con el paso a su estado; las estadísticas en VerEstadisticasAT.
''' </summary>
Partial Public Class EjecutarSeguimiento
    Inherits BasePage
    ''' <summary>
    ''' The five ids live in these fields only for the current request: Page_Load writes them into
    ''' hidden labels on the first request and reads them back from the labels on every request, so
    ''' the event handlers below see the same values after a postback.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idMonitoreo As Integer
    Private idPlanMejoramientoGeneral As Integer
    ''' <summary>
    ''' A value of 4 selects the stage-four path (risk-management plan); any other value takes the
    ''' monitoring path with the stage-seven plan lookup, both here and in btnVolver_Click.
    ''' </summary>
    Private tipoPlan As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' IdEstudio and TipoPlan are read from the request only on the first load; after that
            ' they come back from lblIdEstudio and lblTipoPlan.
            idEstudio = CInt(Request("IdEstudio"))
            tipoPlan = CInt(Request("TipoPlan"))
            Dim etapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
            Dim dsEstudio As DsEstudio = etapaUno.CargarEstudio(idEstudio)
            ' Uses the first row of the loaded study, so the study must exist; its company id
            ' scopes the efficiency, risk-state and scenario queries that follow.
            idEmpresa = dsEstudio.TblEstudio(0).idEmpresa
            lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
            lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
            If tipoPlan = 4 Then
                Dim etapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
                ' Takes the first general plan row that stage four returns for the study and plan
                ' type. idMonitoreo is not set on this path, so it stays 0 and lblIdMonitoreo
                ' receives "0".
                idPlanMejoramientoGeneral = etapaCuatro.ConsultarExistenciaPlanMejoramientoGeneral(idEstudio, tipoPlan).TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral
                lblRutaCuatro.Visible = True
            Else
                ' On the monitoring path the study's current monitoring becomes idMonitoreo, which
                ' ConsultarAmenazas later passes to the threat query.
                idMonitoreo = dsEstudio.TblEstudio(0).idMonitoreoActual
                Dim etapaSiete As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
                idPlanMejoramientoGeneral = etapaSiete.ConsultarExistenciaPlanMejoramientoGeneralParaMonitoreo(idEstudio, tipoPlan).TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral
                lblRutaSiete.Visible = True
            End If
            ' Label text is kept in view state, which is how these ids survive postbacks; the CInt
            ' calls at the end of Page_Load depend on every one of these labels holding a number.
            lblIdEmpresa.Text = CStr(idEmpresa)
            lblIdEstudio.Text = CStr(idEstudio)
            lblIdMonitoreo.Text = CStr(idMonitoreo)
            lblIdPlanMejoramientoGeneral.Text = CStr(idPlanMejoramientoGeneral)
            lblTipoPlan.Text = CStr(tipoPlan)
            ' The efficiency and risk-state lists must be filled first, because
            ' ConsultarEscenarios leads through ConsultarAmenazas to CargarAmenaza, which sets
            ' their SelectedValue and needs the items to exist.
            ConsultarEfectividadesYEstadosRiesgo()
            ConsultarEscenarios()
        End If
        ' Runs on every request, postbacks included. Load fires before control events, so the
        ' fields are restored before any handler uses them.
        idEmpresa = CInt(lblIdEmpresa.Text)
        idEstudio = CInt(lblIdEstudio.Text)
        idMonitoreo = CInt(lblIdMonitoreo.Text)
        idPlanMejoramientoGeneral = CInt(lblIdPlanMejoramientoGeneral.Text)
        tipoPlan = CInt(lblTipoPlan.Text)
    End Sub

    ''' <summary>
    ''' Fills both lists from the company's configuration and appends an empty item to each. The
    ''' empty item stands for "no value": CargarAmenaza selects it when the stored id is 0, and
    ''' btnGuardar_Click saves 0 when it is selected.
    ''' </summary>
    Private Sub ConsultarEfectividadesYEstadosRiesgo()
        Dim configuracionElementoSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsEfectividadTratamiento As DsEfectividadTratamiento = configuracionElementoSGR.ConsultarEfectividadAccionesTratamiento(idEmpresa)
        drpEfectividades.DataSource = dsEfectividadTratamiento
        drpEfectividades.DataTextField = dsEfectividadTratamiento.TblEfectividadTratamiento.EfectividadColumn.ColumnName
        drpEfectividades.DataValueField = dsEfectividadTratamiento.TblEfectividadTratamiento.idEfectividadColumn.ColumnName
        drpEfectividades.DataBind()
        WebCambios.adicionaVacioADropDown(drpEfectividades)
        Dim dsEstadoRiesgo As DsEstadoRiesgo = configuracionElementoSGR.ConsultarEstadoRiesgo(idEmpresa)
        drpEstadosRiesgo.DataSource = dsEstadoRiesgo
        drpEstadosRiesgo.DataTextField = dsEstadoRiesgo.TblEstadoRiesgo.EstadoRiesgoColumn.ColumnName
        drpEstadosRiesgo.DataValueField = dsEstadoRiesgo.TblEstadoRiesgo.idEstadoRiesgoColumn.ColumnName
        drpEstadosRiesgo.DataBind()
        WebCambios.adicionaVacioADropDown(drpEstadosRiesgo)
    End Sub

    ''' <summary>
    ''' The scenario list gets no empty item, so after binding it has a default selection whenever
    ''' rows exist. ConsultarAmenazas then loads the threats for that selection.
    ''' </summary>
    Private Sub ConsultarEscenarios()
        Dim etapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim dsEscenario As DsEstudioEscenario = etapaCuatro.ConsultarEscenariosEtapaCuatroPorIdEstudio(idEstudio, idEmpresa, False)
        drpEscenarios.DataSource = dsEscenario
        drpEscenarios.DataTextField = dsEscenario.TblEstudioEscenario.nombreEscenarioColumn.ColumnName
        drpEscenarios.DataValueField = dsEscenario.TblEstudioEscenario.idEstudioEscenarioColumn.ColumnName
        drpEscenarios.DataBind()
        ConsultarAmenazas()
    End Sub

    ''' <summary>Las amenazas del plan en el escenario, marcadas terminadas o no; mueve el estado del paso.</summary>
    Private Sub ConsultarAmenazas()
        Dim etapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim sesionActual As Sesion = Session(WebCambios.DATOS_SESION)
        Dim idEstudioEscenario As Integer = 0
        ' When the scenario list is empty, 0 is passed as the scenario id.
        If drpEscenarios.SelectedValue <> "" Then idEstudioEscenario = CInt(drpEscenarios.SelectedValue)
        ' The boolean argument is False only for profile 6 and True for every other profile.
        Dim dsPlanMejoramientoAmenaza As DsPlanMejoramientoAmenaza = etapaCuatro.ConsultarAmenazasYEstadoEnEjecutarSeguimiento(idEmpresa, idEstudio, idMonitoreo, idPlanMejoramientoGeneral, tipoPlan, sesionActual.IdPerfil <> 6, idEstudioEscenario)
        ' The current selection is saved before the list is cleared and rebound. After a save, the
        ' same threat stays selected. If its value is no longer listed, for example after a
        ' scenario change, the list keeps its default selection.
        Dim seleccionada As String = drpAmenazas.SelectedValue
        drpAmenazas.Items.Clear()
        drpAmenazas.DataSource = dsPlanMejoramientoAmenaza
        drpAmenazas.DataTextField = dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza.estado_descripcionAmenazaColumn.ColumnName
        drpAmenazas.DataValueField = dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza.idPlanMejoramientoAmenazaColumn.ColumnName
        drpAmenazas.DataBind()
        If drpAmenazas.Items.FindByValue(seleccionada) IsNot Nothing Then drpAmenazas.SelectedValue = seleccionada
        CargarAmenaza()
    End Sub

    ''' <summary>
    ''' When no threat is selected, the page shows lblNoInfo, disables both lists, hides the save
    ''' button and the actions grid, and returns before any service call.
    ''' </summary>
    Private Sub CargarAmenaza()
        Dim hayAmenaza As Boolean = drpAmenazas.SelectedValue <> ""
        lblNoInfo.Visible = Not hayAmenaza
        drpEfectividades.Enabled = hayAmenaza
        drpEstadosRiesgo.Enabled = hayAmenaza
        btnGuardar.Visible = hayAmenaza
        gvListaAcciones.Visible = hayAmenaza
        If Not hayAmenaza Then Return
        Dim etapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim idPlanMejoramientoAmenaza As Integer = CInt(drpAmenazas.SelectedValue)
        Dim dsPlanMejoramientoAmenaza As DsPlanMejoramientoAmenaza = etapaCuatro.ConsultarAmenazaEnEjecutarSeguimiento(idPlanMejoramientoAmenaza)
        ' A stored 0 selects the empty item. Any other stored id must be among the company's list
        ' items, because a DropDownList does not accept a SelectedValue it does not contain.
        drpEfectividades.SelectedValue = IIf(dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEfectividad <> 0, CStr(dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEfectividad), "")
        drpEstadosRiesgo.SelectedValue = IIf(dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEstadoriesgo <> 0, CStr(dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEstadoriesgo), "")
        ' The action rows raise the SELECCIONAR_ESTADO command handled in
        ' gvListaAcciones_RowCommand.
        gvListaAcciones.DataSource = etapaCuatro.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)
        gvListaAcciones.DataBind()
    End Sub

    Protected Sub drpEscenarios_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpEscenarios.SelectedIndexChanged
        ' lblExito is not hidden here, so a success message from an earlier save stays visible
        ' after a scenario change.
        ConsultarAmenazas()
    End Sub

    Protected Sub drpAmenazas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpAmenazas.SelectedIndexChanged
        ' Hides the message from an earlier save, which would otherwise seem to belong to the
        ' newly chosen threat.
        lblExito.Visible = False
        CargarAmenaza()
    End Sub

    ''' <summary>
    ''' Builds a one-row dataset holding only the threat id, efficiency and risk state, and hands it
    ''' to GuardarEfectividadYEstadoRiesgo. For example, a blank efficiency and state "3" give
    ''' idEfectividad 0 and idEstadoriesgo 3.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        Dim etapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim dsPlanMejoramientoAmenaza As New DsPlanMejoramientoAmenaza
        Dim fila As DsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenazaRow = dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza.NewTblPlanMejoramientoAmenazaRow
        fila.idPlanMejoramientoAmenaza = CInt(drpAmenazas.SelectedValue)
        ' IIf returns Object; the selected string is converted to Integer when it is assigned to
        ' the typed column.
        fila.idEfectividad = IIf(drpEfectividades.SelectedValue <> "", drpEfectividades.SelectedValue, 0)
        fila.idEstadoriesgo = IIf(drpEstadosRiesgo.SelectedValue <> "", drpEstadosRiesgo.SelectedValue, 0)
        dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza.AddTblPlanMejoramientoAmenazaRow(fila)
        Try
            etapaCuatro.GuardarEfectividadYEstadoRiesgo(dsPlanMejoramientoAmenaza)
            lblExito.Text = CStr(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            ' The threat list is rebound after saving because its display text comes from
            ' estado_descripcionAmenaza. The saved selection is restored and its details are
            ' reloaded.
            ConsultarAmenazas()
        Catch exLN As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exLN)
        End Try
    End Sub

    Protected Sub gvListaAcciones_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaAcciones.RowCommand
        If e.CommandName = "SELECCIONAR_ESTADO" Then
            ' CommandArgument carries the treatment action id; IdEstudio goes along with it to the
            ' state-selection page.
            Response.Redirect("SeleccionarEstadoAccionTratamiento.aspx?IdAccionTratamiento=" & CStr(e.CommandArgument) & "&IdEstudio=" & idEstudio)
        End If
    End Sub

    Protected Sub btnEstadisticasAT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEstadisticasAT.Click
        Response.Redirect("VerEstadisticasAT.aspx?IdEstudio=" & idEstudio & "&IdPlanMejoramientoGeneral=" & idPlanMejoramientoGeneral)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the page for the plan type, using the same 4 / non-4 split as Page_Load.
        If tipoPlan = 4 Then
            Response.Redirect("PlanManejoRiesgoResidual.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&TipoPlan=" & tipoPlan)
        Else
            Response.Redirect("PlanearMonitoreoYControlRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&TipoPlan=" & tipoPlan)
        End If
    End Sub

End Class
