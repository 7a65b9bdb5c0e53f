' Shows the economic sectors returned by the company configuration service in a paged grid, and
' sends the edit, add and back actions to other pages. On first load it binds the grid and copies
' an HTML-encoded IdEmpresa request value into lblIdEmpresa. That label carries the company id
' across postbacks. Each redirect adds the id to the target URL only when the label is non-empty.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class ListarSectorE
    Inherits BasePage

#Region "Atributos"

    ''' <summary>
    ''' Set only just before a redirect, so it holds nothing between requests; the label keeps the
    ''' id.
    ''' </summary>
    Dim idEmpresa As Integer
#End Region

    Protected Sub gvListaSectorE_PageIndexChanging(ByVal sender As System.Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaSectorE.PageIndexChanging
        Dim lnp As IConfiguracionEmpresa
        lnp = CType(LocalizadorServicios.ObtenerServicio( _
                    LocalizadorServicios.ConfiguracionEmpresa),  _
                    IConfiguracionEmpresa)
        Dim dt As DsSectorEconomico = Nothing
        dt = lnp.ConsultarSectorEconomico()
        ' The grid keeps no data source across postbacks, so the full list is fetched again and
        ' the new page index is set before rebinding.
        gvListaSectorE.PageIndex = e.NewPageIndex
        gvListaSectorE.DataSource = dt
        gvListaSectorE.DataBind()
    End Sub

    Protected Sub gvListaSectorE_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaSectorE.RowCommand
        If (e.CommandName = "EDITAR") Then
            ' The row's CommandArgument must convert to an integer sector id, or CInt throws.
            Dim idSectorE As Integer = CInt(e.CommandArgument)
            If Me.lblIdEmpresa.Text <> "" Then
                ' CType throws if the label holds text that is not an integer.
                idEmpresa = CType(Me.lblIdEmpresa.Text, Integer)
                Response.Redirect("EditarSectorE.aspx?idSectorE=" & idSectorE & "&" & "IdEmpresa=" & idEmpresa)
            Else
                Response.Redirect("EditarSectorE.aspx?idSectorE=" & idSectorE)
            End If
        End If
    End Sub

    Protected Sub LlenarDatosSectorEconomico()
        Dim lnc As IConfiguracionEmpresa
        Dim dt As DsSectorEconomico = Nothing
        lnc = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        dt = lnc.ConsultarSectorEconomico()
        gvListaSectorE.DataSource = dt
        gvListaSectorE.DataBind()
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            LlenarDatosSectorEconomico()
            ' Request(...) looks in the query string, form, cookies and server variables, in that
            ' order.
            If Not IsNothing(Request("IdEmpresa")) Then
                Me.lblIdEmpresa.Text = Server.HtmlEncode(Request("IdEmpresa"))
            End If
        End If
    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(Me.lblIdEmpresa.Text, Integer)
            Response.Redirect("EditarSectorE.aspx?IdEmpresa=" & idEmpresa)
        Else
            Response.Redirect("EditarSectorE.aspx")
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Same label check as the add button, so the company context comes back to the company
        ' editor.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(Me.lblIdEmpresa.Text, Integer)
            Response.Redirect("EditarEmpresa.aspx?IdEmpresa=" & idEmpresa)
        Else
            Response.Redirect("EditarEmpresa.aspx")
        End If
    End Sub
End Class
