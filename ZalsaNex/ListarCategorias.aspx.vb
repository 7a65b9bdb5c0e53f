Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Partial Public Class ListarCategorias
    Inherits BasePage

    ''' <summary>
    ''' Company id for the current request, rebuilt on every load from lblIdEmpresa, because page
    ''' fields do not survive between requests while the label's text does.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer

    ''' <summary>
    ''' On the first request the query values are copied, HTML-encoded, into hidden labels, so
    ''' postbacks can read them without the query string. The grid and company name are loaded only
    ''' when IdEmpresa is present, and it must parse as an integer for CInt to succeed.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.ucErroresLN.Visible = False

        If Not IsPostBack Then
            Me.lblIdEmpresa.Text = Server.HtmlEncode(Request.Item("IdEmpresa"))
            Me.lblIdEstudio.Text = Server.HtmlEncode(Request.Item("IdEstudio"))
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                LlenarDatosCategorias(CInt(Request.Item("IdEmpresa")))
                CargarNombreEmpresa(CInt(Request.Item("IdEmpresa")))
            End If

            If Not IsNothing(Request.Params("IdEstudio")) Then
                ' IIf evaluates both branches before choosing, so the request value is read either
                ' way. An empty IdEstudio gives 0, and "7" gives 7. Any IdEstudio parameter, even
                ' an empty one, hides the load-data and report buttons.
                Me.idEstudio = CInt(IIf(Request.Params("IdEstudio") = "", 0, Me.Request.Item("idEstudio")))
                Me.btnCargarDatos.Visible = False
                Me.btnReporte.Visible = False
                Me.btnReporteRelacion.Visible = False
            End If
        End If
        ' Runs on postbacks too, and Load fires before control events, so the click and grid
        ' handlers below see the company id restored from the label.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If
        validarUsuario()
    End Sub

    ''' <summary>
    ''' Adjusts buttons by the profile stored in session: profile 1 enables both reports, 6 disables
    ''' adding and hides data loading, and 3 allows adding only when a study id is present. Any
    ''' other profile keeps the markup defaults. Page_Load may already have hidden the report
    ''' buttons; enabling them here does not show them again.
    ''' </summary>
    Protected Sub validarUsuario()
        Dim usuario As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        If usuario.IdPerfil = 1 Then
            Me.btnReporte.Enabled = True
            Me.btnReporteRelacion.Enabled = True
        Else
            If usuario.IdPerfil = 6 Then
                Me.btnAgregarCategoria.Enabled = False
                Me.btnCargarDatos.Visible = False
            Else
                If usuario.IdPerfil = 3 Then
                    Me.btnAgregarCategoria.Enabled = Not Me.lblIdEstudio.Text = ""
                    Me.btnCargarDatos.Visible = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Binds every category of the company to the grid. When there are no rows, the grid is hidden
    ''' and the localized "does not exist" text is shown in its place.
    ''' </summary>
    Private Sub LlenarDatosCategorias(ByVal idEmpresa As Integer)

        Dim configCat As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim categorias As DsCategoriaRiesgo = configCat.ConsultarCategorias(idEmpresa)
        If categorias.Tables(0).Rows.Count <= 0 Then
            Me.gvListaCategoria.Visible = False
            Me.lblNoCategoria.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
            Me.lblNoCategoria.Visible = True
        Else
            Me.gvListaCategoria.DataSource = categorias
            Me.gvListaCategoria.DataBind()
            Me.gvListaCategoria.Visible = True
            Me.lblNoCategoria.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the name from the first row of the returned company table, so the company is expected
    ''' to exist.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim configEmp As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim empresa As DsEmpresa = configEmp.CargarEmpresa(IdEmpresa)

        Me.lblNombreEmpresa.Text = empresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' The command argument carries the category id. Response.Redirect(String) ends the response,
    ''' so when a study id exists the first redirect wins, and the plain redirect below it runs only
    ''' without a study. The thread-abort that ends the response is not an ExceptionLogicaNegocio,
    ''' so the catch block does not handle it.
    ''' </summary>
    Protected Sub gvListaCategoria_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaCategoria.RowCommand
        Dim idCategoria As Integer
        Dim usuario As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Dim idUsuario As Integer = usuario.IdUsuario

        Try
            If e.CommandName = "EDITAR" Then
                idCategoria = CInt(e.CommandArgument)
                If Me.lblIdEstudio.Text <> "" Then
                    Me.idEstudio = CInt(Me.lblIdEstudio.Text)
                    Me.Response.Redirect("EditarCategoria.aspx?idCategoria=" & idCategoria & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & Me.lblIdEstudio.Text)
                End If

                Me.Response.Redirect("EditarCategoria.aspx?idCategoria=" & idCategoria & "&IdEmpresa=" & idEmpresa)
            ElseIf e.CommandName = "ELIMINAR" Then
                idCategoria = CInt(e.CommandArgument)

                Dim configCat As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
                ' After the delete, redirecting back to this page reloads the list through
                ' Page_Load's first-request path, so the grid shows the current data. A
                ' business-rule failure here is shown in ucErroresLN instead.
                configCat.EliminarCategoria(idCategoria, idUsuario)
                If Me.lblIdEstudio.Text <> "" Then
                    Me.Response.Redirect("ListarCategorias.aspx?IdEmpresa=" & Me.idEmpresa & "&IdEstudio=" & Me.lblIdEstudio.Text)
                End If
                Me.Response.Redirect("ListarCategorias.aspx?IdEmpresa=" & Me.idEmpresa)
            ElseIf e.CommandName = "VER RELACION" Then
                idCategoria = CInt(e.CommandArgument)
                ' IdEstudio is appended even when the label is empty, giving "IdEstudio=" with no
                ' value.
                Me.Response.Redirect("ListarRelacionesCategoriaAmenaza.aspx?idCategoria=" & idCategoria & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & Me.lblIdEstudio.Text)
            End If

        Catch excepcionLogicaNegocio As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(excepcionLogicaNegocio)
        End Try
    End Sub

    ''' <summary>
    ''' ViewState "Buscando" is set by btnBuscar_Click and nothing on this page clears it. After a
    ''' search, paging reruns that search with the new index so the user stays within the filtered
    ''' results. Otherwise the full company list is reloaded. The page index is set before binding
    ''' so the bound data opens on the requested page.
    ''' </summary>
    Protected Sub gvDatos_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaCategoria.PageIndexChanging
        If ViewState("Buscando") IsNot Nothing Then
            Me.gvListaCategoria.PageIndex = e.NewPageIndex
            btnBuscar_Click(sender, e)
            Return
        End If
        Dim configCat As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim categorias As DsCategoriaRiesgo = configCat.ConsultarCategorias(idEmpresa)
        Me.gvListaCategoria.PageIndex = e.NewPageIndex
        Me.gvListaCategoria.DataSource = categorias
        Me.gvListaCategoria.DataBind()
    End Sub

    ''' <summary>
    ''' The study id is passed on only when one exists, and the first redirect ends the response.
    ''' </summary>
    Protected Sub btnAgregarCategoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarCategoria.Click
        If Me.lblIdEstudio.Text <> "" Then
            Me.Response.Redirect("EditarCategoria.aspx?IdEmpresa=" & Me.idEmpresa & "&IdEstudio=" & Me.lblIdEstudio.Text)
        End If
        Me.Response.Redirect("EditarCategoria.aspx?IdEmpresa=" & Me.idEmpresa)

    End Sub

    ''' <summary>
    ''' With a study, the user returns to the risk-selection page of the risk management section.
    ''' Otherwise the user returns to ElementosSGR.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        If Me.lblIdEstudio.Text <> "" Then
            Me.Response.Redirect("../SistemaGestionRiesgos/SeleccionRiesgosAplicables.aspx?IdEmpresa=" & Me.idEmpresa & "&IdEstudio=" & Me.lblIdEstudio.Text)
        End If
        Me.Response.Redirect("ElementosSGR.aspx?IdEmpresa=" & Me.idEmpresa)

    End Sub

    ''' <summary>
    ''' Searches by code or by description, depending on the radio list. Any other selected value
    ''' binds nothing and leaves the grid as it was. The search flag is set first so later paging
    ''' repeats this search.
    ''' </summary>
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        ViewState("Buscando") = True
        Dim configCat As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim categorias As DsCategoriaRiesgo
        If Me.rblCriterio.SelectedValue = "codigo" Then
            Dim codigoStr As String = txtCriterio.Text
            Dim codigo As Integer
            ' Only integer text is searched. For example, "12" looks up code 12 in this company,
            ' while "abc" shows the invalid-code message and hides both the grid and the
            ' no-results label.
            If Integer.TryParse(codigoStr, codigo) Then
                codigo = CInt(Me.txtCriterio.Text)
                categorias = configCat.BuscarCategoriaPorIdentificador(codigo, idEmpresa)
                If categorias.Tables(0).Rows.Count <= 0 Then
                    Me.gvListaCategoria.Visible = False
                    Me.lblNoCategoria.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
                    Me.lblNoCategoria.Visible = True
                    Me.lblCodigoNoValido.Visible = False
                Else
                    Me.gvListaCategoria.DataSource = categorias
                    Me.gvListaCategoria.DataBind()
                    Me.gvListaCategoria.Visible = True
                    Me.lblNoCategoria.Visible = False
                    Me.lblCodigoNoValido.Visible = False
                End If
            Else
                Me.lblCodigoNoValido.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido")))
                Me.lblCodigoNoValido.Visible = True
                Me.gvListaCategoria.Visible = False
                Me.lblNoCategoria.Visible = False
            End If
        ElseIf Me.rblCriterio.SelectedValue = "descripcion" Then
            Dim descripcion As String = Me.txtCriterio.Text
            ' The text is passed unchanged, so an empty box is sent to the service as an empty
            ' description.
            categorias = configCat.BuscarCategoriaPorDescripcion(Me.idEmpresa, descripcion)
            If categorias.Tables(0).Rows.Count <= 0 Then
                Me.gvListaCategoria.Visible = False
                Me.lblCodigoNoValido.Visible = False
                Me.lblNoCategoria.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
                Me.lblNoCategoria.Visible = True
                Me.lblCodigoNoValido.Visible = False
            Else
                Me.gvListaCategoria.DataSource = categorias
                Me.gvListaCategoria.DataBind()
                Me.gvListaCategoria.Visible = True
                Me.lblNoCategoria.Visible = False
                Me.lblCodigoNoValido.Visible = False
            End If
        End If
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' Both report pages receive only the company id, not the study.
        Me.Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteCategoriasRiesgo.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnReporteRelacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporteRelacion.Click
        Me.Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteRiesgoAmenaza.aspx?IdEmpresa=" & idEmpresa)

    End Sub

    Protected Sub btnCargarDatos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCargarDatos.Click
        ' The target page is told which table to load through the Tabla parameter. No company id
        ' is passed.
        Me.Response.Redirect("CargarDatos.aspx?Tabla=CategoriaRiesgo")
    End Sub

    ''' <summary>
    ''' Runs for each bound row, header and footer included, so only data rows are changed. Profiles
    ''' 6 and 3 both disable the delete link, and profile 6 also clears the link's client-side click
    ''' script.
    ''' </summary>
    Private Sub gvListaCategoria_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaCategoria.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lnkEliminar As LinkButton = DirectCast(e.Row.FindControl("lnkEliminar"), LinkButton)
            Dim lnkVerRelacion As LinkButton = DirectCast(e.Row.FindControl("lnkVerRelacion"), LinkButton)
            Dim usuariosesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

            Select Case usuariosesion.IdPerfil
                Case 6
                    lnkEliminar.Enabled = False
                    lnkEliminar.OnClientClick = ""
                Case 3
                    lnkEliminar.Enabled = False

            End Select
        End If
    End Sub

End Class
