#Region "Imports"

Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes

#End Region

''' <summary>
''' Creates or edits one treatment action for a threat improvement plan, with the
''' compliance-controls audit as context. On the first request, Page_Load reads the ids from the
''' query string, loads the company, the current audit plan, the threat study, the dropdowns, the
''' non-compliance reasons grid and, when editing, the existing action. Those ids are written into
''' labels, and every later request copies them back into the fields, because the fields only live
''' for one request. The relate-actions button swaps the form for a list of the study's actions, and
''' picking a row copies it back into the form as a new action. Accepting builds a one-row dataset
''' and passes it, with the plan type, to the risk-management service.
''' </summary>
Public Class EditarAccionTratamientoCumplControles
    Inherits BasePage

#Region "Atributos"
    ''' <summary>
    ''' These fields are refilled on every request: from the query string and service lookups on the
    ''' first load, then from the matching label copies at the end of Page_Load.
    ''' </summary>
    Dim idPlanMejoramientoAmenaza As Integer
    Dim idAccionTratamiento As Integer
    Dim idEstudioAmenaza As Integer
    Dim idEstudio As Integer
    Dim idEmpresa As Integer
    ''' <summary>
    ''' idEstadoAccion is only assigned in guardarAccion, for new actions; the state that is
    ''' actually saved is read from lblIdEstadoAccion.
    ''' </summary>
    Dim idEstadoAccion As Integer
    ''' <summary>
    ''' Plan type of the improvement plan, later passed to GuardarAccionTratamiento; it stays 0
    ''' unless lblTipoPlan was filled by ConsultarIdentificadorEstudioAmenaza.
    ''' </summary>
    Dim tipoPlan As Integer
    Dim idPlanAuditoria As Integer
#End Region

#Region "Page Load"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Resets button state on every request; the click handlers run after Load, so a successful
        ' save in guardarAccion can still show Agregar on the same postback.
        ucErroresLN.Visible = False
        btnVolver.Visible = True
        btnAgregar.Visible = False
        If Not IsPostBack Then
            ' Without IdEmpresa, idEmpresa and idPlanAuditoria stay 0, and cargarCombos and
            ' LlenarMotivosIncumplimiento run with 0.
            If Not (IsNothing(Request("IdEmpresa"))) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                ' CargarAuditoriaActualParaSgr already writes lblIdPlanAuditoria, so the next line
                ' writes the same value again.
                idPlanAuditoria = CInt(CargarAuditoriaActualParaSgr(idEmpresa))
                lblIdPlanAuditoria.Text = CStr(idPlanAuditoria)
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If
            ' A direct IdEstudioAmenaza only counts when IdPlanMejoramientoAmenaza is absent;
            ' otherwise the study id is replaced by the one stored on the plan.
            If Not (IsNothing(Request("IdEstudioAmenaza"))) Then
                idEstudioAmenaza = CInt(Request("IdEstudioAmenaza"))
            End If
            If Not (IsNothing(Request("IdPlanMejoramientoAmenaza"))) Then
                idPlanMejoramientoAmenaza = CInt(Request("IdPlanMejoramientoAmenaza"))
                lblIdPlanMejoramientoAmenaza.Text = CStr(idPlanMejoramientoAmenaza)
                ' Besides returning the study id, this call fills lblTipoPlan and tipoPlan, which
                ' the save needs later.
                idEstudioAmenaza = CInt(ConsultarIdentificadorEstudioAmenaza(idPlanMejoramientoAmenaza))
                lblIdEstudioAmenaza.Text = CStr(idEstudioAmenaza)
            End If
            ' The dropdowns must be bound before CargarAccionTratamiento below sets their
            ' SelectedValue, since a selection can only point at an existing item.
            cargarCombos(idEmpresa)
            cargarAlternativasTratamientoDeAmenaza(idEstudioAmenaza)
            LlenarMotivosIncumplimiento(idEstudioAmenaza, idPlanAuditoria)
            ObtenerDatosPorIdEstudioAmenaza(idEstudioAmenaza)

            ' Edit mode: the plan id stored on the action overrides any query-string plan id, and
            ' relating other actions is hidden because an existing record is being changed.
            If Not (IsNothing(Request("IdAccionTratamiento"))) Then
                idAccionTratamiento = CInt(Request("IdAccionTratamiento"))
                lblIdAccionTratamiento.Text = CStr(idAccionTratamiento)
                lblIdPlanMejoramientoAmenaza.Text = CStr(CargarAccionTratamiento(idAccionTratamiento))
                idPlanMejoramientoAmenaza = CInt(lblIdPlanMejoramientoAmenaza.Text)
                btnRelacionarAcciones.Visible = False
            End If
        End If
        ' Runs on postbacks too, restoring the ids from the labels. lblIdEstudio is only set by
        ' btnRelacionarAcciones_Click, which runs after Load, so idEstudio gets a value only on
        ' later requests.
        If Not lblIdEstudio.Text = "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If Not lblIdEstudioAmenaza.Text = "" Then
            idEstudioAmenaza = CInt(lblIdEstudioAmenaza.Text)
        End If
        If Not lblIdPlanMejoramientoAmenaza.Text = "" Then
            idPlanMejoramientoAmenaza = CInt(lblIdPlanMejoramientoAmenaza.Text)
        End If
        If Not lblIdAccionTratamiento.Text = "" Then
            idAccionTratamiento = CInt(lblIdAccionTratamiento.Text)
        End If
        If Not lblIdPlanAuditoria.Text = "" Then
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If
        If Not lblTipoPlan.Text = "" Then
            tipoPlan = CInt(lblTipoPlan.Text)
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Shows the company name from the first row the configuration service returns for the id.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Returns the current audit plan id as text and also stores it in lblIdPlanAuditoria; the
    ''' caller converts it with CInt. For example, a row with idPlanAuditoria 42 gives "42" and then
    ''' 42.
    ''' </summary>
    Protected Function CargarAuditoriaActualParaSgr(ByVal idEmpresa As Integer) As Object
        Dim configuracionPlaneacion As PlaneacionAuditoria.IPlaneacionAuditoria
        Dim dsPlanAuditoria As DsPlanAuditoria
        configuracionPlaneacion = CType(LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.PlaneacionAuditoria), PlaneacionAuditoria.IPlaneacionAuditoria)
        dsPlanAuditoria = configuracionPlaneacion.CargarAuditoriaActual(idEmpresa, 1)
        lblIdPlanAuditoria.Text = CStr(dsPlanAuditoria.TblPlanAuditoria(0).idPlanAuditoria)
        Return lblIdPlanAuditoria.Text
    End Function

#Region "Llenar"

    ''' <summary>
    ''' Reads the improvement plan's first row, keeps its study id and plan type in labels, updates
    ''' tipoPlan, and returns the study id text for Page_Load to convert.
    ''' </summary>
    Public Function ConsultarIdentificadorEstudioAmenaza(ByVal idPlanMejoramientoAmenaza As Integer) As Object
        Dim configuracionSistemaGestionRiesgosEtapaCuatro As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro
        Dim dsPlanMejoramientoAmenaza As DsPlanMejoramientoAmenaza
        configuracionSistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro)
        dsPlanMejoramientoAmenaza = configuracionSistemaGestionRiesgosEtapaCuatro.ConsultarDatosPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)
        lblIdEstudioAmenaza.Text = CStr(dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEstudioAmenaza)
        lblTipoPlan.Text = CStr(dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).tipoPlan)
        tipoPlan = CInt(lblTipoPlan.Text)
        Return lblIdEstudioAmenaza.Text
    End Function

    ''' <summary>
    ''' Builds the threat caption from the localized "lblAmenaza" text, two spaces, the threat id, a
    ''' dash and its description. For example, id 7 with description "Incendio" gives "&lt;text&gt;:
    ''' 7-Incendio".
    ''' </summary>
    Private Sub ObtenerDatosPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer)
        Dim configuracionSistemaGestionRiesgos As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos
        Dim dsEstudioAmenaza As DsEstudioAmenaza
        configuracionSistemaGestionRiesgos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)
        dsEstudioAmenaza = configuracionSistemaGestionRiesgos.ConsultarEstudioAmenazaPoridEstudioAmenaza(idEstudioAmenaza)
        lblDatosAmenaza.Text = CStr(GetGlobalResourceObject("Idioma", "lblAmenaza") & ":  " & dsEstudioAmenaza.TblEstudioAmenaza(0).idAmenaza & "-" & dsEstudioAmenaza.TblEstudioAmenaza(0).descripcionAmenaza)
    End Sub

    ''' <summary>
    ''' Only the priority dropdown is filled here: the visible text is the recommended priority and
    ''' the value is idPrioridad. The empty entry is added after DataBind, because binding would
    ''' otherwise clear it.
    ''' </summary>
    Private Sub cargarCombos(ByVal idEmpresa As Integer)

        Dim configuracionElementosSGR As Configuracion.IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), Configuracion.IConfiguracionElementoSGR)
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim dsPrioridad As DsPrioridadAccionTratamiento

        dsPrioridad = configuracionElementosSGR.ConsultarPrioridadAccionesTratamiento(idEmpresa)

        drpPrioridad.DataSource = dsPrioridad
        drpPrioridad.DataTextField = dsPrioridad.TBLPrioridadAccionTratamiento.PrioridadRecomendacionColumn.ColumnName
        drpPrioridad.DataValueField = dsPrioridad.TBLPrioridadAccionTratamiento.idPrioridadColumn.ColumnName
        drpPrioridad.DataBind()
        WebCambios.adicionaVacioADropDown(drpPrioridad)

    End Sub

    ''' <summary>
    ''' Lists the treatment alternatives of the threat study; the item values are
    ''' idEstudioAmenazaAlternativa, which guardarAccion converts with CInt when saving.
    ''' </summary>
    Private Sub cargarAlternativasTratamientoDeAmenaza(ByVal idEstudioAmenaza As Integer)

        Dim configuracionSistemaGestionRiesgos As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos
        Dim dsEstudioAmenazaAlternativa As DsEstudioAmenazaAlternativa

        configuracionSistemaGestionRiesgos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)
        dsEstudioAmenazaAlternativa = configuracionSistemaGestionRiesgos.ConsultarAlternativasTratamientoPorAmenaza(idEstudioAmenaza)

        drpAlternativaTratamiento.DataSource = dsEstudioAmenazaAlternativa
        drpAlternativaTratamiento.DataTextField = dsEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativa.alternativaColumn.ColumnName
        drpAlternativaTratamiento.DataValueField = dsEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativa.idEstudioAmenazaAlternativaColumn.ColumnName
        drpAlternativaTratamiento.DataBind()
        WebCambios.adicionaVacioADropDown(drpAlternativaTratamiento)

    End Sub

    ''' <summary>
    ''' Binds the non-compliance reasons found for this threat study in the given audit plan; the
    ''' grid is hidden while the relate-actions list is shown and made visible again when a row is
    ''' picked.
    ''' </summary>
    Protected Sub LlenarMotivosIncumplimiento(ByVal idEstudioAmenaza As Integer, ByVal idPlanAuditoria As Integer)
        Dim configuracionAuditoriaSGR As AuditoriaSGR.IAuditoriaSGR
        Dim dsMotivoIncumplimientosSgr As DsMotivoIncumplimientoSgr
        configuracionAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), AuditoriaSGR.IAuditoriaSGR)
        dsMotivoIncumplimientosSgr = configuracionAuditoriaSGR.ConsultarIncumplimientosPorAmenazaAndAuditoriaCumplControles(idEstudioAmenaza, idPlanAuditoria)
        gvMotivosIncumplimiento.DataSource = dsMotivoIncumplimientosSgr
        gvMotivosIncumplimiento.DataBind()
        gvMotivosIncumplimiento.Visible = True
    End Sub

    ''' <summary>
    ''' Copies the stored action's first row into the form and keeps its state in lblIdEstadoAccion,
    ''' so a save preserves the state. The dropdown selections only work once the dropdowns are
    ''' bound. Returns the plan id text.
    ''' </summary>
    Public Function CargarAccionTratamiento(ByVal idAccionTratamiento As Integer) As Object
        Dim configuracionSistemaGestionRiesgosEtapaCuatro As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro
        Dim dsAccionTratamiento As DsAccionTratamiento
        configuracionSistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro)
        dsAccionTratamiento = configuracionSistemaGestionRiesgosEtapaCuatro.CargarAccionTratamiento(idAccionTratamiento)
        lblIdPlanMejoramientoAmenaza.Text = CStr(dsAccionTratamiento.TblAccionTratamiento(0).idPlanMejoramientoAmenaza)
        txtDescAccionTratamiento.Text = dsAccionTratamiento.TblAccionTratamiento(0).descripcionAccion
        txtDetalleAccionTratamiento.Text = dsAccionTratamiento.TblAccionTratamiento(0).detalleAccion
        lblIdEstadoAccion.Text = CStr(dsAccionTratamiento.TblAccionTratamiento(0).idEstadoAccion)
        drpAlternativaTratamiento.SelectedValue = CStr(dsAccionTratamiento.TblAccionTratamiento(0).idEstudioAmenazaAlternativa)
        drpPrioridad.SelectedValue = CStr(dsAccionTratamiento.TblAccionTratamiento(0).idPrioridad)
        Return lblIdPlanMejoramientoAmenaza.Text
    End Function
#End Region

    Protected Sub cvDescAccionTratamiento_ServerValidate(source As Object, args As ServerValidateEventArgs) Handles cvDescAccionTratamiento.ServerValidate
        ' The message is rebuilt from the "lblMaximoCaracter" format with the box's MaxLength; for
        ' MaxLength 500, a "{0}" placeholder becomes 500.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDescAccionTratamiento.MaxLength)
        cvDescAccionTratamiento.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtDescAccionTratamiento.MaxLength)
    End Sub

    ''' <summary>
    ''' Same length rule for the detail text, measured against its own MaxLength.
    ''' </summary>
    Protected Sub cvDetalleAccionTratamiento_ServerValidate(source As Object, args As ServerValidateEventArgs) Handles cvDetalleAccionTratamiento.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDetalleAccionTratamiento.MaxLength)
        cvDetalleAccionTratamiento.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtDetalleAccionTratamiento.MaxLength)
    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Saving only happens when every validator on the page passed for this postback.
        If Not Me.Page.IsValid Then
            Exit Sub
        End If
        guardarAccion()
    End Sub

    ''' <summary>
    ''' Sends a single-row DataSet to GuardarAccionTratamiento. An existing action keeps its id and
    ''' state; a new one gets id 0 and the state looked up with the constant 3.
    ''' </summary>
    Protected Sub guardarAccion()
        Dim dsAccionTratamiento As DsAccionTratamiento
        Dim configuracionElementosSGR As Configuracion.IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), Configuracion.IConfiguracionElementoSGR)
        dsAccionTratamiento = New DsAccionTratamiento()
        ' The row is added empty first, so every assignment below writes into row 0.
        dsAccionTratamiento.TblAccionTratamiento.AddTblAccionTratamientoRow(dsAccionTratamiento.TblAccionTratamiento.NewTblAccionTratamientoRow)
        Dim configuracionSistemaGestionRiesgosEtapaCuatro As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro
        ' An empty lblIdAccionTratamiento means a new action. This includes a row copied from the
        ' relate list, because the row command clears this label.
        If Not lblIdAccionTratamiento.Text = "" Then
            dsAccionTratamiento.TblAccionTratamiento(0).idAccionTratamiento = CInt(lblIdAccionTratamiento.Text)
            ' This value is written again from lblIdEstadoAccion further down, which holds the
            ' same state.
            dsAccionTratamiento.TblAccionTratamiento(0).idEstadoAccion = CInt(lblIdEstadoAccion.Text)
        Else
            dsAccionTratamiento.TblAccionTratamiento(0).idAccionTratamiento = 0
            Dim dsEstadoRecomendacion As DsEstadoRecomendacion
            Dim accionConstante As Integer = 3
            ' The state id found for the company is kept in lblIdEstadoAccion, so the common
            ' assignment below and any later save on this page reuse it.
            dsEstadoRecomendacion = configuracionElementosSGR.ConsultarIdentificadorEstadoRecomendacion(idEmpresa, accionConstante)
            idEstadoAccion = dsEstadoRecomendacion.TblEstadoRecomendacion(0).idEstadoAccion
            lblIdEstadoAccion.Text = CStr(idEstadoAccion)
        End If
        dsAccionTratamiento.TblAccionTratamiento(0).idPlanMejoramientoAmenaza = CInt(lblIdPlanMejoramientoAmenaza.Text)
        dsAccionTratamiento.TblAccionTratamiento(0).descripcionAccion = txtDescAccionTratamiento.Text
        dsAccionTratamiento.TblAccionTratamiento(0).detalleAccion = txtDetalleAccionTratamiento.Text
        ' The dropdown values are converted directly with CInt, so the selected items must carry
        ' numeric values.
        dsAccionTratamiento.TblAccionTratamiento(0).idEstudioAmenazaAlternativa = CInt(drpAlternativaTratamiento.SelectedValue)
        dsAccionTratamiento.TblAccionTratamiento(0).idPrioridad = CInt(drpPrioridad.SelectedValue)
        ' The executor area and executor post are not edited on this page and are always sent as
        ' 0.
        dsAccionTratamiento.TblAccionTratamiento(0).idAreaEjecutora = 0
        dsAccionTratamiento.TblAccionTratamiento(0).idEstadoAccion = CInt(lblIdEstadoAccion.Text)
        dsAccionTratamiento.TblAccionTratamiento(0).idCargoEjecutor = 0

        configuracionSistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro)

        Try
            ' tipoPlan was restored from lblTipoPlan in Page_Load; it stays 0 when the page was
            ' opened without IdPlanMejoramientoAmenaza.
            configuracionSistemaGestionRiesgosEtapaCuatro.GuardarAccionTratamiento(tipoPlan, dsAccionTratamiento)

            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            ' After a successful save, Aceptar and Cancelar are hidden and Agregar offers a fresh
            ' form for the same plan.
            btnAceptar.Visible = False
            btnAgregar.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ExcepcionNegocio As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ExcepcionNegocio)
            btnAceptar.Visible = True
            btnAgregar.Visible = False
        End Try
    End Sub
    ''' <summary>
    ''' Hides the whole edit form and the reasons grid, then lists the treatment actions of the
    ''' study selected for the current audit plan.
    ''' </summary>
    Protected Sub btnRelacionarAcciones_Click(sender As Object, e As System.EventArgs) Handles btnRelacionarAcciones.Click
        btnRelacionarAcciones.Visible = False
        txtDescAccionTratamiento.Visible = False
        txtDetalleAccionTratamiento.Visible = False
        drpAlternativaTratamiento.Visible = False
        drpPrioridad.Visible = False
        btnAceptar.Visible = False
        lblDescAccionTratamiento.Visible = False
        lblDetalleAccionTratamiento.Visible = False
        rfvDescAccionTratamiento.Visible = False
        rfvDetalleAccionTratamiento.Visible = False
        rfvPrioridad.Visible = False
        rfvAlternativa.Visible = False
        lblAlternativaTratamiento.Visible = False
        lblPrioridad.Visible = False
        lblAsterisco.Visible = False
        lblAsterisco0.Visible = False
        lblAsterisco1.Visible = False
        lblAsterisco2.Visible = False
        btnCancelar.Visible = False
        btnVolver.Visible = False
        btnAgregar.Visible = False
        gvMotivosIncumplimiento.Visible = False
        Dim dsAccionTratamiento As DsAccionTratamiento
        Dim configuracionAuditoriaSGR As AuditoriaSGR.IAuditoriaSGR
        configuracionAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), AuditoriaSGR.IAuditoriaSGR)
        Dim dsEstudioAuditoria As DsEstudioAuditoria
        dsEstudioAuditoria = configuracionAuditoriaSGR.ConsultarSeleccionEstudioParaVerificarCumplimientoControles(CInt(lblIdPlanAuditoria.Text))
        ' When the query returns no row, lblIdEstudio keeps its earlier text, and that text is
        ' what the next lookup converts.
        If dsEstudioAuditoria.TblEstudioAuditoria.Count > 0 Then
            lblIdEstudio.Text = CStr(dsEstudioAuditoria.TblEstudioAuditoria.Item(0).idEstudio)
        End If
        Dim configuracionSistemaGestionRiesgosEtapaCuatro As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro)
        dsAccionTratamiento = configuracionSistemaGestionRiesgosEtapaCuatro.ConsultarAccionesTratamientoPorEstudio(CInt(lblIdEstudio.Text))
        gvListaAccionesTratamiento.DataSource = dsAccionTratamiento
        gvListaAccionesTratamiento.DataBind()
        gvListaAccionesTratamiento.Visible = True
        btnVolverConsulta.Visible = True
    End Sub

    ''' <summary>
    ''' Picking a row copies its description, detail and priority into the form and brings the form
    ''' back; the alternative dropdown keeps its current selection.
    ''' </summary>
    Protected Sub gvListaAccionesTratamiento_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAccionesTratamiento.RowCommand
        Dim configuracionSistemaGestionRiesgosEtapaCuatro As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro)
        If e.CommandName = "VERACCIONESTRATAMIENTO" Then
            Dim numeroRegistro As String = CType(e.CommandArgument, String)
            Dim lbbtnrow As LinkButton = CType(e.CommandSource, Global.System.Web.UI.WebControls.LinkButton)

            'Obtenemos la Row de la Grilla
            Dim Gridrw As GridViewRow = CType(lbbtnrow.NamingContainer, Global.System.Web.UI.WebControls.GridViewRow)
            ' These labels are found by id inside the clicked row's template, through the
            ' LinkButton's naming container.
            Dim lblDescripcionAccion As Global.System.Web.UI.WebControls.Label = CType(Gridrw.FindControl("lblDescripcionAccion"), Global.System.Web.UI.WebControls.Label)
            Dim lblDetalleAccion As Global.System.Web.UI.WebControls.Label = CType(Gridrw.FindControl("lblDetalleAccion"), Global.System.Web.UI.WebControls.Label)
            Dim lblIdPrioridad As Global.System.Web.UI.WebControls.Label = CType(Gridrw.FindControl("lblIdPrioridad"), Global.System.Web.UI.WebControls.Label)
            ' Clearing the id makes guardarAccion treat the copied action as a new record instead
            ' of overwriting the original.
            lblIdAccionTratamiento.Text = ""
            txtDescAccionTratamiento.Text = lblDescripcionAccion.Text
            txtDetalleAccionTratamiento.Text = lblDetalleAccion.Text
            drpPrioridad.SelectedValue = lblIdPrioridad.Text
            gvListaAccionesTratamiento.Visible = False
            btnAceptar.Visible = True
            btnCancelar.Visible = True
            txtDescAccionTratamiento.Visible = True
            txtDetalleAccionTratamiento.Visible = True
            drpAlternativaTratamiento.Visible = True
            drpPrioridad.Visible = True
            btnAceptar.Visible = True
            lblDescAccionTratamiento.Visible = True
            lblDetalleAccionTratamiento.Visible = True
            rfvDescAccionTratamiento.Visible = True
            rfvDetalleAccionTratamiento.Visible = True
            rfvPrioridad.Visible = True
            rfvAlternativa.Visible = True
            lblAlternativaTratamiento.Visible = True
            lblPrioridad.Visible = True
            btnVolverConsulta.Visible = False
            gvMotivosIncumplimiento.Visible = True
        End If
    End Sub

    Protected Sub btnAgregar_Click(sender As Object, e As System.EventArgs) Handles btnAgregar.Click
        ' Reloads this page for the same plan and company without IdAccionTratamiento, which gives
        ' an empty form for another new action.
        Response.Redirect("EditarAccionTratamientoCumplControles.aspx?IdPlanMejoramientoAmenaza=" + CStr(idPlanMejoramientoAmenaza) + "&IdEmpresa=" + CStr(idEmpresa))
    End Sub

    Protected Sub btnCancelar_Click(sender As Object, e As System.EventArgs) Handles btnCancelar.Click
        ' Goes back to the URL stored under the session key "paginaVolver".
        Response.Redirect(CType(Session("paginaVolver"), String))
    End Sub

    Protected Sub btnVolverConsulta_Click(sender As Object, e As System.EventArgs) Handles btnVolverConsulta.Click
        Response.Redirect(CType(Session("paginaVolver"), String))
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the threat list for the audit plan and company that Page_Load restored from
        ' the labels on this postback.
        Response.Redirect("ListarAmenazasParaAccionTratamientoSGR.aspx?IdPlanAuditoria=" + CStr(idPlanAuditoria) + "&IdEmpresa=" + CStr(idEmpresa))
    End Sub
End Class
