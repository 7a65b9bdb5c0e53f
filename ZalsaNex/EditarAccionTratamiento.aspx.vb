#Region "Imports"

Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI.WebControls

#End Region

Public Partial Class EditarAccionTratamiento
    Inherits BasePage

#Region "Atributos"

    ''' <summary>
    ''' These private fields start from zero on every request, because the page object is rebuilt
    ''' each time. The hidden labels (lblIdEstudio, lblIdEmpresa, lblIdEstudioAmenaza and the rest)
    ''' hold the real state across postbacks, and the end of Page_Load copies the labels back into
    ''' these fields.
    ''' </summary>
    Private idPlanMejoramientoAmenaza As Integer
    Private idAccionTratamiento As Integer
    Private idEstudioAmenaza As Integer
    Private idEstudio As Integer
    Private idEmpresa As Integer
    Private idEstadoAccion As Integer
    Private tipoPlan As Integer
    Private idMonitoreoActual As Integer
#End Region

    ''' <summary>
    ''' On the first request, query-string parameters are read in a fixed order, and each later one
    ''' overrides identifiers set by an earlier one. For example, IdPlanMejoramientoAmenaza resolves
    ''' its own study threat and replaces the company and study taken from IdEstudio. On every
    ''' request, postbacks included, the fields are then restored from the labels.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' These visibility defaults are applied on every request, so the Add button only shows
        ' after a successful save within the same request.
        ucErroresLN.Visible = False
        btnVolver.Visible = True
        btnAgregar.Visible = False
        gvListaObservaciones.Visible = True
        If Not IsPostBack Then
            If Not IsNothing(Request.Item("TipoPlan")) Then
                ' VB converts the query-string text to Integer implicitly, so a non-numeric
                ' TipoPlan throws here.
                tipoPlan = Request.Item("TipoPlan")
                lblTipoPlan.Text = tipoPlan
            End If
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = Request.Item("IdEmpresa")
            End If
            ' The raw IdEstudio text is copied to the label even when it is absent. This lets the
            ' label-to-field restore at the end of the method skip an empty value.
            lblIdEstudio.Text = Request.Item("IdEstudio")
            If Not IsNothing(Request.Item("IdEstudio")) Then
                idEstudio = Request.Item("IdEstudio")
                ' ObtenerIdEmpresaPorIdEstudio writes the company id into lblIdEmpresa as a side
                ' effect and also returns it.
                idEmpresa = ObtenerIdEmpresaPorIdEstudio(idEstudio)
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            If Not IsNothing(Request.Item("IdEstudioAmenaza")) Then
                idEstudioAmenaza = Request.Item("IdEstudioAmenaza")
                ObtenerDatosPorIdEstudioAmenaza(idEstudioAmenaza)
                ' ObtenerDatosPorIdEstudioAmenaza has just filled lblIdEmpresa and lblIdEstudio
                ' from the threat record, so those values replace the ones taken from the query
                ' string.
                idEmpresa = lblIdEmpresa.Text
                idEstudio = lblIdEstudio.Text
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            If Not IsNothing(Request.Item("IdPlanMejoramientoAmenaza")) Then
                idPlanMejoramientoAmenaza = Request.Item("IdPlanMejoramientoAmenaza")
                lblIdPlanMejoramientoAmenaza.Text = idPlanMejoramientoAmenaza
                idEstudioAmenaza = ConsultarIdentificadorEstudioAmenaza(idPlanMejoramientoAmenaza)
                lblIdEstudioAmenaza.Text = idEstudioAmenaza
                ObtenerDatosPorIdEstudioAmenaza(idEstudioAmenaza)
                idEmpresa = lblIdEmpresa.Text
                idEstudio = lblIdEstudio.Text
                tipoPlan = lblTipoPlan.Text
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            ' The dropdowns must be bound here, before CargarAccionTratamiento runs below, so the
            ' stored priority, area and alternative can be selected among items that already
            ' exist.
            cargarCombos(idEmpresa)
            cargarAlternativasTratamientoDeAmenaza(idEstudioAmenaza)
            ' A plan type of 4 shows the scenario observations. Any other value shows the
            ' non-compliance reasons for the study's current monitoring.
            If tipoPlan = 4 Then
                ' idEstudioEscenario is passed as raw query-string text and is converted
                ' implicitly to the Integer parameter.
                LlenarObservaciones(idEstudioAmenaza, Request("idEstudioEscenario"))
                lblEditarAccionesTratamiento.Visible = True
                lblRutaEtapa4.Visible = True
                lblPasoEtapa4.Visible = True
            Else
                ' The return value is ignored. The call is made so that lblIdMonitoreoActual is
                ' filled, which happens only for the mitigation plan type.
                ObtenerIdEmpresaPorIdEstudio(idEstudio)
                idMonitoreoActual = lblIdMonitoreoActual.Text
                LlenarMotivosIncumplimiento(idEstudioAmenaza, idMonitoreoActual)
                lblEditarAccionesM.Visible = True
                lblRutaEtapa7.Visible = True
                lblPasoEtapa7.Visible = True
            End If
            ' An absent IdAccionTratamiento, or a value of 0, means a new action is being entered.
            ' Any other value loads the existing action into the form.
            If Not IsNothing(Request.Item("IdAccionTratamiento")) AndAlso Request.Item("IdAccionTratamiento") <> 0 Then
                idAccionTratamiento = Request.Item("IdAccionTratamiento")
                lblIdAccionTratamiento.Text = idAccionTratamiento
                ' CargarAccionTratamiento fills every form field from the stored action and
                ' returns its plan id. It also overwrites lblIdEstudio and lblIdEstudioAmenaza
                ' with the action's own values.
                lblIdPlanMejoramientoAmenaza.Text = CargarAccionTratamiento(idAccionTratamiento)
                idPlanMejoramientoAmenaza = lblIdPlanMejoramientoAmenaza.Text
                idEstudio = lblIdEstudio.Text
                obtenerNombreEmpresaAndEstudio(idEstudio)
                ' Relating other actions is offered only while creating a new action, not while
                ' editing an existing one.
                btnRelacionarAcciones.Visible = False
            End If
        End If
        ' Labels are checked for empty text before conversion, because converting "" to Integer
        ' throws. A field whose label is empty keeps its default of 0.
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudioAmenaza.Text <> "" Then
            idEstudioAmenaza = lblIdEstudioAmenaza.Text
        End If
        If lblIdPlanMejoramientoAmenaza.Text <> "" Then
            idPlanMejoramientoAmenaza = lblIdPlanMejoramientoAmenaza.Text
        End If
        If lblIdAccionTratamiento.Text <> "" Then
            idAccionTratamiento = lblIdAccionTratamiento.Text
        End If
        If lblTipoPlan.Text <> "" Then
            tipoPlan = lblTipoPlan.Text
        End If
    End Sub

    ''' <summary>
    ''' Reads the first row of the study dataset for display only. An unknown study id leaves that
    ''' table empty, and the (0) index then throws.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim sistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = sistemaGestionRiesgosEtapaUno.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Loads the study threat and writes its company and study ids into the hidden labels. Callers
    ''' then read those labels back, so this method must run before them.
    ''' </summary>
    Private Sub ObtenerDatosPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer)
        Dim sistemaGestionRiesgosEtapaDos As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        Dim dsEstudioAmenaza As DsEstudioAmenaza = sistemaGestionRiesgosEtapaDos.ConsultarEstudioAmenazaPoridEstudioAmenaza(idEstudioAmenaza)
        lblIdEmpresa.Text = dsEstudioAmenaza.TblEstudioAmenaza(0).idEmpresa
        lblIdEstudio.Text = dsEstudioAmenaza.TblEstudioAmenaza(0).idEstudio
        ' The display text is the localized "lblAmenaza" resource, a colon, then the threat id and
        ' its description joined by a hyphen.
        lblDatosAmenaza.Text = GetGlobalResourceObject("Idioma", "lblAmenaza") & ":  " & dsEstudioAmenaza.TblEstudioAmenaza(0).idAmenaza & "-" & dsEstudioAmenaza.TblEstudioAmenaza(0).descripcionAmenaza
    End Sub


    ''' <summary>
    ''' Writes the company id to lblIdEmpresa and returns the same value. The value passes through
    ''' the label text and is converted back to Integer.
    ''' </summary>
    Private Function ObtenerIdEmpresaPorIdEstudio(ByVal idEstudio As Integer) As Integer
        Dim sistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = sistemaGestionRiesgosEtapaUno.CargarEstudio(idEstudio)
        lblIdEmpresa.Text = dsEstudio.TblEstudio(0).idEmpresa
        ' tipoPlan must already be set before this call. During the IdEstudio branch of Page_Load
        ' it holds only the query-string value, so lblIdMonitoreoActual may remain unset there.
        If tipoPlan = Enumerados.TipoPlan.PlanMitigacionRiesgos Then
            lblIdMonitoreoActual.Text = dsEstudio.TblEstudio(0).idMonitoreoActual
        End If
        Return lblIdEmpresa.Text
    End Function

    ''' <summary>
    ''' No return type is declared, so the function returns Object; callers convert it implicitly.
    ''' It also writes lblTipoPlan as a side effect.
    ''' </summary>
    Public Function ConsultarIdentificadorEstudioAmenaza(ByVal idPlanMejoramientoAmenaza As Integer)
        Dim dsPlanMejoramientoAmenaza As DsPlanMejoramientoAmenaza
        Dim sistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        dsPlanMejoramientoAmenaza = sistemaGestionRiesgosEtapaCuatro.ConsultarDatosPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)
        lblIdEstudioAmenaza.Text = dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEstudioAmenaza
        lblTipoPlan.Text = dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).tipoPlan
        Return lblIdEstudioAmenaza.Text
    End Function

    ''' <summary>
    ''' Both lists are filtered by company. Each list gets an empty item added after binding, so "no
    ''' selection" has the value "", which guardarAccion stores as 0.
    ''' </summary>
    Private Sub cargarCombos(ByVal idEmpresa As Integer)
        Dim configuracionElementoSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsPrioridadAccionTratamiento As DsPrioridadAccionTratamiento = configuracionElementoSGR.ConsultarPrioridadAccionesTratamiento(idEmpresa)
        drpPrioridad.DataSource = dsPrioridadAccionTratamiento
        drpPrioridad.DataTextField = dsPrioridadAccionTratamiento.TBLPrioridadAccionTratamiento.PrioridadRecomendacionColumn.ColumnName
        drpPrioridad.DataValueField = dsPrioridadAccionTratamiento.TBLPrioridadAccionTratamiento.idPrioridadColumn.ColumnName
        drpPrioridad.DataBind()
        WebCambios.adicionaVacioADropDown(drpPrioridad)
        Dim dsAreasOrganizacional As DsAreaOrganizacional = configuracionEmpresa.ConsultarAreas(idEmpresa)
        drpAreaSupervisora.DataSource = dsAreasOrganizacional
        drpAreaSupervisora.DataTextField = dsAreasOrganizacional.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        drpAreaSupervisora.DataValueField = dsAreasOrganizacional.TblAreaOrganizacional.idAreaColumn.ColumnName
        drpAreaSupervisora.DataBind()
        WebCambios.adicionaVacioADropDown(drpAreaSupervisora)
    End Sub

    ''' <summary>
    ''' Lists only the treatment alternatives recorded for this study threat, followed by an added
    ''' empty choice.
    ''' </summary>
    Private Sub cargarAlternativasTratamientoDeAmenaza(ByVal idEstudioAmenaza As Integer)
        Dim dsEstudioAmenazaAlternativa As DsEstudioAmenazaAlternativa
        Dim sistemaGestionRiesgosEtapaDos As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        dsEstudioAmenazaAlternativa = sistemaGestionRiesgosEtapaDos.ConsultarAlternativasTratamientoPorAmenaza(idEstudioAmenaza)
        drpAlternativaTratamiento.DataSource = dsEstudioAmenazaAlternativa
        drpAlternativaTratamiento.DataTextField = dsEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativa.alternativaColumn.ColumnName
        drpAlternativaTratamiento.DataValueField = dsEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativa.idEstudioAmenazaAlternativaColumn.ColumnName
        drpAlternativaTratamiento.DataBind()
        WebCambios.adicionaVacioADropDown(drpAlternativaTratamiento)
    End Sub

    ''' <summary>
    ''' Rebinds the position list for the selected area. When no area is selected, the method does
    ''' nothing and the previous items stay in place.
    ''' </summary>
    Protected Sub cargarCargos()
        Dim dsCargo As DsCargo
        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        If drpAreaSupervisora.SelectedValue <> "" Then
            ' The SelectedValue text is converted implicitly. It is never empty here because of
            ' the check above.
            Dim idArea As Integer = drpAreaSupervisora.SelectedValue
            dsCargo = configuracionEmpresa.ConsultarCargoPoridArea(idArea)
            drpCargoSupervisor.DataSource = dsCargo
            drpCargoSupervisor.DataTextField = dsCargo.TblCargo.nombreCargoColumn.ColumnName
            drpCargoSupervisor.DataValueField = dsCargo.TblCargo.idCargoColumn.ColumnName
            drpCargoSupervisor.DataBind()
            WebCambios.adicionaVacioADropDown(drpCargoSupervisor)
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the dependent position list whenever the area changes. This relies on the control
    ''' posting back automatically, which is configured in the markup.
    ''' </summary>
    Protected Sub drpAreaSupervisora_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpAreaSupervisora.SelectedIndexChanged
        cargarCargos()
    End Sub

    ''' <summary>
    ''' Fills the edit form from the stored action and returns its plan-improvement id as label
    ''' text. Nullable ids select the empty item, so the bound lists must already contain it.
    ''' </summary>
    Public Function CargarAccionTratamiento(ByVal idAccionTratamiento As Integer)
        Dim sistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        Dim dsAccionesTratamiento As DsAccionTratamiento = sistemaGestionRiesgosEtapaCuatro.CargarAccionTratamiento(idAccionTratamiento)
        lblIdEstudio.Text = dsAccionesTratamiento.TblAccionTratamiento(0).idEstudio
        lblIdEstudioAmenaza.Text = dsAccionesTratamiento.TblAccionTratamiento(0).idEstudioAmenaza
        lblIdPlanMejoramientoAmenaza.Text = dsAccionesTratamiento.TblAccionTratamiento(0).idPlanMejoramientoAmenaza
        txtDescAccionTratamiento.Text = dsAccionesTratamiento.TblAccionTratamiento(0).descripcionAccion
        txtDetalleAccionTratamiento.Text = dsAccionesTratamiento.TblAccionTratamiento(0).detalleAccion
        lblIdEstadoAccion.Text = dsAccionesTratamiento.TblAccionTratamiento(0).idEstadoAccion
        ' Each nullable column is tested through its generated IsxxxNull method first. Reading a
        ' null typed-dataset column directly would throw.
        If Not dsAccionesTratamiento.TblAccionTratamiento(0).IsidEstudioAmenazaAlternativaNull Then
            drpAlternativaTratamiento.SelectedValue = dsAccionesTratamiento.TblAccionTratamiento(0).idEstudioAmenazaAlternativa
        Else
            drpAlternativaTratamiento.SelectedValue = ""
        End If
        If Not dsAccionesTratamiento.TblAccionTratamiento(0).IsidPrioridadNull Then
            drpPrioridad.SelectedValue = dsAccionesTratamiento.TblAccionTratamiento(0).idPrioridad
        Else
            drpPrioridad.SelectedValue = ""
        End If
        If Not dsAccionesTratamiento.TblAccionTratamiento(0).IsidAreaEjecutoraNull Then
            drpAreaSupervisora.SelectedValue = dsAccionesTratamiento.TblAccionTratamiento(0).idAreaEjecutora
        Else
            drpAreaSupervisora.SelectedValue = ""
        End If
        ' The area is selected before cargarCargos runs, so the position list holds that area's
        ' positions when the stored position is selected next. Reversing these steps would leave
        ' the list empty or stale.
        cargarCargos()
        If dsAccionesTratamiento.TblAccionTratamiento(0).IsidCargoEjecutorNull Then
            drpCargoSupervisor.SelectedValue = ""
        Else
            drpCargoSupervisor.SelectedValue = dsAccionesTratamiento.TblAccionTratamiento(0).idCargoEjecutor
        End If
        ' Page_Load copies this returned value into lblIdPlanMejoramientoAmenaza again.
        Return lblIdPlanMejoramientoAmenaza.Text
    End Function

    Protected Sub cvDescAccionTratamiento_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescAccionTratamiento.ServerValidate
        ' Validation passes or fails according to the helper, which receives the entered length
        ' and the textbox MaxLength.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDescAccionTratamiento.MaxLength)
        ' The message is rebuilt on each validation, with the MaxLength number inserted into the
        ' localized "lblMaximoCaracter" format.
        cvDescAccionTratamiento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDescAccionTratamiento.MaxLength)
    End Sub

    Protected Sub cvDetalleAccionTratamiento_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleAccionTratamiento.ServerValidate
        ' This validator applies the same length rule as the description field, but to the detail
        ' textbox and its own MaxLength.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDetalleAccionTratamiento.MaxLength)
        cvDetalleAccionTratamiento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDetalleAccionTratamiento.MaxLength)
    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        ' Reloads this page without IdAccionTratamiento, so the form opens empty for a new action
        ' under the same plan and study.
        Response.Redirect("EditarAccionTratamiento.aspx?IdPlanMejoramientoAmenaza=" & idPlanMejoramientoAmenaza & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    ''' <summary>
    ''' Switches the page to selection mode: every edit control and its validator is hidden, and the
    ''' study's existing actions are shown in a grid. Hiding the validators keeps them from blocking
    ''' the grid's postbacks.
    ''' </summary>
    Protected Sub btnRelacionarAcciones_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRelacionarAcciones.Click
        btnRelacionarAcciones.Visible = False
        gvListaObservaciones.Visible = False
        txtDescAccionTratamiento.Visible = False
        txtDetalleAccionTratamiento.Visible = False
        drpAlternativaTratamiento.Visible = False
        drpAreaSupervisora.Visible = False
        drpCargoSupervisor.Visible = False
        drpPrioridad.Visible = False
        btnAceptar.Visible = False
        lblDescAccionTratamiento.Visible = False
        lblDetalleAccionTratamiento.Visible = False
        rfvAreaSupervisora.Visible = False
        rfvDescAccionTratamiento.Visible = False
        rfvDetalleAccionTratamiento.Visible = False
        rfvPrioridad.Visible = False
        rfvAlternativa.Visible = False
        lblAlternativaTratamiento.Visible = False
        lblPrioridad.Visible = False
        lblAreaSupervisora.Visible = False
        lblCargoSuperivor.Visible = False
        btnMantenimientoArea.Visible = False
        btnMantenimientoCargo.Visible = False
        rfvCargoSupervisor.Visible = False
        lblAsterisco.Visible = False
        lblAsterisco0.Visible = False
        lblAsterisco1.Visible = False
        lblAsterisco2.Visible = False
        lblAsterisco3.Visible = False
        lblAsterisco4.Visible = False
        btnCancelar.Visible = False
        btnVolver.Visible = False
        btnAgregar.Visible = False
        Dim dsAccionTratamiento As DsAccionTratamiento
        Dim sistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        ' idEstudio is the value restored from lblIdEstudio at the end of Page_Load, so the list
        ' covers the whole study, not just the current threat.
        dsAccionTratamiento = sistemaGestionRiesgosEtapaCuatro.ConsultarAccionesTratamientoPorEstudio(idEstudio)
        gvListaAccionesTratamiento.DataSource = dsAccionTratamiento
        gvListaAccionesTratamiento.DataBind()
        gvListaAccionesTratamiento.Visible = True
        btnVolverConsulta.Visible = True
    End Sub

    ''' <summary>
    ''' When an action is chosen from the grid, its description, detail and priority are copied into
    ''' the form. Then the edit controls are shown again so the user can complete and save a new
    ''' action.
    ''' </summary>
    Protected Sub gvListaAccionesTratamiento_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAccionesTratamiento.RowCommand
        Dim sistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        If e.CommandName = "VERACCIONESTRATAMIENTO" Then
            ' The command argument is read but not used further. The values are taken from the
            ' label controls in the clicked row instead.
            Dim idAccionesTratamiento As String = CType(e.CommandArgument, String)
            Dim lnkBtn As LinkButton = CType(e.CommandSource, LinkButton)
            ' The LinkButton's naming container is its GridViewRow, which lets FindControl reach
            ' the other labels in the same row.
            Dim dgItem As GridViewRow = CType(lnkBtn.NamingContainer, GridViewRow)
            Dim lblDescripcionAccionTratamiento As Label = CType(dgItem.FindControl("lblDescripcionAccion"), Label)
            Dim lblDetalleAccionFila As Label = CType(dgItem.FindControl("lblDetalleAccion"), Label)
            Dim lblIdPrioridadAccionTratamiento As Label = CType(dgItem.FindControl("lblIdPrioridad"), Label)
            ' Clearing the action id makes guardarAccion take the new-action branch. The copied
            ' data is then saved as a separate action, and the source row is left unchanged.
            lblIdAccionTratamiento.Text = ""
            txtDescAccionTratamiento.Text = lblDescripcionAccionTratamiento.Text
            txtDetalleAccionTratamiento.Text = lblDetalleAccionFila.Text
            ' The row's priority id must exist among the bound drpPrioridad items. An empty value
            ' picks the empty item that was added to the list.
            drpPrioridad.SelectedValue = lblIdPrioridadAccionTratamiento.Text
            gvListaAccionesTratamiento.Visible = False
            btnAceptar.Visible = True
            btnCancelar.Visible = True
            txtDescAccionTratamiento.Visible = True
            txtDetalleAccionTratamiento.Visible = True
            drpAlternativaTratamiento.Visible = True
            drpAreaSupervisora.Visible = True
            drpCargoSupervisor.Visible = True
            drpPrioridad.Visible = True
            btnAceptar.Visible = True
            lblDescAccionTratamiento.Visible = True
            lblDetalleAccionTratamiento.Visible = True
            rfvAreaSupervisora.Visible = True
            rfvDescAccionTratamiento.Visible = True
            rfvCargoSupervisor.Visible = True
            rfvDetalleAccionTratamiento.Visible = True
            rfvPrioridad.Visible = True
            rfvAlternativa.Visible = True
            lblAlternativaTratamiento.Visible = True
            lblPrioridad.Visible = True
            lblAreaSupervisora.Visible = True
            lblCargoSuperivor.Visible = True
            btnVolverConsulta.Visible = False
            btnMantenimientoArea.Visible = True
            btnMantenimientoCargo.Visible = True
            drpCargoSupervisor.Focus()
        End If
    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Save only when every validator passed. Hidden validators are not counted.
        If Not Me.Page.IsValid Then
            Return
        Else
            guardarAccion()
        End If
    End Sub

    ''' <summary>
    ''' Builds a one-row dataset from the form and sends it to the save service together with
    ''' tipoPlan. The returned id is written into lblIdAccionTratamiento, so a second click on
    ''' Accept updates the same action instead of creating another one.
    ''' </summary>
    Protected Sub guardarAccion()
        Dim dsAccionTratamiento As DsAccionTratamiento
        Dim configuracionElementoSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        dsAccionTratamiento = New DsAccionTratamiento
        dsAccionTratamiento.TblAccionTratamiento.AddTblAccionTratamientoRow(dsAccionTratamiento.TblAccionTratamiento.NewTblAccionTratamientoRow)
        ' A non-empty action id means an update, which keeps the existing state. An empty id means
        ' an insert with id 0 and a state looked up from the company configuration.
        If lblIdAccionTratamiento.Text <> "" Then
            dsAccionTratamiento.TblAccionTratamiento(0).idAccionTratamiento = lblIdAccionTratamiento.Text
            dsAccionTratamiento.TblAccionTratamiento(0).idEstadoAccion = lblIdEstadoAccion.Text
        Else
            dsAccionTratamiento.TblAccionTratamiento(0).idAccionTratamiento = 0
            ' The constant 3 is passed unchanged to the configuration lookup. The first returned
            ' row's state is used for the new action.
            Dim idEstadoRecomendacion As Integer = 3
            Dim dsEstadoRecomendacion As DsEstadoRecomendacion = configuracionElementoSGR.ConsultarIdentificadorEstadoRecomendacion(idEmpresa, idEstadoRecomendacion)
            idEstadoAccion = dsEstadoRecomendacion.TblEstadoRecomendacion(0).idEstadoAccion
            lblIdEstadoAccion.Text = idEstadoAccion
        End If
        dsAccionTratamiento.TblAccionTratamiento(0).idPlanMejoramientoAmenaza = lblIdPlanMejoramientoAmenaza.Text
        dsAccionTratamiento.TblAccionTratamiento(0).descripcionAccion = txtDescAccionTratamiento.Text
        dsAccionTratamiento.TblAccionTratamiento(0).detalleAccion = txtDetalleAccionTratamiento.Text
        ' Each dropdown's empty choice is stored as 0 rather than left null. For example, if no
        ' priority is selected, idPrioridad is saved as 0.
        If drpAlternativaTratamiento.SelectedValue <> "" Then
            dsAccionTratamiento.TblAccionTratamiento(0).idEstudioAmenazaAlternativa = drpAlternativaTratamiento.SelectedValue
        Else
            dsAccionTratamiento.TblAccionTratamiento(0).idEstudioAmenazaAlternativa = 0
        End If
        If drpPrioridad.SelectedValue <> "" Then
            dsAccionTratamiento.TblAccionTratamiento(0).idPrioridad = drpPrioridad.SelectedValue
        Else
            dsAccionTratamiento.TblAccionTratamiento(0).idPrioridad = 0
        End If
        dsAccionTratamiento.TblAccionTratamiento(0).idEstadoAccion = lblIdEstadoAccion.Text
        If drpCargoSupervisor.SelectedValue <> "" Then
            dsAccionTratamiento.TblAccionTratamiento(0).idCargoEjecutor = drpCargoSupervisor.SelectedValue
        Else
            dsAccionTratamiento.TblAccionTratamiento(0).idCargoEjecutor = 0
        End If
        If drpAreaSupervisora.SelectedValue <> "" Then
            dsAccionTratamiento.TblAccionTratamiento(0).idAreaEjecutora = drpAreaSupervisora.SelectedValue
        Else
            dsAccionTratamiento.TblAccionTratamiento(0).idAreaEjecutora = 0
        End If
        Dim sistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        Try
            ' Only ExceptionLogicaNegocio is caught and shown through the error control. Any other
            ' exception propagates out of the click handler.
            lblIdAccionTratamiento.Text = sistemaGestionRiesgosEtapaCuatro.GuardarAccionTratamiento(tipoPlan, dsAccionTratamiento)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnAceptar.Visible = False
            btnAgregar.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ' On a business error, Accept stays visible so the user can correct the form and try
            ' again. Add remains hidden because nothing was saved.
            ucErroresLN.llenarErrores(ex)
            btnAceptar.Visible = True
            btnAgregar.Visible = False
        End Try
    End Sub

    Protected Sub btnMantenimientoArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMantenimientoArea.Click
        ' Passes the current company, plan, action and study ids to the area list page. The action
        ' id comes from the label, so it is empty for an action not yet saved.
        Response.Redirect("..\Configuracion\ListarAreasOrganizacionales.aspx?IdEmpresa=" & idEmpresa & "&IdPlanMejoramientoAmenaza=" & idPlanMejoramientoAmenaza & "&IdAccionTratamiento=" & lblIdAccionTratamiento.Text & "&idEstudio=" & lblIdEstudio.Text)
    End Sub

    Protected Sub btnMantenimientoCargo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMantenimientoCargo.Click
        ' Same parameters as the area maintenance link, sent to the position list page instead.
        Response.Redirect("..\Configuracion\ListarCargos.aspx?IdEmpresa=" & idEmpresa & "&IdPlanMejoramientoAmenaza=" & idPlanMejoramientoAmenaza & "&IdAccionTratamiento=" & lblIdAccionTratamiento.Text & "&idEstudio=" & lblIdEstudio.Text)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Goes back to the URL stored in session under "paginaVolver", not to a fixed page.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the action design page using the ids restored from the labels in Page_Load.
        ' The plan type is included so that page opens the same stage.
        Response.Redirect("DiseñarAccionesTratamiento.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&TipoPlan=" & tipoPlan)
    End Sub

    ''' <summary>
    ''' Binds the non-compliance reasons for this study threat within the given monitoring and makes
    ''' the grid visible.
    ''' </summary>
    Protected Sub LlenarMotivosIncumplimiento(ByVal idEstudioAmenaza As Integer, ByVal idMonitoreoActual As Integer)
        Dim dsMotivoIncumplimiento As DsMotivoIncumplimiento
        Dim sistemaGestionRiesgosEtapaSiete As ISistemaGestionRiesgosEtapaSiete = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        dsMotivoIncumplimiento = sistemaGestionRiesgosEtapaSiete.ConsultarIncumplimientosPorAmenazaAndMonitoreo(idEstudioAmenaza, idMonitoreoActual)
        gvMotivosIncumplimiento.DataSource = dsMotivoIncumplimiento
        gvMotivosIncumplimiento.DataBind()
        gvMotivosIncumplimiento.Visible = True
    End Sub

    ''' <summary>
    ''' Builds a separate dataset containing only an observations column for display. For each
    ''' scenario row, the text names the criteria that are False among the four flags.
    ''' </summary>
    Protected Sub LlenarObservaciones(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer)
        Dim dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario
        Dim sistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        dsEstudioAmenazaEscenario = sistemaGestionRiesgosEtapaCuatro.ConsultarObservacionesParaPlanMejoramiento(idEstudioAmenaza, idEstudioEscenario)
        Dim dsEstudioAmenazaEscenarioAux As New DsEstudioAmenazaEscenario
        ' Exactly one row is added to the auxiliary table for each source row, so row i matches
        ' the current source row. Its other columns are left unset.
        For Each dr As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario
            dsEstudioAmenazaEscenarioAux.TblEstudioAmenazaEscenario.AddTblEstudioAmenazaEscenarioRow(dsEstudioAmenazaEscenarioAux.TblEstudioAmenazaEscenario.NewTblEstudioAmenazaEscenarioRow)
            Dim i As Integer = dsEstudioAmenazaEscenarioAux.TblEstudioAmenazaEscenario.Count - 1
            ' Example: criterio1 True, criterio2 True, criterio3 False, criterio4 True yields only
            ' the "lblCriterioTres" text. Each missing criterion is listed in order and separated
            ' by ", ".
            If dr.criterio1 = True And dr.criterio2 = True And dr.criterio3 = False And dr.criterio4 = True Then
                dsEstudioAmenazaEscenarioAux.TblEstudioAmenazaEscenario(i).observaciones = String.Format(GetLocalResourceObject("lblCriterioTres"))
            ElseIf dr.criterio1 = True And dr.criterio2 = False And dr.criterio3 = True And dr.criterio4 = True Then
                dsEstudioAmenazaEscenarioAux.TblEstudioAmenazaEscenario(i).observaciones = String.Format(GetLocalResourceObject("lblCriterioDos"))
            ElseIf dr.criterio1 = True And dr.criterio2 = False And dr.criterio3 = False And dr.criterio4 = True Then
                dsEstudioAmenazaEscenarioAux.TblEstudioAmenazaEscenario(i).observaciones = String.Format(GetLocalResourceObject("lblCriterioDos")) & ", " & String.Format(GetLocalResourceObject("lblCriterioTres"))
            ElseIf dr.criterio1 = False And dr.criterio2 = True And dr.criterio3 = True And dr.criterio4 = True Then
                dsEstudioAmenazaEscenarioAux.TblEstudioAmenazaEscenario(i).observaciones = String.Format(GetLocalResourceObject("lblCriterioUno"))
            ElseIf dr.criterio1 = False And dr.criterio2 = True And dr.criterio3 = True And dr.criterio4 = False Then
                dsEstudioAmenazaEscenarioAux.TblEstudioAmenazaEscenario(i).observaciones = String.Format(GetLocalResourceObject("lblCriterioUno")) & ", " & String.Format(GetLocalResourceObject("lblCriterioCuatro"))
            ElseIf dr.criterio1 = False And dr.criterio2 = True And dr.criterio3 = False And dr.criterio4 = True Then
                dsEstudioAmenazaEscenarioAux.TblEstudioAmenazaEscenario(i).observaciones = String.Format(GetLocalResourceObject("lblCriterioUno")) & ", " & String.Format(GetLocalResourceObject("lblCriterioTres"))
            ElseIf dr.criterio1 = False And dr.criterio2 = True And dr.criterio3 = False And dr.criterio4 = False Then
                ' Example: criterio1 False, criterio2 True, criterio3 False, criterio4 False
                ' yields the Uno, Tres and Cuatro texts, in that order.
                dsEstudioAmenazaEscenarioAux.TblEstudioAmenazaEscenario(i).observaciones = String.Format(GetLocalResourceObject("lblCriterioUno")) & ", " & String.Format(GetLocalResourceObject("lblCriterioTres")) & ", " & String.Format(GetLocalResourceObject("lblCriterioCuatro"))
            ElseIf dr.criterio1 = False And dr.criterio2 = False And dr.criterio3 = True And dr.criterio4 = True Then
                dsEstudioAmenazaEscenarioAux.TblEstudioAmenazaEscenario(i).observaciones = String.Format(GetLocalResourceObject("lblCriterioUno")) & ", " & String.Format(GetLocalResourceObject("lblCriterioDos"))
            ElseIf dr.criterio1 = False And dr.criterio2 = False And dr.criterio3 = True And dr.criterio4 = False Then
                dsEstudioAmenazaEscenarioAux.TblEstudioAmenazaEscenario(i).observaciones = String.Format(GetLocalResourceObject("lblCriterioUno")) & ", " & String.Format(GetLocalResourceObject("lblCriterioDos")) & ", " & String.Format(GetLocalResourceObject("lblCriterioCuatro"))
            ElseIf dr.criterio1 = False And dr.criterio2 = False And dr.criterio3 = False And dr.criterio4 = True Then
                dsEstudioAmenazaEscenarioAux.TblEstudioAmenazaEscenario(i).observaciones = String.Format(GetLocalResourceObject("lblCriterioUno")) & ", " & String.Format(GetLocalResourceObject("lblCriterioDos")) & ", " & String.Format(GetLocalResourceObject("lblCriterioTres"))
            ElseIf dr.criterio1 = False And dr.criterio2 = False And dr.criterio3 = False And dr.criterio4 = False Then
                ' When criterio1 is False, every combination of the other three flags has a
                ' branch. When criterio1 is True, only three combinations with criterio4 True have
                ' one, and any other combination leaves that row's observations unset.
                dsEstudioAmenazaEscenarioAux.TblEstudioAmenazaEscenario(i).observaciones = String.Format(GetLocalResourceObject("lblCriterioUno")) & ", " & String.Format(GetLocalResourceObject("lblCriterioDos")) & ", " & String.Format(GetLocalResourceObject("lblCriterioTres")) & ", " & String.Format(GetLocalResourceObject("lblCriterioCuatro"))
            End If
        Next
        gvListaObservaciones.DataSource = dsEstudioAmenazaEscenarioAux
        gvListaObservaciones.DataBind()
        gvListaObservaciones.Visible = True
    End Sub

    Protected Sub btnVolverConsulta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolverConsulta.Click
        ' Behaves like Cancel and returns to the URL stored in session under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub
End Class
