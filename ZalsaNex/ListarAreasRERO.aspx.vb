Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Partial Public Class ListarAreasRERO
    Inherits BasePage
    ''' <summary>
    ''' Page fields do not survive between requests, so this value is restored from lblIdEmpresa on
    ''' every load and then used by the redirects.
    ''' </summary>
    Private idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control is hidden on each request and shown again only when the row command
        ' catches a business exception.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' Without an IdEmpresa in the query string nothing is loaded and idEmpresa stays 0, so
            ' the label stores "0".
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                LlenarDatosAreas(CInt(Request("IdEmpresa")))
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
            End If
            ' The label keeps the company id across postbacks; the Integer is converted implicitly
            ' to its text form.
            lblIdEmpresa.Text = idEmpresa
        End If

        ' This runs on first loads and postbacks alike, so idEmpresa is set before any event
        ' handler uses it.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

    End Sub
    ''' <summary>
    ''' Asks the configuration service for the company's areas and binds the grid only when the
    ''' first table has rows; otherwise it hides the grid and shows the localized "lblNoExiste"
    ''' message instead.
    ''' </summary>
    Private Sub LlenarDatosAreas(ByVal idEmpresa As Integer)

        Dim configuracionEmpresaLN As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsAreas As DsAreaOrganizacional = configuracionEmpresaLN.ConsultarAreas(idEmpresa)

        If dsAreas.Tables(0).Rows.Count > 0 Then
            gvListaAreaOrganizacional.DataSource = dsAreas
            gvListaAreaOrganizacional.DataBind()
            gvListaAreaOrganizacional.Visible = True
            lblNoArea.Visible = False
        Else
            gvListaAreaOrganizacional.Visible = False
            lblNoArea.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoArea.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Shows the company name taken from the first row of tblEmpresa returned for the given id.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim configuracionLN As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa = configuracionLN.CargarEmpresa(IdEmpresa)

        lblNombreEmpresa.Text = empresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub gvListaAreaOrganizacional_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvListaAreaOrganizacional.RowCommand

        Dim indice As Integer
        ' The session context is cast before the Try, so a failure here is not handled by the
        ' Catch below.
        Dim contexto As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Dim idUsuario As Integer = contexto.IdUsuario

        Try
            If e.CommandName = "VER_OFICINAS" Then
                ' The CommandArgument is converted implicitly to Integer and forwarded as IdArea,
                ' so the grid markup must put a numeric area id in it.
                indice = e.CommandArgument
                Response.Redirect("ListarOficinasRERO.aspx?" + "IdArea=" + indice.ToString + "&IdEmpresa=" + idEmpresa.ToString)

            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Paging re-queries the full area list for the company in the query string, so a new page
    ''' shows every area even after a search narrowed the grid.
    ''' </summary>
    Protected Sub gvListaAreaOrganizacional_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaAreaOrganizacional.PageIndexChanging
        Dim idEmpresa As Integer = CInt(Request("IdEmpresa"))
        Dim configuracionEmpresaLN As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsAreas As DsAreaOrganizacional = configuracionEmpresaLN.ConsultarAreas(idEmpresa)
        ' PageIndex must be set before DataBind so the binding renders the requested page.
        gvListaAreaOrganizacional.PageIndex = e.NewPageIndex
        gvListaAreaOrganizacional.DataSource = dsAreas
        gvListaAreaOrganizacional.DataBind()
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Returns to the code reference page carrying the company id restored in Page_Load.
        Response.Redirect("ReferenciaCodigosCargaMasiva.aspx?IdEmpresa=" + idEmpresa.ToString)
    End Sub

    ''' <summary>
    ''' This handler only ever makes the link visible; when the row's label is not "True", the link
    ''' keeps the visibility set in the markup.
    ''' </summary>
    Protected Sub gvListaAreaOrganizacional_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvListaAreaOrganizacional.RowDataBound
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim lnkVerOficinas As LinkButton = e.Row.FindControl("lnkVerOficinas")
            Dim lblTieneOficinas As Label = e.Row.FindControl("lblTieneOficinas")
            ' Boolean.TrueString is "True" and the comparison is case-sensitive, so a label
            ' reading "true" leaves the link unchanged.
            If lblTieneOficinas.Text = Boolean.TrueString Then
                lnkVerOficinas.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Searches the company's areas either by numeric code or by name, depending on the radio list
    ''' choice, and sets the grid and the two message labels to match the outcome.
    ''' </summary>
    Protected Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Dim configuracionEmpresaLN As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim idEmpresa As Integer = CInt(Request("IdEmpresa"))
        Dim dsAreas As DsAreaOrganizacional
        If rblCriterio.SelectedValue = "codigo" Then
            Dim codigoNumerico As Integer
            ' Text such as "12a" fails to parse and shows the invalid-code message without
            ' querying; "12" searches for area 12.
            If Integer.TryParse(txtCriterio.Text, codigoNumerico) Then
                codigoNumerico = CInt(txtCriterio.Text)
                dsAreas = configuracionEmpresaLN.BuscarAreaPorIdentificador(codigoNumerico, idEmpresa)
                If dsAreas.Tables(0).Rows.Count > 0 Then
                    gvListaAreaOrganizacional.DataSource = dsAreas
                    gvListaAreaOrganizacional.DataBind()
                    gvListaAreaOrganizacional.Visible = True
                    lblNoArea.Visible = False
                    lblCodigoNoValido.Visible = False
                Else
                    gvListaAreaOrganizacional.Visible = False
                    lblNoArea.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoArea.Visible = True
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaAreaOrganizacional.Visible = False
                lblNoArea.Visible = False
            End If
        ElseIf rblCriterio.SelectedValue = "nombre" Then
            Dim nombreArea As String = txtCriterio.Text
            dsAreas = configuracionEmpresaLN.BuscarAreaPorNombre(nombreArea, idEmpresa)
            If dsAreas.Tables(0).Rows.Count > 0 Then
                gvListaAreaOrganizacional.DataSource = dsAreas
                gvListaAreaOrganizacional.DataBind()
                gvListaAreaOrganizacional.Visible = True
                lblNoArea.Visible = False
                lblCodigoNoValido.Visible = False
            Else
                gvListaAreaOrganizacional.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoArea.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoArea.Visible = True
                lblCodigoNoValido.Visible = False
            End If

        End If

    End Sub
End Class
