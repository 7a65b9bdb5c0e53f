Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Provides an ASP.NET form for creating or editing a control objective of a company, optionally
''' within a study scenario. On the first request it fills the model list, then loads the company
''' name and any existing objective from the query string, and copies the query values into labels.
''' It then applies the profile-based button rules. On later requests the three fields are read back
''' from those labels, because the query string is not reread. Saving sends a one-row dataset to the
''' service and stores the returned objective id. The redirect buttons then rebuild query strings
''' from the labels.
''' </summary>
Public Class EditarObjetivoControl
    Inherits BasePage

    Dim idEmpresa As Integer
    Dim idObjetivo As Integer
    Dim idEstudioEscenario As Integer

    ''' <summary>
    ''' Evento de carga de la página.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ''Label y uc de errores no visibles
        btnAdicionarOtroObjetivo.Visible = False
        ' Buttons and the error control are hidden on every request. A successful save in
        ' AgregarObjetivo shows them again, because click handlers run after Load; the next
        ' postback hides them again.
        ucErroresLN.Visible = False
        btnModificar.Visible = False

        If Not IsPostBack Then

            ' The models must be bound before CargarObjetivo. Setting SelectedValue to a value
            ' missing from a filled list raises ArgumentOutOfRangeException.
            cargarModelos()

            'Si tiene el identificador de la empresa consulto el nombre
            If Not IsNothing(Request.Params("IdEmpresa")) Then
                CargarNombreEmpresa(CType(Request.Item("IdEmpresa"), Integer))
            End If

            If Not IsNothing(Request.Params("IdObjetivo")) Then
                'carga el objetivo a partir del identificador del objetivo
                CargarObjetivo(CType(Request.Params("IdObjetivo"), Integer))
            End If

            If Not IsNothing(Request.Params("IdEstudioEscenario")) Then
                idEstudioEscenario = CType(Request.Params("IdEstudioEscenario"), Integer)
                ' Inside a study scenario the code field is hidden, but AgregarObjetivo still
                ' saves whatever txtCodigo holds.
                lblCodigo.Visible = False
                txtCodigo.Visible = False

            End If

            ' Absent parameters leave these labels empty, and every later check tests them against
            ' "". Permisos runs after this step because profile 3 reads lblIdEstudio.
            lblIdEstudio.Text = Request.Item("IdEstudio")
            lblIdObjetivo.Text = Request.Params("IdObjetivo")
            lblIdEmpresa.Text = Request.Item("IdEmpresa")
            lblIdEstudioEscenario.Text = Request.Params("IdEstudioEscenario")

            Permisos()

        End If

        If lblIdObjetivo.Text <> "" Then
            ' With implicit conversion, label text such as "42" becomes 42, while non-numeric text
            ' raises InvalidCastException.
            idObjetivo = lblIdObjetivo.Text
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdEstudioEscenario.Text <> "" Then
            idEstudioEscenario = lblIdEstudioEscenario.Text
        End If

    End Sub

    ''' <summary>
    ''' Controla los permisos de acceso a las opciones de la pagina
    ''' </summary>
    Private Sub Permisos()

        Dim sesionActual As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' Profile 6 disables all four buttons. Profile 3 enables them only when a study id
        ' arrived, and any other profile keeps the markup defaults.
        Select Case sesionActual.IdPerfil

            Case 6

                btnAceptar.Enabled = False
                btnAdicionarOtroObjetivo.Enabled = False
                btnCancelar.Enabled = False
                btnModificar.Enabled = False

            Case 3

                btnAceptar.Enabled = lblIdEstudio.Text <> ""
                btnAdicionarOtroObjetivo.Enabled = lblIdEstudio.Text <> ""
                btnCancelar.Enabled = lblIdEstudio.Text <> ""
                btnModificar.Enabled = lblIdEstudio.Text <> ""

        End Select


    End Sub

    ''' <summary>
    ''' Funcion para cargar el nombre de la empresa
    ''' </summary>
    ''' <param name="identificadorEmpresa">Identificador de la empresa</param>
    Private Sub CargarNombreEmpresa(ByVal identificadorEmpresa As Integer)

        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim datosEmpresa As DsEmpresa
        datosEmpresa = configuracionEmpresa.CargarEmpresa(identificadorEmpresa)
        ' Reads the first row only; if the service returns no rows, the indexer throws.
        lblNombreE.Text = datosEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Funcion para cargar los modelos
    ''' </summary>
    Protected Sub cargarModelos()

        Dim configuracionElementoSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim dsModelos As DsModelo


        dsModelos = configuracionElementoSGR.ConsultarModelos()
        drpModelo.DataSource = dsModelos
        ' The description is shown as text and the model id is posted as the value, which is what
        ' AgregarObjetivo reads back.
        drpModelo.DataTextField = dsModelos.TblModelo.descripcionModeloColumn.ColumnName
        drpModelo.DataValueField = dsModelos.TblModelo.idModeloColumn.ColumnName
        drpModelo.DataBind()
        WebCambios.adicionaVacioADropDown(drpModelo)

    End Sub

    ''' <summary>
    ''' Funcion para cargar el objetivo seleccionado
    ''' </summary>
    ''' <param name="identificadorObjetivo">Identificador del objetivo</param>
    Private Sub CargarObjetivo(ByVal identificadorObjetivo As Integer)

        Dim configuracionEstudio As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim datosObjetivo As DsObjetivoControl

        datosObjetivo = configuracionEstudio.BuscarObjetivoControlPorIdentificador(identificadorObjetivo)

        txtObjetivo.Text = datosObjetivo.TblObjetivoControl(0).descripcionObjetivo

        ' Typed dataset columns throw StrongTypingException when read while null, so each optional
        ' column is checked before it is copied.
        If datosObjetivo.TblObjetivoControl(0).IsdetalleObjetivoNull Then

            txtDetalleObjetivo.Text = ""

        End If
        If Not datosObjetivo.TblObjetivoControl(0).IsdetalleObjetivoNull Then

            txtDetalleObjetivo.Text = datosObjetivo.TblObjetivoControl(0).detalleObjetivo

        End If

        If datosObjetivo.TblObjetivoControl(0).IscodigoNull Then
            txtCodigo.Text = ""
        End If
        If Not datosObjetivo.TblObjetivoControl(0).IscodigoNull Then
            txtCodigo.Text = datosObjetivo.TblObjetivoControl(0).codigo
        End If

        If Not datosObjetivo.TblObjetivoControl(0).IsidModeloNull() Then
            ' A stored model id such as 3 selects the list item whose value is "3".
            drpModelo.SelectedValue = datosObjetivo.TblObjetivoControl(0).idModelo
        End If

    End Sub

    ''' <summary>
    ''' Evento click del boton adicionar objetivo de control
    ''' </summary>
    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        If Page.IsValid Then

            ' This only runs when every validator passed, including the server-side length check
            ' on the detail field.
            AgregarObjetivo()
        End If

    End Sub

    ''' <summary>
    ''' Funcion para adicionar un objetivo de control
    ''' </summary>
    Private Sub AgregarObjetivo()

        Dim sesionActual As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Dim idUsuario As Integer = sesionActual.IdUsuario
        Dim datosObjetivo As New DsObjetivoControl
        ' Builds a fresh one-row dataset; every later assignment writes into row 0.
        datosObjetivo.TblObjetivoControl.AddTblObjetivoControlRow(datosObjetivo.TblObjetivoControl.NewTblObjetivoControlRow)
        If lblIdObjetivo.Text <> "" Then
            datosObjetivo.TblObjetivoControl(0).idObjetivo = lblIdObjetivo.Text
        Else
            ' Zero marks a new objective with no prior id. A label value such as "42" is sent as
            ' 42 instead.
            datosObjetivo.TblObjetivoControl(0).idObjetivo = 0
        End If
        datosObjetivo.TblObjetivoControl(0).idEmpresa = lblIdEmpresa.Text
        datosObjetivo.TblObjetivoControl(0).descripcionObjetivo = txtObjetivo.Text
        ' Detail and code are always assigned from the text boxes, so the row never holds nulls
        ' there, only possibly empty strings.
        datosObjetivo.TblObjetivoControl(0).detalleObjetivo = txtDetalleObjetivo.Text
        datosObjetivo.TblObjetivoControl(0).codigo = txtCodigo.Text
        datosObjetivo.TblObjetivoControl(0).idUsuario = idUsuario
        If drpModelo.SelectedValue <> "" Then
            datosObjetivo.TblObjetivoControl(0).idModelo = drpModelo.SelectedValue
        Else
            ' The model list has no reliable id for a blank selection, so the model id is sent as
            ' 0.
            datosObjetivo.TblObjetivoControl(0).idModelo = 0
        End If
        Dim servicio As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)

        Try
            WebCambios.LlenarDatosAuditoria(datosObjetivo)
            ' Storing the returned id lets btnModificar reopen this same objective in edit mode.
            lblIdObjetivo.Text = servicio.GuardarObjetivoControl(datosObjetivo)
            lblExito.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblExito"), String))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnCancelar.Visible = False
            btnAdicionarOtroObjetivo.Visible = True
            btnAceptar.Visible = False
            btnModificar.Visible = True

        Catch ex As ExceptionLogicaNegocio

            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Validación de la longitud de datos en el campo detalle objetivo
    ''' </summary>
    Protected Sub cvDetalleObjetivo_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleObjetivo.ServerValidate

        Dim longitud As Integer = args.Value.Length

        ' For example, with MaxLength 500 a 501-character detail fails, and the message is
        ' formatted with 500.
        If longitud > txtDetalleObjetivo.MaxLength Then

            args.IsValid = False
            cvDetalleObjetivo.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), String), txtDetalleObjetivo.MaxLength)

        Else

            args.IsValid = True

        End If

    End Sub

    ''' <summary>
    ''' Evento click del boton adicionar otro objetivo
    ''' </summary>
    Protected Sub btnAdicionarOtroObjetivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtroObjetivo.Click

        If lblIdEstudioEscenario.Text <> "" Then
            ' Response.Redirect ends the request, so the redirect without the scenario below runs
            ' only when no scenario id is present.
            Response.Redirect("EditarObjetivoControl.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioEscenario=" + lblIdEstudioEscenario.Text + "&IdEstudio=" + lblIdEstudio.Text)
        End If
        ' IdObjetivo is left out so the reloaded page opens an empty form for a new objective.
        Response.Redirect("EditarObjetivoControl.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        If lblIdEstudioEscenario.Text <> "" Then
            ' Returns to the objective list, carrying the same company, scenario and study ids.
            Response.Redirect("ListarObjetivoControl.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioEscenario=" + lblIdEstudioEscenario.Text + "&IdEstudio=" + lblIdEstudio.Text)
        End If
        Response.Redirect("ListarObjetivoControl.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)

    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click

        ' Navigates to whatever URL the session holds under paginaVolver.
        Response.Redirect(Session("paginaVolver"))

    End Sub

    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModificar.Click

        If lblIdEstudioEscenario.Text <> "" Then
            ' Passing IdObjetivo makes Page_Load call CargarObjetivo and show the saved values for
            ' editing.
            Response.Redirect("EditarObjetivoControl.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioEscenario=" + lblIdEstudioEscenario.Text + "&IdObjetivo=" & lblIdObjetivo.Text + "&IdEstudio=" + lblIdEstudio.Text)

        End If
        Response.Redirect("EditarObjetivoControl.aspx?IdEmpresa=" & idEmpresa & "&IdObjetivo=" & lblIdObjetivo.Text + "&IdEstudio=" + lblIdEstudio.Text)


    End Sub

End Class
