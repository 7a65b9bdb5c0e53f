Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Lists the company's vulnerabilities: the page that ElementosSGR and EditarVulnerabilidad send the
''' user to. Edits through EditarVulnerabilidad and deletes through the configuration service.
''' </summary>
Public Class ListarVulnerabilidades
    Inherits BasePage

    ''' <summary>
    ''' These control fields are matched to the markup by ID. WithEvents is needed for the Handles
    ''' clauses on gvListaVulnerabilidades, btnAgregarVulnerabilidad and btnVolver.
    ''' </summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudioAmenaza As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblNoVulnerabilidad As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvListaVulnerabilidades As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnAgregarVulnerabilidad As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' The three ids are copied into labels so view state keeps them across postbacks.
            ' Every later handler reads these labels rather than the request.
            lblIdEmpresa.Text = Server.HtmlEncode(Request("IdEmpresa"))
            lblIdEstudioAmenaza.Text = Server.HtmlEncode(Request("IdEstudioAmenaza"))
            lblIdEstudio.Text = Server.HtmlEncode(Request("IdEstudio"))
            ' An empty IdEmpresa loads neither the company name nor the list. Otherwise the value
            ' goes through CInt.
            If lblIdEmpresa.Text <> "" Then
                CargarNombreEmpresa(CInt(lblIdEmpresa.Text))
                LlenarDatosVulnerabilidades(CInt(lblIdEmpresa.Text))
            End If
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim configEmp As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        lblNombreEmpresa.Text = configEmp.CargarEmpresa(idEmpresa).tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub LlenarDatosVulnerabilidades(ByVal idEmpresa As Integer)
        Dim configuracion As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsVulnerabilidad As DsVulnerabilidad = configuracion.ConsultarVulnerabilidades(idEmpresa)
        ' Binding happens even for an empty set. The grid is shown only when TblVulnerabilidad has
        ' rows, and the "lblNoExiste" label exactly when the grid is hidden.
        gvListaVulnerabilidades.DataSource = dsVulnerabilidad
        gvListaVulnerabilidades.DataBind()
        gvListaVulnerabilidades.Visible = dsVulnerabilidad.TblVulnerabilidad.Count > 0
        lblNoVulnerabilidad.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
        lblNoVulnerabilidad.Visible = Not gvListaVulnerabilidades.Visible
    End Sub

    Private Function Parametros() As String
        ' IdEstudio is always included, and IdEstudioAmenaza only when it is neither empty nor
        ' "0". Example: empresa 5, estudio 8 and amenaza 0 give "IdEmpresa=5&IdEstudio=8", while
        ' amenaza 14 appends "&IdEstudioAmenaza=14".
        Dim parametrosEstudio As String = "IdEmpresa=" & lblIdEmpresa.Text & "&IdEstudio=" & lblIdEstudio.Text
        If lblIdEstudioAmenaza.Text <> "" AndAlso lblIdEstudioAmenaza.Text <> "0" Then
            parametrosEstudio &= "&IdEstudioAmenaza=" & lblIdEstudioAmenaza.Text
        End If
        Return parametrosEstudio
    End Function

    Protected Sub gvListaVulnerabilidades_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs) Handles gvListaVulnerabilidades.PageIndexChanging
        gvListaVulnerabilidades.PageIndex = e.NewPageIndex
        ' The grid does not keep its data between postbacks, so paging queries and binds again
        ' with the new index.
        LlenarDatosVulnerabilidades(CInt(lblIdEmpresa.Text))
    End Sub

    Protected Sub gvListaVulnerabilidades_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaVulnerabilidades.RowCommand
        If e.CommandName = "EDITAR" Then
            ' The row's CommandArgument becomes IdVulnerabilidad, and the study parameters from
            ' Parametros are sent along with it.
            Response.Redirect("EditarVulnerabilidad.aspx?IdVulnerabilidad=" & CStr(e.CommandArgument) & "&" & Parametros())
        ElseIf e.CommandName = "ELIMINAR" Then
            Dim configuracion As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
            Try
                ' A business exception skips the redirect and shows its errors in ucErroresLN. On
                ' success, the list reloads with the same parameters.
                configuracion.EliminarVulnerabilidad(CInt(e.CommandArgument))
                Response.Redirect("ListarVulnerabilidades.aspx?" & Parametros())
            Catch le As ExceptionLogicaNegocio
                ucErroresLN.Visible = True
                ucErroresLN.llenarErrores(le)
            End Try
        End If
    End Sub

    Protected Sub btnAgregarVulnerabilidad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregarVulnerabilidad.Click
        Response.Redirect("EditarVulnerabilidad.aspx?" & Parametros())
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' When a threat is set, Volver goes to DocumentarAmenaza with the same parameters.
        ' Response.Redirect ends the request, so the ElementosSGR redirect runs only when no
        ' threat is set.
        If lblIdEstudioAmenaza.Text <> "" AndAlso lblIdEstudioAmenaza.Text <> "0" Then
            Response.Redirect("../SistemaGestionRiesgos/DocumentarAmenaza.aspx?" & Parametros())
        End If
        Response.Redirect("ElementosSGR.aspx?IdEmpresa=" & lblIdEmpresa.Text & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

End Class
