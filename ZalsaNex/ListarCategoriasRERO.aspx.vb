Imports LogicaNegocio
Imports AccesoDatos
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class ListarCategoriasRERO
    Inherits BasePage

    ''' <summary>
    ''' Company id for this request. It is rebuilt on every load from lblIdEmpresa, because page
    ''' fields do not survive postbacks. The redirects, paging and searches all read it.
    ''' </summary>
    Private idEmpresa As Integer

    ''' <summary>
    ''' On first load it reads IdEmpresa from the query, fills the grid and the company name, and
    ''' stores the id in lblIdEmpresa so the id survives postbacks. On every load it parses the
    ''' label back into idEmpresa. Load runs before postback event handlers, so those handlers see
    ''' the id. If the label is empty, idEmpresa stays 0.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden on each request, so an error shows only on the request whose handler caught it.
        ucErroresLN.Visible = False
       
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                LlenarDatosCategorias(Request("IdEmpresa"))
                CargarNombreEmpresa(Request("IdEmpresa"))
               
            End If
            ' Assigned even when IdEmpresa is absent; the label is then empty and idEmpresa stays
            ' 0.
            lblIdEmpresa.Text = Request("IdEmpresa")
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Gets the category service from the service locator and loads every category of the company.
    ''' An empty first table hides the grid and shows the localized not-found text. Otherwise the
    ''' whole data set is bound to the grid.
    ''' </summary>
    Private Sub LlenarDatosCategorias(ByVal idEmpresa As Integer)
        Dim ConfiguracionElementoSGR As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR)

        Dim dsDatos As Com.Alvozo.LogicaNegocio.DsCategoriaRiesgo
        dsDatos = ConfiguracionElementoSGR.ConsultarCategorias(idEmpresa)
        ' Only the first table of the data set decides between the empty and filled views.
        If dsDatos.Tables(0).Rows.Count <= 0 Then
            gvListaCategoria.Visible = False
            Me.lblNoCategoria.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblNoExiste"))
            Me.lblNoCategoria.Visible = True
        Else
            gvListaCategoria.DataSource = dsDatos
            gvListaCategoria.DataBind()
            gvListaCategoria.Visible = True
            lblNoCategoria.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the nombreEmpresa of the first tblEmpresa row, so the lookup must return at least one
    ''' row for this company.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As Com.Alvozo.LogicaNegocio.DsEmpresa
        dsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' The command argument carries the category id of the clicked row. EDITAR opens the edit page
    ''' and VER RELACION opens the subcategory list, both with idCategoria and the current
    ''' IdEmpresa. Business-logic exceptions are shown in ucErroresLN.
    ''' </summary>
    Protected Sub gvListaCategoria_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaCategoria.RowCommand
        Dim idCategoria As Integer
        Dim sesion As ZalsaNex.Sesion
        sesion = CType(Session(WebCambios.DATOS_SESION), ZalsaNex.Sesion)
        Dim id As Integer
        id = sesion.IdUsuario
        Try
            If e.CommandName = "EDITAR" Then
                idCategoria = e.CommandArgument
                Response.Redirect("../Configuracion/EditarCategoria.aspx?idCategoria=" & idCategoria & "&IdEmpresa=" & idEmpresa)
                ' Returning here keeps the VER RELACION check from running after an edit redirect.
                Return
            End If
            If e.CommandName = "VER RELACION" Then
                idCategoria = e.CommandArgument

                Response.Redirect("ListarSubcategoriasRiesgo.aspx?idCategoria=" & idCategoria & "&IdEmpresa=" & idEmpresa)
            End If
        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio

            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub
    ''' <summary>
    ''' For data rows only, when the session profile is 8, the relation link is disabled and its
    ''' client-side click script is cleared. The session must hold a Sesion object.
    ''' </summary>
    Protected Sub gvListaCategoria_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaCategoria.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim ver As System.Web.UI.WebControls.LinkButton = CType(e.Row.FindControl("lnkVerRelacion"), LinkButton)
            Dim sesion As ZalsaNex.Sesion
            sesion = CType(Session(WebCambios.DATOS_SESION), ZalsaNex.Sesion)
            If sesion.IdPerfil = 8 Then
                ver.Enabled = False
                ver.OnClientClick = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' The grid keeps no data source across postbacks, so each page change must rebind. For
    ''' example, after a search by codigo, ViewState tipoBusqueda is "codigo". Moving to page 2 sets
    ''' PageIndex to 1, restores the criterion and text, and reruns the search, so paging stays
    ''' inside the search results.
    ''' </summary>
    Protected Sub gvDatos_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaCategoria.PageIndexChanging
        If Not String.IsNullOrEmpty(CStr(ViewState("tipoBusqueda"))) Then
            gvListaCategoria.PageIndex = e.NewPageIndex
            rblCriterio.SelectedValue = CStr(ViewState("tipoBusqueda"))
            txtCriterio.Text = CStr(ViewState("textoBusqueda"))
            btnBuscar_Click(sender, System.EventArgs.Empty)
            Return
        End If
        ' Without a saved search, the full category list is reloaded and shown at the new page.
        Dim ConfiguracionElementoSGR As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsDatos As Com.Alvozo.LogicaNegocio.DsCategoriaRiesgo
        dsDatos = ConfiguracionElementoSGR.ConsultarCategorias(idEmpresa)
        gvListaCategoria.PageIndex = e.NewPageIndex
        gvListaCategoria.DataSource = dsDatos
        gvListaCategoria.DataBind()
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the maintenance page with the same company id.
        Response.Redirect("MantenimientoRERO.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Saves the criterion type and text in ViewState before searching, so paging can repeat the
    ''' search. The outcome leaves exactly one of three things visible: the grid, the not-found
    ''' label or the invalid-code label. Any criterion other than codigo or descripcion changes
    ''' nothing.
    ''' </summary>
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim ConfiguracionElementoSGR As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR)
        Dim datos As Com.Alvozo.LogicaNegocio.DsCategoriaRiesgo
        Dim criterio As Integer
        ViewState("tipoBusqueda") = rblCriterio.SelectedValue
        ViewState("textoBusqueda") = txtCriterio.Text
        If rblCriterio.SelectedValue = "codigo" Then
            ' The text must parse as an integer. "12" searches for category 12 in this company,
            ' while "12a" shows the invalid-code message and hides the grid.
            If Int32.TryParse(txtCriterio.Text, criterio) Then
                criterio = CType(txtCriterio.Text, Integer)
                datos = ConfiguracionElementoSGR.BuscarCategoriaPorIdentificador(criterio, idEmpresa)
                If datos.Tables(0).Rows.Count <= 0 Then
                    gvListaCategoria.Visible = False
                    Me.lblNoCategoria.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    Me.lblNoCategoria.Visible = True
                    lblCodigoNoValido.Visible = False
                Else
                    gvListaCategoria.DataSource = datos
                    gvListaCategoria.DataBind()
                    gvListaCategoria.Visible = True
                    lblNoCategoria.Visible = False
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaCategoria.Visible = False
                lblNoCategoria.Visible = False
            End If
        ElseIf rblCriterio.SelectedValue = "descripcion" Then
            ' The description text is passed to the search exactly as typed.
            Dim criterioCadena As String = txtCriterio.Text
            datos = ConfiguracionElementoSGR.BuscarCategoriaPorDescripcion(idEmpresa, criterioCadena)

            If datos.Tables(0).Rows.Count <= 0 Then
                gvListaCategoria.Visible = False
                lblCodigoNoValido.Visible = False
                Me.lblNoCategoria.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblNoExiste"))
                Me.lblNoCategoria.Visible = True
                lblCodigoNoValido.Visible = False
            Else
                gvListaCategoria.DataSource = datos
                gvListaCategoria.DataBind()
                gvListaCategoria.Visible = True
                lblNoCategoria.Visible = False
                lblCodigoNoValido.Visible = False

            End If
        End If
    End Sub
End Class
