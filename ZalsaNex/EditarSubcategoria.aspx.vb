' Lets a user edit a risk subcategory, or enter a new one when no subcategory id is given, and
' save it through the IRero service. On first load, the query-string ids fill the form from the
' category, company and subcategory services. The ids are kept in labels so they survive
' postbacks, and Page_Load copies them back into the fields on every request. After a save, or a
' business error, the page swaps which buttons are visible.
Imports Comunes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class EditarSubcategoria
    Inherits BasePage

#Region "Atributos"

    ''' <summary>
    ''' These three fields start empty on every request and are rebuilt from the id labels in
    ''' Page_Load, so the click handlers always see the current ids.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idCategoria As Integer
    Dim idSubcategoria As Integer

#End Region

#Region "Metodos"
    ''' <summary>
    ''' Page_Load runs before any click handler, so the fields are ready for the redirects and the
    ''' save.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object,
                           ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request.Params("IdCategoria")) Then
                idCategoria = Request.Params("IdCategoria")
                CargarCategoria(idCategoria)
            End If
            If Not IsNothing(Request.Params("IdSubcategoria")) Then
                idSubcategoria = Request.Params("IdSubcategoria")
                CargarSubcategoriaRiesgo(idSubcategoria)
            End If
            ' This replaces the category id written by CargarSubcategoriaRiesgo with the query
            ' value. If IdCategoria was absent, both labels get 0; for example, ?IdCategoria=5
            ' gives "5" and "0".
            lblIdCategoria.Text = idCategoria
            lblIdSubcategoria.Text = idSubcategoria
        End If
        ' The labels hold the ids across postbacks through view state. On a postback, these lines
        ' are the only source of the fields.
        If lblIdCategoria.Text <> "" Then
            idCategoria = lblIdCategoria.Text
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdSubcategoria.Text <> "" Then
            idSubcategoria = lblIdSubcategoria.Text
        End If
    End Sub


    ''' <summary>
    ''' Carga la categoría, permite saber el nombre de la empresa
    ''' </summary>
    ''' <param name="IdCategoria">Identificador de la categoria</param>
    Private Sub CargarCategoria(ByVal IdCategoria As Integer)
        Dim dsCategoriaConConsultas As DsCategoriaRiesgo
        Dim configuracion As IConfiguracionElementoSGR = CType(
       LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR),
       IConfiguracionElementoSGR)
        dsCategoriaConConsultas = configuracion.CargarCategoria(IdCategoria)
        ' Only the first row of the returned dataset is read.
        lblCategoria.Text = GetGlobalResourceObject("Idioma",
         "lblCategoria") & ":  " & dsCategoriaConConsultas.TblCategoriaRiesgo(0).descripcionCategoria
        ' The company id is kept in a label so later requests can reach it, then used to look up
        ' the company name.
        lblIdEmpresa.Text = dsCategoriaConConsultas.TblCategoriaRiesgo(0).idEmpresa
        idEmpresa = lblIdEmpresa.Text
        CargarNombreEmpresa(idEmpresa)
    End Sub

    ''' <summary>
    ''' Carga el nombre de la empresa a la que esta asociado la categoría
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim configuracion As IConfiguracionEmpresa = CType(
LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa),
IConfiguracionEmpresa)
        Dim dsEmpresaConConsultar As DsEmpresa
        dsEmpresaConConsultar = configuracion.CargarEmpresa(idEmpresa)
        lblNombreEmpresa.Text = dsEmpresaConConsultar.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Cargar la subcategoria a editar
    ''' </summary>
    Private Sub CargarSubcategoriaRiesgo(ByVal IdSubcategoria As Integer)
        Dim Rero As IRero = CType(
      LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero),
      IRero)

        ' The text boxes are filled from the first row of the returned subcategory.
        Dim dsSubcategoria As DsSubcategoria = Rero.ConsultarSubcategoriaPorIdSubcategoria(IdSubcategoria)
        txtDescripcionSubcategoria.Text = dsSubcategoria.TblSubcategoriaRiesgo(0).descripcionSubcategoria
        txtDescripcionDetallada.Text = dsSubcategoria.TblSubcategoriaRiesgo(0).detalleSubcategoria
        lblIdCategoria.Text = dsSubcategoria.TblSubcategoriaRiesgo(0).idCategoriaRiesgo

    End Sub


    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        If Page.IsValid Then
            AgregarSubcategoria()
        End If
    End Sub

    ''' <summary>
    ''' Builds a dataset with one row from the form and the session user and passes it to
    ''' GuardarSubcategoriaRiesgo. An id of 0 is sent when the label is empty. After a normal first
    ''' load the label holds "0" for a new entry anyway.
    ''' </summary>
    Private Sub AgregarSubcategoria()

        Dim miSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Dim idUsuario As Integer = miSesion.IdUsuario
        Dim Rero As IRero


        Dim dsSubcategoriaCrear As DsSubcategoria = New DsSubcategoria

        ' The new row is added first, so index 0 refers to it in the assignments below.
        dsSubcategoriaCrear.TblSubcategoriaRiesgo.AddTblSubcategoriaRiesgoRow(
           dsSubcategoriaCrear.TblSubcategoriaRiesgo.NewTblSubcategoriaRiesgoRow)
        If lblIdSubcategoria.Text <> "" Then
            dsSubcategoriaCrear.TblSubcategoriaRiesgo(0).idSubcategoriaRiesgo = CType(lblIdSubcategoria.Text, Integer)
        Else
            dsSubcategoriaCrear.TblSubcategoriaRiesgo(0).idSubcategoriaRiesgo = 0
        End If

        ' The category id comes from the label, so it is the value chosen in Page_Load.
        dsSubcategoriaCrear.TblSubcategoriaRiesgo(0).idCategoriaRiesgo = CType(lblIdCategoria.Text, Integer)
        dsSubcategoriaCrear.TblSubcategoriaRiesgo(0).descripcionSubcategoria = txtDescripcionSubcategoria.Text
        dsSubcategoriaCrear.TblSubcategoriaRiesgo(0).detalleSubcategoria = txtDescripcionDetallada.Text
        dsSubcategoriaCrear.TblSubcategoriaRiesgo(0).idUsuario = idUsuario
        Rero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero),
        IRero)

        ' On success, the add and cancel buttons are hidden and "add another" and back are shown.
        ' An ExceptionLogicaNegocio instead shows its errors and keeps the add button.
        Try
            Rero.GuardarSubcategoriaRiesgo(dsSubcategoriaCrear)
            lblExito.Text = String.Format(CType(GetGlobalResourceObject("Idioma",
                                "lblExito"), String))
            lblExito.Visible = True
            btnAgregar.Visible = False
            btnAdicionarOtro.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregar.Visible = True
            btnAdicionarOtro.Visible = False
        End Try

    End Sub



#End Region

    Protected Sub btnAdicionarOtro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtro.Click
        ' Only the category id is passed, so the page reopens with an empty subcategory id, ready
        ' for a new entry.
        Response.Redirect("EditarSubcategoria.aspx?IdCategoria=" & idCategoria)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Returns to whatever page was stored in the session under "paginaVolver".
        Response.Redirect(CStr(Session("paginaVolver")))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarSubcategoriasRiesgo.aspx?idCategoria=" & idCategoria)
    End Sub

    ''' <summary>
    ''' Validates the detailed description, not the short one. It checks the text length against the
    ''' text box's MaxLength and puts that limit into the error message.
    ''' </summary>
    Protected Sub cvDescripcionSubcategoria_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescripcionDetallada.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDescripcionDetallada.MaxLength)
        cvDescripcionDetallada.Text = String.Format(CStr(GetGlobalResourceObject("Idioma",
"lblMaximoCaracter")), txtDescripcionDetallada.MaxLength)
    End Sub

End Class
