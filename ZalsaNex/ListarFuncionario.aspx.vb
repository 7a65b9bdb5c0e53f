Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Lista los funcionarios de una empresa, con enlaces a su edición, su eliminación y la búsqueda por
''' identificador o nombre. Con ConfiguracionFuncionarios (una acción de tratamiento) vuelve a
''' ConfiguracionFuncionariosAT; si no, a AdministrarEmpresa.
''' </summary>
Public Class ListarFuncionario
    Inherits BasePage

    ''' <summary>
    ''' The id taken from ConfiguracionFuncionarios. It is stored in lblConfiguracionFuncionarios
    ''' and restored from it on every request. A non-numeric value fails the implicit conversion to
    ''' Integer.
    ''' </summary>
    Private configuracionFuncionarios As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' The study id is kept in a label. It is passed on by Contexto and decides in Permisos
            ' whether profile 3 can add employees.
            lblIdEstudio.Text = Server.HtmlEncode(Request("IdEstudio"))

            If Not IsNothing(Request("IdEmpresa")) Then
                ' The IdEmpresa string is converted implicitly to the Integer parameter, so the
                ' value must be numeric.
                LlenarDatosFuncionarios(Request("IdEmpresa"))
                CargarNombreEmpresa(Request("IdEmpresa"))
            End If

            ' The mere presence of ConfiguracionFuncionarios hides the report button and later
            ' switches Contexto and btnVolver to the treatment-action route.
            If Not IsNothing(Request("ConfiguracionFuncionarios")) Then
                configuracionFuncionarios = Request("ConfiguracionFuncionarios")
                lblConfiguracionFuncionarios.Text = configuracionFuncionarios
                btnReporte.Visible = False
            End If

            ' Called after lblIdEstudio is filled, because the profile-3 rule reads it.
            Permisos()
        End If
        If Not lblConfiguracionFuncionarios.Text = "" Then
            configuracionFuncionarios = lblConfiguracionFuncionarios.Text
        End If

    End Sub

    ''' <summary>
    ''' Profile 6 can never add employees. Profile 3 can add only when a study id is present. Other
    ''' profiles keep the button as designed.
    ''' </summary>
    Protected Sub Permisos()
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)
        Select Case datosSesion.IdPerfil
            Case 6
                btnAgregarFuncionario.Enabled = False
            Case 3
                btnAgregarFuncionario.Enabled = Not lblIdEstudio.Text = ""
        End Select
    End Sub

    Private Sub LlenarDatosFuncionarios(ByVal idEmpresa As Integer)
        Dim configuracionService As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsFuncionario As DsFuncionario = configuracionService.ConsultarFuncionarios(idEmpresa)
        MostrarFuncionarios(dsFuncionario)
    End Sub

    ''' <summary>
    ''' Checks only the dataset's first table. The company load, both searches and their empty
    ''' results all share this show/hide logic.
    ''' </summary>
    Private Sub MostrarFuncionarios(ByVal dsFuncionario As DsFuncionario)
        If dsFuncionario.Tables(0).Rows.Count <= 0 Then
            gvListaFuncionario.Visible = False
            lblNoFuncionario.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoFuncionario.Visible = True
        Else
            gvListaFuncionario.DataSource = dsFuncionario
            gvListaFuncionario.DataBind()
            gvListaFuncionario.Visible = True
            lblNoFuncionario.Visible = False
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionService As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionService.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>Los parámetros que EditarFuncionario y esta lista se pasan (acción de tratamiento y estudio).</summary>
    Private Function Contexto() As String
        ' The result starts with "&" so it can be appended to an existing query string. For
        ' example, action 8 and study 5 give "&ConfiguracionFuncionarios=8&IdEstudio=5"; without
        ' an action it is just "&IdEstudio=5".
        If Not lblConfiguracionFuncionarios.Text = "" Then
            Return "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text & "&IdEstudio=" & lblIdEstudio.Text
        End If
        Return "&IdEstudio=" & lblIdEstudio.Text
    End Function

    Protected Sub gvListaFuncionario_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaFuncionario.RowCommand
        Dim idFuncionario As Integer
        ' The company is read from Request on each postback. A Web Forms page posts back to its
        ' own URL, so the query-string value is still there.
        Dim idEmpresa As Integer = Request("IdEmpresa")
        Dim configuracionService As IConfiguracionEmpresa

        Try
            If e.CommandName = "EDITAR" Then
                idFuncionario = Convert.ToInt32(e.CommandArgument)
                Response.Redirect("EditarFuncionario.aspx?IdFuncionario=" & idFuncionario & "&IdEmpresa=" & idEmpresa & Contexto())

            ElseIf e.CommandName = "ELIMINAR" Then
                idFuncionario = Convert.ToInt32(e.CommandArgument)

                configuracionService = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
                configuracionService.EliminarFuncionario(idFuncionario)

                ' Redirecting after the delete reloads the list from the service and keeps the
                ' same context parameters.
                Response.Redirect("ListarFuncionario.aspx?IdEmpresa=" & idEmpresa & Contexto())
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Paging rebinds the full company list from ConsultarFuncionarios, not the results of the last
    ''' search.
    ''' </summary>
    Protected Sub gvListaFuncionario_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaFuncionario.PageIndexChanging
        Dim idEmpresa As Integer = Request("IdEmpresa")
        Dim configuracionService As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        gvListaFuncionario.PageIndex = e.NewPageIndex
        gvListaFuncionario.DataSource = configuracionService.ConsultarFuncionarios(idEmpresa)
        gvListaFuncionario.DataBind()
    End Sub

    Protected Sub btnAgregarFuncionario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarFuncionario.Click
        Dim idEmpresa As Integer = Request("IdEmpresa")
        Response.Redirect("EditarFuncionario.aspx?IdEmpresa=" & idEmpresa & Contexto())
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Dim idEmpresa As Integer = Request("IdEmpresa")

        ' Response.Redirect ends the request, so the AdministrarEmpresa redirect is reached only
        ' when no treatment action is in context.
        If Not lblConfiguracionFuncionarios.Text = "" Then
            Response.Redirect("..\SistemaGestionRiesgos\ConfiguracionFuncionariosAT.aspx?IdAccionTratamiento=" & lblConfiguracionFuncionarios.Text _
                              & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
        End If

        Response.Redirect("AdministrarEmpresa.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim configuracionService As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim idEmpresa As Integer = Request("IdEmpresa")

        lblCodigoNoValido.Visible = False
        ' A code search needs an integer. Non-numeric text shows lblValCodigoNoValido and hides
        ' both the grid and the no-results label. The code search is not limited by company, while
        ' the name search passes idEmpresa.
        If rblCriterio.SelectedValue = "codigo" Then
            Dim codigoConvertido As Integer

            If Integer.TryParse(txtCriterio.Text, codigoConvertido) Then
                MostrarFuncionarios(configuracionService.BuscarFuncionarioPorIdentificador(codigoConvertido))
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaFuncionario.Visible = False
                lblNoFuncionario.Visible = False
            End If

        ElseIf rblCriterio.SelectedValue = "nombre" Then
            MostrarFuncionarios(configuracionService.BuscarFuncionarioPorNombre(txtCriterio.Text, idEmpresa))
        End If
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Dim idEmpresa As Integer = Request("IdEmpresa")

        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteFuncionarios.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' For profiles 3 and 6, each data row's delete link is disabled and its client-side click
    ''' script is removed.
    ''' </summary>
    Private Sub gvListaFuncionario_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaFuncionario.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim btnEliminar As LinkButton = e.Row.FindControl("lnkEliminar")
            Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)

            Select Case datosSesion.IdPerfil
                Case 3, 6
                    btnEliminar.Enabled = False
                    btnEliminar.OnClientClick = ""
            End Select
        End If

    End Sub

End Class
