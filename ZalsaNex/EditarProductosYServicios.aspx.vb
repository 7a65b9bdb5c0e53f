Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion


''' <summary>
''' Edits or creates one product or service for a company. On first load it reads IdEmpresa and
''' IdProductoServicio from the query string, shows the company name, fills the form from the stored
''' product, and copies both ids into labels whose text is carried across postbacks. Page_Load then
''' copies the label values into the two fields on every request. Accept validates the page and
''' sends a one-row dataset to the Rero service, then writes the returned id back into the label.
''' The navigation buttons redirect using those fields and labels.
''' </summary>
Public Class EditarProductosYServicios
    Inherits BasePage

    ''' <summary>
    ''' Set from lblIdEmpresa on every request; stays 0 when the label is empty, so the redirects
    ''' then carry IdEmpresa=0.
    ''' </summary>
    Dim idEmpresa As Integer
    ''' <summary>
    ''' Set from lblIdProductoServicio on every request; stays 0 when the label is empty.
    ''' </summary>
    Dim idProductoServicio As Integer

    ''' <summary>
    ''' Procedimiento que se activa al cargar la pagina
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' These controls are hidden again on every request, postbacks included. Only a successful
        ' save shows the add-another and modify buttons, and only a business-logic error shows
        ' ucErroresLN.
        btnAdicionarOtroProducto.Visible = False
        ucErroresLN.Visible = False
        btnModificar.Visible = False
        ' The query string is read only on first load; after that the ids come from the labels.
        If Not IsPostBack Then

            If Not (IsNothing(Request.Params("IdEmpresa"))) Then
                ' CInt throws on a non-numeric value.
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If

            If Not (IsNothing(Request.Params("IdProductoServicio"))) Then
                ' The product id is present only when editing; without it the form starts empty
                ' and a save sends id 0.
                CargarProducto(CInt(Request.Params("IdProductoServicio")))
                lblIdProductoServicio.Text = Request.Params("IdProductoServicio")
            End If

        End If

        ' This runs after the first-load block, so on first load the fields receive the
        ' query-string values just written into the labels.
        If lblIdProductoServicio.Text <> "" Then
            idProductoServicio = CInt(lblIdProductoServicio.Text)
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

    End Sub

    ''' <summary>
    ''' Procedimiento que obtinene el nombre de la empresa
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal pIdEmpresa As Integer)

        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsDatosEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(pIdEmpresa)

        ' Assumes the dataset holds at least one row and shows the first row's name.
        lblNombreE.Text = dsDatosEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Procedimiento que carga la informacion del producto
    ''' </summary>
    Private Sub CargarProducto(ByVal pIdProductoServicio As Integer)
        Dim _Rero As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Dim dsProducto As DsProductoYServicio = _Rero.BuscarProductoYServicioPorIdentificador(pIdProductoServicio)

        ' Only the first returned row is used; an id with no match fails here.
        txtProducto.Text = dsProducto.TblProductoYServicio(0).nombreProducto

        ' Nullable description and code columns are shown as empty text instead of being read
        ' while null.
        If dsProducto.TblProductoYServicio(0).IsdescripcionProductoNull Then
            txtDetalleProducto.Text = ""
        End If
        If Not dsProducto.TblProductoYServicio(0).IsdescripcionProductoNull Then
            txtDetalleProducto.Text = dsProducto.TblProductoYServicio(0).descripcionProducto
        End If

        If dsProducto.TblProductoYServicio(0).IscodigoNull Then
            txtCodigo.Text = ""
        End If
        If Not dsProducto.TblProductoYServicio(0).IscodigoNull Then
            txtCodigo.Text = dsProducto.TblProductoYServicio(0).codigo
        End If

    End Sub

    ''' <summary>
    ''' Procedimiento para validar la longitud del campo Detalle producto o servicio
    ''' </summary>
    Protected Sub cvDetalleProducto_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleProducto.ServerValidate
        ' Repeats the MaxLength limit on the server. For example, with MaxLength 500, a
        ' 501-character entry is invalid and the message is formatted with 500.
        Dim longitudTexto As Integer = args.Value.Length
        If longitudTexto > txtDetalleProducto.MaxLength Then
            args.IsValid = False
            cvDetalleProducto.Text = String.Format(CType(GetGlobalResourceObject _
                                        ("Idioma", "lblMaximoCaracter"), String), txtDetalleProducto.MaxLength)
        Else
            args.IsValid = True
        End If
    End Sub

    ''' <summary>
    ''' Procedimiento que se activa al hacer clic sobre el boton aceptar
    ''' </summary>
    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Page.IsValid includes the result of cvDetalleProducto_ServerValidate.
        If Page.IsValid Then
            AgregarProductoServicio()
        End If
    End Sub

    ''' <summary>
    ''' Procedimiento que agrega un producto o servicio a la base de datos
    ''' </summary>
    Private Sub AgregarProductoServicio()

        ' Requires a Sesion object stored under WebCambios.DATOS_SESION; if it is missing, reading
        ' IdUsuario throws.
        Dim sesionUsuario As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Dim IdUsuario As Integer = sesionUsuario.IdUsuario
        Dim _Rero As IRero
        Dim dsProducto As DsProductoYServicio


        dsProducto = New DsProductoYServicio
        ' The new row is added to the table so that index 0 addresses it below.
        dsProducto.TblProductoYServicio.AddTblProductoYServicioRow(dsProducto.TblProductoYServicio.NewTblProductoYServicioRow)

        If lblIdProductoServicio.Text <> "" Then
            dsProducto.TblProductoYServicio(0).idProductoServicio = CInt(lblIdProductoServicio.Text)
        Else
            ' An empty label sends 0, which is the value used when no product was loaded.
            dsProducto.TblProductoYServicio(0).idProductoServicio = 0
        End If

        ' lblIdEmpresa must hold a number; empty text makes CInt throw.
        dsProducto.TblProductoYServicio(0).idEmpresa = CInt(lblIdEmpresa.Text)
        dsProducto.TblProductoYServicio(0).nombreProducto = txtProducto.Text
        dsProducto.TblProductoYServicio(0).descripcionProducto = txtDetalleProducto.Text
        dsProducto.TblProductoYServicio(0).codigo = txtCodigo.Text
        dsProducto.TblProductoYServicio(0).idUsuario = IdUsuario

        _Rero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)

        Try


            ' The returned id replaces the label, so a later Accept or Modify click uses the saved
            ' record's id.
            lblIdProductoServicio.Text = CStr(_Rero.GuardarProductoOServicio(dsProducto))
            lblExito.Text = String.Format(CType(GetGlobalResourceObject("Idioma", _
                "lblExito"), String))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnCancelar.Visible = False
            btnAdicionarOtroProducto.Visible = True
            btnAceptar.Visible = False
            btnModificar.Visible = True

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)

        End Try

    End Sub


    ''' <summary>
    ''' Procedimiento para adicionar un nuevo producto o servicio
    ''' </summary>
    Protected Sub btnAdicionarOtroProducto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtroProducto.Click
        ' Leaves out IdProductoServicio, so the page opens empty for a new entry under the same
        ' company.
        Response.Redirect("EditarProductosYServicios.aspx?IdEmpresa=" & CStr(idEmpresa))
    End Sub

    ''' <summary>
    ''' Procedimiento que se activa al hacer clic sobre el boton volver
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarProductosYServicios.aspx?IdEmpresa=" & CStr(idEmpresa))
    End Sub

    ''' <summary>
    ''' Procedimiento que se activa al hacer clic sobre el boton cancelar
    ''' </summary>
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Redirects to the URL stored under paginaVolver in session.
        Response.Redirect(CStr(Session("paginaVolver")))
    End Sub

    ''' <summary>
    ''' Procedimiento que se activa al hacer clic sobre el boton modificar
    ''' </summary>
    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        ' Uses the label value, which a save has already updated with the returned id.
        Response.Redirect("EditarProductosYServicios.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdProductoServicio=" & lblIdProductoServicio.Text)
    End Sub
End Class
