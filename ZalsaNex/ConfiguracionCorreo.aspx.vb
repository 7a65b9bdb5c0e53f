Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports System.Net
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports System.Web
Imports System.Net.Mail

Public Class ConfiguracionCorreo
    Inherits BasePage

#Region "Eventos de la Página"

    ''' <summary>
    ''' Método de carga de la página
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs only on the first request, so a postback such as the Guardar click keeps the values
        ' the user typed instead of reloading them from the database.
        If (IsPostBack = False) Then

            If Not IsNothing(Request("IdEmpresa")) Then
                lblIdEmpresa.Text = Request("idEmpresa")
                'Carga el nombre de la empresa
                CargarNombreEmpresa(CType(lblIdEmpresa.Text, Integer))
            End If

            ' Runs even when no IdEmpresa was given, so the profile-based restriction on saving is
            ' always applied.
            Permisos()

            ' Runs after the company id is copied into lblIdEmpresa, because the settings query
            ' reads its company id from that label.
            CargarConfiguracionCorreo()

        End If
    End Sub
#End Region

#Region "Métodos Privados"

    ''' <summary>
    ''' Determina los permisos del usuario en la página
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Permisos()
        ' The session must hold a Sesion object under this key, or reading IdPerfil fails.
        Dim sesionUsuario As Sesion = Session(WebCambios.DATOS_SESION)

        ' Only profiles 3 and 6 lose the save button; every other profile keeps the button as the
        ' markup defines it.
        Select Case sesionUsuario.IdPerfil
            Case 3, 6
                btnGuardar.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Carga el nombre de la empresa
    ''' </summary>
    ''' <param name="IdEmpresa"></param>
    ''' <remarks></remarks>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim logicConfiguracionEmpresa As IConfiguracionEmpresa
        logicConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim Empresa As DsEmpresa = logicConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Shows the name from the first company row, so the company id must exist in the returned
        ' data.
        lblNombreEmpresa.Text = Empresa.tblEmpresa(0).nombreEmpresa
    End Sub
#End Region

#Region "Manejo de botones"
    Protected Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Try
            ' An SmtpException is handled inside EnvioEmail; any other exception, such as a
            ' non-numeric port, reaches this handler, which shows only its message.
            EnvioEmail()
        Catch ex As Exception
            lblErrorEnvio.Text = ex.Message
            lblErrorEnvio.Visible = True
            lblExito.Visible = False
        End Try

    End Sub

    Private Sub CargarConfiguracionCorreo()
        Dim daoConfiguracionCorreo As New DaoConfiguracionCorreo
        Dim DSInformacionConfiguracionCorreo As DataSet
        ' Only the first row of the first table is used below; if there are no rows, the text
        ' boxes keep their current values.
        DSInformacionConfiguracionCorreo = daoConfiguracionCorreo.ConsultarInformacionConfiguracionCorreoEmpresa(CType(lblIdEmpresa.Text, Integer), "")

        If DSInformacionConfiguracionCorreo.Tables(0).Rows.Count > 0 Then
            txtHost.Text = CType(DSInformacionConfiguracionCorreo.Tables(0).Rows(0)("Host"), String)
            txtPuerto.Text = CType(DSInformacionConfiguracionCorreo.Tables(0).Rows(0)("puerto"), String)
            txtUsuario.Text = CType(DSInformacionConfiguracionCorreo.Tables(0).Rows(0)("emailEnvios"), String)
            txtContraseña.Text = CType(DSInformacionConfiguracionCorreo.Tables(0).Rows(0)("pasWord"), String)
            txtAlias.Text = CType(DSInformacionConfiguracionCorreo.Tables(0).Rows(0)("NombreIdentificarEnvio"), String)
            ChkHabilSSL.Checked = CType(DSInformacionConfiguracionCorreo.Tables(0).Rows(0)("HabilitaSSL"), Boolean)

        End If

    End Sub

    Public Sub EnvioEmail()

        Dim daoConfiguracionCorreo As New DaoConfiguracionCorreo
        Dim DSInformacionConfiguracionCorreo As DataSet
        ' The query runs before the send, so the row count below reflects whether a configuration
        ' already existed before this save.
        DSInformacionConfiguracionCorreo = daoConfiguracionCorreo.ConsultarInformacionConfiguracionCorreoEmpresa(CType(lblIdEmpresa.Text, Integer), "")

        Dim correo As New System.Net.Mail.MailMessage

        ' The test message goes from the configured account to the same account, so a successful
        ' send proves the host, port, credentials and SSL setting together.
        correo.To.Add(txtUsuario.Text)
        correo.From = New System.Net.Mail.MailAddress(txtUsuario.Text, txtAlias.Text, System.Text.Encoding.UTF8)
        correo.Subject = String.Format(GetLocalResourceObject("CorreoPruebaConfiguracion"))
        correo.SubjectEncoding = System.Text.Encoding.UTF8
        ' The subject and the body both use the same resource string.
        correo.Body = String.Format(GetLocalResourceObject("CorreoPruebaConfiguracion"))
        correo.BodyEncoding = System.Text.Encoding.UTF8
        correo.IsBodyHtml = False

        Dim smtp As New SmtpClient

        smtp.Credentials = New System.Net.NetworkCredential(txtUsuario.Text, txtContraseña.Text)
        ' The port text is converted implicitly; for example "587" becomes 587, while an empty or
        ' non-numeric value throws before any mail is sent.
        smtp.Port = txtPuerto.Text
        smtp.Host = txtHost.Text
        smtp.EnableSsl = ChkHabilSSL.Checked

        Try
            ' The settings are saved only after the send succeeds, so a failing configuration is
            ' never stored.
            smtp.Send(correo)
            Dim Password As String

            Dim crypto As New Com.Alvozo.Comunes.Crypto
            ' The value returned by EncriptarDatos, not the typed password, is what is passed to
            ' the insert or update.
            Password = crypto.EncriptarDatos(CType(txtContraseña.Text, Object))

            ' An existing row is updated by its idConfiguracion; otherwise a new configuration row
            ' is inserted for the company.
            If DSInformacionConfiguracionCorreo.Tables(0).Rows.Count > 0 Then

                daoConfiguracionCorreo.ModificarConfiguracionCorreo(txtHost.Text, CType(txtPuerto.Text, Integer), txtUsuario.Text, Password, ChkHabilSSL.Checked, CType(DSInformacionConfiguracionCorreo.Tables(0).Rows(0)("idConfiguracion"), Integer), CType(Request("idEmpresa"), Integer), txtAlias.Text)
            Else
                daoConfiguracionCorreo.InsertarConfiguracionCorreo(txtHost.Text, CType(txtPuerto.Text, Integer), txtUsuario.Text, Password, ChkHabilSSL.Checked, CType(Request("idEmpresa"), Integer), txtAlias.Text)
            End If

            lblExito.Text = String.Format(GetGlobalResourceObject("idioma", "lblExito"))
            lblExito.Visible = True
            lblErrorEnvio.Visible = False
            ' Reloads the fields from the database, so the form shows the stored values after the
            ' save.
            CargarConfiguracionCorreo()


        Catch ex As SmtpException
            ' Appends a resource hint to the SMTP error text and hides any earlier success
            ' message.
            lblErrorEnvio.Text = ex.Message + " " + String.Format(GetLocalResourceObject("VerifiqueConfiguracionCorreo"))
            lblErrorEnvio.Visible = True
            lblExito.Visible = False

        End Try


    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' With no company id in the label, the click does nothing.
        If lblIdEmpresa.Text <> ("") Then
            Response.Redirect("AdministrarEmpresa.aspx?IdEmpresa=" + lblIdEmpresa.Text)
        End If
    End Sub

#End Region

End Class
