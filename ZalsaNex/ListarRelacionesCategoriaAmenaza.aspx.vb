Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Shows the relations stored for the category whose id arrives in the IdCategoria query value, and
''' lets the user delete a relation, add one, or go back; the query values are read again on every
''' request rather than kept in fields.
''' </summary>
Public Class ListarRelacionesCategoriaAmenaza
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error panel is hidden on every request and only shown again when RowCommand catches
        ' a business-logic exception.
        ucErroresLN.Visible = False

        If Not IsPostBack Then

            ' The study id travels between requests inside this label's view state; the redirects
            ' HtmlDecode it and then UrlEncode it.
            lblIdEstudio.Text = Server.HtmlEncode(Request("idEstudio"))

            ' Without IdCategoria the grid, category and company labels stay empty.
            If Not IsNothing(Request("IdCategoria")) Then
                ' The query string is converted implicitly to Integer here, so a non-numeric value
                ' raises an exception.
                LlenarDatosCategoriaAmenaza(Request("IdCategoria"))
                CargarNombreCategoria(Request("IdCategoria"))
            End If

            ' Must run after lblIdEstudio is filled, because the Auditor rule reads that label.
            Permisos()
        End If
    End Sub

    Private Sub Permisos()
        Dim Sesion As Sesion
        Sesion = Session(WebCambios.DATOS_SESION)

        ' Profiles other than these two keep the button state set in markup.
        Select Case Sesion.IdPerfil
            Case EnumPerfiles.Auditor
                ' An Auditor can create relations only when a study id was supplied.
                btnEstablecerRelacion.Enabled = lblIdEstudio.Text <> ""

            Case EnumPerfiles.InvitadoAnual
                btnEstablecerRelacion.Enabled = False

        End Select
    End Sub

    Private Sub LlenarDatosCategoriaAmenaza(ByVal idCategoria As Integer)

        Dim Sgr As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsAmenazaVulnerabilidad As DsRiesgoAmenaza = Sgr.ConsultarRelacionCategoriaAmenaza(idCategoria)

        ' An empty result hides the grid and shows the localized "lblNoExiste" message instead.
        If dsAmenazaVulnerabilidad.Tables(0).Rows.Count > 0 Then
            gvListaRelCategoriaAmenaza.DataSource = dsAmenazaVulnerabilidad
            gvListaRelCategoriaAmenaza.DataBind()
            gvListaRelCategoriaAmenaza.Visible = True
            lblNoRelacion.Visible = False
        Else
            gvListaRelCategoriaAmenaza.Visible = False
            lblNoRelacion.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoRelacion.Visible = True
        End If

    End Sub

    'Se llena el nombre de la categoria
    Private Sub CargarNombreCategoria(ByVal IdCategoria As Integer)
        Dim Sgr As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim DsCategoria As DsCategoriaRiesgo

        DsCategoria = Sgr.CargarCategoria(IdCategoria)
        ' Reads row 0 without checking the row count, so a category id with no record makes this
        ' line fail.
        lblDescripcionRiesgo.Text = ":  " & DsCategoria.TblCategoriaRiesgo(0).descripcionCategoria
        ' The company comes from the category's own idEmpresa, not from the IdEmpresa query value.
        CargarNombreEmpresa(DsCategoria.TblCategoriaRiesgo(0).idEmpresa)

    End Sub

    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim objEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = objEmpresa.CargarEmpresa(idEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub gvListaRelCategoriaAmenaza_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaRelCategoriaAmenaza.RowCommand
        ' Read from the query string on postback; a missing value converts to 0.
        Dim IdCategoria As Integer = Request("IdCategoria")
        Try
            Select Case e.CommandName
                Case "ELIMINAR"
                    Dim iRelacion As Integer = e.CommandArgument
                    Dim Sgr As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
                    Sgr.EliminarRelacionCategoriaAmenaza(iRelacion)
                    ' Redirecting with the same parameters makes Page_Load rebuild the list
                    ' without the deleted row; a study id of a&b is held as a&amp;b, decoded to
                    ' a&b, and sent as a%26b.
                    Response.Redirect("ListarRelacionesCategoriaAmenaza.aspx?IdCategoria=" & IdCategoria & "&IdEmpresa=" & Request("IdEmpresa") & "&idEstudio=" & Server.UrlEncode(Server.HtmlDecode(lblIdEstudio.Text)))
            End Select
        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    Protected Sub gvListaRelCategoriaAmenaza_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaRelCategoriaAmenaza.PageIndexChanging
        Dim IdCategoria As Integer = Request("IdCategoria")

        Dim Sgr As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        ' The data is fetched again because the grid keeps only rendered rows, not its DataSource,
        ' across postbacks.
        Dim dsAmenazaVulnerabilidad As DsRiesgoAmenaza = Sgr.ConsultarRelacionCategoriaAmenaza(IdCategoria)

        ' PageIndex is set before DataBind so the bind renders the requested page.
        gvListaRelCategoriaAmenaza.PageIndex = e.NewPageIndex

        gvListaRelCategoriaAmenaza.DataSource = dsAmenazaVulnerabilidad
        gvListaRelCategoriaAmenaza.DataBind()
    End Sub

    Protected Sub btnEstablecerRelacion_Click(sender As Object, e As EventArgs) Handles btnEstablecerRelacion.Click
        Dim IdCategoria As Integer = Request("IdCategoria")
        Response.Redirect("EstablecerRelCategoriaAmenaza.aspx?IdCategoria=" & IdCategoria & "&IdEmpresa=" & Request("IdEmpresa") & "&IdEstudio=" & Server.UrlEncode(Server.HtmlDecode(lblIdEstudio.Text)))

    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' A missing IdEmpresa converts to 0 and is sent as IdEmpresa=0.
        Dim IdEmpresa As Integer = Request("IdEmpresa")
        Response.Redirect("ListarCategorias.aspx?IdEmpresa=" & IdEmpresa & "&idEstudio=" & Server.UrlEncode(Server.HtmlDecode(lblIdEstudio.Text)))
    End Sub

    Private Sub gvListaRelCategoriaAmenaza_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvListaRelCategoriaAmenaza.RowDataBound
        ' Header, footer and pager rows have no delete link, so only data rows are handled.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lnkEliminarRelacion As LinkButton
            lnkEliminarRelacion = CType(e.Row.FindControl("lnkEliminarRelacion"), LinkButton)

            Dim Sesion As Sesion
            Sesion = Session(WebCambios.DATOS_SESION)

            Select Case Sesion.IdPerfil
                Case EnumPerfiles.Auditor, EnumPerfiles.InvitadoAnual
                    lnkEliminarRelacion.Enabled = False
                    ' Clearing OnClientClick removes any client script from markup, so the
                    ' disabled link runs nothing in the browser.
                    lnkEliminarRelacion.OnClientClick = ""
            End Select
        End If
    End Sub

End Class
