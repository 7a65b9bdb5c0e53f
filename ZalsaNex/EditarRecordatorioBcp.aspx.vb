Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls

Partial Public Class EditarRecordatorioBcp
    Inherits BasePage
    ''' <summary>
    ''' Each of these four ids is lost between requests; Page_Load refills them on every request
    ''' from the hidden labels lblIdEmpresa, lblIdAccionMejoramientoBcp and lblIdAlertaBcp, which
    ''' keep their text across postbacks.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idMonitoreoBcp As Integer
    Dim idAccionMejoramientoBcp As Integer
    Dim idAlertaBcp As Integer

    ''' <summary>
    ''' On the first request the query string decides the mode. IdEmpresa loads the company, its
    ''' monitoring record and its areas; IdAccionMejoramientoBcp alone opens a blank reminder for
    ''' that action; IdAlertaBcp loads an existing reminder and takes the action id from it. On
    ''' every request, postbacks included, the ids are then copied back from the labels so the click
    ''' handlers can use them.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request.Params("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                lblIdEmpresa.Text = idEmpresa
                CargarNombreEmpresa(idEmpresa)
                ' Val turns an empty or non-numeric text into 0 instead of throwing, so a company
                ' with no monitoring row does not stop the page from loading.
                idMonitoreoBcp = CInt(Val(ConsultarMonitoreoPorIdEmpresa(idEmpresa)))
                cargarAreas(idEmpresa)
            End If
            If Not IsNothing(Request.Params("IdAccionMejoramientoBcp")) Then
                idAccionMejoramientoBcp = Request("IdAccionMejoramientoBcp")
                lblIdAccionMejoramientoBcp.Text = idAccionMejoramientoBcp
                ConsultarDatosAccionMejoramiento(idAccionMejoramientoBcp)
                ' When IdAlertaBcp is also present, the block below runs afterwards and
                ' obtenerFuncionariosAlertados shows this label again, so it stays hidden only for
                ' a new reminder.
                lblEditarFuncionario.Visible = False
            End If
            If Not IsNothing(Request.Params("IdAlertaBcp")) Then
                idAlertaBcp = Request("IdAlertaBcp")
                lblIdAlertaBcp.Text = idAlertaBcp
                ' ConsultarRecordatorio already writes this label and also returns its text, so
                ' the assignment leaves the same value in place.
                lblIdAccionMejoramientoBcp.Text = ConsultarRecordatorio(idAlertaBcp)
                ' The label text is converted to Integer on the call; this loads the action's
                ' commitment date, which GuardarRecordatorio uses as the upper bound for the alert
                ' date.
                ConsultarDatosAccionMejoramiento(lblIdAccionMejoramientoBcp.Text)
            End If
        End If
        ' This runs on postbacks too; an empty label leaves the field at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdAccionMejoramientoBcp.Text <> "" Then
            idAccionMejoramientoBcp = lblIdAccionMejoramientoBcp.Text
        End If
        If lblIdAlertaBcp.Text <> "" Then
            idAlertaBcp = lblIdAlertaBcp.Text
        End If
    End Sub
    ''' <summary>
    ''' Consulta el nombre de empresa por el id y lo carga en la etiqueta de la pantalla
    ''' </summary>
    ''' <param name="IdEmpresa">Id de la empresa que s eva a consultar</param>
    ''' <remarks></remarks>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim tablaEmpresa As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row is read, so the id must match an existing company or the indexer
        ' throws.
        lblNombreEmpresa.Text = tablaEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub
    ''' <summary>
    ''' Consulta el monitoreo mas reciente por el Id de la empresa
    ''' </summary>
    ''' <param name="idEmpresa">Id de la empresa que esta haciendo el seguimiento</param>
    ''' <remarks></remarks>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim serviciosBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim tablaMonitoreoBcp As DsMonitoreoBcp = serviciosBcp.CargarMonitoreoActualDeBcp(idEmpresa)
        ' Without this check an empty result would throw on TblMonitoreoBcp(0); instead the label
        ' keeps its previous text.
        If tablaMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = tablaMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp
        End If
        Return lblIdMonitoreoBcp.Text
    End Function
    ''' <summary>
    ''' Carga las areas organizacionales en el interfaz
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <remarks></remarks>
    Private Sub cargarAreas(ByVal idEmpresa As Integer)
        Dim servicioEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim tablaAreasOrganizacionales As DsAreaOrganizacional = servicioEmpresa.ConsultarAreas(idEmpresa)
        drpArea.DataSource = tablaAreasOrganizacionales
        ' Text and value field names come from the typed dataset's column objects, so renaming a
        ' column in the dataset changes both without editing strings here.
        drpArea.DataTextField = tablaAreasOrganizacionales.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        drpArea.DataValueField = tablaAreasOrganizacionales.TblAreaOrganizacional.idAreaColumn.ColumnName
        drpArea.DataBind()
        ' Called after DataBind; drpArea_SelectedIndexChanged treats an empty selected value as
        ' "no area" and hides the employee grid.
        WebCambios.adicionaVacioADropDown(drpArea)
    End Sub
    ''' <summary>
    ''' Consulta los datos de la accion de mejoramiento
    ''' </summary>
    ''' <param name="idAccionMejoramientoBcp">Id de la accion de mejoramiento que se va a consultar</param>
    ''' <remarks></remarks>
    Protected Sub ConsultarDatosAccionMejoramiento(ByVal idAccionMejoramientoBcp As Integer)
        Dim serviciosBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim tablaAccionMejoramientoBcp As DsAccionMejoramientoBcp = serviciosBcp.ConsultaAccionMejoramientoBcpPorId(idAccionMejoramientoBcp)
        ' The commitment date goes into lblFechaSeguimiento as text and is parsed back with
        ' Convert.ToDateTime when saving; both conversions use the current culture.
        lblFechaSeguimiento.Text = CStr(tablaAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).fechaCompromiso)
    End Sub
    ''' <summary>
    ''' Consultar un recordatorio para modificarlo o visualizar los datos
    ''' </summary>
    ''' <param name="idAlertaBcp">Identificador de la alerta a consultar</param>
    ''' <remarks></remarks>
    Protected Function ConsultarRecordatorio(ByVal idAlertaBcp As Integer)
        Dim serviciosBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim tablaRecordatorio As DsRecordatorioBcp = serviciosBcp.ConsultarRecordatorioBcpPorId(idAlertaBcp)
        txtFechaAlerta.Text = CStr(tablaRecordatorio.TblRecordatorioBcp(0).fechaAlerta)
        txtMensajeAlerta.Text = tablaRecordatorio.TblRecordatorioBcp(0).mensajeAlerta
        txtAsunto.Text = tablaRecordatorio.TblRecordatorioBcp(0).asuntoAlerta
        lblIdAccionMejoramientoBcp.Text = tablaRecordatorio.TblRecordatorioBcp(0).idAccionMejoramientoBcp
        obtenerFuncionariosAlertados(idAlertaBcp)
        Return lblIdAccionMejoramientoBcp.Text
    End Function
    ''' <summary>
    ''' Consulta  los funcionarios alertados para mirar cuales se van a eliminar
    ''' </summary>
    ''' <param name="idAlertaBcp">Identificador de la alerta a consultar</param>
    ''' <remarks></remarks>
    Protected Sub obtenerFuncionariosAlertados(ByVal idAlertaBcp As Integer)
        Dim serviciosBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim tablaFuncionariosAlertados As DsRecordatorioBcp = serviciosBcp.ConsultarFuncionariosAlertadosPorRecordatorioBcp(idAlertaBcp)
        gvListaFuncionarioAlertados.DataSource = tablaFuncionariosAlertados
        gvListaFuncionarioAlertados.DataBind()
        gvListaFuncionarioAlertados.Visible = True
        lblEditarFuncionario.Visible = True
    End Sub
    ''' <summary>
    ''' Fills gvNuevosFuncionarios with the chosen area's employees; GuardarRecordatorio later reads
    ''' their chkFuncionario and lblIdFuncionario controls.
    ''' </summary>
    Protected Sub drpArea_SelectedIndexChanged(sender As Object, e As EventArgs) Handles drpArea.SelectedIndexChanged
        Dim servicioEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' The empty entry means no area, so the grid is hidden and no query runs.
        If drpArea.SelectedValue = "" Then
            gvNuevosFuncionarios.Visible = False
            Exit Sub
        End If
        Dim idAreaOrganizacional As Integer = drpArea.SelectedValue
        Dim tablaFuncionarios As DsFuncionario = servicioEmpresa.consultarFuncionariosPorArea(idAreaOrganizacional)
        gvNuevosFuncionarios.DataSource = tablaFuncionarios
        gvNuevosFuncionarios.DataBind()
        gvNuevosFuncionarios.Visible = True
        gvNuevosFuncionarios.Focus()
    End Sub
    Protected Sub btnSeleccionarFecha_Click(sender As Object, e As EventArgs) Handles btnSeleccionarFecha.Click
        cdFecha.Visible = True
        txtAsunto.Focus()
    End Sub
    Protected Sub cdFecha_SelectionChanged(sender As Object, e As EventArgs) Handles cdFecha.SelectionChanged
        ' The selected date is converted implicitly to text in the current culture;
        ' GuardarRecordatorio parses it back with Convert.ToDateTime under the same culture.
        txtFechaAlerta.Text = cdFecha.SelectedDate
        cdFecha.Visible = False
        txtAsunto.Focus()
    End Sub
    ''' <summary>
    ''' Se valida que el texto no sobrepase el numero maximo de caracteres permitido
    ''' </summary>
    ''' <param name="source"></param>
    ''' <param name="args"></param>
    ''' <remarks>Si la cantidad de caracteres es superior se lanza un error</remarks>
    Protected Sub cvMensajeAlerta_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvMensajeAlerta.ServerValidate
        ' Compares the typed length with the box's MaxLength. The message text is set whether or
        ' not the check passes, so it always shows the current limit.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtMensajeAlerta.MaxLength)
        cvMensajeAlerta.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtMensajeAlerta.MaxLength)
    End Sub
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        ' When any validator fails, the date format hint is shown and nothing is saved.
        If Me.Page.IsValid Then
            GuardarRecordatorio()
        Else
            lblFormatoFecha.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Builds a one-row reminder dataset and saves it, then saves one employee link row per row of
    ''' gvNuevosFuncionarios. An alert id of 0 marks a new reminder. Validation errors end the
    ''' method before anything is sent to the service.
    ''' </summary>
    Private Sub GuardarRecordatorio()
        Dim serviciosBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim tablaRecordatorio As New DsRecordatorioBcp
        tablaRecordatorio.TblRecordatorioBcp.AddTblRecordatorioBcpRow(tablaRecordatorio.TblRecordatorioBcp.NewTblRecordatorioBcpRow)
        ' An empty label means the page was opened without IdAlertaBcp and nothing has been saved
        ' yet, so the row is marked new with id 0.
        If lblIdAlertaBcp.Text <> "" Then
            tablaRecordatorio.TblRecordatorioBcp(0).idAlertaBcp = lblIdAlertaBcp.Text
        Else
            tablaRecordatorio.TblRecordatorioBcp(0).idAlertaBcp = 0
        End If
        ' Each check adds its message to the same exception, fills ucErroresLN and throws. The
        ' Catch below only makes the control visible and leaves, so at most one check's error is
        ' reported per click.
        Try
            Dim objetoExcepcion As New ExceptionLogicaNegocio
            Dim objetoError As New ErrorLogicaNegocio
            If txtAsunto.Text = "" Then
                objetoError.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblAsuntoObligatorio"))
                objetoExcepcion.agregarError(objetoError)
                ucErroresLN.llenarErrores(objetoExcepcion)
                Throw objetoExcepcion
            End If
            If txtMensajeAlerta.Text = "" Then
                objetoError.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblMensajeObligatorio"))
                objetoExcepcion.agregarError(objetoError)
                ucErroresLN.llenarErrores(objetoExcepcion)
                Throw objetoExcepcion
            End If

            If txtFechaAlerta.Text = "" Then
                objetoError.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "rfvFechaObligatoria"))
                objetoExcepcion.agregarError(objetoError)
                ucErroresLN.llenarErrores(objetoExcepcion)
                Throw objetoExcepcion
            End If
            ' The comparison is strict: an alert on the commitment date itself passes, while an
            ' alert one day later is rejected. Text that cannot be parsed as a date throws here,
            ' and the Catch below ends the save.
            If Convert.ToDateTime(txtFechaAlerta.Text) > Convert.ToDateTime(lblFechaSeguimiento.Text) Then
                objetoError.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblFechaNoPermitida"))
                objetoExcepcion.agregarError(objetoError)
                ucErroresLN.llenarErrores(objetoExcepcion)
                Throw objetoExcepcion
            End If
            'ACONTINUACION SE VALIDA QUE SI ES UN NUEVO RECORDATORIO, EXISTA SI O SI UN FUNCIONARIO ALERTADO
            'Se valida si ADICIONARON FUNCIONARIOS ALERTADOS
            If tablaRecordatorio.TblRecordatorioBcp(0).idAlertaBcp = 0 Then
                ' The loop stops at the first checked row. Header and footer rows are skipped
                ' because only data rows contain the checkbox.
                For Each tabla As GridViewRow In gvNuevosFuncionarios.Rows
                    If tabla.RowType = DataControlRowType.DataRow Then
                        Dim seleccion As CheckBox = tabla.FindControl("chkFuncionario")
                        Dim lblId = CType(tabla.FindControl("lblIdFuncionario"), Label)
                        If seleccion.Checked = True Then
                            lblHayFuncionario.Text = "True"
                            Exit For
                        End If
                    End If
                Next
                ' lblHayFuncionario holds the text "True" once a checked employee has been found;
                ' any other text means no employee was chosen.
                If lblHayFuncionario.Text <> "True" Then
                    objetoError.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblSeleccionFuncionarioObligatoria"))
                    objetoExcepcion.agregarError(objetoError)
                    ucErroresLN.llenarErrores(objetoExcepcion)
                    Throw objetoExcepcion
                End If
            End If
        Catch ex As Exception
            ucErroresLN.Visible = True
            Exit Sub
        End Try

        ' The label and text box strings are converted implicitly to the typed columns;
        ' fechaAlerta uses the current culture, as the parse above did.
        tablaRecordatorio.TblRecordatorioBcp(0).idAccionMejoramientoBcp = lblIdAccionMejoramientoBcp.Text
        tablaRecordatorio.TblRecordatorioBcp(0).fechaAlerta = txtFechaAlerta.Text
        tablaRecordatorio.TblRecordatorioBcp(0).asuntoAlerta = txtAsunto.Text
        tablaRecordatorio.TblRecordatorioBcp(0).mensajeAlerta = txtMensajeAlerta.Text
        tablaRecordatorio.TblRecordatorioBcp(0).enviada = False
        Dim i As Integer
        Try
            ' The id returned by the service is kept in the label, so later row commands use it,
            ' and a second save on this page sends a nonzero id and skips the new-reminder check.
            lblIdAlertaBcp.Text = serviciosBcp.GuardarRecordatorioBcp(tablaRecordatorio)
            Dim tablaRelacion As New DsRecordatorioBcp
            'HACE LA RELACION DE CADA FUNCIONARIO CON EL RECORDATORIO
            For Each tabla As GridViewRow In gvNuevosFuncionarios.Rows
                If tabla.RowType = DataControlRowType.DataRow Then
                    Dim seleccion As CheckBox = tabla.FindControl("chkFuncionario")
                    Dim lblId = CType(tabla.FindControl("lblIdFuncionario"), Label)
                    
                    tablaRelacion.TblRecordatorioBcp.AddTblRecordatorioBcpRow(tablaRelacion.TblRecordatorioBcp.NewTblRecordatorioBcpRow)
                    ' i counts only data rows, so it always points at the row just added to
                    ' tablaRelacion.
                    tablaRelacion.TblRecordatorioBcp(i).idAlertaBcp = lblIdAlertaBcp.Text
                    tablaRelacion.TblRecordatorioBcp(i).idFuncionario = lblId.Text
                    tablaRelacion.TblRecordatorioBcp(i).seleccion = seleccion.Checked
                    
                    i += 1
                End If
            Next
            serviciosBcp.GuardarFuncionariosAlertados(tablaRelacion)
            'En caso de exito visualizar el botn para regresar a las acciones de mejoramiento y
            'mostrar mensaje de exito
            
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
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
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnCancelar.Visible = True
            btnVolver.Visible = False
            Exit Sub
        End Try
        ' Reached only after a successful save, so the alerted-employee grid reflects the links
        ' just stored.
        obtenerFuncionariosAlertados(lblIdAlertaBcp.Text)
    End Sub
    ''' <summary>
    ''' Elimina la relacion con el funcionario a la alerta
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub gvListaFuncionarioAlertados_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaFuncionarioAlertados.RowCommand
        Dim serviciosBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Try
            If e.CommandName = "ELIMINARFUNCIONARIOALERTA" Then
                ' CommandArgument is converted implicitly to Integer; it holds the employee id.
                Dim idFuncionario As Integer = e.CommandArgument
                ' The link is removed for the reminder id held in lblIdAlertaBcp, and the grid is
                ' rebound from the service rather than edited in place.
                serviciosBcp.EliminarRelacionRecordatorioFuncionario(idFuncionario, lblIdAlertaBcp.Text)
                obtenerFuncionariosAlertados(lblIdAlertaBcp.Text)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' idEmpresa and idAccionMejoramientoBcp are available here because Page_Load copies them
        ' back from the labels on every postback.
        Response.Redirect("IngresarPlaneacionSeguimiento.aspx?IdEmpresa=" & idEmpresa & "&IdAccionMejoramientoBcp=" & idAccionMejoramientoBcp)
    End Sub
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' The target page comes from the session key "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnAdicionar_Click(sender As Object, e As EventArgs) Handles btnAdicionar.Click
        ' IdAlertaBcp is left out of the query string, so the page reopens as a blank new reminder
        ' for the same company and action.
        Response.Redirect("EditarRecordatorioBcp.aspx" & "?IdEmpresa=" & idEmpresa & "&IdAccionMejoramientoBcp=" & idAccionMejoramientoBcp)
    End Sub

End Class
