Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ListarZonas
    Inherits BasePage

    ''' <summary>
    ''' Runs the loading only on the first request, so a postback does not query or rebind anything
    ''' here. The IdEmpresa request value drives both the grid and the company name, and Permisos
    ''' runs even when that value is absent.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                LlenarDatosZonas(CType(Request("IdEmpresa"), Integer))
                CargarNombreEmpresa(CType(Request("IdEmpresa"), Integer))

            End If
            Permisos()
        End If
    End Sub

    Private Sub Permisos()
        Dim _sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' Profiles 3 and 6 lose the add button. Every other profile keeps the button in the state
        ' the markup gives it.
        Select Case _sesion.IdPerfil
            Case 3, 6
                btnAgregarZona.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Queries the company's zones and either shows them in the grid or hides the grid and shows a
    ''' localized "not found" text in lblZona. Only the row count of the first table decides which
    ''' of the two happens.
    ''' </summary>
    Private Sub LlenarDatosZonas(ByVal idEmpresa As Integer)
        Dim _configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim _dsZonaGeografica As DsZonaGeografica = _configuracionEmpresa.ConsultarZonas(idEmpresa)
        If _dsZonaGeografica.Tables(0).Rows.Count > 0 Then
            gvListaZona.DataSource = _dsZonaGeografica
            gvListaZona.DataBind()
            gvListaZona.Visible = True
            lblZona.Visible = False
        Else
            gvListaZona.Visible = False
            lblZona.Text = String.Format((GetGlobalResourceObject("Idioma", "lblNoExiste")))
            lblZona.Visible = True
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim ConfiguracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim Empresa As DsEmpresa = ConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' The name is read from the first row of tblEmpresa returned by CargarEmpresa.
        lblNombreEmpresa.Text = Empresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Both commands take the zone id from CommandArgument and carry the company id from the
    ''' request. ExceptionLogicaNegocio raised here is shown in ucErroresLN instead of ending the
    ''' request.
    ''' </summary>
    Protected Sub gvListaZonas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaZona.RowCommand
        Dim _IdEmpresa As Integer = CType(Request("IdEmpresa"), Integer)
        Try
            If e.CommandName = "EDITAR" Then
                Dim _id As Integer = CType(e.CommandArgument, Integer)
                Response.Redirect("EditarZona.aspx?IdZona=" & _id & "&IdEmpresa=" & _IdEmpresa)
            ElseIf e.CommandName = "ELIMINAR" Then
                Dim _id As Integer = CType(e.CommandArgument, Integer)
                Dim _configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
                ' If deletion throws, the redirect below is skipped, and the page stays with the
                ' errors shown.
                _configuracionEmpresa.EliminarZonaGeografica(_id)
                ' Redirecting to this same page with the same IdEmpresa makes the next request a
                ' first load, so Page_Load requeries the list without the deleted zone.
                Response.Redirect("ListarZonas.aspx?IdEmpresa=" & _IdEmpresa)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub gvListaZona_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaZona.PageIndexChanging
        Dim _IdEmpresa As Integer = CType(Request("IdEmpresa"), Integer)
        Dim _configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' The zones are queried again because the data source is not kept between requests.
        Dim _dsZonaGeografica As DsZonaGeografica = _configuracionEmpresa.ConsultarZonas(_IdEmpresa)

        ' PageIndex must be set before DataBind so the chosen page is what gets rendered; for
        ' example, clicking the second page gives NewPageIndex 1.
        gvListaZona.PageIndex = e.NewPageIndex
        gvListaZona.DataSource = _dsZonaGeografica
        gvListaZona.DataBind()
    End Sub

    Protected Sub btnAgregarZona_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarZona.Click
        Dim _IdEmpresa As Integer = CType(Request("IdEmpresa"), Integer)
        ' With no IdZona in the query, EditarZona receives only the company id.
        Response.Redirect("EditarZona.aspx?IdEmpresa=" & _IdEmpresa)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Dim _IdEmpresa As Integer = CType(Request("IdEmpresa"), Integer)
        Response.Redirect("AdministrarEmpresa.aspx?IdEmpresa=" & _IdEmpresa)
    End Sub

    Private Sub gvListaZona_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaZona.RowDataBound
        ' Only data rows contain lnkEliminar, so header, footer and pager rows are skipped.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim _sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
            Select Case _sesion.IdPerfil
                ' This set also includes profile 13, which Permisos leaves able to add zones, so
                ' that profile can add but not delete.
                Case 3, 6, 13
                    CType(e.Row.FindControl("lnkEliminar"), LinkButton).Enabled = False
            End Select
        End If
    End Sub
End Class
