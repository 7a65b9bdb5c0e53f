Imports Com.Alvozo.LogicaNegocio
Imports System.IO
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio.Sesiones
Imports System.Web

''' <summary>
''' Code-behind for the company edit page, which loads one company into the form, saves it through
''' the configuration service, and optionally uploads a logo image.
''' </summary>
Public Class EditarEmpresa
    Inherits BasePage

    ''' <summary>
    ''' Page fields are rebuilt on every request, so this is copied back from lblIdEmpresa, whose
    ''' text survives postbacks and carries the company id between requests.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim metodoEvaluacion As Integer

    ''' <summary>
    ''' On the first request this prepares the form and loads the company named in the query string;
    ''' on every request it restores the id and reapplies permissions.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Success and error panels are hidden at the start of each request, so they appear only
        ' when a handler running later in the same request turns them on.
        lblExito.Visible = False
        ucErroresLN.Visible = False

        If Not IsPostBack Then

            txtNombreEmpresa.ReadOnly = True

            fuLogo.Visible = False
            lblErrorArchivo.Visible = False
            btnCambiarLogo.Visible = False
            lblLogoActual.Visible = False

            ' The lists are bound before CargarEmpresa runs because that method selects items by
            ' value, and those items must already exist.
            CargarCombos()

            If Not IsNothing(Request.Item("IdEmpresa")) Then

                ' CInt expects a numeric IdEmpresa; a non-numeric query value throws here.
                CargarEmpresa(CInt(Request.Item("IdEmpresa")))
                lblIdEmpresa.Text = Request.Item("IdEmpresa")

                    idEmpresa = CInt(lblIdEmpresa.Text)

                    btnAdicionarTE.Visible = True
                    btnVerSE.Visible = True
                    lblMensaje.Visible = False

            End If

        End If

        ' This runs on postbacks as well, so button handlers see the id saved in the label rather
        ' than the default 0.
        If (Me.lblIdEmpresa.Text <> "") Then

                idEmpresa = CInt(Me.lblIdEmpresa.Text)

        End If

        ' Permisos runs on every request, so the disabled buttons stay disabled after each
        ' postback.
        Permisos()

    End Sub

    Private Sub Permisos()
        Dim datosSesion As Sesion
        ' This expects the session to already hold a Sesion object; if it is missing, reading
        ' IdPerfil throws.
        datosSesion = CType(Session.Item(WebCambios.DATOS_SESION), Sesion)
        Dim perfil As Integer = datosSesion.IdPerfil
        ' Profiles 13 and 6 can still view the form but cannot save it or reopen it for editing.
        If ((perfil = 13) OrElse (perfil = 6)) Then
            btnAceptar.Enabled = False
            btnModificar.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Only the first row of the returned dataset is read. Each nullable text field is filled
    ''' either with its value or with a blank.
    ''' </summary>
    Private Sub CargarEmpresa(ByVal idEmpresaACargar As Integer)

        Dim configuracionEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim dsEmpresa As Com.Alvozo.LogicaNegocio.DsEmpresa = configuracionEmpresa.CargarEmpresa(idEmpresaACargar)

        txtNombreEmpresa.Text = dsEmpresa.tblEmpresa.Item(0).nombreEmpresa

        If (dsEmpresa.tblEmpresa.Item(0).IsdescripcionEmpresaNull()) Then
            Me.txtDescripcionEmpresa.Text = ""
        End If

        If (Not dsEmpresa.tblEmpresa.Item(0).IsdescripcionEmpresaNull()) Then
            Me.txtDescripcionEmpresa.Text = dsEmpresa.tblEmpresa.Item(0).descripcionEmpresa
        End If

        lblIdEmpresa.Text = dsEmpresa.tblEmpresa.Item(0).idEmpresa

        ' The date is tested against the helper's null-date value rather than a DB null, so a
        ' stored null date leaves the box untouched.
        If (dsEmpresa.tblEmpresa.Item(0).fechaConstitucion <> WebCambios.ObtenerFechaNula) Then
            txtFechaC.Text = WebCambios.ObtenerFechaComoCadenaSinHora(dsEmpresa.tblEmpresa.Item(0).fechaConstitucion)
        End If

        If (dsEmpresa.tblEmpresa.Item(0).IsdireccionPrincipalNull()) Then
            txtDireccion.Text = ""
        End If

        If (Not dsEmpresa.tblEmpresa.Item(0).IsdireccionPrincipalNull()) Then
            txtDireccion.Text = dsEmpresa.tblEmpresa.Item(0).direccionPrincipal
        End If

        If (dsEmpresa.tblEmpresa.Item(0).IstelefonoNull()) Then
            txtTelefono.Text = ""
        End If

        If (Not dsEmpresa.tblEmpresa.Item(0).IstelefonoNull()) Then
            txtTelefono.Text = dsEmpresa.tblEmpresa.Item(0).telefono
        End If

        If (dsEmpresa.tblEmpresa.Item(0).IscodigoNull()) Then
            txtCodigo.Text = ""
        End If

        If (Not dsEmpresa.tblEmpresa.Item(0).IscodigoNull()) Then
            txtCodigo.Text = dsEmpresa.tblEmpresa.Item(0).codigo
        End If

        ' The current logo path and the change button appear only when a logo is stored. Otherwise
        ' both stay hidden from Page_Load and no upload control is offered.
        If (Not dsEmpresa.tblEmpresa.Item(0).IslogoNull()) Then
            Me.lblLogoActual.Text = dsEmpresa.tblEmpresa.Item(0).logo
            Me.lblLogoActual.Visible = True
            Me.btnCambiarLogo.Visible = True
        End If

        ' These ids must match values bound in CargarCombos, or setting SelectedValue throws.
        drpTipoE.SelectedValue = dsEmpresa.tblEmpresa.Item(0).idTipoEmpresa
        drpSectorE.SelectedValue = dsEmpresa.tblEmpresa.Item(0).idSector
        drpMetodo.SelectedValue = dsEmpresa.tblEmpresa.Item(0).idMetodo


    End Sub

    ''' <summary>
    ''' Fills the three lists from the configuration service. Each blank entry is added after
    ''' DataBind, because binding replaces the existing items.
    ''' </summary>
    Private Sub CargarCombos()

        Dim configuracionEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)

        Dim dataSetTipoE As Com.Alvozo.LogicaNegocio.DsTipoEmpresa = configuracionEmpresa.ConsultarTipoEmpresa()
        Dim dataSetSectorE As Com.Alvozo.LogicaNegocio.DsSectorEconomico = configuracionEmpresa.ConsultarSectorEconomico()
        Dim dataSetMetodo As Com.Alvozo.LogicaNegocio.DsMetodoEvaluacion = configuracionEmpresa.ObtenerMetodo()

        'Se agrega un vacío para que al iniciar el drop este vacío

        drpTipoE.DataSource = dataSetTipoE
        drpTipoE.DataTextField = dataSetTipoE.TblTipoEmpresa.nombreTipoEmpresaColumn.ColumnName
        drpTipoE.DataValueField = dataSetTipoE.TblTipoEmpresa.idTipoEmpresaColumn.ColumnName
        drpTipoE.DataBind()
        WebCambios.adicionaVacioADropDown(drpTipoE)

        drpSectorE.DataSource = dataSetSectorE
        drpSectorE.DataTextField = dataSetSectorE.TblSectorEconomico.nombreSectorColumn.ColumnName
        drpSectorE.DataValueField = dataSetSectorE.TblSectorEconomico.idSectorColumn.ColumnName
        drpSectorE.DataBind()
        WebCambios.adicionaVacioADropDown(drpSectorE)

        drpMetodo.DataSource = dataSetMetodo
        drpMetodo.DataTextField = dataSetMetodo.TblMetodoEvaluacion.nombreMetodoColumn.ColumnName
        drpMetodo.DataValueField = dataSetMetodo.TblMetodoEvaluacion.idMetodoColumn.ColumnName
        drpMetodo.DataBind()
        ' The item with value "3" is removed from the method list before the blank entry is added.
        drpMetodo.Items.Remove(drpMetodo.Items.FindByValue("3"))

        WebCambios.adicionaVacioADropDown(drpMetodo)

    End Sub

    ''' <summary>
    ''' Page.IsValid includes the server-side date and description validators. When any of them
    ''' fails, only the date-format hint is shown and nothing is saved.
    ''' </summary>
    Protected Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click


        If (Page.IsValid) Then
            AgregarEmpresa()
        Else
            Me.lblFormatoFecha.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Builds a one-row DsEmpresa from the form and saves it. A blank list selection leaves that
    ''' column unset, and a missing id is sent as 0.
    ''' </summary>
    Private Sub AgregarEmpresa()

        Dim configuracionEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
         Dim dataSet As New Com.Alvozo.LogicaNegocio.DsEmpresa()

        dataSet.tblEmpresa.AddtblEmpresaRow(dataSet.tblEmpresa.NewtblEmpresaRow)

        If (drpTipoE.SelectedValue <> "") Then
            dataSet.tblEmpresa.Item(0).idTipoEmpresa = Convert.ToInt32(drpTipoE.SelectedValue)
        End If

        If (drpSectorE.SelectedValue <> "") Then
            dataSet.tblEmpresa.Item(0).idSector = Convert.ToInt32(drpSectorE.SelectedValue)
        End If

        If (drpMetodo.SelectedValue <> "") Then
            dataSet.tblEmpresa.Item(0).idMetodo = Convert.ToInt32(drpMetodo.SelectedValue)
        End If

        If (lblIdEmpresa.Text <> "") Then
            dataSet.tblEmpresa.Item(0).idEmpresa = CInt(lblIdEmpresa.Text)
        Else
            dataSet.tblEmpresa.Item(0).idEmpresa = 0
        End If

        dataSet.tblEmpresa.Item(0).nombreEmpresa = txtNombreEmpresa.Text
        dataSet.tblEmpresa.Item(0).descripcionEmpresa = txtDescripcionEmpresa.Text

        If (txtFechaC.Text <> "") Then
            dataSet.tblEmpresa.Item(0).fechaConstitucion = WebCambios.ObtenerCadenaComoFechaSinHora(txtFechaC.Text)
        Else
            dataSet.tblEmpresa.Item(0).fechaConstitucion = WebCambios.ObtenerFechaNula
        End If

        dataSet.tblEmpresa.Item(0).direccionPrincipal = txtDireccion.Text
        dataSet.tblEmpresa.Item(0).telefono = txtTelefono.Text
        dataSet.tblEmpresa.Item(0).codigo = txtCodigo.Text
        ' The existing logo path is carried over, so the stored logo is kept when no new file is
        ' uploaded.
        If (lblLogoActual.Text <> "") Then dataSet.tblEmpresa.Item(0).logo = lblLogoActual.Text

        If (fuLogo.HasFile) Then
            ' The uploaded file is stored in the Imagenes folder. Trimming the trailing separator
            ' lets this path be compared exactly with GetDirectoryName below.
            Dim carpetaImagenes As String = Path.GetFullPath(Server.MapPath("~/Imagenes")).TrimEnd(Path.DirectorySeparatorChar)
            ' GetFileName drops any client folder, and a 32-digit GUID prefix keeps names unique.
            ' For example, "C:\fotos\Logo.PNG" becomes "<guid>_Logo.PNG".
            Dim nombreArchivo As String = Guid.NewGuid().ToString("N") & "_" & Path.GetFileName(fuLogo.FileName)
            Dim rutaArchivo As String = Path.GetFullPath(Path.Combine(carpetaImagenes, nombreArchivo))
            Dim rutaRelativa As String = "~/Imagenes/" & nombreArchivo
            Dim extensionArchivo As String = Path.GetExtension(nombreArchivo).ToLowerInvariant()

            ' Rejects any name whose resolved folder is not the Imagenes folder itself, so the
            ' file cannot land outside it.
            If (String.IsNullOrEmpty(nombreArchivo) OrElse Not String.Equals(Path.GetDirectoryName(rutaArchivo), carpetaImagenes, StringComparison.OrdinalIgnoreCase)) Then
                lblErrorArchivo.Text = Me.GetLocalResourceObject("Extension")
                lblErrorArchivo.Visible = True
                Exit Sub
            End If

            ' The extension is compared after lowercasing, so ".PNG" passes as ".png". Only these
            ' four types are accepted.
            If (extensionArchivo = ".jpg" Or extensionArchivo = ".bmp" Or extensionArchivo = ".gif" Or extensionArchivo = ".png") Then

                Dim tamanoArchivo As Integer = fuLogo.PostedFile.ContentLength
                ' The limit is strict: a file of 99999 bytes is saved, and a file of 100000 bytes
                ' is rejected.
                If (tamanoArchivo < 100000) Then
                    fuLogo.PostedFile.SaveAs(rutaArchivo)
                    ' The stored path is app-relative ("~/Imagenes/...") rather than the physical
                    ' disk path.
                    dataSet.tblEmpresa.Item(0).logo = rutaRelativa
                    Me.lblLogoActual.Text = rutaRelativa
                Else
                    lblErrorArchivo.Text = Me.GetLocalResourceObject("Tamano")
                    lblErrorArchivo.Visible = True
                    ' Every upload error exits before the service call, so the company is not
                    ' saved while a file problem is shown.
                    Exit Sub
                End If

            Else
                lblErrorArchivo.Text = Me.GetLocalResourceObject("Extension")
                lblErrorArchivo.Visible = True
                Exit Sub
            End If

        End If

        configuracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)

        Try
            ' GuardarEmpresa returns the company id, which is put in the label. For a new company,
            ' later clicks on Modificar and Volver then use that id.
            Me.lblIdEmpresa.Text = configuracionEmpresa.GuardarEmpresa(dataSet)
            Me.lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))
            Me.lblExito.Visible = True
            Me.btnVolver.Visible = True
            Me.btnCancelar.Visible = False
            Me.btnAceptar.Visible = False
            Me.lblMensaje.Visible = False
            ' After a successful save the form switches to view mode, with Volver and Modificar
            ' shown instead of Aceptar and Cancelar.
            Me.btnModificar.Visible = True
            Me.lblLogoActual.Visible = True
            Me.btnCambiarLogo.Visible = True
            Me.fuLogo.Visible = False
            Me.lblErrorArchivo.Visible = False

        Catch ex As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
        End Try


    End Sub

    Protected Sub cvValidadorFecha_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvValidadorFecha.ServerValidate
        args.IsValid = WebCambios.FechaSinHoraEsValida(args.Value)
    End Sub

    Protected Sub btnAdicionarTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionarTE.Click

        Response.Redirect("EditarTipoE.aspx")

    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Returns to whatever page is stored under "paginaVolver" in the session.
        Response.Redirect(CStr(Session.Item("paginaVolver")))
    End Sub


    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        ' With a known id this returns to that company's configuration page. Otherwise it falls
        ' back to the session's company id and the company list.
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = CInt(lblIdEmpresa.Text)
            Response.Redirect("ElementosConfiguracionSistema.aspx?IdEmpresa=" & idEmpresa)
        Else
            Dim datosSesion As Sesion
            datosSesion = CType(Session.Item(WebCambios.DATOS_SESION), Sesion)
            lblIdEmpresa.Text = datosSesion.IdEmpresa
            Response.Redirect("ListarEmpresas.aspx?IdEmpresa=" & lblIdEmpresa.Text)
        End If


    End Sub


    Protected Sub btnVerSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerSE.Click

        ' The company id is passed on when known, so the sector page can open in that company's
        ' context.
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = CInt(lblIdEmpresa.Text)
            Response.Redirect("EditarSectorE.aspx?IdEmpresa=" & idEmpresa)
        Else
            Response.Redirect("EditarSectorE.aspx")
        End If


    End Sub

    Protected Sub btnModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificar.Click

        idEmpresa = CInt(lblIdEmpresa.Text)
        ' This reloads the page with a GET request, so Page_Load takes its first-load path and
        ' fills the form fresh from the service.
        Response.Redirect("EditarEmpresa.aspx?IdEmpresa=" & idEmpresa)

    End Sub

    Protected Sub cvDescripcionEmpresa_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescripcionEmpresa.ServerValidate
        ' The length check uses the text box's MaxLength. The same limit is formatted into the
        ' error text, so the message always matches the limit applied.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDescripcionEmpresa.MaxLength)
        cvDescripcionEmpresa.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDescripcionEmpresa.MaxLength)
    End Sub

    ''' <summary>
    ''' Shows the file upload control in place of the current path. lblLogoActual keeps its text, so
    ''' if no file is chosen the old logo is saved again.
    ''' </summary>
    Protected Sub btnCambiarLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCambiarLogo.Click
        Me.btnCambiarLogo.Visible = False
        Me.fuLogo.Visible = True
        Me.lblLogoActual.Visible = False
        Me.lblErrorArchivo.Visible = False


    End Sub
End Class
