Imports Microsoft.VisualBasic
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Comunes
Imports System.Data
Imports System.Web.Security
Imports System.Web.UI.HtmlControls


''' <summary>
''' Code-behind for the login page. Page_Load decides which error labels and new-password rows show,
''' based on the Error query value. lgnLogin_Authenticate then runs ValidacionPostLogin and
''' afterwards Membership.ValidateUser. On success it sets the forms cookie, records a subscriber
''' visit and redirects by profile.
''' </summary>
Public Class Login
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Holds the previous failure count parsed from lblNumeroIntentos; the running total itself
    ''' lives in that label's text between postbacks, not in this field.
    ''' </summary>
    Dim numeroIntentosInvalidos As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Login As Label = CType(Me.lgnLogin.FindControl("lblError"), Label)


        ' Every label and new-password row starts hidden on each load, then is re-shown below only
        ' for the matching Error value, so a plain visit shows none of them.
        Login.Visible = False

        Dim LoginActivo As Label = CType(Me.lgnLogin.FindControl("lblErrorActivo"), Label)
        LoginActivo.Visible = False
        Dim LoginNumero As Label = CType(Me.lgnLogin.FindControl("lblErrorNumero"), Label)
        LoginNumero.Visible = False

        ' Error=1 comes from ValidacionPostLogin when the user row exists but is marked inactive.
        If Request("Error") = "1" Then
            LoginActivo.Visible = True
        End If


        Dim idDatosUsuario As HtmlTable = CType(Me.lgnLogin.FindControl("idDatosUsuario"), HtmlTable)
        ' Page_Load runs before the Authenticate event, so whether these rows end up visible is
        ' what lgnLogin_Authenticate and ValidacionPostLogin later read to decide that a new
        ' password is being submitted.
        idDatosUsuario.FindControl("trNuevoPassword1").Visible = False
        idDatosUsuario.FindControl("trNuevoPassword2").Visible = False

        Dim ErrorCambioPassword As Label = CType(Me.lgnLogin.FindControl("lblErrorCambioPassword"), Label)
        ErrorCambioPassword.Visible = False


        ' Error=2 is sent when DebeCambiarPassword says the password has expired; showing the rows
        ' asks the user for a new one.
        If Request("Error") = "2" Then
            ErrorCambioPassword.Visible = True
            idDatosUsuario.FindControl("trNuevoPassword1").Visible = True
            idDatosUsuario.FindControl("trNuevoPassword2").Visible = True

        End If

        ' Error=3 is sent when a submitted new password has no digit, so the rows stay open for
        ' another try.
        If Request("Error") = "3" Then

            LoginNumero.Visible = True
            LoginNumero.Visible = True
            idDatosUsuario.FindControl("trNuevoPassword1").Visible = True
            idDatosUsuario.FindControl("trNuevoPassword2").Visible = True
        End If


    End Sub

    ''' <summary>
    ''' Both checks must pass: ValidacionPostLogin against the application's own user table, then
    ''' the Membership provider. Only after both does the forms cookie get set.
    ''' </summary>
    Protected Sub lgnLogin_Authenticate(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.AuthenticateEventArgs) Handles lgnLogin.Authenticate

        ' ValidacionPostLogin returns False only when the login is unknown or the typed password
        ' does not match; its other outcomes either redirect or return True.
        If Not ValidacionPostLogin() Then
            Dim etiquetaError As Label = CType(Me.lgnLogin.FindControl("lblError"), Label)

            etiquetaError.Visible = True

            e.Authenticated = False
            Return
        End If

        Dim txtNuevoPassword1 As TextBox = CType(Me.lgnLogin.FindControl("txtNuevoPassword1"), TextBox)
        Dim idDatosUsuario As HtmlTable = CType(Me.lgnLogin.FindControl("idDatosUsuario"), HtmlTable)
        Dim Login As Label
        ' While the new-password rows are shown, the Membership check uses the new password text
        ' instead of the current one.
        If idDatosUsuario.FindControl("trNuevoPassword1").Visible = True Then


            e.Authenticated = System.Web.Security.Membership.ValidateUser(Me.lgnLogin.UserName, txtNuevoPassword1.Text)
        Else
            e.Authenticated = System.Web.Security.Membership.ValidateUser(Me.lgnLogin.UserName, Me.lgnLogin.Password)
        End If



        If e.Authenticated = False Then
            ' ValidacionPostLogin may already have stored a Sesion before the Membership check
            ' failed, so it is dropped here to avoid leaving a half-logged-in session.
            Session.Remove(WebCambios.DATOS_SESION)

            Login = CType(Me.lgnLogin.FindControl("lblError"), Label)

            Login.Visible = True


            ' Counts failures in the label text: empty becomes 1, then "1" becomes 2, then "2"
            ' becomes 3.
            If Me.lblNumeroIntentos.Text = "" Then
                Me.lblNumeroIntentos.Text = 1
            Else
                numeroIntentosInvalidos = Convert.ToInt32(Me.lblNumeroIntentos.Text)
                Me.lblNumeroIntentos.Text = numeroIntentosInvalidos + 1
            End If

            ' Matches only the exact text "3", so this runs on the third failure and not on the
            ' fourth or later ones.
            If Me.lblNumeroIntentos.Text = "3" Then

                Dim Proceso As Process
                Dim nombreProceso As String


                ' Writes one window.close script for each running process named iexplore that
                ' Process.GetProcesses returns.
                For Each Proceso In System.Diagnostics.Process.GetProcesses()
                    nombreProceso = Proceso.ProcessName
                    If nombreProceso = "iexplore" Then
                        Response.Write("<script> window.close(); </script>")
                    End If
                Next

            End If
        Else

            ' Non-persistent cookie, so the authentication ends with the browser session. Redirect
            ' comes last because Response.Redirect ends the request.
            FormsAuthentication.SetAuthCookie(Me.lgnLogin.UserName, False)

            AgregarVisitaSuscriptor()

            RedirigirPostValidacion()
        End If

    End Sub

    ''' <summary>
    ''' Records an access row with the client IP for the subscriber linked to this login. This
    ''' happens only in web-consultation licence mode and only when ConsultarSuscriptor returns at
    ''' least one row; only the first row is used.
    ''' </summary>
    Private Sub AgregarVisitaSuscriptor()
        Dim lsesion As ListaSesiones = ListaSesiones.getInstance()
        If lsesion.ObtenerModoLicencia = ListaSesiones.ModoLicencia.ModoConsultaWeb Then
            Dim daoUsuario As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoUsuario
            Dim ds As DataSet = daoUsuario.ConsultarSuscriptor(Me.lgnLogin.UserName)
            If ds.Tables(0).Rows.Count > 0 Then
                daoUsuario.AgragaSuscripcionAcceso(CInt(ds.Tables(0).Rows(0)("idSuscriptor")), Request.UserHostAddress)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the login against the user table, handles inactive accounts, new-password submission
    ''' and expiry, and enforces the licence limit. It then stores a Sesion under
    ''' WebCambios.DATOS_SESION, which RedirigirPostValidacion relies on.
    ''' </summary>
    Private Function ValidacionPostLogin() As Boolean
        Dim bolSpacios As Boolean
        Dim cat = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim usuario As DsUsuario = cat.ConsultarUsuarioPorLogin(Me.lgnLogin.UserName)
        ' An unknown login makes the caller show lblError.
        If usuario.TblUsuario.Count = 0 Then
            Return False
        End If

        ' Response.Redirect with only a URL ends the request, so an inactive user never gets past
        ' this point.
        If usuario.TblUsuario(0).activo = False Then
            Response.Redirect("Login.aspx?Error=1")
        End If

        Dim le_password As String = usuario.TblUsuario(0).password

        ' The stored value is compared with Crypto.Encriptar of the typed password, using the user
        ' name as the second argument, so the same password gives a different stored value for
        ' each login.
        If le_password <> Crypto.Encriptar(Me.lgnLogin.Password, Me.lgnLogin.UserName) Then

            Dim Login As Label = CType(Me.lgnLogin.FindControl("lblError"), Label)
            Login.Visible = True
            Return False
        End If

        Dim txtNuevoPassword1 As TextBox = CType(Me.lgnLogin.FindControl("txtNuevoPassword1"), TextBox)
        Dim idDatosUsuario As HtmlTable = CType(Me.lgnLogin.FindControl("idDatosUsuario"), HtmlTable)

        ' When the row is shown, the current password has already matched above, and the new one
        ' is checked and saved here.
        If idDatosUsuario.FindControl("trNuevoPassword1").Visible = True Then


            ' A null expiry becomes 30 days on this row. DebeCambiarPassword then reads 30 instead
            ' of treating null as 0.
            If usuario.TblUsuario(0).IsvencimientoPasswordNull Then
                usuario.TblUsuario(0).vencimientoPassword = 30
            Else
                usuario.TblUsuario(0).vencimientoPassword = usuario.TblUsuario(0).vencimientoPassword
            End If


            'VALIDAR CONTRASEÑA
            Dim strPassword As String = txtNuevoPassword1.Text

            Dim temp As String
            Dim caracter As Integer
            ' Flags the password as soon as any single character parses as an integer. For
            ' example, "clave" has no digit and goes back with Error=3, while "clave7" is saved.
            For Each temp In strPassword
                If Integer.TryParse(temp, caracter) Then
                    bolSpacios = True


                End If
            Next
            Try
                If Not bolSpacios Then
                    Response.Redirect("Login.aspx?Error=3&Login=" & Me.lgnLogin.UserName)
                Else
                    ' The new text is written to the row and persisted through GuardarUsuario on
                    ' the same DsUsuario that was loaded above.
                    usuario.TblUsuario(0).password = txtNuevoPassword1.Text

                    'actualizar password
                    cat.GuardarUsuario(usuario)
                End If

            Catch ex As Exception
            End Try



        End If

        ' Runs after any password update above, so it checks the saved change date and expiry.
        If DebeCambiarPassword(usuario) Then
            Response.Redirect("Login.aspx?Error=2&Login=" & Me.lgnLogin.UserName)
        End If

        ' The Sesion is built from the login and client IP; its profile and company values later
        ' drive LimiteLicencias and RedirigirPostValidacion.
        Dim le_ip As String = Me.Request.UserHostAddress
        Dim ingreso = New Sesion(lgnLogin.UserName, le_ip)

        Dim lsesion As ListaSesiones = ListaSesiones.getInstance()

        ' In key-licensing mode, a login beyond the key's user limit goes to the limit page before
        ' ManejadorLlave.Licenciar runs.
        If lsesion.ObtenerModoLicencia = ListaSesiones.ModoLicencia.ModoLicenciamiento Then
            If Not LimiteLicencias(ingreso) Then
                Response.Redirect("Public/LimiteSesionesAlcanzado.aspx")
            End If

            'la primera vez que ingresa se crea la llave nueva
            ManejadorLlave.Licenciar()
        End If

        ' Stored before the registration check, so the session holds the Sesion even when it is
        ' not added to ListaSesiones.
        Session.Add(WebCambios.DATOS_SESION, ingreso)

        ' If the licence count cannot take another session, login still succeeds, but the session
        ' is not registered in ListaSesiones.
        If Not lsesion.AlcanzaLicenciaParaRegistrarSesion(ingreso) Then
            Return True
        End If
        lsesion.RegistrarSesion(ingreso)

        Return True
    End Function


    ''' <summary>
    ''' Chooses the landing page from the profile id of the Sesion stored by ValidacionPostLogin, so
    ''' it must run after that function succeeds.
    ''' </summary>
    Private Sub RedirigirPostValidacion()
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)

        ' Only profile 1 gets no IdEmpresa. A profile id not listed here causes no redirect, and
        ' the response continues on the login page.
        Select Case datosSesion.IdPerfil
            Case 1
                Response.Redirect("Configuracion/ListarEmpresas.aspx")
            Case 3
                Response.Redirect("Configuracion/ListarEmpresas.aspx?IdEmpresa=" & datosSesion.IdEmpresa)
            Case 6
                Response.Redirect("Configuracion/ListarEmpresas.aspx?IdEmpresa=" & datosSesion.IdEmpresa)
            Case 4
                Response.Redirect("Configuracion/ListarEstudios.aspx?IdEmpresa=" & datosSesion.IdEmpresa)
            Case 5
                Response.Redirect("ConsolidadoRiesgo/SeleccionVistaConsolidadoRiesgo.aspx?IdEmpresa=" & datosSesion.IdEmpresa)
            Case 7
                Response.Redirect("RERO/PaginaRERO.aspx?IdEmpresa=" & datosSesion.IdEmpresa)
            Case 8
                Response.Redirect("RERO/PaginaRERO.aspx?IdEmpresa=" & datosSesion.IdEmpresa)
            Case 9
                Response.Redirect("BCP/PaginaPrincipalBCP.aspx?IdEmpresa=" & datosSesion.IdEmpresa)
            Case 10
                Response.Redirect("BCP/ResponderGuiaBcp.aspx?IdEmpresa=" & datosSesion.IdEmpresa)
            Case 11
                Response.Redirect("Configuracion/ListarEmpresas.aspx?IdEmpresa=" & datosSesion.IdEmpresa)
            Case 12
                Response.Redirect("Configuracion/ListarEmpresas.aspx?IdEmpresa=" & datosSesion.IdEmpresa)
            Case 13
                Response.Redirect("Configuracion/ListarEmpresas.aspx?IdEmpresa=" & datosSesion.IdEmpresa)

        End Select

    End Sub

    Protected Sub lgnLogin_LoginError(ByVal sender As Object, ByVal e As System.EventArgs) Handles lgnLogin.LoginError

        ' The Login control's own failure event shows the same generic error label as a failed
        ' check.
        Dim Login As Label = CType(Me.lgnLogin.FindControl("lblError"), Label)

        Login.Visible = True
    End Sub

    ''' <summary>
    ''' Indica si el usuario debe cambiar el password en el siguiente ingreso al sistema
    ''' </summary>
    ''' <param name="usuario">Usuario</param>
    Private Function DebeCambiarPassword(usuario As DsUsuario) As Boolean
        ' Los usuarios tipo demo no necesitan cambio de password
        If usuario.TblUsuario(0).idPerfil = 6 Then Return False

        ' Expiry is the last change date plus the configured number of days. With 30 days and a
        ' last change 31 days ago, proximoCambio is already past and the result is True.
        Dim ultimoCambio As Date = usuario.TblUsuario(0).fechaUltimoCambioPassword

        Dim numeroDiasCaducidad As Integer

        ' A null expiry counts as 0 days, so any change date before now forces a change.
        If usuario.TblUsuario(0).IsvencimientoPasswordNull Then
            numeroDiasCaducidad = 0
        Else
            numeroDiasCaducidad = usuario.TblUsuario(0).vencimientoPassword
        End If

        '' Fecha tentativa de próximo cambio
        Dim proximoCambio = ultimoCambio + TimeSpan.FromDays(numeroDiasCaducidad)

        ' A strict comparison: a deadline exactly equal to now still counts as not expired.
        If proximoCambio < Date.Now Then
            Return True
        Else
            Return False
        End If
    End Function


    Private Function LimiteLicencias(ByVal Ingreso As Sesion) As Boolean
        'Objetos de la librería de sentinel
        Dim HASPKEY As New SentinelKey
        Dim Local_Keys As New SentinelKeysLicense
        Dim MaxUsers As Integer
        MaxUsers = 0
        ' Returns False and denies the session when the key licence cannot be obtained, when the
        ' user count cannot be read, or when the table already holds MaxUsers rows.
        Local_Keys.Initialize_SOFTWARE_KEY()
        'Get a license from the Key
        If HASPKEY.SFNTGetLicense(Convert.ToUInt32("E43E29D4", 16), Local_Keys.SOFTWARE_KEY, 20254, 32) <> 0 Then
            MaxUsers = 0
            Return False
        End If
        'Leer Dato escrito en la llave ...
        'Validar Si ya llegó a la máxima cantidad de licencias'
        If HASPKEY.SFNTReadInteger(88, MaxUsers) = 0 Then
            ' rsUsuario is reached through the Global_asax class name, so this one table is shared
            ' by all requests. With MaxUsers 5 and 5 rows present, the login is refused.
            If Global_asax.rsUsuario.Tables(0).Rows.Count < MaxUsers Then
                Dim dr As DataRow = Global_asax.rsUsuario.Tables(0).NewRow()
                ' Each row is keyed by the ASP.NET session id and copies the Sesion fields plus
                ' server variables for the client address, host and logon user.
                dr("id") = Session.SessionID
                dr("dir_ip") = Request.ServerVariables("REMOTE_ADDR")
                dr("ip") = Request.ServerVariables("REMOTE_HOST")
                dr("usuario") = Request.ServerVariables("LOGON_USER")
                dr("inicio") = DateTime.UtcNow
                dr("Activo") = Ingreso.Activo
                dr("ApellidoUsuario") = Ingreso.ApellidoUsuario
                dr("IdEmpresa") = Ingreso.IdEmpresa
                dr("IdPerfil") = Ingreso.IdPerfil
                dr("IdUsuario") = Ingreso.IdUsuario
                dr("Direccion") = Ingreso.IP
                dr("Registro") = Ingreso.Login
                dr("NombreUsuario") = Ingreso.NombreUsuario
                Global_asax.rsUsuario.Tables(0).Rows.Add(dr)
                ' AcceptChanges commits the new row at once, so the next login's Rows.Count
                ' includes it.
                Global_asax.rsUsuario.Tables(0).AcceptChanges()
                Return True
            End If
        End If
        Return False
    End Function


End Class
