#Region " Importaciones y Referencias "

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Utilidades
Imports System.Web.UI
Imports System.Web.UI.WebControls
#End Region

''' <summary>
''' Web page that lists one company's operating lines in a grid, with search by code or description,
''' paging, and links to add, edit or delete a line. The company id comes from the query string on
''' the first load and is kept in lblIdEmpresa so that later postbacks can recover it.
''' </summary>
Public Class ListarLineasOperativas
    Inherits BasePage

#Region "Propiedades"

#Region "campos globales"

    ''' <summary>
    ''' Company id copied from lblIdEmpresa on each load. The redirect URLs built in the button and
    ''' row-command handlers use it, and it stays 0 when the label is empty.
    ''' </summary>
    Dim idEmpresa As Integer

#End Region

#End Region

#Region "Page Load"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error control is hidden first so that an error shown on an earlier postback does not
        ' stay on screen.
        ucErroresLN.Visible = False

        ' Only the first request reads the query string and binds the grid. On postbacks the grid
        ' and labels come back from view state.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If

            ' When no IdEmpresa was passed, the label keeps whatever text it already had, and that
            ' text is converted to Integer here.
            LlenarDatosLineasOperativas(lblIdEmpresa.Text)
            CargarNombreEmpresa(lblIdEmpresa.Text)


        End If
        ' This runs on every request, including postbacks. Page_Load fires before control events,
        ' so every handler sees idEmpresa already set.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

    End Sub

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Fetches all operating lines of the company through the RERO service. If the first table is
    ''' empty, it hides the grid and shows the localized not-found message; otherwise it binds the
    ''' grid and hides that message.
    ''' </summary>
    Private Sub LlenarDatosLineasOperativas(ByVal idEmpresa As Integer)
        Dim data As DsLineaOperativa
        Dim Service As IRero
        Service = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        data = Service.ConsultarLineasOperativasPorIdEmpresa(idEmpresa)

        If data.Tables(0).Rows.Count <= 0 Then
            gvListaLineasOperativas.Visible = False
            lblNoLineaOperativa.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoLineaOperativa.Visible = True
        Else
            gvListaLineasOperativas.DataSource = data
            gvListaLineasOperativas.DataBind()
            gvListaLineasOperativas.Visible = True
            lblNoLineaOperativa.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the company record and shows the name from the first row of tblEmpresa. An id that
    ''' returns no row makes Item(0) fail.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim Service As IConfiguracionEmpresa
        Service = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim data As DsEmpresa
        data = Service.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = data.tblEmpresa.Item(0).nombreEmpresa
    End Sub


    ''' <summary>
    ''' Handles the grid's command links, where CommandArgument carries the operating line id. Edit
    ''' redirects to the editor page with both the line id and the company id.
    ''' </summary>
    Protected Sub gvListaLineasOperativas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaLineasOperativas.RowCommand
        Dim id As Integer
        ' The session user id is passed to the delete call as the user who performs the deletion.
        Dim Sesion As Sesion = CType(Session(ZalsaNex.WebCambios.DATOS_SESION), Sesion)
        Dim idUsuario As Integer = Sesion.IdUsuario

        Try
            If e.CommandName = "EDITAR" Then
                id = e.CommandArgument
                Response.Redirect("EditarLineaOperativa.aspx?IdLineaOperativa=" & id & "&IdEmpresa=" & idEmpresa)

            ElseIf e.CommandName = "ELIMINAR" Then
                id = e.CommandArgument
                Dim Service As IRero
                Service = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
                Service.EliminarLineaOperativa(id, idUsuario)
                ' After deleting, the handler redirects to this same page, which reloads the list
                ' as a fresh request.
                Response.Redirect("ListarLineasOperativas.aspx?IdEmpresa=" & idEmpresa)
            End If

        Catch LogicaNegocioEx As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(LogicaNegocioEx)
        End Try


    End Sub

    ''' <summary>
    ''' For each data row, a session profile id of 8 disables the row's delete link and clears its
    ''' client-side click script.
    ''' </summary>
    Protected Sub gvListaLineasOperativas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaLineasOperativas.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lnkEliminar As LinkButton = e.Row.FindControl("lnkEliminar")
            Dim Sesion As Sesion = CType(Session(ZalsaNex.WebCambios.DATOS_SESION), Sesion)
            If Sesion.IdPerfil = 8 Then
                lnkEliminar.Enabled = False
                lnkEliminar.OnClientClick = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' A page change has to rebind the grid. If a search ran earlier, its saved criterion and text
    ''' are put back into the controls and the search reruns at the new page index, so paging stays
    ''' inside the filtered results.
    ''' </summary>
    Protected Sub gvListaLineasOperativas_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaLineasOperativas.PageIndexChanging
        Dim idEmpresa As Integer
        Dim lineasOperativas As DsLineaOperativa

        If Not IsNothing(ViewState("CriterioBusqueda")) Then
            gvListaLineasOperativas.PageIndex = e.NewPageIndex
            rblCriterio.SelectedValue = CStr(ViewState("CriterioBusqueda"))
            txtCriterio.Text = CStr(ViewState("TextoBusqueda"))
            btnBuscar_Click(sender, EventArgs.Empty)
            Return
        End If

        ' On this path the company id is read from the request rather than from the label.
        idEmpresa = Request("IdEmpresa")
        Dim Service As IRero
        Service = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        lineasOperativas = Service.ConsultarLineasOperativasPorIdEmpresa(idEmpresa)
        gvListaLineasOperativas.PageIndex = e.NewPageIndex
        gvListaLineasOperativas.DataSource = lineasOperativas
        gvListaLineasOperativas.DataBind()

    End Sub
#End Region

#Region "Botones de Navegación y filtros de búsqueda"

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        Response.Redirect("EditarLineaOperativa.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("MantenimientoRERO.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Searches within the current company. The criterion and text go into view state only when a
    ''' criterion is selected, and that saved value is what the paging handler checks.
    ''' </summary>
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim data As DsLineaOperativa
        Dim Service As IRero
        Service = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)

        If rblCriterio.SelectedIndex >= 0 Then
            ViewState("CriterioBusqueda") = rblCriterio.SelectedValue
            ViewState("TextoBusqueda") = txtCriterio.Text
        End If

        ' For "codigo" the text must parse as an integer. For example, "15" searches for
        ' identifier 15, while "abc" shows the invalid-code label and hides the grid without
        ' calling the service.
        If rblCriterio.SelectedValue = "codigo" Then
            Dim idValor As Integer
            Dim codigoIntegrado As Boolean = Integer.TryParse(txtCriterio.Text, idValor)
            If codigoIntegrado Then
                idValor = txtCriterio.Text
                data = Service.BuscarLineaOperativaPorIdentificador(idValor, idEmpresa)
                If data.Tables(0).Rows.Count <= 0 Then
                    gvListaLineasOperativas.Visible = False
                    lblNoLineaOperativa.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoLineaOperativa.Visible = True
                    lblCodigoNoValido.Visible = False
                Else
                    gvListaLineasOperativas.DataSource = data
                    gvListaLineasOperativas.DataBind()
                    gvListaLineasOperativas.Visible = True
                    lblNoLineaOperativa.Visible = False
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaLineasOperativas.Visible = False
            End If
        ElseIf rblCriterio.SelectedValue = "descripcion" Then
            Dim texto As String = txtCriterio.Text
            data = Service.BuscarLineaOperativaPorDescripcion(idEmpresa, texto)
            If data.Tables(0).Rows.Count <= 0 Then
                gvListaLineasOperativas.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoLineaOperativa.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoLineaOperativa.Visible = True
                lblCodigoNoValido.Visible = False
            Else
                gvListaLineasOperativas.DataSource = data
                gvListaLineasOperativas.DataBind()
                gvListaLineasOperativas.Visible = True
                lblNoLineaOperativa.Visible = False
                lblCodigoNoValido.Visible = False
            End If
        End If
    End Sub

#End Region

End Class
