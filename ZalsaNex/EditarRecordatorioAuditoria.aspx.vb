Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Class EditarRecordatorioAuditoria
    Inherits BasePage
    ''' <summary>
    ''' These fields do not survive a postback by themselves, so Page_Load rebuilds them on every
    ''' request from the hidden labels. The labels keep their text in view state.
    ''' </summary>
    Private idEmpresa As Integer
    Private idPlanAuditoria As Integer
    Private idAccionMejoramientoAuditoria As Integer
    Private idRecordatorioAuditoria As Integer


    ''' <summary>
    ''' On the first request the ids come from the query string. A company id loads the company name
    ''' and its areas. An action id loads the follow-up date. A reminder id loads the reminder,
    ''' whose own action id then loads the follow-up date. On every request, postbacks included, the
    ''' three fields are then restored from the labels.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Aca se inicializa el control que maneja los errores
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            'Si ya hay guardado una empresa
            If Not IsNothing(Request.Params("IdEmpresa")) Then
                ' The query value is converted implicitly to Integer, so a non-numeric value
                ' raises an exception here.
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = idEmpresa
                CargarNombreEmpresa(idEmpresa)
                cargarAreas(idEmpresa)
            End If

            If Not IsNothing(Request.Params("IdAccionMejoramientoAuditoria")) Then
                idAccionMejoramientoAuditoria = Request("IdAccionMejoramientoAuditoria")
                lblIdAccionMejoramientoAuditoria.Text = idAccionMejoramientoAuditoria

                ConsultarDatosAccionMejoramiento(idAccionMejoramientoAuditoria)

                ' When a reminder id is also present, the branch below calls
                ' obtenerFuncionariosAlertados, which shows this label again. The reminder branch
                ' therefore decides the final visibility.
                lblEditarFuncionario.Visible = False

            End If
            'Cuando se da click en editar funcionario
            If Not IsNothing(Request.Params("IdRecordatorioAuditoria")) Then
                idRecordatorioAuditoria = Request("IdRecordatorioAuditoria")
                lblIdRecordatorioAuditoria.Text = idRecordatorioAuditoria
                ' The action id is taken from the stored reminder and replaces any value passed in
                ' the query. This way the follow-up date always belongs to the reminder's own
                ' action.
                lblIdAccionMejoramientoAuditoria.Text = ConsultarRecordatorio(idRecordatorioAuditoria)
                ConsultarDatosAccionMejoramiento((lblIdAccionMejoramientoAuditoria.Text))

            End If

        End If

        ' An empty label leaves the field at 0, and that 0 is what btnVolver_Click and
        ' btnAdicionar_Click put into their redirect URLs.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If

        If lblIdAccionMejoramientoAuditoria.Text <> "" Then
            idAccionMejoramientoAuditoria = CType(lblIdAccionMejoramientoAuditoria.Text, Integer)
        End If

        If lblIdRecordatorioAuditoria.Text <> "" Then
            idRecordatorioAuditoria = CType(lblIdRecordatorioAuditoria.Text, Integer)
        End If

    End Sub

    'Carga el nombre de la empresa
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        'Carga la lógica de la empresa
        Dim ln As IConfiguracionEmpresa
        ln = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        'Asigna la empresa llena
        Dim dsEmpresa As DsEmpresa = ln.CargarEmpresa(IdEmpresa)
        ' The company must exist: row 0 of the result is read without checking the row count.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub cargarAreas(ByVal idEmpresa As Integer)

        Dim gestorEmpresa As IConfiguracionEmpresa
        Dim dsAreas As DsAreaOrganizacional
        gestorEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        dsAreas = gestorEmpresa.ConsultarAreas(idEmpresa)

        'Cargo el combo con las areas
        drpArea.DataSource = dsAreas
        ' The area name is the visible text and the area id is the value.
        ' drpArea_SelectedIndexChanged later converts that value to an Integer.
        drpArea.DataTextField = dsAreas.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        drpArea.DataValueField = dsAreas.TblAreaOrganizacional.idAreaColumn.ColumnName
        drpArea.DataBind()

        'Adiciono valor vacio inicial
        WebCambios.adicionaVacioADropDown(drpArea)
    End Sub


    ''' <summary>
    ''' Puts the action's commitment date into lblFechaSeguimiento. GuardarRecordatorio rejects any
    ''' alert date later than this value, so the label must be filled before a save.
    ''' </summary>
    Protected Sub ConsultarDatosAccionMejoramiento(ByVal idAccionMejoramientoAuditoria As Integer)
        Dim ln As IAuditoriaSGR
        Dim dsAuditoria As DsAccionMejoramientoCapitulo
        'consulta el objeto auditoria a editar
        ln = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        dsAuditoria = ln.ConsultaAccionMejoramientoCumplNormaPorId(idAccionMejoramientoAuditoria)
        ' The date is kept as label text and read back with Convert.ToDateTime when saving. Both
        ' conversions therefore depend on the current culture.
        lblFechaSeguimiento.Text = dsAuditoria.TblAccionMejoramientoCapitulo(0).fechaCompromiso

    End Sub

    ''' <summary>
    ''' Copies the stored reminder into the form and fills the alerted staff grid. It then returns
    ''' the reminder's action id as text. With no declared return type, the function returns Object.
    ''' </summary>
    Protected Function ConsultarRecordatorio(ByVal idRecordatorioAuditoria As Integer)
        Dim ln As IAuditoriaSGR
        Dim dsAuditoria As DsRecordatorioAuditoria
        'consulta el objeto auditoria a editar
        ln = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        dsAuditoria = ln.ConsultarRecordatorioAuditoriaCumplNormasPorId(idRecordatorioAuditoria)
        txtFechaAlerta.Text = dsAuditoria.TblRecordatorioAuditoria(0).fechaAlerta
        txtMensajeAlerta.Text = dsAuditoria.TblRecordatorioAuditoria(0).mensajeAlerta
        txtAsunto.Text = dsAuditoria.TblRecordatorioAuditoria(0).asuntoAlerta
        ' The caller assigns the returned value to this same label, so both writes leave the same
        ' id.
        lblIdAccionMejoramientoAuditoria.Text = dsAuditoria.TblRecordatorioAuditoria(0).idAccionMejoramientoAuditoria

        obtenerFuncionariosAlertados(idRecordatorioAuditoria)

        Return (lblIdAccionMejoramientoAuditoria.Text)
    End Function

    'aqui se revisa si existen recordatorios para esta auditoria
    Protected Sub obtenerFuncionariosAlertados(ByVal idRecordatorioAuditoria As Integer)
        Dim ln As IAuditoriaSGR
        Dim dsRecordatorio As DsRecordatorioAuditoria

        ln = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        dsRecordatorio = ln.ConsultarFuncionariosAlertadosPorRecordatorioAccionMejCumplNormas(idRecordatorioAuditoria)

        gvListaFuncionarioAlertados.DataSource = dsRecordatorio
        gvListaFuncionarioAlertados.DataBind()
        gvListaFuncionarioAlertados.Visible = True
        lblEditarFuncionario.Visible = True
    End Sub


    ''' <summary>
    ''' Lists the staff of the chosen area in gvNuevosFuncionarios, each with a checkbox.
    ''' GuardarRecordatorio later reads these rows to decide who is alerted.
    ''' </summary>
    Protected Sub drpArea_SelectedIndexChanged(sender As Object, e As EventArgs) Handles drpArea.SelectedIndexChanged

        'Consultar gestor empresa
        Dim ln As IConfiguracionEmpresa
        ln = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' The blank entry has an empty value, which would fail the Integer conversion on the next
        ' step. So a blank choice hides the grid and returns first.
        If drpArea.SelectedValue = "" Then
            gvNuevosFuncionarios.Visible = False
            Exit Sub
        End If
        Dim IdArea As Integer = drpArea.SelectedValue
        Dim dsFuncionarios As DsFuncionario
        dsFuncionarios = ln.consultarFuncionariosPorArea(IdArea)

        gvNuevosFuncionarios.DataSource = dsFuncionarios
        gvNuevosFuncionarios.DataBind()
        gvNuevosFuncionarios.Visible = True
        gvNuevosFuncionarios.Focus()

    End Sub

    Protected Sub btnSeleccionarFecha_Click(sender As Object, e As EventArgs) Handles btnSeleccionarFecha.Click
        ' The calendar stays hidden until requested, and cdFecha_SelectionChanged hides it again
        ' after a date is picked.
        cdFecha.Visible = True
        txtAsunto.Focus()

    End Sub

    Protected Sub cdFecha_SelectionChanged(sender As Object, e As EventArgs) Handles cdFecha.SelectionChanged
        ' The Date is turned into text in the current culture's format, which is the format
        ' Convert.ToDateTime expects when saving.
        txtFechaAlerta.Text = cdFecha.SelectedDate
        cdFecha.Visible = False
        txtAsunto.Focus()
    End Sub

    Protected Sub cvMensajeAlerta_ServerValidate(source As Object, args As ServerValidateEventArgs) Handles cvMensajeAlerta.ServerValidate
        ' Compares the entered length with the text box's MaxLength. The message is rebuilt each
        ' time, so the limit it shows always follows MaxLength.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtMensajeAlerta.MaxLength)
        cvMensajeAlerta.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtMensajeAlerta.MaxLength)
    End Sub

    ''' <summary>
    ''' Page.IsValid includes cvMensajeAlerta. When any validator fails, only the date format hint
    ''' is shown and nothing is saved.
    ''' </summary>
    Protected Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        'Valida los campos obligatorios
        If Me.Page.IsValid Then
            GuardarRecordatorio()
        Else
            lblFormatoFecha.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' First validates the subject, the message and the alert date, and for a new reminder checks
    ''' that at least one staff member is ticked. It then saves the reminder and keeps the returned
    ''' id. Next it saves every listed staff row with its tick state, and finally refreshes the
    ''' alerted grid.
    ''' </summary>
    Private Sub GuardarRecordatorio()
        Dim ln As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsRecordatorio As New DsRecordatorioAuditoria
        ' A single row is added so that index 0 exists for every assignment below.
        dsRecordatorio.TblRecordatorioAuditoria.AddTblRecordatorioAuditoriaRow(dsRecordatorio.TblRecordatorioAuditoria.NewTblRecordatorioAuditoriaRow)

        If lblIdRecordatorioAuditoria.Text <> "" Then
            dsRecordatorio.TblRecordatorioAuditoria(0).idRecordatorioAuditoria = CType(lblIdRecordatorioAuditoria.Text, Integer)
        Else
            ' Within this method, an id of 0 is what separates a new reminder from an edit.
            dsRecordatorio.TblRecordatorioAuditoria(0).idRecordatorioAuditoria = 0
        End If

        ' Each check fills ucErroresLN before throwing. The first failing check therefore stops
        ' the rest, and the Catch only has to show the control.
        Try
            'Validar Campos'

            Dim errorln As New ExceptionLogicaNegocio
            Dim error1 As New ErrorLogicaNegocio

            'validar que el asunto no este en blanco
            If txtAsunto.Text = "" Then

                error1.Descripcion = String.Format(Me.GetGlobalResourceObject("Idioma", "lblAsuntoObligatorio"))
                errorln.agregarError(error1)
                ucErroresLN.llenarErrores(errorln)

                Throw (errorln)
            End If

            'validar que el mensaje no este en blanco
            If txtMensajeAlerta.Text = "" Then
                error1.Descripcion = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMensajeObligatorio"))
                errorln.agregarError(error1)
                ucErroresLN.llenarErrores(errorln)

                Throw (errorln)
            End If

            'validar que la fecha no esté vacío

            If txtFechaAlerta.Text = "" Then
                error1.Descripcion = String.Format(Me.GetGlobalResourceObject("Idioma", "rfvFechaObligatoria"))
                errorln.agregarError(error1)
                ucErroresLN.llenarErrores(errorln)

                Throw (errorln)
            End If
            'validar que la fecha no sea mas tarde que la fechaSeguimiento
            If Convert.ToDateTime(txtFechaAlerta.Text) > Convert.ToDateTime(lblFechaSeguimiento.Text) Then
                error1.Descripcion = String.Format(Me.GetGlobalResourceObject("Idioma", "lblFechaNoPermitida"))
                errorln.agregarError(error1)
                ucErroresLN.llenarErrores(errorln)

                Throw (errorln)
            End If

            ' Only a new reminder requires a ticked staff member; an edit can be saved with none
            ' ticked.
            If dsRecordatorio.TblRecordatorioAuditoria(0).idRecordatorioAuditoria = 0 Then

                ' The label works as a flag, and the loop stops at the first ticked data row.
                lblHayFuncionario.Text = ""
                For Each fila As GridViewRow In gvNuevosFuncionarios.Rows
                    If fila.RowType = DataControlRowType.DataRow Then
                        Dim chkBox As CheckBox = CType(fila.FindControl("chkFuncionario"), CheckBox)
                        Dim lblidFuncionario As Label = CType(fila.FindControl("lblIdFuncionario"), Label)
                        If chkBox.Checked Then
                            lblHayFuncionario.Text = "True"
                            Exit For
                        End If
                    End If
                Next fila

                If lblHayFuncionario.Text <> "True" Then
                    'levantar una exception
                    error1.Descripcion = String.Format(Me.GetGlobalResourceObject("Idioma", "lblSeleccionFuncionarioObligatoria"))
                    errorln.agregarError(error1)
                    ucErroresLN.llenarErrores(errorln)

                    Throw (errorln)
                End If
            End If

        Catch exc As Exception
            'si existe exeption, se mostraran los mensajes de error
            If Not TypeOf exc Is ExceptionLogicaNegocio Then
                Dim errorExc As New ExceptionLogicaNegocio
                Dim errorDesc As New ErrorLogicaNegocio
                errorDesc.Descripcion = exc.Message
                errorExc.agregarError(errorDesc)
                ucErroresLN.llenarErrores(errorExc)
            End If
            ucErroresLN.Visible = True
            ' Leaves before anything is written to the service.
            Exit Sub
            'Finalizar validaciones
        End Try

        'Asigna los datos visitados al objeto
        dsRecordatorio.TblRecordatorioAuditoria(0).idAccionMejoramientoAuditoria = CType(lblIdAccionMejoramientoAuditoria.Text, Integer)
        ' These conversions run outside both Try blocks, so a failure here is not caught by this
        ' method.
        dsRecordatorio.TblRecordatorioAuditoria(0).fechaAlerta = CType(txtFechaAlerta.Text, Date)
        dsRecordatorio.TblRecordatorioAuditoria(0).asuntoAlerta = txtAsunto.Text
        dsRecordatorio.TblRecordatorioAuditoria(0).mensajeAlerta = txtMensajeAlerta.Text
        dsRecordatorio.TblRecordatorioAuditoria(0).enviada = False

        'Guarda el objeto
        '------------
        Try

            ' The service's result is kept as the reminder id. The staff rows below refer to it,
            ' and a later save on this page sends it as a non-zero id, so it counts as an edit.
            lblIdRecordatorioAuditoria.Text = ln.GuardarRecordatorioAudCumplNorma(dsRecordatorio)

            'Recorrer la grilla de funcionarios alertados para adicionarlos al Recordatorio de Auditoria que se va a guardar
            Dim dsFuncionarioAlertado As New DsRecordatorioAuditoria
            ' intFila starts at 0. It grows only when a data row is added, so it always points at
            ' the row just appended.
            Dim intFila As Integer
            For Each fila As GridViewRow In gvNuevosFuncionarios.Rows
                If fila.RowType = DataControlRowType.DataRow Then
                    Dim chkBox As CheckBox = CType(fila.FindControl("chkFuncionario"), CheckBox)
                    Dim lblidFuncionario As Label = CType(fila.FindControl("lblIdFuncionario"), Label)

                    dsFuncionarioAlertado.TblRecordatorioAuditoria.AddTblRecordatorioAuditoriaRow(dsFuncionarioAlertado.TblRecordatorioAuditoria.NewTblRecordatorioAuditoriaRow)
                    dsFuncionarioAlertado.TblRecordatorioAuditoria(intFila).idRecordatorioAuditoria = CType(lblIdRecordatorioAuditoria.Text, Integer)
                    dsFuncionarioAlertado.TblRecordatorioAuditoria(intFila).idFuncionario = CType(lblidFuncionario.Text, Integer)
                    ' Unticked rows are sent too, with seleccion False. For example, three listed
                    ' staff with one ticked produce three rows, only one of them True.
                    dsFuncionarioAlertado.TblRecordatorioAuditoria(intFila).seleccion = chkBox.Checked

                    intFila += 1
                End If
            Next fila
            'llama al metodo que guarda los funcionarios lertados ligados al recordatorio
            ln.GuardarFuncionariosAlertadosEnAudCumplNormas(dsFuncionarioAlertado)

            ' On success, the area and staff pickers are hidden and the Volver and Adicionar
            ' buttons are shown.
            lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))
            ucErroresLN.Visible = False
            lblExito.Visible = True
            btnVolver.Visible = True
            btnCancelar.Visible = False
            btnAdicionar.Visible = True

            lblArea.Visible = False
            lblFuncionario.Visible = False
            lblAsteriscoFuncionario.Visible = False
            gvNuevosFuncionarios.Visible = False
            drpArea.Visible = False
            lblAdicionarFuncionarios.Visible = False

        Catch ex As ExceptionLogicaNegocio
            ' A business error from the service keeps the user on the page with Cancelar
            ' available. Other exception types are not caught here.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnCancelar.Visible = True
            btnVolver.Visible = False
            Exit Sub
        End Try

        ' Reached only after a successful save, because both failure paths leave with Exit Sub.
        obtenerFuncionariosAlertados(CType(lblIdRecordatorioAuditoria.Text, Integer))
    End Sub


    '-------------------guardar funcionario a editar--------------------------

    Protected Sub gvListaFuncionarioAlertados_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvListaFuncionarioAlertados.RowCommand
        ' Removes a staff member from the reminder by sending one row with seleccion False through
        ' the same save call used for adding staff.
        Dim ln As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Try
            If e.CommandName = "ELIMINARFUNCIONARIOALERTA" Then

                ' CommandArgument is converted implicitly, so the grid must supply the staff id as
                ' that argument.
                Dim idFuncionarioAEliminar As Integer = e.CommandArgument
                ' The variable is declared As Object, so the members used on the following lines
                ' are resolved at run time.
                Dim dsRecordatorioEl As Object = New DsRecordatorioAuditoria()
                'Elimina funcionario alertado
                dsRecordatorioEl.TblRecordatorioAuditoria.AddTblRecordatorioAuditoriaRow(dsRecordatorioEl.TblRecordatorioAuditoria.NewTblRecordatorioAuditoriaRow)
                ' The label text is converted to the column's type at run time. An empty label
                ' makes this throw outside the ExceptionLogicaNegocio catch.
                dsRecordatorioEl.TblRecordatorioAuditoria(0).idRecordatorioAuditoria = lblIdRecordatorioAuditoria.Text
                dsRecordatorioEl.TblRecordatorioAuditoria(0).idFuncionario = idFuncionarioAEliminar
                dsRecordatorioEl.TblRecordatorioAuditoria(0).seleccion = False

                ln.GuardarFuncionariosAlertadosEnAudCumplNormas(dsRecordatorioEl)
                ' Reloads the grid from the stored state after the change.
                obtenerFuncionariosAlertados(CType(lblIdRecordatorioAuditoria.Text, Integer))

            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Builds the URL from the fields restored in Page_Load; an empty label turns into 0 in the
        ' URL.
        Response.Redirect("IngresarPlaneacionSegAccionMejoramiento.aspx?IdEmpresa=" & idEmpresa & "&IdAccionMejoramientoAuditoria=" & idAccionMejoramientoAuditoria)
    End Sub

    Protected Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' The destination is read from the session value paginaVolver; this page never sets it.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnAdicionar_Click(sender As Object, e As EventArgs) Handles btnAdicionar.Click
        ' Reopens this page without a reminder id, so it starts empty for a new reminder on the
        ' same action.
        Response.Redirect("EditarRecordatorioAuditoria.aspx?IdEmpresa=" & idEmpresa & "&IdAccionMejoramientoAuditoria=" & idAccionMejoramientoAuditoria)
    End Sub

End Class
