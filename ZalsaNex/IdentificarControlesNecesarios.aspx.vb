#Region "Referencias"

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos

#End Region

Partial Class IdentificarControlesNecesarios
    Inherits BasePage

#Region "Variables"
    ''' <summary>
    ''' Page fields hold no value between requests because the page object is built anew each time;
    ''' Page_Load copies the ids back from the hidden labels so that the event handlers, which run
    ''' after Load, can read them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idEstudioAmenaza As Integer
    Dim idUsuario As Integer
    ''' <summary>
    ''' Set only by obtenerNombreEmpresaAndEstudio when the loaded study is not finished, and read
    ''' by ManejarEstadosIdentificarControlesNecesarios, so the former must run first within the
    ''' same request.
    ''' </summary>
    Dim actualizarEstado As Boolean
#End Region

#Region "Procedimientos"

    ''' <summary>
    ''' Evento cuando carga la pagina presente.
    ''' Validacion de Contrasena y Usuario.
    ''' Llenar datos y parametros generales.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim objDaoEstudioAmenazaControl As DaoEstudioAmenazaControl

        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' The study id from the query string is kept in a label so it survives postbacks; the
            ' label is the source that the later steps convert back to an integer.
            lblIdEstudio.Text = Request("IdEstudio")

            objDaoEstudioAmenazaControl = New DaoEstudioAmenazaControl
            ' Runs once on first load, before any grid is filled, so the scenario, threat and
            ' control data are brought up to date for the study first; the IdEstudio query value
            ' must be a valid integer or this conversion raises an exception.
            objDaoEstudioAmenazaControl.ActualizaEscenarioAmenazaControl(CType(lblIdEstudio.Text, Integer))

            If Not IsNothing(Request("IdEmpresa")) Then
                ' When IdEmpresa is absent the field keeps its default of 0, and that 0 is what
                ' lands in lblIdEmpresa.
                idEmpresa = Request("IdEmpresa")
            End If

            lblIdEmpresa.Text = idEmpresa

            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                ' Obtener nobre de la empresa y nombre del estudio
                obtenerNombreEmpresaAndEstudio(idEstudio)

                ' The scenario list must be bound before CargarAmenaza, because the threat query
                ' and the control query both read drpEscenario.SelectedValue.
                ListarEscenario()

                'Carga las amenazas
                CargarAmenaza()

                ' All detail loading is skipped when the first scenario has no threats, leaving
                ' the control and threat detail boxes empty.
                If gvAmenaza.Rows.Count > 0 Then
                    'Carga la grilla de los controles existentes, dependiendo de las seleccion
                    LlenarDatosControles(idEmpresa, gvAmenaza.DataKeys(0).Value, drpEscenario.SelectedValue)

                    'Carga el detalle de un control 
                    If gvListaControles.Rows.Count > 0 Then
                        ' Cell 1 of each control row holds the control id as text; it is trimmed
                        ' before the integer conversion.
                        VerDetalleControl(CInt(gvListaControles.Rows(0).Cells(1).Text.Trim))
                    End If

                    'Carga el detalle de la amenaza
                    VerDetalleAmenaza(CInt(gvAmenaza.Rows(0).Cells(1).Text.Trim))
                End If

                'Manejar estados del paso 4.1
                ManejarEstadosIdentificarControlesNecesarios(idEstudio)
            End If

            ' An explicit IdEstudioAmenaza in the query string replaces the first-row threat id
            ' that CargarAmenaza stored in the label, and the control grid is rebound for that
            ' threat.
            If Not IsNothing(Request("IdEstudioAmenaza")) Then
                idEstudioAmenaza = Request("IdEstudioAmenaza")
                lblIdEstudioAmenaza.Text = idEstudioAmenaza
                'Carga los Controles
                LlenarDatosControles(idEmpresa, idEstudioAmenaza, drpEscenario.SelectedValue)
            End If
        End If

        ' These three blocks run on every request, including postbacks, restoring the ids from the
        ' labels; an empty label leaves the field at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

        If lblIdEstudioAmenaza.Text <> "" Then
            idEstudioAmenaza = CInt(lblIdEstudioAmenaza.Text)
        End If

        ' The local resource text is a format string whose placeholder receives the study id.
        lblRelacionEstudioAmenazaControl.Text = String.Format(Me.GetLocalResourceObject("lblRelacionEstudioAmenazaControl"), lblIdEstudio.Text)
        ' Runs on every request, so the read-only exclusion is applied again each time the page is
        ' built.
        habilitarControles()

    End Sub

    ''' <summary>
    ''' For profile id 6 the report drop-down is added to the BasePage collection
    ''' ControlesExcluidosReadOnly; the function returns that collection, typed as Object because no
    ''' return type is declared.
    ''' </summary>
    Public Function habilitarControles()
        Dim objSesion As Sesion
        ' Assumes the session entry is present; a missing entry leaves objSesion as Nothing and
        ' reading IdPerfil then fails.
        objSesion = Session(DATOS_SESION)

        If objSesion.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(drpReportes)
        End If

        Return ControlesExcluidosReadOnly
    End Function

    ''' <summary>
    ''' Carga el DataGrid con las amenazas que 
    ''' correspondan.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CargarAmenaza()
        Dim objDaoEstudioAmenazaControl As DaoEstudioAmenazaControl
        Dim dsAmenazas As DataSet

        objDaoEstudioAmenazaControl = New DaoEstudioAmenazaControl
        ' The threats are filtered by company, study and the scenario selected in the drop-down;
        ' all three labels must hold integers.
        dsAmenazas = objDaoEstudioAmenazaControl.AmenazaParaAsignarControl(
            CInt(lblIdEmpresa.Text),
            CInt(lblIdEstudio.Text),
            CInt(drpEscenario.SelectedValue))

        gvAmenaza.DataSource = dsAmenazas
        gvAmenaza.DataBind()
        ' Selects the first row, so after any rebind the selection starts at the top regardless of
        ' what was selected before.
        gvAmenaza.SelectedIndex = 0
        If gvAmenaza.DataKeys.Count > 0 Then
            ' The first row's key becomes the current study-threat id; an empty label is the
            ' signal that GuardarControles and btnGuardarNohayControl_Click check before saving.
            lblIdEstudioAmenaza.Text = gvAmenaza.DataKeys(0).Value
        Else
            lblIdEstudioAmenaza.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Llena el datagrid de los controles relacionados con las amenazas
    ''' y el numeral 4.1 de identificar los controles necesarios
    ''' </summary>
    ''' <param name="idEmpresa"></param>
    ''' <param name="idEstudioAmenaza"></param>
    ''' <remarks></remarks>
    Private Sub LlenarDatosControles(ByVal idEmpresa As Integer, ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer)
        ' Declaraciones
        Dim objDaoEstudioAmenazaControl As DaoEstudioAmenazaControl
        Dim ds As DataSet

        objDaoEstudioAmenazaControl = New DaoEstudioAmenazaControl
        ' lblIdEstudio.Text is converted implicitly to the integer parameter; the two trailing
        ' empty strings are where btnBuscarControles_Click passes a code or a description text.
        ds = objDaoEstudioAmenazaControl.ControlesPorAmenaza(idEmpresa, lblIdEstudio.Text, idEstudioAmenaza, idEstudioEscenario, "", "")

        gvListaControles.DataSource = ds
        ' DataBind raises gvListaControles_RowDataBound for each row, which ticks the controls
        ' already related and may refresh the control detail.
        gvListaControles.DataBind()
    End Sub

    ''' <summary>
    ''' muestra el detalle de un control que haya sido previamente
    ''' seleccionado de la lista.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub chkSeleccionarControl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        lblExito.Visible = False

        Dim chkSeleccionarControles As CheckBox = CType(sender, CheckBox)
        ' The check box sits inside a grid row, so its naming container is that row, and the row
        ' is used to reach the row's own hidden control-id label.
        Dim gvr As GridViewRow = CType(chkSeleccionarControles.NamingContainer, GridViewRow)
        Dim lblIdControl As Label = CType(gvr.FindControl("lblIdControl"), Label)

        ' Unticking leaves the detail box as it was; only ticking shows the chosen control's text.
        If chkSeleccionarControles.Checked Then
            VerDetalleControl(CInt(lblIdControl.Text))
        End If

        chkSeleccionarControles.Focus()
    End Sub

    Private Sub VerDetalleControl(ByVal idControl As Integer)
        Dim objConfiguracionElementoSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        ' VB Str reserves a leading space for the sign of positive numbers, so control 5 yields
        ' the label "Control:  5", with two spaces after the colon.
        lblControl.Text = Me.GetGlobalResourceObject("Idioma", "lblControl") & ": " & Str(idControl)

        Dim ds As DsControl = objConfiguracionElementoSGR.ConsultarControlPorIdControl(idControl)
        ' Reads only the first row of the result; an id with no matching control makes this index
        ' fail.
        txtDetalleControl.Text = ds.TblControl(0).detalleControl
    End Sub

    ''' <summary>
    ''' Redirecciona a la pagina de seleccion de controles necesarios.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Uses the fields restored from the labels in Page_Load, since this handler runs after
        ' Load on the postback.
        Response.Redirect("SeleccionControlesNecesarios.aspx" & "?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Vuelve a cargar el datagrid marcando como seleccionados los controles
    ''' que ya hayna sido seleccionados por el usuario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub gvListaControles_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaControles.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chk As CheckBox = CType(e.Row.FindControl("chkControl"), CheckBox)
            Dim lblSeleccion As Label = CType(e.Row.FindControl("lblSeleccion"), Label)

            ' A selection label of "0" means the control is not yet related to the threat; any
            ' other text, including empty, ticks the box.
            If lblSeleccion.Text <> "0" Then
                chk.Checked = True

                'Muestra el detalle de un control para el que ya haya sido seleccionado
                If e.Row.RowIndex = 0 Then
                    VerDetalleControl(CInt(CType(e.Row.FindControl("lblidControl"), Label).Text))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Evento de guardar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        ' The positions are saved because ListarEscenario and CargarAmenaza both reset their
        ' selection to index 0; for example, scenario index 2 and threat index 1 are put back
        ' after the rebuild.
        Dim indiceEscenario As Integer = drpEscenario.SelectedIndex
        Dim indiceAmenaza As Integer = gvAmenaza.SelectedIndex
        GuardarControles()
        ' The scenario list is rebuilt after saving because each entry's text carries a
        ' finished/in-study status that the save may change.
        ListarEscenario()
        drpEscenario.SelectedIndex = indiceEscenario
        CargarAmenaza()
        gvAmenaza.SelectedIndex = indiceAmenaza
        ' Needs a threat row at the saved index; the key read here becomes the current
        ' study-threat id again before the controls are rebound.
        lblIdEstudioAmenaza.Text = gvAmenaza.DataKeys(gvAmenaza.SelectedIndex).Value
        LlenarDatosControles(lblIdEmpresa.Text, gvAmenaza.DataKeys(gvAmenaza.SelectedIndex).Value, drpEscenario.SelectedValue)
    End Sub

    ''' <summary>
    ''' Guarda los controles que el usuario haya
    ''' seleccionado del datagrid.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub GuardarControles()
        Dim chk As CheckBox
        Dim dsEstudioAmenazaControl As DsEstudioAmenazaControl
        Dim cuenta As Integer
        Dim idAmenazaControl As Integer
        Dim idControl As Integer
        Dim lblIdAmenazaControl As Label
        Dim lblIdEstudioAmenazaControl As Label
        Dim objSistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro
        Dim objSesion As Sesion

        lblExito.Visible = False
        lblExitoNoHayControl.Visible = False

        objSesion = Session(DATOS_SESION)
        ' The session user id is stamped on each saved relation row.
        idUsuario = objSesion.IdUsuario

        ' An empty label means no threat is selected, so nothing is sent and the
        ' mandatory-selection message is shown instead.
        If lblIdEstudioAmenaza.Text <> "" Then
            lblSeleccionAmenaza.Visible = False
            idEstudioAmenaza = CInt(lblIdEstudioAmenaza.Text)
            dsEstudioAmenazaControl = New DsEstudioAmenazaControl()

            cuenta = 0
            ' Reads the grid as posted back, so the check box states are the ones the user just
            ' set, before any rebind replaces them.
            For Each gvr As GridViewRow In gvListaControles.Rows
                If gvr.RowType = DataControlRowType.DataRow Then
                    chk = CType(gvr.FindControl("chkControl"), CheckBox)
                    lblIdEstudioAmenazaControl = CType(gvr.FindControl("lblIdEstudioAmenazaControl"), Label)

                    ' A row is sent when it is ticked or already has a relation id other than "0";
                    ' an existing relation that was unticked is still sent with seleccionado
                    ' False, so the service receives the deselection.
                    If (chk.Checked) Or (lblIdEstudioAmenazaControl.Text <> "0") Then
                        ' The new row is appended at position cuenta, which is why cuenta is used
                        ' as the index below and only advances when a row is added; e.g. with
                        ' ticked rows 1 and 3 of the grid, they become table rows 0 and 1.
                        dsEstudioAmenazaControl.TblEstudioAmenazaControl.AddTblEstudioAmenazaControlRow(dsEstudioAmenazaControl.TblEstudioAmenazaControl.NewTblEstudioAmenazaControlRow)

                        If lblIdEstudioAmenazaControl.Text <> "" Then
                            ' The label text is assigned straight to the typed column, relying on
                            ' implicit conversion from string; an empty label gives 0 instead.
                            dsEstudioAmenazaControl.TblEstudioAmenazaControl(cuenta).idEstudioAmenazaControl = lblIdEstudioAmenazaControl.Text
                        Else
                            dsEstudioAmenazaControl.TblEstudioAmenazaControl(cuenta).idEstudioAmenazaControl = 0
                        End If

                        lblIdAmenazaControl = gvr.FindControl("lblIdAmenazaControl")
                        idAmenazaControl = CInt(lblIdAmenazaControl.Text)
                        ' Cell 1 holds the control id, the same column that Page_Load reads for
                        ' the first control's detail.
                        idControl = CInt(gvr.Cells(1).Text)
                        dsEstudioAmenazaControl.TblEstudioAmenazaControl(cuenta).idEstudioAmenaza = idEstudioAmenaza
                        dsEstudioAmenazaControl.TblEstudioAmenazaControl(cuenta).idControl = idControl
                        dsEstudioAmenazaControl.TblEstudioAmenazaControl(cuenta).seleccionado = chk.Checked
                        dsEstudioAmenazaControl.TblEstudioAmenazaControl(cuenta).idAmenazaControl = idAmenazaControl
                        dsEstudioAmenazaControl.TblEstudioAmenazaControl(cuenta).idUsuario = idUsuario
                        ' Each row records the scenario selected in the drop-down at the time of
                        ' saving.
                        dsEstudioAmenazaControl.TblEstudioAmenazaControl(cuenta).idEstudioEscenario = drpEscenario.SelectedValue

                        cuenta += 1
                    End If
                End If
            Next

            objSistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

            Try
                ' The whole batch goes to the service in one call; only ExceptionLogicaNegocio is
                ' handled here, and any other exception propagates to the page.
                objSistemaGestionRiesgosEtapaCuatro.GuardarRelacionAmenazaControl(dsEstudioAmenazaControl)
                lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))
                lblExito.Visible = True
                btnVolver.Visible = True
                gvListaControles.Focus()

            Catch ex As ExceptionLogicaNegocio
                ucErroresLN.Visible = True
                ucErroresLN.llenarErrores(ex)
                btnGuardar.Visible = True
                btnVolver.Visible = False
            End Try
        Else
            lblSeleccionAmenaza.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblSeleccionAmenazaObligatoria"))
            lblSeleccionAmenaza.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Devuelve si una amenaza tiene controles
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function AmenazaTieneControles() As Boolean
        ' The data-access object is obtained through the service locator rather than created
        ' directly.
        Dim daoEstudioAmenaza As IDaoEstudioAmenaza = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenaza)
        Dim ds As DataSet
        Dim x As Integer

        Try
            ' Uses the idEstudio field, so it reflects the value restored in Page_Load for this
            ' request.
            ds = daoEstudioAmenaza.ConsultarEstudioAmenazaSinControl(idEstudio)

            For x = 0 To ds.Tables(0).Rows.Count - 1
                ' A single row without a control id makes the result False; an empty result gives
                ' True.
                If IsDBNull(ds.Tables(0).Rows(x)("idControl")) Then
                    Return False
                End If
            Next

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Guarda cuando el control que selecciona el usuario es NO.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnGuardarNohayControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardarNohayControl.Click
        lblExito.Visible = False
        lblExitoNoHayControl.Visible = False
        Dim chk As CheckBox
        Dim dsEstudioAmenazaControl As DsEstudioAmenazaControl
        Dim cuenta As Integer
        Dim idAmenazaControl As Integer
        Dim idControl As Integer
        Dim lblIdAmenazaControl As Label
        Dim lblIdEstudioAmenazaControl As Label
        Dim objSistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro
        Dim objSesion As Sesion
        objSesion = Session(DATOS_SESION)
        idUsuario = objSesion.IdUsuario

        If lblIdEstudioAmenaza.Text <> "" Then
            lblSeleccionAmenaza.Visible = False
            idEstudioAmenaza = CInt(lblIdEstudioAmenaza.Text)
            ' Builds the same kind of table as GuardarControles, with the same inclusion rule, but
            ' the rows carry no scenario id.
            dsEstudioAmenazaControl = New DsEstudioAmenazaControl()

            cuenta = 0
            For Each gvr As GridViewRow In gvListaControles.Rows
                If gvr.RowType = DataControlRowType.DataRow Then
                    chk = CType(gvr.FindControl("chkControl"), CheckBox)
                    lblIdEstudioAmenazaControl = CType(gvr.FindControl("lblIdEstudioAmenazaControl"), Label)

                    If (chk.Checked) Or (lblIdEstudioAmenazaControl.Text <> "0") Then
                        dsEstudioAmenazaControl.TblEstudioAmenazaControl.AddTblEstudioAmenazaControlRow(dsEstudioAmenazaControl.TblEstudioAmenazaControl.NewTblEstudioAmenazaControlRow)

                        If lblIdEstudioAmenazaControl.Text <> "" Then
                            dsEstudioAmenazaControl.TblEstudioAmenazaControl(cuenta).idEstudioAmenazaControl = lblIdEstudioAmenazaControl.Text
                        Else
                            dsEstudioAmenazaControl.TblEstudioAmenazaControl(cuenta).idEstudioAmenazaControl = 0
                        End If

                        lblIdAmenazaControl = gvr.FindControl("lblIdAmenazaControl")
                        idAmenazaControl = CInt(lblIdAmenazaControl.Text)
                        idControl = CInt(gvr.Cells(1).Text)
                        dsEstudioAmenazaControl.TblEstudioAmenazaControl(cuenta).idEstudioAmenaza = idEstudioAmenaza
                        dsEstudioAmenazaControl.TblEstudioAmenazaControl(cuenta).idControl = idControl
                        dsEstudioAmenazaControl.TblEstudioAmenazaControl(cuenta).seleccionado = chk.Checked
                        dsEstudioAmenazaControl.TblEstudioAmenazaControl(cuenta).idAmenazaControl = idAmenazaControl
                        dsEstudioAmenazaControl.TblEstudioAmenazaControl(cuenta).idUsuario = idUsuario

                        cuenta += 1
                    End If
                End If
            Next

            objSistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

            Try
                ' Unlike GuardarControles, the study-threat id is also passed on its own alongside
                ' the table.
                objSistemaGestionRiesgosEtapaCuatro.GuardarNoHayControl(idEstudioAmenaza, dsEstudioAmenazaControl)
                lblExitoNoHayControl.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))
                lblExitoNoHayControl.Visible = True
                ' After a successful no-control save the normal save button is disabled, keeping
                ' the two save paths apart until the check box is changed again.
                btnGuardar.Enabled = False
                btnVolver.Visible = True
                gvListaControles.Focus()
            Catch ex As ExceptionLogicaNegocio
                ucErroresLN.Visible = True
                ucErroresLN.llenarErrores(ex)
                ' Errors are listed and the no-control button is kept visible so the user can
                ' retry.
                btnGuardarNohayControl.Visible = True
            End Try
        Else
            ' The message text here comes from the page's local resources, whereas
            ' GuardarControles takes it from the global Idioma resources.
            lblSeleccionAmenaza.Text = String.Format(Me.GetLocalResourceObject("lblSeleccionAmenaza"))
            lblSeleccionAmenaza.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Controla que elemnetos son visibles segun el usuario
    ''' seleccione si o no.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub chkNoTieneControl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNoTieneControl.CheckedChanged
        lblExito.Visible = False
        lblExitoNoHayControl.Visible = False

        ' The two save buttons are kept mutually exclusive: ticking disables the grid and normal
        ' save and enables the no-control save; unticking reverses all three.
        If chkNoTieneControl.Checked Then
            gvListaControles.Enabled = False
            btnGuardarNohayControl.Enabled = True
            btnGuardar.Enabled = False
        Else
            gvListaControles.Enabled = True
            btnGuardarNohayControl.Enabled = False
            btnGuardar.Enabled = True
        End If

        chkNoTieneControl.Focus()
    End Sub

    'Maneja los estados del paso 4.1
    Private Sub ManejarEstadosIdentificarControlesNecesarios(ByVal idEstudio As Integer)
        Dim ObjIsistema As ISistemaGestionRiesgosEtapaCuatro
        Dim objSesion As Sesion
        ObjIsistema = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        objSesion = Session(DATOS_SESION)
        ' Profile id 6 never triggers a state update from this page.
        If objSesion.IdPerfil = 6 Then
            Exit Sub
        End If

        ' actualizarEstado is only True when obtenerNombreEmpresaAndEstudio ran earlier in the
        ' same request and found the study unfinished; both callers run it just before.
        If actualizarEstado = True Then
            ObjIsistema.ManejarEstadosIdentificarControlesNecesarios(idEstudio)
        End If

    End Sub

    ''' <summary>
    ''' Redirecciona a la pagina de configuracion de controles para
    ''' hacer mantenimiento de los controles
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnMantenimientoControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMantenimientoControl.Click
        ' The current study-threat id travels as PasoCuatroUno; Request reads the query string of
        ' the current URL, which a postback keeps, so IdEstudio is still available here.
        Response.Redirect("../Configuracion/ListarControles.aspx" +
                                        "?IdEmpresa=" + CStr(idEmpresa) +
                                        "&PasoCuatroUno=" + lblIdEstudioAmenaza.Text +
                                        "&IdEstudio=" + Request("IdEstudio"))
    End Sub

    ''' <summary>
    ''' Esta rutina se encarga de abrir el reporte seleccionado por 
    ''' el usuario
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' Only the values "1" and "2" lead anywhere; any other selection leaves the user on the
        ' page.
        Dim tipoReporte As String
        tipoReporte = drpReportes.SelectedValue

        'Control Aplicación de Controles por Amenaza
        If tipoReporte = CStr(1) Then
            Response.Redirect("../Reportes/Etapa4/ReporteIdentificacionControlesPorAmenaza.aspx" + "?IdEmpresa=" + CStr(idEmpresa) +
                                        "&IdEstudio=" + CStr(idEstudio))
        ElseIf tipoReporte = CStr(2) Then
            Response.Redirect("../Reportes/Etapa4/ReporteGuiaParaIdentificarAplicacionControlesPorEscenarios.aspx" + "?IdEmpresa=" + CStr(idEmpresa) +
                                          "&IdEstudio=" + CStr(idEstudio))
        End If

    End Sub

    ''' <summary>
    ''' Obtener nobre de la empresa y nombre del estudio
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history></history>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim ObjIsistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno
        Dim dsEstudio As DsEstudio
        ObjIsistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        ' Reads the first row of the study result, so the study must exist.
        dsEstudio = ObjIsistemaGestionRiesgosEtapaUno.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa

        ' Only an unfinished study sets the flag; a finished one leaves it False and state
        ' handling is skipped.
        If dsEstudio.TblEstudio(0).terminado = False Then
            actualizarEstado = True
        End If
    End Sub

    ''' <summary>
    ''' Saves the current ticks first, then rebinds the control grid filtered by code or description
    ''' for the selected company, study, threat and scenario.
    ''' </summary>
    Protected Sub btnBuscarControles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscarControles.Click
        Dim numeroCodigo As Integer
        Dim objDaoEstudioAmenazaControl As DaoEstudioAmenazaControl
        Dim ds As DataSet

        'Guarda los Controles que se hayan seleccionado, asi se eliminen de la lista y el usuario 
        'busque otros controles.
        GuardarControles()

        objDaoEstudioAmenazaControl = New DaoEstudioAmenazaControl

        If rblCriterio.SelectedValue = "codigo" Then
            ' A code that does not parse as Int32, such as "12a", shows the invalid-code message
            ' and hides the grid without querying.
            If Int32.TryParse(Me.txtCriterio.Text, numeroCodigo) Then
                ds = objDaoEstudioAmenazaControl.ControlesPorAmenaza( _
                    CInt(lblIdEmpresa.Text), _
                    CInt(lblIdEstudio.Text), _
                    CInt(lblIdEstudioAmenaza.Text), _
                    drpEscenario.SelectedValue, _
                    numeroCodigo, _
                    "")
                ' An empty result hides the grid and shows the not-found message instead of
                ' binding an empty grid.
                If ds.Tables(0).Rows.Count <= 0 Then
                    gvListaControles.Visible = False
                    lblCodigoNoValido.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblCodigoNoValido.Visible = True
                Else
                    gvListaControles.DataSource = ds
                    gvListaControles.DataBind()
                    gvListaControles.Visible = True
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaControles.Visible = False
            End If
        ElseIf rblCriterio.SelectedValue = "descripcion" Then
            ' Description search passes the trimmed text and an empty code, the reverse of the
            ' code branch; a criterion value other than these two runs no search.
            ds = objDaoEstudioAmenazaControl.ControlesPorAmenaza(
                CInt(lblIdEmpresa.Text), CInt(lblIdEstudio.Text),
                CInt(lblIdEstudioAmenaza.Text), drpEscenario.SelectedValue, "", txtCriterio.Text.Trim)

            If ds.Tables(0).Rows.Count <= 0 Then
                gvListaControles.Visible = False
                lblCodigoNoValido.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblCodigoNoValido.Visible = True
            Else
                gvListaControles.DataSource = ds
                gvListaControles.DataBind()
                gvListaControles.Visible = True
                lblCodigoNoValido.Visible = False
            End If
        End If

        lblExito.Visible = False
    End Sub

    Protected Sub ListarEscenario()
        Dim daoEstudioEscenario As IDaoEstudioEscenario = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioEscenario)
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl =
            Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl)

        ' Uses the idEstudio field, so on first load it must be set from the query string before
        ' this runs, as Page_Load does.
        Dim dsEstudioEscenario As DsEstudioEscenario = daoEstudioEscenario.ConsultarEscenariosPorIdEstudio(idEstudio)
        Dim dsAmenaza As DataSet
        Dim terminado As Boolean


        For Each row As DsEstudioEscenario.TblEstudioEscenarioRow In dsEstudioEscenario.TblEstudioEscenario.Rows
            ' One query per scenario, returning that scenario's threats together with their
            ' control relation, if any.
            dsAmenaza = daoEstudioAmenazaControl.ConsultarAmenazasSinControles(idEmpresa, idEstudio, row.idEscenario)
            terminado = True
            For Each fila As DataRow In dsAmenaza.Tables(0).Rows
                ' A scenario counts as finished only when every returned threat has a relation id;
                ' the first null stops the scan.
                If fila("idEstudioAmenazaControl") Is DBNull.Value Then
                    terminado = False
                    Exit For
                End If
            Next

            ' The display text is id, description and status, e.g. scenario 3 "Fire" with one
            ' unrelated threat gives "3 - Fire - " followed by the lblenEstudio resource text.
            row.estado_descripcionEscenario = row.idEscenario & " - " & row.descripcionEscenario & " - " & String.Format(
                Me.GetGlobalResourceObject("idioma", IIf(terminado, "lblTerminadoM", "lblenEstudio")))

        Next

        drpEscenario.DataSource = dsEstudioEscenario
        drpEscenario.DataTextField = "estado_descripcionEscenario"
        ' The drop-down value is the study-scenario id, which CargarAmenaza and the save routines
        ' pass on as the scenario.
        drpEscenario.DataValueField = "idEstudioEscenario"
        drpEscenario.DataBind()

        ' Always returns to the first scenario; btnGuardar_Click restores the previous index
        ' afterwards.
        drpEscenario.SelectedIndex = 0
    End Sub

    Private Sub drpEscenario_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpEscenario.SelectedIndexChanged
        lblExito.Visible = False
        ' Changing scenario reloads the threats, which resets the selection and current
        ' study-threat id to the first threat.
        CargarAmenaza()
        If gvAmenaza.DataKeys.Count > 0 Then
            LlenarDatosControles(lblIdEmpresa.Text, gvAmenaza.DataKeys(0).Value, drpEscenario.SelectedValue)
        End If
        ' Run again so actualizarEstado is set for this request before the state handling that
        ' follows.
        obtenerNombreEmpresaAndEstudio(idEstudio)
        ManejarEstadosIdentificarControlesNecesarios(idEstudio)
    End Sub

    Private Sub gvAmenaza_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAmenaza.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lbl As Label = CType(e.Row.FindControl("lblTerminado"), Label)

            ' A terminated flag of "1" shows the Yes resource text; any other value shows No.
            If lbl.Text = "1" Then
                CType(e.Row.FindControl("lblSiNo"), Label).Text = CType(GetGlobalResourceObject("Idioma", "lblSi"), String)
            Else
                CType(e.Row.FindControl("lblSiNo"), Label).Text = CType(GetGlobalResourceObject("Idioma", "lblNo"), String)
            End If
        End If
    End Sub

    Private Sub gvAmenaza_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvAmenaza.SelectedIndexChanged
        ' Relies on SelectedIndexChanging having already stored the newly chosen key in the label,
        ' since Changing fires before Changed.
        LlenarDatosControles(lblIdEmpresa.Text, lblIdEstudioAmenaza.Text, drpEscenario.SelectedValue)
    End Sub

    Private Sub gvAmenaza_SelectedIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSelectEventArgs) Handles gvAmenaza.SelectedIndexChanging
        ' The new index comes from the event arguments because SelectedIndex still holds the old
        ' row at this point.
        lblIdEstudioAmenaza.Text = gvAmenaza.DataKeys(e.NewSelectedIndex).Value
        ' Cell 1 of the threat row holds the threat id used to load its detail text.
        VerDetalleAmenaza(CInt(gvAmenaza.Rows(e.NewSelectedIndex).Cells(1).Text.Trim))
    End Sub

    Private Sub VerDetalleAmenaza(ByVal idAmenaza As Integer)
        Dim objDaoAmenaza As IDaoAmenaza = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoAmenaza)
        Dim ds As DsAmenaza = objDaoAmenaza.ConsultarAmenazaPoridAmenaza(idAmenaza)
        ' Shows the detail of the first returned threat; an id with no match makes this index
        ' fail.
        txtDetalleAmenaza.Text = ds.TblAmenaza(0).detalleAmenaza
    End Sub

#End Region

End Class
