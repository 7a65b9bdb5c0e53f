Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Lists the company's risk models: the page that EditarCategoria and EditarModeloRiesgo send the
''' user to. Edits through EditarModeloRiesgo and deletes through the configuration service.
''' </summary>
Public Class ListarModelosRiesgo
    Inherits BasePage

    ''' <summary>
    ''' These control fields are matched to the markup by ID. WithEvents lets the Handles clauses
    ''' below attach to gvListaModelos and both buttons.
    ''' </summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdCategoria As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblNoModelo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvListaModelos As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnAgregarModelo As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' IdEmpresa and IdCategoria are copied into labels so view state keeps them across
            ' postbacks. Every later handler reads the labels, not the request.
            lblIdEmpresa.Text = Server.HtmlEncode(Request("IdEmpresa"))
            lblIdCategoria.Text = Server.HtmlEncode(Request("IdCategoria"))
            ' A missing IdEmpresa leaves the label empty (in VB, Nothing compares equal to ""),
            ' and nothing is loaded. Any non-empty value must convert with CInt.
            If lblIdEmpresa.Text <> "" Then
                CargarNombreEmpresa(CInt(lblIdEmpresa.Text))
                LlenarDatosModelos(CInt(lblIdEmpresa.Text))
            End If
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim configEmp As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        lblNombreEmpresa.Text = configEmp.CargarEmpresa(idEmpresa).tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub LlenarDatosModelos(ByVal idEmpresa As Integer)
        Dim configuracion As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsModelo As DsModRiesgo = configuracion.ConsultarModRiesgos(idEmpresa)
        ' The grid is bound even when empty. Its visibility then follows the row count of
        ' TblModRiesgo, and the "lblNoExiste" label is shown exactly when the grid is hidden.
        gvListaModelos.DataSource = dsModelo
        gvListaModelos.DataBind()
        gvListaModelos.Visible = dsModelo.TblModRiesgo.Count > 0
        lblNoModelo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
        lblNoModelo.Visible = Not gvListaModelos.Visible
    End Sub

    Private Function Parametros() As String
        ' Example: IdEmpresa 5 with IdCategoria 3 gives "IdEmpresa=5&IdCategoria=3", while
        ' IdCategoria empty or "0" gives "IdEmpresa=5". A set category is carried into the edit
        ' and add pages and decides where Volver goes.
        If lblIdCategoria.Text <> "" AndAlso lblIdCategoria.Text <> "0" Then
            Return "IdEmpresa=" & lblIdEmpresa.Text & "&IdCategoria=" & lblIdCategoria.Text
        End If
        Return "IdEmpresa=" & lblIdEmpresa.Text
    End Function

    Protected Sub gvListaModelos_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs) Handles gvListaModelos.PageIndexChanging
        gvListaModelos.PageIndex = e.NewPageIndex
        ' Paging queries and binds again, since the grid's data source is not kept between
        ' postbacks.
        LlenarDatosModelos(CInt(lblIdEmpresa.Text))
    End Sub

    Protected Sub gvListaModelos_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaModelos.RowCommand
        If e.CommandName = "EDITAR" Then
            Response.Redirect("EditarModeloRiesgo.aspx?IdModeloRiesgo=" & CStr(e.CommandArgument) & "&" & Parametros())
        ElseIf e.CommandName = "ELIMINAR" Then
            Dim configuracion As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
            Try
                ' A business exception from the delete skips the redirect and shows its errors in
                ' ucErroresLN. On success, the redirect reloads the list with the same parameters.
                configuracion.EliminarModeloRiesgo(CInt(e.CommandArgument))
                Response.Redirect("ListarModelosRiesgo.aspx?" & Parametros())
            Catch le As ExceptionLogicaNegocio
                ucErroresLN.Visible = True
                ucErroresLN.llenarErrores(le)
            End Try
        End If
    End Sub

    Protected Sub btnAgregarModelo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregarModelo.Click
        Response.Redirect("EditarModeloRiesgo.aspx?" & Parametros())
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        If lblIdCategoria.Text <> "" AndAlso lblIdCategoria.Text <> "0" Then
            ' Response.Redirect with a single argument ends the request, so the ElementosSGR
            ' redirect below runs only when no category is set.
            Response.Redirect("EditarCategoria.aspx?" & Parametros())
        End If
        Response.Redirect("ElementosSGR.aspx?IdEmpresa=" & lblIdEmpresa.Text)
    End Sub

End Class
