Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes
Imports System.Web.UI.WebControls.GridView
Imports System.Web.UI.WebControls

Partial Public Class ListarUsuarios : Inherits BasePage

    ''' <summary>
    ''' Page-level fields do not survive between requests, so this value is set from the query
    ''' string on first load and restored from lblIdEmpresa.Text, which keeps its text across
    ''' postbacks, on every later request.
    ''' </summary>
    Dim idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Limpiar mensaje de error
        ucErroresLN.Visible = False

        ' On first load, an IdEmpresa query value limits the list to that company's users and
        ' shows the company name. Without it, all users are listed and tblEmpresa is hidden. CInt
        ' throws if the value is not numeric.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then

                idEmpresa = CInt(Request("IdEmpresa"))
                lblIdEmpresa.Text = idEmpresa

                LlenarDatosUsuarios(idEmpresa)

                CargarNombreEmpresa(idEmpresa)
                btnConfigurarSesionesEmpresa.Visible = False

            Else
                VerificarSiPuedeConfigurarSesionesEmpresa()
                LlenarDatosUsuarios()
                tblEmpresa.Visible = False

            End If
        End If

        ' An empty label means no company was chosen, so idEmpresa stays at 0 for the rest of the
        ' request.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

    End Sub

    ''' <summary>
    ''' Reads the licence mode from the shared ListaSesiones instance; the session's profile is only
    ''' consulted in rental mode.
    ''' </summary>
    Private Sub VerificarSiPuedeConfigurarSesionesEmpresa()
        Dim ls As ListaSesiones
        ls = ListaSesiones.getInstance()
        If ls.ObtenerModoLicencia = ListaSesiones.ModoLicencia.ModoArriendo Then
            Dim datosSesion As Sesion
            datosSesion = Session(WebCambios.DATOS_SESION)
            If datosSesion.IdPerfil = 1 Then 'administrador general
                btnConfigurarSesionesEmpresa.Visible = False
            Else
                btnConfigurarSesionesEmpresa.Visible = False
            End If
        Else
            btnConfigurarSesionesEmpresa.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Takes the first row of the returned company table, so a code with no matching company fails
    ''' here with an index error.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal codigoEmpresa As Integer)

        Dim configuracionEmprea As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsDatosEmpresa As DsEmpresa = configuracionEmprea.CargarEmpresa(codigoEmpresa)
        lblNombreEmpresa.Text = dsDatosEmpresa.tblEmpresa(0).nombreEmpresa


    End Sub
    ''' <summary>
    ''' Shares its empty/non-empty display logic with the parameterless overload; the two differ
    ''' only in which users the query returns.
    ''' </summary>
    Private Sub LlenarDatosUsuarios(ByVal idEmpresa As Integer)

        Dim configuracionEmprea As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsDatosUsuario As DsUsuario = configuracionEmprea.ConsultarUsuarioPoridEmpresa(idEmpresa)

        ' With zero rows, the grid is hidden and the localized "lblNoExiste" text from the Idioma
        ' global resources is shown in its place.
        If dsDatosUsuario.Tables(0).Rows.Count <= 0 Then
            gvListaUsuario.Visible = False
            lblNoUsuario.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
            lblNoUsuario.Visible = True

        Else
            gvListaUsuario.DataSource = dsDatosUsuario
            gvListaUsuario.DataBind()

            gvListaUsuario.Visible = True
            lblNoUsuario.Visible = False
        End If


    End Sub

    Private Sub LlenarDatosUsuarios()

        Dim configuracionEmprea As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsDatosUsuario As DsUsuario = configuracionEmprea.ConsultarUsuarios()

        If dsDatosUsuario.Tables(0).Rows.Count <= 0 Then
            gvListaUsuario.Visible = False
            lblNoUsuario.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
            lblNoUsuario.Visible = True

        Else
            gvListaUsuario.DataSource = dsDatosUsuario
            gvListaUsuario.DataBind()

            gvListaUsuario.Visible = True
            lblNoUsuario.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' The company id is read from the query string again rather than from the field. When
    ''' IdEmpresa is absent, CInt of Nothing yields 0, so the redirects carry IdEmpresa=0.
    ''' </summary>
    Protected Sub gvListaFuncionario_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaUsuario.RowCommand
        Dim idEmpresa As Integer
        idEmpresa = CInt(Request("IdEmpresa"))
        ' Only ExceptionLogicaNegocio is caught and shown through ucErroresLN; any other exception
        ' propagates out of the handler.
        Try
            If e.CommandName = "EDITAR" Then
                Dim IdUsuario As Integer = CInt(e.CommandArgument)
                Response.Redirect("EditarUsuario.aspx?IdUsuario=" & IdUsuario & "&IdEmpresa=" & idEmpresa)
            ElseIf e.CommandName = "ELIMINAR" Then
                Dim IdUsuario As Integer = CInt(e.CommandArgument)
                Dim configuracionEmprea As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
                configuracionEmprea.EliminarUsuario(IdUsuario)

                ' Redirecting after the delete reloads the page, so the grid is rebuilt without
                ' the removed user.
                Response.Redirect("ListarUsuarios.aspx?IdEmpresa=" & idEmpresa)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnAgregarUsuario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarUsuario.Click
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)
        ' A profile 2 user opens the editor with their own session company preset; every other
        ' profile opens it with no company.
        If datosSesion.IdPerfil = 2 Then
            Response.Redirect("EditarUsuario.aspx?IdEmpresa=" & datosSesion.IdEmpresa)
        Else
            Response.Redirect("EditarUsuario.aspx")
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)
        ' Profiles 2 and 6 return to the company list scoped to their session company. Or
        ' evaluates both comparisons, which is harmless here.
        If datosSesion.IdPerfil = 2 Or datosSesion.IdPerfil = 6 Then

            Response.Redirect("ListarEmpresas.aspx?IdEmpresa=" & datosSesion.IdEmpresa)
        Else
            Response.Redirect("ListarEmpresas.aspx")
        End If

    End Sub

    Protected Sub btnConfigurarSesionesEmpresa_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConfigurarSesionesEmpresa.Click
        ' Redirects without parameters, so the target page gets no company context from this page.
        Response.Redirect("ConfigurarSesEmpresa.aspx")
    End Sub
End Class
