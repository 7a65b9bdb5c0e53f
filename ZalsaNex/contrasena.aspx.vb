Imports System.Web.Security
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes

Public Class Contrasena
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error labels are hidden only on the first load; on postback they keep the visibility
        ' that the handlers set.
        If Not IsPostBack Then

            Dim sesion As Sesion
            'Se carga el LoginName por el parámetro de la sesión
            sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
            CType(Me.lgnLogin, System.Web.UI.WebControls.Login).UserName = sesion.Login

            'Cuando se carga la página se oculta el label cuando incluya un error 
            Dim lblError As Label = CType(Me.lgnLogin.FindControl("lblError"), Label)
            lblError.Visible = False

            'Cuando se carga la página se oculta el label cuando incluya un error 
            Dim lblErrorActivo As Label = CType(Me.lgnLogin.FindControl("lblErrorActivo"), Label)
            lblErrorActivo.Visible = False

            Dim lblErrorNumero As Label = CType(Me.lgnLogin.FindControl("lblErrorNumero"), Label)
            lblErrorNumero.Visible = False

            Dim lblErrorCambioPassword As Label = CType(Me.lgnLogin.FindControl("lblErrorCambioPassword"), Label)
            lblErrorCambioPassword.Visible = False

            'Se valida si la ruta trae un idEmpresa
            If Not IsNothing(Request("IdEmpresa")) Then

                Me.lblIdEmpresa.Text = Request("IdEmpresa")

                'Se obtiene el nombre de la empresa
                CargarNombreEmpresa(CInt(Me.lblIdEmpresa.Text))

            End If

        End If

    End Sub

    'Carga en un label el nombre de la empresa, pasandole el parámetro del idempresa
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim config As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = config.CargarEmpresa(IdEmpresa)

        ' Only the first row is read, so an id with no rows makes Item(0) throw.
        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa.Item(0).nombreEmpresa

    End Sub

    'Metodo para realizar la validacion del login
    Protected Sub lgnLogin_Authenticate(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.AuthenticateEventArgs) Handles lgnLogin.Authenticate

        ' This check runs before the membership check because, when the new-password row is shown,
        ' it saves the new password first.
        If Not ValidacionPostLogin() Then
            Dim lblError As Label = CType(Me.lgnLogin.FindControl("lblError"), Label)
            lblError.Visible = True
            Exit Sub
        End If

        Dim txtNuevaPassword1 As TextBox = CType(Me.lgnLogin.FindControl("txtNuevoPassword1"), TextBox)
        Dim tblCambioPassword As HtmlTable = CType(Me.lgnLogin.FindControl("idDatosUsuario"), HtmlTable)
        If tblCambioPassword.FindControl("trNuevoPassword1").Visible Then
            ' The new password has already been saved by ValidacionPostLogin, so the user is
            ' validated with the new text rather than the old one.
            e.Authenticated = Membership.ValidateUser(Me.lgnLogin.UserName, txtNuevaPassword1.Text)
        Else
            e.Authenticated = Membership.ValidateUser(Me.lgnLogin.UserName, Me.lgnLogin.Password)

        End If

        'De ser válido el usuario y password, se autentica y redirige al login
        If e.Authenticated Then
            ' False makes the cookie last only for the browser session.
            FormsAuthentication.SetAuthCookie(Me.lgnLogin.UserName, False)

            Response.Redirect("~/Login.aspx")

        End If
    End Sub

    Private Function ValidacionPostLogin() As Boolean

        Dim config As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim usuario As DsUsuario = config.ConsultarUsuarioPorLogin(Me.lgnLogin.UserName)

        ' An unknown login returns False, and the caller then shows lblError.
        If usuario.TblUsuario.Count = 0 Then

            Return False

        End If

        ' Response.Redirect ends the request here, so an inactive user never reaches the password
        ' comparison.
        If usuario.TblUsuario.Item(0).activo = False Then
            Response.Redirect("../Login.aspx?Error=1")
        End If

        'Comparar contraseña en base de datos 
        If usuario.TblUsuario.Item(0).password <> Crypto.Encriptar(Me.lgnLogin.Password, Me.lgnLogin.UserName) Then
            Dim lblError As Label = CType(Me.lgnLogin.FindControl("lblError"), Label)
            lblError.Visible = True
            Return False
        End If

        Dim passActual As Boolean
        Dim txtNuevaPassword1 As TextBox = CType(Me.lgnLogin.FindControl("txtNuevoPassword1"), TextBox)
        Dim tblCambioPassword As HtmlTable = CType(Me.lgnLogin.FindControl("idDatosUsuario"), HtmlTable)
        If tblCambioPassword.FindControl("trNuevoPassword1").Visible Then

            If usuario.TblUsuario.Item(0).IsvencimientoPasswordNull Then
                usuario.TblUsuario.Item(0).vencimientoPassword = 30
            Else
                usuario.TblUsuario.Item(0).vencimientoPassword = usuario.TblUsuario.Item(0).vencimientoPassword
            End If

            'Valida que la nueva password tenga al menos un número
            Dim lblPassword As String = txtNuevaPassword1.Text
            Dim lblCaracter As String
            Dim lblValidaNumeros As Integer

            ' Each character is parsed on its own, so only a digit sets passActual; "clave7"
            ' passes, while "clave" is sent back to this page.
            For y As Integer = 0 To lblPassword.Length - 1
                lblCaracter = lblPassword(y)
                If Integer.TryParse(lblCaracter, lblValidaNumeros) Then

                    passActual = True

                End If
            Next

            Try

                If Not passActual Then
                    Response.Redirect("Contrasena.aspx?idUsuario=" & Request("idUsuario"))
                Else
                    ' Handed on in plain text: GuardarUsuario encrypts it with the login as key, as the
                    ' comparison above does, so the next sign-in compares like with like.
                    usuario.TblUsuario.Item(0).password = txtNuevaPassword1.Text
                    config.GuardarUsuario(usuario)

                End If

            Catch ex As Exception

            End Try

        End If

        Return True

    End Function

    'Manejador de eventos para cuando se presenta un error al hacer login
    Protected Sub lgnLogin_LoginError(ByVal sender As Object, ByVal e As System.EventArgs) Handles lgnLogin.LoginError
        Dim lblError As Label = CType(Me.lgnLogin.FindControl("lblError"), Label)
        lblError.Visible = True
    End Sub


    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs)
        Response.Redirect("PaginaSeguridad.aspx?idEmpresa=" & Request("idEmpresa"))
    End Sub

End Class
