Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Reportes.DSReportes
Imports Telerik.Reporting.Processing
Imports System.Data.SqlClient
Imports Telerik.Web.UI
Imports Telerik.Reporting
Imports Com.Alvozo.LogicaNegocio.Seguridad
Imports System.Web.UI.WebControls


Partial Public Class ListarProductosYServicios
    Inherits BasePage

    ''' <summary>
    ''' Company id for the current request. It is refilled from lblIdEmpresa on every load so that
    ''' postback handlers (paging, back, add, edit and delete redirects) can use it after the first
    ''' visit has read the query string.
    ''' </summary>
    Private idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only on the first request is the company id copied from the query string into
        ' lblIdEmpresa, whose text then survives postbacks in view state; the grid and the company
        ' name are filled just once here.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                lblIdEmpresa.Text = Request("IdEmpresa")
                LlenarDatosProductosYServicios(lblIdEmpresa.Text)
                CargarNombreEmpresa(lblIdEmpresa.Text)
            End If
        End If
        ' Page_Load runs before control event handlers, so idEmpresa is set before they use it; if
        ' the first request had no IdEmpresa, the label stays empty and idEmpresa stays 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
    End Sub

    ''' <summary>
    ''' Shows the name taken from the first row of tblEmpresa returned for the company.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresaLN As Configuracion.IConfiguracionEmpresa

        configuracionEmpresaLN = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim DatosEmpresa = configuracionEmpresaLN.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = DatosEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Lists every product and service of the company; an empty result hides the grid and shows the
    ''' lblNoExiste text from the Idioma global resources instead.
    ''' </summary>
    Private Sub LlenarDatosProductosYServicios(ByVal idEmpresa As Integer)
        Dim RERO As IRero

        RERO = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        Dim dsProductosYServicios As DsProductoYServicio = RERO.ConsultarProductosYServiciosPorEmpresa(idEmpresa)
        If (dsProductosYServicios.Tables(0).Rows.Count <= 0) Then
            gvListaProductos.Visible = False
            lblNoProducto.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoProducto.Visible = True
        Else
            gvListaProductos.DataSource = dsProductosYServicios
            gvListaProductos.DataBind()
            gvListaProductos.Visible = True
            lblNoProducto.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' EDITAR opens the edit page for the row's id. ELIMINAR deletes the row under the session
    ''' user's id, then redirects to this page, which arrives as a fresh request and rebinds the
    ''' list. Only ExceptionLogicaNegocio is caught, and its errors are shown in ucErroresLN.
    ''' </summary>
    Protected Sub gvListaProductos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaProductos.RowCommand
        Try
            Dim idProductosServicios As Integer
            If e.CommandName = "EDITAR" Then
                ' CommandArgument holds the row's product or service id and is converted
                ' implicitly to Integer.
                idProductosServicios = e.CommandArgument
                Response.Redirect("EditarProductosYServicios.aspx?IdProductoServicio=" & idProductosServicios & "&IdEmpresa=" & idEmpresa)
            ElseIf e.CommandName = "ELIMINAR" Then
                idProductosServicios = e.CommandArgument

                Dim RERO As IRero
                Dim idUsuario As Integer
                Dim dato As Sesion
                dato = Session(WebCambios.DATOS_SESION)
                ' A session with profile 8 returns without deleting; this matches the disabled
                ' link from gvListaProductos_RowDataBound and still applies if a delete command
                ' reaches the server anyway.
                If dato.IdPerfil = 8 Then
                    Return
                End If
                idUsuario = dato.IdUsuario
                RERO = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
                RERO.EliminarProductoYServicio(idProductosServicios, idUsuario)
                Response.Redirect("ListarProductosYServicios.aspx?IdEmpresa=" & idEmpresa)
            End If
        Catch exc As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exc)
        End Try
    End Sub

    ''' <summary>
    ''' For each data row, profile 8 gets a disabled lnkEliminar with its client click script
    ''' cleared, so no client-side script runs from that link.
    ''' </summary>
    Protected Sub gvListaProductos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaProductos.RowDataBound
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim lnk As LinkButton = DirectCast(e.Row.FindControl("lnkEliminar"), LinkButton)
            Dim dato As Sesion
            dato = Session(WebCambios.DATOS_SESION)
            If dato.IdPerfil = 8 Then
                lnk.Enabled = False
                lnk.OnClientClick = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' The chosen criterion and its text are kept in view state so that
    ''' gvListaProductos_PageIndexChanging can rerun the same search. Here the company comes
    ''' straight from the query string, and a code search is not limited to the company.
    ''' </summary>
    Protected Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click

        Dim RERO As IRero
        RERO = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim Empresa As Integer = Request("IdEmpresa")
        ViewState("Criterio") = rblCriterio.SelectedValue
        ViewState("TextoCriterio") = txtCriterio.Text

        Dim codigo As Integer
        Dim descripcion As String

        If rblCriterio.SelectedValue = "codigo" Then
            ' Text that is not an integer never reaches the service; the page shows
            ' lblValCodigoNoValido and hides the grid.
            If Integer.TryParse(txtCriterio.Text, codigo) Then
                codigo = CInt(txtCriterio.Text)
                Dim datos As DsProductoYServicio = RERO.BuscarProductoYServicioPorIdentificador(codigo)
                If datos.Tables(0).Rows.Count <= 0 Then
                    lblCodigoNoValido.Visible = False

                    gvListaProductos.Visible = False
                    lblNoProducto.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoProducto.Visible = True
                Else


                    gvListaProductos.DataSource = datos
                    gvListaProductos.DataBind()
                    gvListaProductos.Visible = True
                    lblNoProducto.Visible = False
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaProductos.Visible = False

            End If
        ElseIf rblCriterio.SelectedValue = "descripcion" Then
            ' A description search is limited to the company and uses the text as typed, even when
            ' it is empty.
            descripcion = txtCriterio.Text

            Dim datos As DsProductoYServicio = RERO.BuscarProductoYServicioPorDescripcion(Empresa, descripcion)
            If datos.Tables(0).Rows.Count <= 0 Then
                gvListaProductos.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoProducto.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoProducto.Visible = True
            Else

                gvListaProductos.DataSource = datos
                gvListaProductos.DataBind()
                gvListaProductos.Visible = True
                lblNoProducto.Visible = False
                lblCodigoNoValido.Visible = False
            End If

        End If

    End Sub
    ''' <summary>
    ''' The grid keeps no data source between requests, so every page change queries again. A saved
    ''' code search with numeric text reruns by code, and a description search reruns with
    ''' idEmpresa. Anything else, such as no search yet or saved text "abc" under codigo, lists the
    ''' whole company.
    ''' </summary>
    Protected Sub gvListaProductos_PageIndexChanging(ByVal sender As System.Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaProductos.PageIndexChanging
        Dim RERO As IRero
        RERO = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        Dim dsProductosYServicios As DsProductoYServicio
        Dim criterio As String = CStr(ViewState("Criterio"))
        Dim textoCriterio As String = CStr(ViewState("TextoCriterio"))
        Dim codigo As Integer
        If criterio = "codigo" AndAlso Integer.TryParse(textoCriterio, codigo) Then
            dsProductosYServicios = RERO.BuscarProductoYServicioPorIdentificador(codigo)
        ElseIf criterio = "descripcion" Then
            dsProductosYServicios = RERO.BuscarProductoYServicioPorDescripcion(idEmpresa, textoCriterio)
        Else
            dsProductosYServicios = RERO.ConsultarProductosYServiciosPorEmpresa(idEmpresa)
        End If

        ' PageIndex is set before DataBind so that the rows rendered belong to the new page.
        gvListaProductos.PageIndex = e.NewPageIndex
        gvListaProductos.DataSource = dsProductosYServicios
        gvListaProductos.DataBind()
    End Sub
    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("MantenimientoRERO.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    ''' <summary>
    ''' With no IdProductoServicio in the query string, the edit page is opened only with the
    ''' company id.
    ''' </summary>
    Protected Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        Response.Redirect("EditarProductosYServicios.aspx?IdEmpresa=" & idEmpresa)
    End Sub
End Class
