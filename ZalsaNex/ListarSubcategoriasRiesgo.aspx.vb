' Lists the risk subcategories of one category and lets the user search, page, add, edit and
' delete them. The first GET reads idCategoria from the query string, binds the grid, and looks up
' the category and its company. It parks both ids in hidden labels because page fields are reset
' on every postback. Page_Load copies the ids back into fields before any event handler runs. The
' handlers use those fields to call the Rero service or to build redirect URLs.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class ListarSubcategoriasRiesgo
    Inherits BasePage
    ''' <summary>
    ''' Both fields are rebuilt on every request from lblIdCategoria and lblIdEmpresa; they stay 0
    ''' if those labels are empty.
    ''' </summary>
    Private idCategoria, idEmpresa As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If IsNothing(Request("idCategoria")) = Not True Then
                idCategoria = Request("idCategoria")
                LlenarDatosSubCategorias(Request("idCategoria"))
                CargarNombreCategoria(Request("idCategoria"))
            End If
            lblIdCategoria.Text = idCategoria
        End If
        ' Runs on postbacks too, so click and grid handlers see the id saved on the first load.
        If lblIdCategoria.Text <> "" Then
            idCategoria = lblIdCategoria.Text
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

    End Sub
    Private Sub LlenarDatosSubCategorias(ByVal idCategoria As Integer)
        Dim iRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsSubcategoria As DsSubcategoria
        dsSubcategoria = iRero.ConsultarSubcategoriasPorIdCategoria(idCategoria)
        ' An empty result hides the grid and shows the localized "no subcategory" message instead.
        If dsSubcategoria.Tables(0).Rows.Count <= 0 Then
            gvListaSubCategoria.Visible = False
            lblNoSubCategoria.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoSubcategoria"))
            lblNoSubCategoria.Visible = True
        Else
            gvListaSubCategoria.DataSource = dsSubcategoria
            gvListaSubCategoria.DataBind()
            gvListaSubCategoria.Visible = True
            lblNoSubCategoria.Visible = False
        End If
    End Sub
    Private Sub CargarNombreCategoria(ByVal IdCategoria As Integer)
        Dim iConfigSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim datos As DsCategoriaRiesgo = iConfigSGR.CargarCategoria(IdCategoria)
        ' Reads row 0 without a row-count check, so CargarCategoria must return at least one row
        ' for this id.
        lblCategoria.Text = GetGlobalResourceObject("Idioma", "lblCategoria") & ":  " & datos.TblCategoriaRiesgo(0).descripcionCategoria
        ' Stores the company id so that later postbacks, such as the Volver button, can rebuild
        ' idEmpresa.
        lblIdEmpresa.Text = datos.TblCategoriaRiesgo(0).idEmpresa
        idEmpresa = lblIdEmpresa.Text
        CargarNombreEmpresa(idEmpresa)
    End Sub
    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim iConfiguracion As IConfiguracionEmpresa = _
                LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = iConfiguracion.CargarEmpresa(idEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub
    Protected Sub gvListaSubcategorias_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaSubCategoria.RowCommand
        Dim IdSubcategoria, idUsuario As Integer
        ' Reads the session object outside the Try, so a missing session fails before any command
        ' is handled.
        Dim dsSesion As Sesion = Session(WebCambios.DATOS_SESION)
        idUsuario = dsSesion.IdUsuario
        Try
            If e.CommandName = "EDITAR" Then
                ' CommandArgument carries the subcategory id bound into the row's button;
                ' idCategoria is passed on so the edit page knows the parent.
                IdSubcategoria = e.CommandArgument
                Response.Redirect("EditarSubcategoria.aspx?IdSubcategoria=" & IdSubcategoria & "&IdCategoria=" & idCategoria)

            ElseIf e.CommandName = "ELIMINAR" Then
                IdSubcategoria = e.CommandArgument
                Dim iRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
                iRero.EliminarSubcategoriaPoridSubcategoria(IdSubcategoria, idUsuario)
                ' Redirects back to this page so the list is rebuilt without the deleted row. Only
                ' ExceptionLogicaNegocio from the delete is caught and shown in ucErroresLN.
                Response.Redirect("ListarSubcategoriasRiesgo.aspx?idCategoria=" & idCategoria)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub
    Protected Sub gvListaSubcategoria_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaSubCategoria.PageIndexChanging
        ' With search text present, paging re-runs the active search so pages stay within the
        ' filtered results. btnBuscar_Click keeps the PageIndex already set here.
        If txtCriterio.Text <> "" Then
            gvListaSubCategoria.PageIndex = e.NewPageIndex
            btnBuscar_Click(sender, EventArgs.Empty)
            Exit Sub
        End If
        ' Otherwise the full category list is reloaded, because the grid keeps no data source
        ' between postbacks.
        Dim iRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsSubcategoria As DsSubcategoria
        dsSubcategoria = iRero.ConsultarSubcategoriasPorIdCategoria(idCategoria)
        gvListaSubCategoria.PageIndex = e.NewPageIndex
        gvListaSubCategoria.DataSource = dsSubcategoria
        gvListaSubCategoria.DataBind()
    End Sub
    Protected Sub btnAgregarSubcategoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarSubcategoria.Click
        Response.Redirect("EditarSubcategoria.aspx?IdCategoria=" & idCategoria)
    End Sub
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarCategoriasRERO.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim iRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsSubcategoria As DsSubcategoria
        ' Any other value of rblCriterio leaves the grid as it was.
        If rblCriterio.SelectedValue = "codigo" Then
            Dim codigo As Integer
            ' For input "12", TryParse succeeds and the search uses code 12. For "abc", only the
            ' invalid-code label is shown.
            If Integer.TryParse(txtCriterio.Text, codigo) = True Then
                ' Converts the text a second time; after a successful TryParse this gives the same
                ' value.
                codigo = txtCriterio.Text
                dsSubcategoria = iRero.BuscarSubcategoriaPorIdentificador(codigo, idCategoria)
                If dsSubcategoria.Tables(0).Rows.Count <= 0 Then
                    gvListaSubCategoria.Visible = False
                    lblCodigoNoValido.Visible = False
                    lblNoSubCategoria.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoSubcategoria"))
                    lblNoSubCategoria.Visible = True
                Else
                    gvListaSubCategoria.DataSource = dsSubcategoria
                    gvListaSubCategoria.DataBind()
                    gvListaSubCategoria.Visible = True
                    lblNoSubCategoria.Visible = False
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaSubCategoria.Visible = False
                lblNoSubCategoria.Visible = False
            End If
        ElseIf rblCriterio.SelectedValue = "nombre" Then
            Dim nombre As String
            nombre = txtCriterio.Text
            dsSubcategoria = iRero.BuscarSubcategoriaPorNombre(nombre, idCategoria)
            If dsSubcategoria.Tables(0).Rows.Count <= 0 Then
                gvListaSubCategoria.Visible = False
                lblCodigoNoValido.Visible = False
                ' The name search uses the lblNoExiste resource, not lblNoSubcategoria, for its
                ' empty-result message.
                lblNoSubCategoria.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoSubCategoria.Visible = True
            Else
                gvListaSubCategoria.DataSource = dsSubcategoria
                gvListaSubCategoria.DataBind()
                gvListaSubCategoria.Visible = True
                lblNoSubCategoria.Visible = False
                lblCodigoNoValido.Visible = False
            End If
        End If

    End Sub
End Class
