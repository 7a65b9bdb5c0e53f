Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls

Public Class EditarFuncionario
    Inherits BasePage

    ''' <summary>
    ''' Page fields are rebuilt on every request, so Page_Load copies these ids back from the hidden
    ''' labels on each postback before any event handler reads them.
    ''' </summary>
    Private idEmpresa, idCargo, idFuncionario, configuracionFuncionarios As Integer

    ''' <summary>
    ''' On the first request this reads the query string into the fields and labels and sets which
    ''' controls show. On every request, postbacks included, it then reloads the fields from the
    ''' labels, whose text carries across postbacks.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        '----------------------------- Valida Errores ------------------------------------------
        ucErroresLN.Visible = False

        btnVolver.Visible = True

        If Not IsPostBack Then
            ' The study id kept here decides which buttons Permisos enables, and every redirect
            ' passes it on.
            lblIdEstudio.Text = Request("idEstudio")

            'Obtiene id de la Empresa
            If Not IsNothing(Request("IdEmpresa")) Then
                ' Request returns a string that is converted to Integer on assignment, so a
                ' non-numeric IdEmpresa throws here.
                idEmpresa = Request("IdEmpresa")
                'Carga Nombre de la Empresa
                CargarNombreEmpresa(Request("IdEmpresa"))

                'Carga Combos
                CargarCombos()

                ' A new employee gets a single email box. When an existing employee is loaded just
                ' below, the box is hidden again and emails are handled through the grid and
                ' btnCorreo.
                txtCorreo.Visible = True
            End If

            'Carga Funcionario          
            If Not IsNothing(Request.Params("IdFuncionario")) Then
                idFuncionario = Request("IdFuncionario")
                ' CargarFuncionario selects a value in drpDepenedencia, so that list must already
                ' be bound by CargarCombos above. This happens only when IdEmpresa was also given.
                CargarFuncionario(Request.Params("IdFuncionario"))
                LlenarDatosCorreo(Request("IdFuncionario"))

                txtCorreo.Visible = False
                btnCorreo.Visible = True

                ' The code field is only offered when creating an employee outside the
                ' ConfiguracionFuncionarios mode.
                lblCodigo.Visible = False
                txtCodigo.Visible = False
            End If

            'Configuracion Funcionarios
            If Not IsNothing(Request.Params("ConfiguracionFuncionarios")) Then
                configuracionFuncionarios = Request("ConfiguracionFuncionarios")
                lblConfiguracionFuncionarios.Text = Request("ConfiguracionFuncionarios")

                lblCodigo.Visible = False
                txtCodigo.Visible = False
            End If

            ' Missing parameters leave the Integer fields at 0, so the labels get "0" rather than
            ' "". For example, a new employee stores "0" in lblIdFuncionario, and btnAceptar then
            ' sends idFuncionario 0.
            lblIdEmpresa.Text = idEmpresa
            lblIdFuncionario.Text = idFuncionario

            ' Runs only on the first load. The Enabled settings it makes then carry over later
            ' postbacks through view state.
            Permisos()

        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdFuncionario.Text <> "" Then
            idFuncionario = lblIdFuncionario.Text
        End If

        If lblConfiguracionFuncionarios.Text <> "" Then
            configuracionFuncionarios = lblConfiguracionFuncionarios.Text
        End If

    End Sub

    ''' <summary>
    ''' OBSERVADOR loses all four action buttons. USUARIO_FUNCIONARIO keeps them only when a study
    ''' id is present; for example, with no idEstudio in the URL the label reads "" and all four are
    ''' disabled. Any other profile keeps the markup settings.
    ''' </summary>
    Protected Sub Permisos()
        Dim sesion As Sesion = Session(WebCambios.DATOS_SESION)

        Select Case sesion.IdPerfil
            Case WebCambios.OBSERVADOR
                btnAceptar.Enabled = False
                btnCorreo.Enabled = False
                btnModificar.Enabled = False
                btnCancelar.Enabled = False

            Case WebCambios.USUARIO_FUNCIONARIO
                btnAceptar.Enabled = lblIdEstudio.Text <> ""
                btnCorreo.Enabled = lblIdEstudio.Text <> ""
                btnModificar.Enabled = lblIdEstudio.Text <> ""
                btnCancelar.Enabled = lblIdEstudio.Text <> ""
        End Select
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa

        'obtiene el dataset con los datos de la empresa
        dsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)

        ' Reads the first row only, so an unknown company id, which gives an empty table, throws
        ' here.
        lblNombreE.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Fills the dependency list for the company taken straight from the query string. The drpCargo
    ''' list stays empty until a dependency is chosen or CargarFuncionario picks one.
    ''' </summary>
    Private Sub CargarCombos()
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsAreaOrganizacional As DsAreaOrganizacional
        Dim idEmpresa As Integer

        idEmpresa = Request("IdEmpresa")
        'obtiene el dataset con los datos de las dependencias
        dsAreaOrganizacional = configuracionEmpresa.ConsultarAreas(idEmpresa)

        drpDepenedencia.DataSource = dsAreaOrganizacional
        drpDepenedencia.DataTextField = dsAreaOrganizacional.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        drpDepenedencia.DataValueField = dsAreaOrganizacional.TblAreaOrganizacional.idAreaColumn.ColumnName
        drpDepenedencia.DataBind()

        ' Called after DataBind so that whatever it adds to the list is not replaced by the
        ' binding.
        WebCambios.adicionaVacioADropDown(drpDepenedencia)
    End Sub

    ''' <summary>
    ''' Shows the grid when the first table has rows, and otherwise hides it and shows the localized
    ''' no-email message.
    ''' </summary>
    Private Sub LlenarDatosCorreo(ByVal idFuncionario As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsCorreo As DataSet

        'obtiene el dsCorreo
        dsCorreo = configuracionEmpresa.ConsultarCorreos(idFuncionario)

        'verifica si hay registros
        If dsCorreo.Tables(0).Rows.Count > 0 Then
            'llena grid de correos
            gvListaCorreos.DataSource = dsCorreo
            gvListaCorreos.DataBind()
            gvListaCorreos.Visible = True
            lblMensCorreo.Visible = False

        Else
            gvListaCorreos.Visible = False
            lblMensCorreo.Text = String.Format(GetLocalResourceObject("lblCorreo"))
            lblMensCorreo.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The employee row does not give the area directly. This method loads the employee's cargo to
    ''' find its area, selects that area, rebinds the cargo list for it, and only then selects the
    ''' cargo.
    ''' </summary>
    Private Sub CargarFuncionario(ByVal IdFuncionario As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsFuncionario As DsFuncionario
        Dim dsCargo As DsCargo

        'carga el dataset de Funcionario
        dsFuncionario = configuracionEmpresa.ConsultarFuncionario(IdFuncionario)
        txtFuncionario.Text = dsFuncionario.TblFuncionario(0).nombreFuncionario

        dsCargo = cargarCargo(dsFuncionario.TblFuncionario(0).idCargo)
        Try
            ' Any exception in these three steps is caught and discarded, so the page still shows
            ' the name with the lists left unselected.
            drpDepenedencia.SelectedValue = dsCargo.TblCargo(0).idArea
            cargarCargo()

            ' This must follow the cargarCargo() call: drpCargo only holds the cargos of the
            ' selected area after that rebinding.
            drpCargo.SelectedValue = dsFuncionario.TblFuncionario(0).idCargo
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the cargo list to the currently selected dependency. It runs both on
    ''' SelectedIndexChanged and when CargarFuncionario calls it directly.
    ''' </summary>
    Protected Sub cargarCargo() Handles drpDepenedencia.SelectedIndexChanged
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsCargo As DsCargo
        Dim idDepartamento = drpDepenedencia.SelectedValue

        'obtiene el dataset con los datos de los cargos
        dsCargo = configuracionEmpresa.ConsultarCargoPoridArea(idDepartamento)


        drpCargo.DataSource = dsCargo
        drpCargo.DataTextField = dsCargo.TblCargo.nombreCargoColumn.ColumnName
        drpCargo.DataValueField = dsCargo.TblCargo.idCargoColumn.ColumnName
        drpCargo.DataBind()

        WebCambios.adicionaVacioADropDown(drpCargo)
    End Sub

    ''' <summary>
    ''' This overload shares the name but only returns the data of one cargo. CargarFuncionario uses
    ''' it to learn the cargo's area.
    ''' </summary>
    Protected Function cargarCargo(ByVal idCargo As Integer) As DsCargo
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsCargo As DsCargo

        dsCargo = configuracionEmpresa.CargarCargo(idCargo)

        Return dsCargo
    End Function

    ''' <summary>
    ''' Builds a one-row employee dataset from the form. An email row is added only when the email
    ''' box has text, and the email dataset is passed to GuardarFuncionario even when it is empty.
    ''' </summary>
    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim funcionario As New DsFuncionario
        Dim correo As DsCorreo
        Dim configuracionEmpresa As IConfiguracionEmpresa

        Dim nuevaFila As DsFuncionario.TblFuncionarioRow = funcionario.TblFuncionario.NewTblFuncionarioRow
        ' The row is added before its fields are set. Every TblFuncionario(0) below relies on it
        ' being the only row.
        funcionario.TblFuncionario.AddTblFuncionarioRow(nuevaFila)

        'adiciona los valores

        If lblIdFuncionario.Text <> "" Then
            funcionario.TblFuncionario(0).idFuncionario = lblIdFuncionario.Text
        Else
            funcionario.TblFuncionario(0).idFuncionario = 0
        End If

        If lblIdCargo.Text <> "" Then
            funcionario.TblFuncionario(0).idCargo = drpCargo.SelectedValue
        End If

        ' The label text becomes an Integer here; it is "0" when the page was opened without
        ' IdEmpresa.
        funcionario.TblFuncionario(0).idEmpresa = lblIdEmpresa.Text
        funcionario.TblFuncionario(0).idCargo = drpCargo.SelectedValue
        funcionario.TblFuncionario(0).nombreFuncionario = txtFuncionario.Text
        funcionario.TblFuncionario(0).codigo = txtCodigo.Text

        correo = New DsCorreo

        '--------------------------------------------------------------
        'valida que correo sea diferente de vacio para guardar
        If txtCorreo.Text <> "" Then
            Dim nuevaFilaCorreo As DsCorreo.TblCorreoRow = correo.TblCorreo.NewTblCorreoRow
            correo.TblCorreo.AddTblCorreoRow(nuevaFilaCorreo)

            'adiciona los valores
            If lblIdCorreo.Text <> "" Then
                correo.TblCorreo(0).idCorreo = lblIdCorreo.Text
            Else
                correo.TblCorreo(0).idCorreo = 0
            End If
            ' Uses the field restored from lblIdFuncionario in Page_Load. For a new employee this
            ' is 0, because the real id is only known after GuardarFuncionario returns.
            correo.TblCorreo(0).idFuncionario = idFuncionario
            correo.TblCorreo(0).direccionCorreo = txtCorreo.Text
        End If
        '--------------------------------------------------------------
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Try
            ' The returned id replaces the label. Later postbacks, such as btnModificar, therefore
            ' work with the saved employee's id.
            lblIdFuncionario.Text = configuracionEmpresa.GuardarFuncionario(funcionario, correo)

            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True

            ' After a successful save the page switches to a read-only state where emails are
            ' managed through btnCorreo and the grid.
            btnModificar.Visible = True
            btnAceptar.Visible = False
            txtCorreo.Visible = False
            btnCancelar.Visible = False
            btnCorreo.Visible = True

            ' Reloads the grid with the returned id so any email saved together with the employee
            ' appears.
            LlenarDatosCorreo(lblIdFuncionario.Text)
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAceptar.Visible = True
            btnCancelar.Visible = True

        End Try
    End Sub

    ''' <summary>
    ''' The company and employee ids come from the query string here, not from the hidden labels.
    ''' CommandArgument carries the email id and is converted to Integer.
    ''' </summary>
    Protected Sub gvListaCorreos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaCorreos.RowCommand
        Dim idCorreo As Integer
        Dim idEmpresa As Integer = Request("IdEmpresa")
        Dim idFuncionario As Integer = Request("IdFuncionario")

        Try
            If e.CommandName = "EDITAR" Then
                'Extrae el id del correo
                idCorreo = e.CommandArgument

                If lblConfiguracionFuncionarios.Text <> "" Then
                    ' ConfiguracionFuncionarios is appended only when present, which keeps that
                    ' mode across pages. Every redirect on this page follows the same pattern.
                    Response.Redirect("EditarCorreo.aspx?IdCorreo=" & idCorreo & "&IdEmpresa=" & idEmpresa & "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text & "&IdEstudio=" & lblIdEstudio.Text)
                Else
                    Response.Redirect("EditarCorreo.aspx?IdCorreo=" & idCorreo & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)

                End If

            ElseIf e.CommandName = "ELIMINAR" Then
                idCorreo = e.CommandArgument

                Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
                'Envia el id del correo para eliminarlo
                configuracionEmpresa.EliminarCorreo(idCorreo)

                If lblConfiguracionFuncionarios.Text <> "" Then
                    Response.Redirect("EditarFuncionario.aspx?IdFuncionario=" & idFuncionario & "&IdEmpresa=" & idEmpresa & "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text & "&IdEstudio=" & lblIdEstudio.Text)
                Else
                    Response.Redirect("EditarFuncionario.aspx?IdFuncionario=" & idFuncionario & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)

                End If


            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    ''' <summary>
    ''' No IdCorreo is sent, so EditarCorreo gets only the company and employee ids.
    ''' </summary>
    Protected Sub btnCorreo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCorreo.Click
        If lblConfiguracionFuncionarios.Text <> "" Then
            Response.Redirect("EditarCorreo.aspx?IdEmpresa=" & idEmpresa & "&IdFuncionario=" & idFuncionario & "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text & "&IdEstudio=" & lblIdEstudio.Text)
        Else
            Response.Redirect("EditarCorreo.aspx?IdEmpresa=" & idEmpresa & "&IdFuncionario=" & idFuncionario & "&IdEstudio=" & lblIdEstudio.Text)
        End If

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click


        If lblConfiguracionFuncionarios.Text <> "" Then
            ' Returns to the employee list of the same company, passing the mode and study id on.
            Response.Redirect("ListarFuncionario.aspx?IdEmpresa=" & idEmpresa & "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text & "&IdEstudio=" & lblIdEstudio.Text)
        Else
            Response.Redirect("ListarFuncionario.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)

        End If


    End Sub

    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        If lblConfiguracionFuncionarios.Text <> "" Then
            ' Reloading with IdFuncionario runs the first-load path again. That puts the page back
            ' into edit mode and resets the buttons that the save had hidden.
            Response.Redirect("EditarFuncionario.aspx?IdEmpresa=" & idEmpresa & "&IdFuncionario=" & idFuncionario & "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text & "&IdEstudio=" & lblIdEstudio.Text)
        Else
            Response.Redirect("EditarFuncionario.aspx?IdEmpresa=" & idEmpresa & "&IdFuncionario=" & idFuncionario & "&IdEstudio=" & lblIdEstudio.Text)
        End If

    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' The target page comes from session state set elsewhere, not from the query string.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Private Sub gvListaCorreos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaCorreos.RowDataBound

        ' Header and footer rows have no lnkEliminar, so only data rows are handled.
        If e.Row.RowType = System.Web.UI.WebControls.DataControlRowType.DataRow Then
            Dim btnEliminar As LinkButton = CType(e.Row.FindControl("lnkEliminar"), LinkButton)
            Dim sesion As Sesion = Session(WebCambios.DATOS_SESION)

            Select Case sesion.IdPerfil
                Case WebCambios.OBSERVADOR
                    ' Clearing OnClientClick as well as disabling the link stops any client-side
                    ' script on it from running. Both listed profiles lose delete, while other
                    ' profiles keep the link as defined in the markup.
                    btnEliminar.Enabled = False
                    btnEliminar.OnClientClick = ""

                Case WebCambios.USUARIO_FUNCIONARIO
                    btnEliminar.Enabled = False
                    btnEliminar.OnClientClick = ""
            End Select
        End If

    End Sub

End Class
