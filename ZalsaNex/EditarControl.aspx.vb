Imports System
Imports Com.Alvozo
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Page for creating or editing one control record of a company. The control can be attached to a
''' study threat, a study scenario, a PasoCuatroUno study threat or a treatment action. Which of
''' these applies depends on the query-string keys present on the first request, and the choice is
''' carried across postbacks in the lbl* labels.
''' </summary>
Public Class EditarControl
    Inherits BasePage
    ''' <summary>
    ''' These id fields are ordinary page fields, so they start at zero on every request; Page_Load
    ''' rebuilds them from the lbl* labels, whose Text survives postbacks in view state, and from
    ''' the query string.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idControl As Integer
    Dim idDescripcion As Integer
    Dim idEstudioAmenaza As Integer
    Dim idAmenaza As Integer
    Dim idEstudio As Integer
    Dim idEstudioEscenario As Integer
    Dim idEstudioAmenazaEscenario As Integer
    Dim pasoCuatroUno As Integer
    Dim idAccionTratamiento As Integer
    ''' <summary>
    ''' Unlike the other ids, tipoPlan is kept explicitly in ViewState("TipoPlan"); it is passed to
    ''' GuardarControl and decides whether btnRegresar or btnRetornar is the visible button.
    ''' </summary>
    Private tipoPlan As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Restored before the IsPostBack branch so that click handlers running on a postback, such
        ' as AgregarControl, see the plan type read on the first request.
        If Not IsNothing(ViewState("TipoPlan")) Then
            tipoPlan = CType(ViewState("TipoPlan"), Integer)
        End If
        ' Reset on every request; only a successful save in AgregarControl shows these again, for
        ' the response that save renders.
        btnAdicionarOtroControl.Visible = False
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            btnRegresar.Visible = False
            btnRetornar.Visible = False
            btnRegresar.Enabled = False
            btnRetornar.Enabled = False

            ' The query value is converted to Integer implicitly, so a non-numeric TipoPlan throws
            ' here.
            If Not IsNothing(Request("TipoPlan")) Then
                tipoPlan = Request("TipoPlan")
                ViewState("TipoPlan") = tipoPlan
            End If

            ' Company-only entry: the dropdowns are bound for this company and its name is shown;
            ' these blocks run in a fixed order and later ones may overwrite labels and fields set
            ' by earlier ones.
            If Not IsNothing(Request.Params("IdEmpresa")) Then
                idEmpresa = Request.Params("IdEmpresa")
                CargarCombos()
                CargarNombreEmpresa(idEmpresa)
            End If
            ' Editing an existing control: keeping the id in lblIdControl makes AgregarControl
            ' send it instead of 0; CargarControl selects dropdown values, so the dropdowns must
            ' already be bound by the IdEmpresa block above.
            If Not IsNothing(Request.Params("IdControl")) Then
                lblIdControl.Text = Request("IdControl")
                idControl = CType(lblIdControl.Text, Integer)
                CargarControl(CType(Request.Params("IdControl"), Integer))
            End If
            ' Study-threat entry: ConsultarIdentificadorAmenazaPorIdEstudioAmenaza writes the
            ' threat, company and study ids into labels, which is why idAmenaza and idEmpresa are
            ' read back from lblIdAmenaza and lblIdEmpresa right after the call; the code field is
            ' hidden in this context.
            If Not IsNothing(Request.Params("IdEstudioAmenaza")) Then
                idEstudioAmenaza = CType(Request("IdEstudioAmenaza"), Integer)
                lblIdEstudioAmenaza.Text = idEstudioAmenaza
                lblIdEstudioEscenario.Text = Request("IdEstudioEscenario")
                ConsultarIdentificadorAmenazaPorIdEstudioAmenaza(idEstudioAmenaza)
                idAmenaza = CType(lblIdAmenaza.Text, Integer)
                idEmpresa = CType(lblIdEmpresa.Text, Integer)
                CargarNombreEmpresa(idEmpresa)
                CargarCombos()
                lblCodigo.Visible = False
                txtCodigo.Visible = False
            End If
            ' Scenario entry also reads IdEstudioAmenaza from the query, since the
            ' study-threat-scenario row is looked up by both ids; the found id is left in
            ' lblIdEstudioAmenazaEscenario for AgregarControl.
            If Not IsNothing(Request.Params("IdEstudioEscenario")) Then
                idEstudioAmenaza = CType(Request("IdEstudioAmenaza"), Integer)
                idEstudioEscenario = CType(Request("IdEstudioEscenario"), Integer)
                lblIdEstudioEscenario.Text = idEstudioEscenario
                ConsultarIdentificadorEstudioAmenazaEscenario(idEstudioAmenaza, idEstudioEscenario)
                idEstudioAmenazaEscenario = CType(lblIdEstudioAmenazaEscenario.Text, Integer)
                lblIdAccionTratamiento.Text = Request.Params("idAccionTratamiento")
                lblPasoCuatroUno.Text = Request.Params("PasoCuatroUno")
                lblCodigo.Visible = False
                txtCodigo.Visible = False
            End If
            ' The PasoCuatroUno value is a study-threat id: it goes through the same lookup,
            ' filling the threat, company and study labels; CargarCombos then takes the company
            ' from the query unless lblIdEstudioAmenaza is also set.
            If Not IsNothing(Request.Params("PasoCuatroUno")) Then
                pasoCuatroUno = CType(Request.Params("PasoCuatroUno"), Integer)
                ConsultarIdentificadorAmenazaPorIdEstudioAmenaza(pasoCuatroUno)
                idEstudio = CType(lblIdEstudio.Text, Integer)
                CargarCombos()
                lblIdAccionTratamiento.Text = Request.Params("idAccionTratamiento")
                lblIdEstudioEscenario.Text = Request.Params("IdEstudioEscenario")
                lblCodigo.Visible = False
                txtCodigo.Visible = False
            End If
            ' Treatment-action entry: CargarAccionTratamiento fills description and detail and
            ' sets lblIdEstudioAmenaza plus the threat, company and study labels. Cancel and
            ' Volver are hidden, and exactly one of btnRegresar or btnRetornar becomes visible:
            ' btnRegresar when tipoPlan is 4. Both stay disabled from above until AgregarControl
            ' enables one.
            If Not IsNothing(Request.Params("idAccionTratamiento")) Then
                idAccionTratamiento = CType(Request.Params("idAccionTratamiento"), Integer)
                CargarAccionTratamiento(idAccionTratamiento)
                btnCancelar.Visible = False
                btnAdicionarOtroControl.Enabled = False
                CargarCombos()
                lblPasoCuatroUno.Text = Request.Params("PasoCuatroUno")
                lblIdEstudioEscenario.Text = Request.Params("IdEstudioEscenario")
                lblCodigo.Visible = False
                txtCodigo.Visible = False
                btnVolver.Visible = False
                btnRegresar.Visible = tipoPlan = 4
                btnRetornar.Visible = Not (btnRegresar.Visible)
            End If
            ' These run after every block above and take the raw query values, so lblIdEstudio
            ' ends up as Request("IdEstudio") even when a lookup filled it, and lblIdEmpresa gets
            ' whichever idEmpresa the last block set (0 if none ran).
            lblPasoCuatroUno.Text = Request.Params("PasoCuatroUno")
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = Request("IdEstudio")
            lblIdAccionTratamiento.Text = Request.Params("idAccionTratamiento")


            ' Called after lblIdEstudio has its final value, because profile 3 enables the buttons
            ' only when a study id is present.
            Permisos()
        End If
        ' Runs on every request, postbacks included, turning label text back into fields. When
        ' there is no study-threat id, the control and company ids are re-read from the query
        ' string, which a postback keeps because the form posts to the same URL.
        If lblIdEstudioAmenaza.Text <> "" Then
            idEstudioAmenaza = CType(lblIdEstudioAmenaza.Text, Integer)
        Else
            lblIdControl.Text = Request("IdControl")
            lblIdEmpresa.Text = Request("IdEmpresa")
        End If
        ' Whenever any one of the PasoCuatroUno, scenario or action labels is non-empty, the other
        ' two are copied again from the query, so all three labels follow the current URL.
        If lblPasoCuatroUno.Text <> "" Then
            pasoCuatroUno = CType(lblPasoCuatroUno.Text, Integer)
            lblIdAccionTratamiento.Text = Request.Params("idAccionTratamiento")
            lblIdEstudioEscenario.Text = Request.Params("IdEstudioEscenario")
        End If
        If lblIdEstudioEscenario.Text <> "" Then
            idEstudioEscenario = CType(lblIdEstudioEscenario.Text, Integer)
            lblIdAccionTratamiento.Text = Request.Params("idAccionTratamiento")
            lblPasoCuatroUno.Text = Request.Params("PasoCuatroUno")
        End If
        ' The company name is fetched again on each request, using the id just rebuilt from the
        ' label.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
            CargarNombreEmpresa(idEmpresa)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CType(lblIdEstudio.Text, Integer)
        End If
        ' Example: ?idAccionTratamiento=9&TipoPlan=4 leaves lblIdAccionTratamiento at "9", so
        ' idAccionTratamiento is 9 here and lblPasoCuatroUno and lblIdEstudioEscenario become
        ' empty from the query.
        If lblIdAccionTratamiento.Text <> "" Then
            idAccionTratamiento = CType(lblIdAccionTratamiento.Text, Integer)
            lblPasoCuatroUno.Text = Request.Params("PasoCuatroUno")
            lblIdEstudioEscenario.Text = Request.Params("IdEstudioEscenario")
        End If
    End Sub

    ''' <summary>
    ''' Sets button state from the profile in the session data: profile 6 disables add, cancel and
    ''' accept; profile 3 enables them only when lblIdEstudio has text; any other profile leaves the
    ''' state from markup and Page_Load.
    ''' </summary>
    Private Sub Permisos()
        Dim datosSesion As Sesion

        datosSesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        Select Case datosSesion.IdPerfil
            Case 6

                Me.btnAdicionarOtroControl.Enabled = False
                btnCancelar.Enabled = False
                btnAceptar.Enabled = False

            Case 3
                btnAdicionarOtroControl.Enabled = (lblIdEstudio.Text <> "")
                btnCancelar.Enabled = (lblIdEstudio.Text <> "")
                btnAceptar.Enabled = (lblIdEstudio.Text <> "")
        End Select
    End Sub

    ''' <summary>
    ''' Shows the name from row 0 of the company data set, so an id with no company row throws
    ''' instead of leaving the label empty.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal empresaId As Integer)

        Dim empresaService As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        empresaService = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)

        Dim ds As DsEmpresa
        ds = empresaService.CargarEmpresa(empresaId)

        lblNombreE.Text = ds.TblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Looks up a study-threat row and writes its threat, company and study ids into labels that
    ''' callers read back afterwards; it returns the threat id as text, and with no As clause the
    ''' return type is Object.
    ''' </summary>
    Function ConsultarIdentificadorAmenazaPorIdEstudioAmenaza(ByVal idEstudioAmenazaConsulta As Integer)
        Dim dsEstudioAmenaza As LogicaNegocio.DsEstudioAmenaza
        Dim service As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos

        service = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)
        dsEstudioAmenaza = service.ConsultarEstudioAmenazaPoridEstudioAmenaza(idEstudioAmenazaConsulta)
        lblIdAmenaza.Text = CType(dsEstudioAmenaza.TblEstudioAmenaza(0).idAmenaza, String)
        lblIdEmpresa.Text = CType(dsEstudioAmenaza.TblEstudioAmenaza(0).idEmpresa, String)
        lblIdEstudio.Text = CType(dsEstudioAmenaza.TblEstudioAmenaza(0).idEstudio, String)
        Return lblIdAmenaza.Text
    End Function
    ''' <summary>
    ''' Same label-writing pattern for the study-threat-scenario link; the found id is both stored
    ''' in lblIdEstudioAmenazaEscenario and returned.
    ''' </summary>
    Function ConsultarIdentificadorEstudioAmenazaEscenario(ByVal idEstudioAmenazaConsulta As Integer, ByVal idEstudioEscenario As Integer)
        Dim dsEstudioAmenazaEscenario As LogicaNegocio.DsEstudioAmenazaEscenario
        Dim service As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos

        service = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)
        dsEstudioAmenazaEscenario = service.ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenario(idEstudioAmenazaConsulta, idEstudioEscenario)
        lblIdEstudioAmenazaEscenario.Text = CType(dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(0).idEstudioAmenazaEscenario, String)
        Return lblIdEstudioAmenazaEscenario.Text
    End Function
    ''' <summary>
    ''' Binds the three dropdowns: class and effectiveness lists are fetched per company, the type
    ''' list takes no company. The company comes from lblIdEmpresa when a study-threat id is known,
    ''' otherwise from Request("IdEmpresa").
    ''' </summary>
    Private Sub CargarCombos()
        Dim serviceCargarComboPR As LogicaNegocio.Configuracion.IConfiguracionElementoSGR
        Dim dsClaseControl As LogicaNegocio.DsClaseControl
        Dim dsEfectividadControl As LogicaNegocio.DsEfectividadControl
        Dim dsTipoControl As LogicaNegocio.DsTipoControl

        serviceCargarComboPR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), LogicaNegocio.Configuracion.IConfiguracionElementoSGR)
        If lblIdEstudioAmenaza.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        Else
            idEmpresa = Request("IdEmpresa")
        End If
        dsClaseControl = serviceCargarComboPR.ConsultarClaseControl(idEmpresa)
        dsEfectividadControl = serviceCargarComboPR.ConsultarEfectividad(idEmpresa)
        dsTipoControl = serviceCargarComboPR.ConsultarTipoControl()

        Me.drpClaseControl.DataSource = dsClaseControl
        Me.drpClaseControl.DataTextField = dsClaseControl.TblClaseControl.textoColumn.ColumnName
        Me.drpClaseControl.DataValueField = dsClaseControl.TblClaseControl.idClaseColumn.ColumnName
        Me.drpClaseControl.DataBind()
        ' adicionaVacioADropDown is called after DataBind for each list.
        WebCambios.adicionaVacioADropDown(Me.drpClaseControl)

        Me.drpEfectividadControl.DataSource = dsEfectividadControl
        Me.drpEfectividadControl.DataTextField = dsEfectividadControl.TblEfectividadControl.textoColumn.ColumnName
        Me.drpEfectividadControl.DataValueField = dsEfectividadControl.TblEfectividadControl.idEfectividadControlColumn.ColumnName
        Me.drpEfectividadControl.DataBind()
        WebCambios.adicionaVacioADropDown(Me.drpEfectividadControl)

        Me.drpTipoControl.DataSource = dsTipoControl
        Me.drpTipoControl.DataTextField = dsTipoControl.TblTipoControl.textoColumn.ColumnName
        Me.drpTipoControl.DataValueField = dsTipoControl.TblTipoControl.idTipoColumn.ColumnName
        Me.drpTipoControl.DataBind()
        WebCambios.adicionaVacioADropDown(Me.drpTipoControl)

    End Sub

    ''' <summary>
    ''' Saving happens only when every validator on the page, including the two length checks below,
    ''' has passed.
    ''' </summary>
    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        If Page.IsValid Then
            AgregarControl()
        End If
    End Sub
    ''' <summary>
    ''' Builds a one-row DsControl from the form and hands it to GuardarControl with tipoPlan. The
    ''' row's study links are chosen by the first non-empty label, checked in this order: scenario,
    ''' treatment action, PasoCuatroUno. If none is set, every link is 0.
    ''' </summary>
    Private Sub AgregarControl()
        Dim idUsuario As Integer
        Dim service As LogicaNegocio.Configuracion.IConfiguracionElementoSGR
        Dim dsControl As LogicaNegocio.DsControl
        Dim datosSesion As Sesion

        datosSesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        idUsuario = datosSesion.IdUsuario

        dsControl = New LogicaNegocio.DsControl
        ' The new row is added to the table right away, so TblControl(0) below addresses it.
        dsControl.TblControl.AddTblControlRow(dsControl.TblControl.NewTblControlRow)

        If lblIdEstudioAmenaza.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        Else
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdControl.Text = Request.Params("IdControl")
        End If

        ' Example: ?IdEmpresa=5 with no IdControl sends idControl 0; ?IdEmpresa=5&IdControl=12
        ' sends 12.
        If lblIdControl.Text <> "" Then
            dsControl.TblControl(0).idControl = CType(lblIdControl.Text, Integer)
        Else
            dsControl.TblControl(0).idControl = 0

        End If
        dsControl.TblControl(0).idEmpresa = CType(lblIdEmpresa.Text, Integer)
        dsControl.TblControl(0).idClase = CType(drpClaseControl.SelectedValue, Integer)
        dsControl.TblControl(0).idEfectividadControl = CType(drpEfectividadControl.SelectedValue, Integer)
        dsControl.TblControl(0).idTipo = CType(drpTipoControl.SelectedValue, Integer)
        dsControl.TblControl(0).descripcionControl = Me.txtControl.Text
        dsControl.TblControl(0).detalleControl = Me.txtDetalleControl.Text
        dsControl.TblControl(0).codigo = Me.txtCodigo.Text
        dsControl.TblControl(0).idUsuario = idUsuario

        ' The scenario branch wins over the action branch, so when both labels have text the
        ' action id is sent as 0. Each label used here must hold a number, because CType of empty
        ' text to Integer throws.
        If lblIdEstudioEscenario.Text <> "" Then
            dsControl.TblControl(0).idAmenaza = CType(lblIdAmenaza.Text, Integer)
            dsControl.TblControl(0).idEmpresa = CType(lblIdEmpresa.Text, Integer)
            dsControl.TblControl(0).idEstudio = CType(lblIdEstudio.Text, Integer)
            dsControl.TblControl(0).idEstudioAmenaza = CType(lblIdEstudioAmenaza.Text, Integer)
            dsControl.TblControl(0).idEstudioAmenazaEscenario = CType(lblIdEstudioAmenazaEscenario.Text, Integer)
            dsControl.TblControl(0).idEstudioEscenario = CType(lblIdEstudioEscenario.Text, Integer)
            dsControl.TblControl(0).idAccionTratamiento = 0
        ElseIf lblIdAccionTratamiento.Text <> "" Then
            dsControl.TblControl(0).idAccionTratamiento = CType(lblIdAccionTratamiento.Text, Integer)
            dsControl.TblControl(0).idAmenaza = CType(lblIdAmenaza.Text, Integer)
            dsControl.TblControl(0).idEmpresa = CType(lblIdEmpresa.Text, Integer)
            dsControl.TblControl(0).idEstudio = CType(lblIdEstudio.Text, Integer)
            dsControl.TblControl(0).idEstudioAmenaza = CType(lblIdEstudioAmenaza.Text, Integer)
            dsControl.TblControl(0).idEstudioEscenario = 0
            dsControl.TblControl(0).idEstudioAmenazaEscenario = 0
            btnVolver.Visible = False
            btnRegresar.Visible = tipoPlan = 4
            btnRetornar.Visible = Not (btnRegresar.Visible)
            btnRegresar.Enabled = btnRegresar.Visible
            btnRetornar.Enabled = Not (btnRegresar.Enabled)
        ElseIf lblPasoCuatroUno.Text <> "" Then
            dsControl.TblControl(0).idAmenaza = CType(lblIdAmenaza.Text, Integer)
            dsControl.TblControl(0).idEmpresa = CType(lblIdEmpresa.Text, Integer)
            dsControl.TblControl(0).idEstudio = CType(lblIdEstudio.Text, Integer)
            dsControl.TblControl(0).idEstudioAmenaza = CType(lblPasoCuatroUno.Text, Integer)
            dsControl.TblControl(0).idEstudioEscenario = 0
            dsControl.TblControl(0).idEstudioAmenazaEscenario = 0
            dsControl.TblControl(0).idAccionTratamiento = 0
        Else
            dsControl.TblControl(0).idAmenaza = 0
            dsControl.TblControl(0).idEstudio = 0
            dsControl.TblControl(0).idEstudioAmenaza = 0
            dsControl.TblControl(0).idEstudioAmenazaEscenario = 0
            dsControl.TblControl(0).idEstudioEscenario = 0
            dsControl.TblControl(0).idAccionTratamiento = 0

        End If
        service = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), LogicaNegocio.Configuracion.IConfiguracionElementoSGR)

        ' LlenarDatosAuditoria runs before the save so the data set carries its audit data.
        ' GuardarControl's return value replaces lblIdControl. Only ExceptionLogicaNegocio is
        ' shown in ucErroresLN; other exceptions propagate.
        Try
            WebCambios.LlenarDatosAuditoria(dsControl)
            lblIdControl.Text = service.GuardarControl(dsControl, tipoPlan)
            Me.lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            Me.lblExito.Visible = True
            btnCancelar.Visible = False
            btnAdicionarOtroControl.Visible = True
            btnAceptar.Visible = False
        Catch exLogicaNegocio As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exLogicaNegocio)
        End Try
    End Sub
    ''' <summary>
    ''' Fails when the text is longer than txtControl.MaxLength and puts that limit into the
    ''' message. Example: with MaxLength 200, 201 characters fail and 200 pass.
    ''' </summary>
    Protected Sub cvDescripcionControl_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescripcionControl.ServerValidate
        Dim longitud As Integer
        longitud = args.Value.Length

        If longitud > Me.txtControl.MaxLength Then
            args.IsValid = False
            cvDescripcionControl.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), Me.txtControl.MaxLength)
        Else
            args.IsValid = True
        End If
    End Sub
    ''' <summary>
    ''' Same length rule for the detail text, checked against txtDetalleControl.MaxLength.
    ''' </summary>
    Protected Sub cvDetalleControl_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleControl.ServerValidate
        Dim longitud As Integer
        longitud = args.Value.Length

        If longitud > Me.txtDetalleControl.MaxLength Then
            args.IsValid = False
            cvDetalleControl.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), Me.txtDetalleControl.MaxLength)
        Else
            args.IsValid = True
        End If
    End Sub
    ''' <summary>
    ''' Fills the form from row 0 of the control data set; a null detail or code becomes empty text.
    ''' Each SelectedValue must match a value already bound by CargarCombos.
    ''' </summary>
    Private Sub CargarControl(ByVal idControlConsulta As Integer)
        Dim dsControl As LogicaNegocio.DsControl
        Dim service As LogicaNegocio.Configuracion.IConfiguracionElementoSGR

        service = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), LogicaNegocio.Configuracion.IConfiguracionElementoSGR)
        dsControl = service.ConsultarControles(idControlConsulta)
        Me.txtControl.Text = dsControl.TblControl(0).descripcionControl
        If dsControl.TblControl(0).IsdetalleControlNull Then
            Me.txtDetalleControl.Text = ""
        End If
        If Not dsControl.TblControl(0).IsdetalleControlNull Then
            Me.txtDetalleControl.Text = dsControl.TblControl(0).detalleControl
        End If
        If dsControl.TblControl(0).IscodigoNull Then
            Me.txtCodigo.Text = ""
        End If
        If Not dsControl.TblControl(0).IscodigoNull Then
            Me.txtCodigo.Text = dsControl.TblControl(0).codigo
        End If

        Me.drpClaseControl.SelectedValue = CType(dsControl.TblControl(0).idClase, String)
        Me.drpEfectividadControl.SelectedValue = CType(dsControl.TblControl(0).idEfectividadControl, String)
        Me.drpTipoControl.SelectedValue = CType(dsControl.TblControl(0).idTipo, String)

    End Sub
    ''' <summary>
    ''' Reloads this page for a new control in the same context: the PasoCuatroUno context first,
    ''' then the study-threat context, otherwise company only. TipoPlan and idAccionTratamiento are
    ''' not passed on. idEmpresa here is the value Page_Load rebuilt from lblIdEmpresa on this
    ''' postback.
    ''' </summary>
    Protected Sub btnAdicionarOtroControl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdicionarOtroControl.Click
        If lblPasoCuatroUno.Text <> "" Then
            Response.Redirect("EditarControl.aspx" & _
                          "?IdEmpresa=" & idEmpresa & _
                          "&PasoCuatroUno=" & lblPasoCuatroUno.Text & _
                          "&IdEstudio=" & lblIdEstudio.Text)
        Else
            If lblIdEstudioAmenaza.Text <> "" Then
                Response.Redirect("EditarControl.aspx" & _
                                "?IdEstudioEscenario=" & lblIdEstudioEscenario.Text & _
                                "&IdEstudioAmenaza=" & lblIdEstudioAmenaza.Text & _
                                "&IdEstudio=" & lblIdEstudio.Text)
            Else
                Response.Redirect("EditarControl.aspx" & _
                                "?IdEmpresa=" & idEmpresa & _
                                "&IdEstudio=" & lblIdEstudio.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns to the control list with the same context, checked in the order scenario,
    ''' PasoCuatroUno, company. lblIdEmpresa must hold a number, because it is converted first.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        idEmpresa = CType(lblIdEmpresa.Text, Integer)
        If lblIdEstudioEscenario.Text <> "" Then
            idEstudioEscenario = CType(lblIdEstudioEscenario.Text, Integer)
            idEstudioAmenaza = CType(lblIdEstudioAmenaza.Text, Integer)
            Response.Redirect("ListarControles.aspx" & _
                            "?IdEstudioEscenario=" & idEstudioEscenario & _
                            "&IdEstudioAmenaza=" & idEstudioAmenaza & _
                            "&IdEstudio=" & lblIdEstudio.Text)
        ElseIf lblPasoCuatroUno.Text <> "" Then
            Response.Redirect("ListarControles.aspx" & _
                            "?IdEmpresa=" & idEmpresa & _
                            "&PasoCuatroUno=" & lblPasoCuatroUno.Text & _
                            "&IdEstudio=" & lblIdEstudio.Text)
        Else
            Response.Redirect("ListarControles.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
        End If
    End Sub

    ''' <summary>
    ''' Shared handler for btnRegresar and btnRetornar. It saves the treatment action's state using
    ''' IdEstadoAccion from the query, where a missing key converts to 0, then goes to the scenario
    ''' threat list for the company and study. The redirect sits inside the Try, but only
    ''' ExceptionLogicaNegocio is caught.
    ''' </summary>
    Private Sub btnRegresar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRegresar.Click, btnRetornar.Click
        Dim service As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro
        Dim IdEstado As Integer

        service = CType(LocalizadorServicios.ObtenerServicio(
           LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro),
            LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro)

        IdEstado = CType(Request("IdEstadoAccion"), Integer)
        Try
            service.GuardarEstadoAccionTratamiento(
                CType(lblIdAccionTratamiento.Text, Integer),
                IdEstado)
            Response.Redirect("..\SistemaGestionRiesgos\ListarAmenazasPorEscenario.aspx" & _
                           "?IdEmpresa=" & lblIdEmpresa.Text & "&IdEstudio=" & lblIdEstudio.Text)
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Goes to whatever URL another page stored in Session("paginaVolver").
    ''' </summary>
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        Response.Redirect(CType(Session("paginaVolver"), String))
    End Sub
    ''' <summary>
    ''' Fills description and detail from the treatment action. Its plan-improvement-threat id then
    ''' gives the study-threat id, which is stored in lblIdEstudioAmenaza. The threat, company and
    ''' study labels are filled through ConsultarIdentificadorAmenazaPorIdEstudioAmenaza. Because
    ''' lblIdEstudioAmenaza is set here, CargarCombos and AgregarControl later take the company from
    ''' lblIdEmpresa.
    ''' </summary>
    Private Sub CargarAccionTratamiento(ByVal idAccionTratamiento As Integer)
        Dim dsAccionTratamiento As LogicaNegocio.DsAccionTratamiento
        Dim dsPlanMejoramientoAmenaza As LogicaNegocio.DsPlanMejoramientoAmenaza
        Dim idPlanMejoramientoAmenaza As Integer
        Dim serviceSDG As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro
        Dim serviceCargarComboPR As LogicaNegocio.Configuracion.IConfiguracionElementoSGR
        serviceSDG = CType(LocalizadorServicios.ObtenerServicio(
            LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro),
            LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro)

        serviceCargarComboPR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), LogicaNegocio.Configuracion.IConfiguracionElementoSGR)
        dsAccionTratamiento = serviceSDG.ConsultarAccionTratamientoEnEjecutarSeguimientoPorIdAccionTratamiento(idAccionTratamiento)

        Me.txtControl.Text = dsAccionTratamiento.TblAccionTratamiento(0).descripcionAccion
        Me.txtDetalleControl.Text = dsAccionTratamiento.TblAccionTratamiento(0).detalleAccion
        idPlanMejoramientoAmenaza = dsAccionTratamiento.TblAccionTratamiento(0).idPlanMejoramientoAmenaza

        serviceSDG.ConsultarAmenazaEnEjecutarSeguimiento(idPlanMejoramientoAmenaza)

        dsPlanMejoramientoAmenaza = serviceSDG.ConsultarDatosPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)
        lblIdEstudioAmenaza.Text = CType(dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEstudioAmenaza, String)
        ConsultarIdentificadorAmenazaPorIdEstudioAmenaza(CType(lblIdEstudioAmenaza.Text, Integer))

    End Sub

End Class
