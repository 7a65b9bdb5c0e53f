Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

''' <summary>
''' Code-behind for a page that creates or edits one alert tied to an acción de tratamiento, and
''' that manages which funcionarios the alert notifies; ids survive postbacks only through the
''' labels, and the Integer fields are refilled from those labels.
''' </summary>
Public Class EditarAlertas
    Inherits BasePage

    ''' <summary>
    ''' Page fields are lost between requests, so these ids are rebuilt from their matching labels
    ''' at the end of every Page_Load; a field whose label is empty keeps its default of 0.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idAccionTratamiento As Integer
    Dim idAlerta As Integer
    ''' <summary>
    ''' Read from the TipoPlan query value: 4 selects the stage-four captions, and any other value
    ''' selects the stage-seven captions, including 0 when the parameter is absent.
    ''' </summary>
    Dim tipoPlan As Integer

    ''' <summary>
    ''' ASP.NET runs this before the button and grid handlers on every request, so the visibility
    ''' reset here is the baseline that those handlers then change.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        btnAdicionarAlerta.Visible = False
        ' First load only: query-string values are copied into labels so that later postbacks can
        ' recover them.
        If Not IsPostBack Then
            'Mostrar la informacion que viene por url
            lblIdEstudio.Text = Request("IdEstudio")
            ' The types must be bound before ConsultarAlerta sets drpTipoAlerta.SelectedValue, or
            ' the stored type would have no item to select.
            cargarTiposAlerta()
            ' Edit mode: the alert's own record supplies its action id, and that action then
            ' supplies the empresa and estudio ids.
            If Not IsNothing(Request.Params("IdAlerta")) Then
                idAlerta = Request("IdAlerta")
                lblIdAlerta.Text = idAlerta

                ' ConsultarDatosAccionTratamiento has to run before the conversions below, because
                ' it is what fills lblIdEmpresa and lblIdEstudio.
                lblIdAccionTratamiento.Text = ConsultarAlerta(idAlerta)
                ConsultarDatosAccionTratamiento(lblIdAccionTratamiento.Text)

                ' This is an implicit String-to-Integer conversion, so a non-numeric label would
                ' throw here.
                idEmpresa = lblIdEmpresa.Text
                idEstudio = lblIdEstudio.Text
                obtenerNombreEmpresaAndEstudio(idEstudio)
                cargarAreas()
                obtenerFuncionariosAsociados(idAlerta)

            End If

            If Not IsNothing(Request("TipoPlan")) Then
                tipoPlan = Request("TipoPlan")
                lblTipoPlan.Text = tipoPlan
            End If

            If tipoPlan = 4 Then
                lblPlanearSeguimiento.Visible = True
                lblRutaEtapa4.Visible = True
                lblPasoEtapa4.Visible = True
            Else
                lblPlaneacionMejoramiento.Visible = True
                lblRutaEtapa7.Visible = True
                lblPasoEtapa7.Visible = True
            End If

            ' Create mode: an action id arrives without an alert id, so the form opens empty and
            ' shows the area, cargo and funcionario lists for picking the first funcionario.
            If Not IsNothing(Request.Params("IdAccionTratamiento")) Then
                idAccionTratamiento = Request("IdAccionTratamiento")
                lblIdAccionTratamiento.Text = idAccionTratamiento
                ConsultarDatosAccionTratamiento(idAccionTratamiento)

                idEmpresa = lblIdEmpresa.Text
                idEstudio = lblIdEstudio.Text
                obtenerNombreEmpresaAndEstudio(idEstudio)
                cargarAreas()

                mostrarControles()
                mostrarDrowDowns()

                ' Adding more funcionarios stays hidden until GuardarAlerta gets an alert id back
                ' and shows this button.
                btnAdicionarFuncionario.Visible = False
            End If

        End If
        ' Runs on every request, postbacks included, and after the first-load block, so it also
        ' picks up the label values that block has just written.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
        If lblIdAccionTratamiento.Text <> "" Then
            idAccionTratamiento = lblIdAccionTratamiento.Text
        End If
        If lblIdAlerta.Text <> "" Then
            idAlerta = lblIdAlerta.Text
        End If

        If lblTipoPlan.Text <> "" Then
            tipoPlan = lblTipoPlan.Text
        End If
    End Sub

    ''' <summary>
    ''' Reads only the first estudio row; an estudio id with no row makes the index fail rather than
    ''' leaving the names blank.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        'Cargar la empresa del estudio que pasó por Request
        Dim sgre As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = sgre.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
    End Sub

    Private Sub cargarTiposAlerta()

        'cargar los tipos de alerta
        Dim sge As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        Dim dsAlerta As DsAlerta = sge.CargarTipoAlerta()
        drpTipoAlerta.DataSource = dsAlerta
        ' Text comes from tipoAlerta and the value from idTipoAlerta, so SelectedValue is the type
        ' id as text.
        drpTipoAlerta.DataTextField = dsAlerta.TblAlerta.tipoAlertaColumn.ColumnName
        drpTipoAlerta.DataValueField = dsAlerta.TblAlerta.idTipoAlertaColumn.ColumnName
        drpTipoAlerta.DataBind()
        ' The checks elsewhere on this page treat an empty SelectedValue as "no choice made".
        WebCambios.adicionaVacioADropDown(drpTipoAlerta)
    End Sub

    Private Sub cargarAreas()
        'cargar las areas registradas de la empresa

        Dim ic As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' Reloads idEmpresa from the label rather than the field, so the areas follow whichever
        ' empresa the last lookup wrote there.
        idEmpresa = lblIdEmpresa.Text
        Dim ds As DsAreaOrganizacional = ic.ConsultarAreas(idEmpresa)
        drpArea.DataSource = ds
        drpArea.DataTextField = ds.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        drpArea.DataValueField = ds.TblAreaOrganizacional.idAreaColumn.ColumnName
        drpArea.DataBind()
        WebCambios.adicionaVacioADropDown(drpArea)

    End Sub

    ''' <summary>
    ''' First step of the area-to-cargo cascade; it is called from the area change event and also
    ''' when an existing relation is displayed.
    ''' </summary>
    Protected Sub cargarCargos()
        Dim ic As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' With no area chosen, the cargo list is cleared before the helper call, so cargos from a
        ' previously chosen area do not remain.
        If drpArea.SelectedValue = "" Then
            drpCargo.Items.Clear()
            WebCambios.adicionaVacioADropDown(drpCargo)
            Exit Sub
        End If
        ' Implicit conversion of the selected area id from text.
        Dim idArea As Integer = drpArea.SelectedValue
        Dim ds As DsCargo = ic.ConsultarCargoPoridArea(idArea)
        drpCargo.DataSource = ds
        drpCargo.DataTextField = ds.TblCargo.nombreCargoColumn.ColumnName
        drpCargo.DataValueField = ds.TblCargo.idCargoColumn.ColumnName
        drpCargo.DataBind()
        WebCambios.adicionaVacioADropDown(drpCargo)
    End Sub

    ''' <summary>
    ''' Second step of the cascade, from cargo to funcionario, with the same handling of an empty
    ''' choice.
    ''' </summary>
    Protected Sub cargarFuncionarios()
        Dim ic As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        If drpCargo.SelectedValue = "" Then
            drpFuncionario.Items.Clear()
            WebCambios.adicionaVacioADropDown(drpFuncionario)
            Exit Sub
        End If
        Dim idCargo As Integer = drpCargo.SelectedValue
        Dim ds As DsFuncionario = ic.ConsultarFuncionariosPorIdCargo(idCargo)
        drpFuncionario.DataSource = ds
        drpFuncionario.DataTextField = ds.TblFuncionario.nombreFuncionarioColumn.ColumnName
        drpFuncionario.DataValueField = ds.TblFuncionario.idFuncionarioColumn.ColumnName
        drpFuncionario.DataBind()
        WebCambios.adicionaVacioADropDown(drpFuncionario)
    End Sub

    Protected Function consultarEmpresaPorIdEstudio(ByVal idEstudio As Integer)
        'Cargar la empresa del estudio que pasó por Request
        Dim sgre As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = sgre.CargarEstudio(idEstudio)
        lblIdEmpresa.Text = dsEstudio.TblEstudio(0).idEmpresa
        Return lblIdEmpresa.Text
    End Function

    Protected Sub ConsultarDatosAccionTratamiento(ByVal idAccionTratamiento As Integer)
        Dim sgre As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        ' Reads row 0; the lblFechaSeguimiento set here is later the latest alert date that
        ' GuardarAlerta accepts.
        Dim dsAccionTratamiento As DsAccionTratamiento = sgre.CargarAccionTratamiento(idAccionTratamiento)

        lblIdEmpresa.Text = dsAccionTratamiento.TblAccionTratamiento(0).idEmpresa
        lblIdEstudio.Text = dsAccionTratamiento.TblAccionTratamiento(0).idEstudio
        lblFechaSeguimiento.Text = dsAccionTratamiento.TblAccionTratamiento(0).fechaSeguimiento

    End Sub

    ''' <summary>
    ''' Fills the form from a stored alert and returns the action id as text, so the caller can
    ''' convert it and load the action.
    ''' </summary>
    Protected Function ConsultarAlerta(ByVal idAlerta As Integer)

        Dim sge As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        Dim ds As DsAlerta = sge.CargarAlerta(idAlerta)

        ' Depends on cargarTiposAlerta having bound the list earlier in the same request.
        drpTipoAlerta.SelectedValue = ds.TblAlerta(0).idTipoAlerta
        txtFechaAlerta.Text = ds.TblAlerta(0).fechaAlerta
        txtMensajeAlerta.Text = ds.TblAlerta(0).mensajeAlerta
        txtAsunto.Text = ds.TblAlerta(0).asuntoAlerta
        lblIdAccionTratamiento.Text = ds.TblAlerta(0).idAccionTratamiento

        btnAdicionarAlerta.Visible = False
        ' Also rebinds the funcionario grid for this alert.
        obtenerFuncionariosAsociados(idAlerta)

        Return lblIdAccionTratamiento.Text
    End Function

    Protected Sub mostrarControles()
        drpTipoAlerta.Visible = True
        txtFechaAlerta.Visible = True
        txtMensajeAlerta.Visible = True
        txtAsunto.Visible = True
        btnGuardarAlerta.Visible = True
        lblAsunto.Visible = True
        lblMensajeAlerta.Visible = True
        lblFuncionario.Visible = True
        lblArea.Visible = True
        lblCargo.Visible = True
    End Sub

    Protected Sub ocultarControles()
        drpTipoAlerta.Visible = False
        txtFechaAlerta.Visible = False
        txtMensajeAlerta.Visible = False
        txtAsunto.Visible = False
        btnGuardarAlerta.Visible = False
        lblAsunto.Visible = False
        lblMensajeAlerta.Visible = False

    End Sub
    Protected Sub mostrarDrowDowns()
        drpArea.Visible = True
        drpCargo.Visible = True
        drpFuncionario.Visible = True
    End Sub

    Protected Sub ocultarDrowDowns()
        drpArea.Visible = False
        drpCargo.Visible = False
        drpFuncionario.Visible = False
    End Sub

    ''' <summary>
    ''' Both commands carry the alert–funcionario relation id as CommandArgument; only
    ''' ExceptionLogicaNegocio is caught here.
    ''' </summary>
    Protected Sub gvListaFuncionarioAlertados_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaFuncionarioAlertados.RowCommand
        Dim sgre As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim dsAlerta As DsAlerta
        Try
            If e.CommandName = "VERFUNCIONARIOALERTA" Then

                'obtiene idAlertaFuncionarioAlertado al pulsar sobre el enlace
                Dim idAlertaFuncionario As Integer = CInt(e.CommandArgument)

                'lo asigna a lblIdAlertaFuncionario
                lblIdAlertaFuncionario.Text = idAlertaFuncionario
                ' Keeping the relation id in lblIdAlertaFuncionario makes the next
                ' btnGuardarFuncionario update this relation instead of inserting a new one.
                dsAlerta = sgre.ConsultarRelacionAlertaFuncionario(idAlertaFuncionario)

                mostrarDrowDowns()

                ' Order matters: each load reads the SelectedValue of the list above it, so the
                ' area must be selected before cargos load, and the cargo before funcionarios
                ' load.
                cargarAreas()
                drpArea.SelectedValue = dsAlerta.TblAlerta(0).idArea
                cargarCargos()
                drpCargo.SelectedValue = dsAlerta.TblAlerta(0).idCargo
                cargarFuncionarios()
                drpFuncionario.SelectedValue = dsAlerta.TblAlerta(0).idFuncionario

                btnGuardarFuncionario.Visible = True

            ElseIf e.CommandName = "ELIMINARFUNCIONARIOALERTA" Then
                'obtiene idAlertaFuncionario al pulsar sobre el enlace
                Dim idAlertaFuncionario As Integer = CInt(e.CommandArgument)

                'lo asigna a lblIdAlertaFuncionario
                lblIdAlertaFuncionario.Text = idAlertaFuncionario

                sgre.EliminarRelacionAlertaFuncionario(idAlertaFuncionario)

                ' After the deletion, the grid is rebound using the alert id held in lblIdAlerta.
                Dim idAlerta As Integer = lblIdAlerta.Text
                dsAlerta = sgre.ConsultarFuncionariosAlertadosPorIdAlerta(idAlerta)

                gvListaFuncionarioAlertados.DataSource = dsAlerta
                gvListaFuncionarioAlertados.DataBind()
                gvListaFuncionarioAlertados.Visible = True
                ocultarControles()
            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnGuardarAlerta_Click(sender As Object, e As System.EventArgs) Handles btnGuardarAlerta.Click
        ' Page.IsValid includes the results of cvValidadorFecha and cvMensajeAlerta; on failure
        ' only lblFormatoFecha is revealed and nothing is saved.
        If Page.IsValid Then
            GuardarAlerta()
        Else
            lblFormatoFecha.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Builds a one-row DsAlerta and sends it to GuardarAlertaAccionTratamiento; an idAlerta of 0
    ''' marks a new alert, and any other value marks the alert being edited.
    ''' </summary>
    Private Sub GuardarAlerta()


        Dim sge As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        Dim ds As DsAlerta = New DsAlerta()

        ' The row is added first so that TblAlerta(0) exists for every assignment below.
        ds.TblAlerta.AddTblAlertaRow(ds.TblAlerta.NewTblAlertaRow)

        If lblIdAlerta.Text <> "" Then
            ds.TblAlerta(0).idAlerta = lblIdAlerta.Text
        Else
            ds.TblAlerta(0).idAlerta = 0
        End If

        Try
            Dim mensajeError As ExceptionLogicaNegocio = New ExceptionLogicaNegocio()
            Dim error1 As ErrorLogicaNegocio = New ErrorLogicaNegocio()

            ' Only a new alert takes its funcionario from the dropdown; an existing alert gets its
            ' funcionarios through btnGuardarFuncionario instead.
            If ds.TblAlerta(0).idAlerta = 0 Then
                ' Each check fills ucErroresLN and throws at the first failure, so one attempt
                ' reports one message even though the error objects are shared.
                If drpFuncionario.SelectedValue = "" Then
                    error1.Descripcion = String.Format(GetLocalResourceObject("lblSeleccionFuncionarioObligatoria"))
                    mensajeError.agregarError(error1)
                    ucErroresLN.llenarErrores(mensajeError)
                    Throw mensajeError
                End If
                ds.TblAlerta(0).idFuncionario = drpFuncionario.SelectedValue
            End If

            If drpTipoAlerta.SelectedValue = "" Then
                error1.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblTipoAlertaObligatorio"))
                mensajeError.agregarError(error1)
                ucErroresLN.llenarErrores(mensajeError)
                Throw mensajeError
            End If

            If txtAsunto.Text = "" Then
                error1.Descripcion = String.Format(GetLocalResourceObject("lblAsuntoObligatorio"))
                mensajeError.agregarError(error1)
                ucErroresLN.llenarErrores(mensajeError)
                Throw mensajeError
            End If

            If txtMensajeAlerta.Text = "" Then
                error1.Descripcion = String.Format(GetLocalResourceObject("lblMensajeObligatorio"))
                mensajeError.agregarError(error1)
                ucErroresLN.llenarErrores(mensajeError)
                Throw mensajeError
            End If
            If txtFechaAlerta.Text = "" Then
                error1.Descripcion = String.Format(GetLocalResourceObject("lblFechaObligatoria"))
                mensajeError.agregarError(error1)
                ucErroresLN.llenarErrores(mensajeError)
                Throw mensajeError
            End If

            ' Both texts are parsed with the current culture; the comparison is strict, so an
            ' alert on the follow-up day passes and one on the day after is rejected.
            If Convert.ToDateTime(txtFechaAlerta.Text) > Convert.ToDateTime(lblFechaSeguimiento.Text) Then
                error1.Descripcion = String.Format(GetLocalResourceObject("lblFechaNoPermitida"))
                mensajeError.agregarError(error1)
                ucErroresLN.llenarErrores(mensajeError)
                Throw mensajeError
            End If


        Catch ex As Exception
            ucErroresLN.Visible = True
            Exit Sub
        End Try
        ' Values are copied only after validation has passed; enviada starts as False on every
        ' save, edits included.
        ds.TblAlerta(0).idAccionTratamiento = lblIdAccionTratamiento.Text
        ds.TblAlerta(0).idTipoAlerta = drpTipoAlerta.SelectedValue
        ds.TblAlerta(0).fechaAlerta = txtFechaAlerta.Text
        ds.TblAlerta(0).asuntoAlerta = txtAsunto.Text
        ds.TblAlerta(0).mensajeAlerta = txtMensajeAlerta.Text
        ds.TblAlerta(0).enviada = False

        Try
            ' The returned id goes into lblIdAlerta so that later funcionario additions attach to
            ' this alert.
            idAlerta = sge.GuardarAlertaAccionTratamiento(ds)
            lblIdAlerta.Text = idAlerta
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            ucErroresLN.Visible = False
            lblExito.Visible = True
            btnVolver.Visible = True
            btnCancelar.Visible = False
            btnGuardarAlerta.Visible = False
            btnAdicionarFuncionario.Visible = True
            btnGuardarFuncionario.Visible = False
            btnAdicionarAlerta.Visible = True
            lblArea.Visible = False
            lblCargo.Visible = False
            lblFuncionario.Visible = False
            lblAsteriscoFuncionario.Visible = False
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnCancelar.Visible = True
            btnGuardarAlerta.Visible = True
            btnVolver.Visible = False
            Exit Sub
        End Try
        ' Reached only after a successful save, since both failure paths exit early.
        obtenerFuncionariosAsociados(idAlerta)
        ocultarDrowDowns()
    End Sub

    ''' <summary>
    ''' Resets the page to create another alert under the same action: clearing lblIdAlerta makes
    ''' the next GuardarAlerta send 0 and therefore require a funcionario.
    ''' </summary>
    Protected Sub btnAdicionarAlerta_Click(sender As Object, e As System.EventArgs) Handles btnAdicionarAlerta.Click

        lblIdAlerta.Text = ""
        idAlerta = 0
        cargarTiposAlerta()
        cargarAreas()

        txtFechaAlerta.Text = ""
        txtAsunto.Text = ""
        txtMensajeAlerta.Text = ""
        btnAdicionarAlerta.Visible = True
        btnAdicionarAlerta.Visible = False
        btnAdicionarFuncionario.Visible = False

        lblExito.Visible = False
        ' The grid is hidden because the new alert has no funcionarios yet.
        gvListaFuncionarioAlertados.Visible = False
        mostrarDrowDowns()
        btnCancelar.Visible = True
        btnGuardarAlerta.Visible = True
        drpArea.SelectedValue = ""
        drpCargo.SelectedValue = ""
        drpFuncionario.SelectedValue = ""
    End Sub

    ''' <summary>
    ''' Clearing lblIdAlertaFuncionario makes the next save send 0, creating a new relation instead
    ''' of updating the one last opened from the grid.
    ''' </summary>
    Protected Sub btnAdicionarFuncionario_Click(sender As Object, e As System.EventArgs) Handles btnAdicionarFuncionario.Click

        lblIdAlertaFuncionario.Text = ""
        cargarAreas()
        mostrarDrowDowns()
        btnGuardarAlerta.Visible = False
        btnAdicionarFuncionario.Visible = False
        btnGuardarFuncionario.Visible = True
        drpCargo.SelectedValue = ""
        drpFuncionario.SelectedValue = ""

        lblExito.Visible = False
        gvListaFuncionarioAlertados.Visible = True
        lblArea.Visible = True
        lblCargo.Visible = True
        lblFuncionario.Visible = True
        lblAsteriscoFuncionario.Visible = True
    End Sub


    ''' <summary>
    ''' Saves one alert–funcionario relation; lblIdAlerta must hold an id, because it is converted
    ''' to Integer for the row.
    ''' </summary>
    Protected Sub btnGuardarFuncionario_Click(sender As Object, e As System.EventArgs) Handles btnGuardarFuncionario.Click

        Dim sge As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        Dim ds As DsAlerta = New DsAlerta()

        ds.TblAlerta.AddTblAlertaRow(ds.TblAlerta.NewTblAlertaRow)

        If lblIdAlertaFuncionario.Text <> "" Then
            ds.TblAlerta(0).idAlertaFuncionario = lblIdAlertaFuncionario.Text
        Else
            ds.TblAlerta(0).idAlertaFuncionario = 0
        End If

        ds.TblAlerta(0).idAlerta = lblIdAlerta.Text
        ' The relation takes whichever funcionario is selected in the cascade at the moment of the
        ' click.
        ds.TblAlerta(0).idFuncionario = drpFuncionario.SelectedValue
        Try
            sge.GuardarRelacionAlertaFuncionario(ds)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            ucErroresLN.Visible = False
            lblExito.Visible = True
            btnVolver.Visible = True

            btnCancelar.Visible = False
            btnGuardarAlerta.Visible = False
            btnAdicionarFuncionario.Visible = True
            btnGuardarFuncionario.Visible = False
            btnAdicionarAlerta.Visible = True
            lblArea.Visible = True
            lblCargo.Visible = True
            lblFuncionario.Visible = True
            lblAsteriscoFuncionario.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnCancelar.Visible = True
            btnGuardarAlerta.Visible = True
            btnVolver.Visible = False
            Exit Sub
        End Try
        ' Reloading through ConsultarAlerta refreshes both the form and the funcionario grid from
        ' the stored data.
        ConsultarAlerta(lblIdAlerta.Text)
        btnAdicionarAlerta.Visible = True

    End Sub

    'Mostrar los funcionarios alertados
    Protected Sub obtenerFuncionariosAsociados(ByVal idAlerta As Integer)

        Dim sgre As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim dsAlerta As DsAlerta = sgre.ConsultarFuncionariosAlertadosPorIdAlerta(idAlerta)
        gvListaFuncionarioAlertados.DataSource = dsAlerta
        gvListaFuncionarioAlertados.DataBind()
        gvListaFuncionarioAlertados.Visible = True
    End Sub

    Protected Sub cvValidadorFecha_ServerValidate(source As Object, args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvValidadorFecha.ServerValidate
        ' Server-side check of the date text through WebCambios; the result feeds Page.IsValid,
        ' which btnGuardarAlerta_Click tests.
        args.IsValid = WebCambios.FechaSinHoraEsValida(args.Value)
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As System.EventArgs) Handles btnVolver.Click
        ' Uses the fields that Page_Load restored from labels during this postback; the estudio id
        ' is taken straight from its label.
        Response.Redirect("ConfiguracionFuncionariosAT.aspx?IdEmpresa=" & idEmpresa & "&IdAccionTratamiento=" & idAccionTratamiento & "&TipoPlan=" & tipoPlan & "&idEstudio=" & lblIdEstudio.Text)
    End Sub

    Protected Sub btnCancelar_Click(sender As Object, e As System.EventArgs) Handles btnCancelar.Click
        ' The destination is read from the session key paginaVolver.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub drpArea_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles drpArea.SelectedIndexChanged
        ' An area change restarts the cascade and moves focus to the cargo list.
        cargarCargos()
        drpCargo.Focus()
    End Sub

    Protected Sub drpCargo_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles drpCargo.SelectedIndexChanged
        cargarFuncionarios()
        drpFuncionario.Focus()
    End Sub


    Protected Sub btnSeleccionarFecha_Click(sender As Object, e As System.EventArgs) Handles btnSeleccionarFecha.Click
        ' The calendar stays hidden until requested and hides again once a date is picked.
        cdFecha.Visible = True

    End Sub

    Protected Sub cdFecha_SelectionChanged(sender As Object, e As System.EventArgs) Handles cdFecha.SelectionChanged

        ' SelectedDate is turned into text with the current culture, and GuardarAlerta later
        ' parses that same text with Convert.ToDateTime.
        txtFechaAlerta.Text = cdFecha.SelectedDate()
        cdFecha.Visible = False

    End Sub

    Protected Sub cvMensajeAlerta_ServerValidate(source As Object, args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvMensajeAlerta.ServerValidate
        ' Validity comes from WebCambios, with txtMensajeAlerta.MaxLength as the limit; the
        ' message resource is formatted with that limit as its first argument, so the shown text
        ' states the maximum.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtMensajeAlerta.MaxLength)
        cvMensajeAlerta.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtMensajeAlerta.MaxLength)

    End Sub


End Class
