Namespace Email
    ''' <summary>
    ''' Wrapper over SmtpClient. Overloads that take no client create a new SmtpClient, which reads
    ''' host, port and credentials from the system.net mailSettings configuration.
    ''' </summary>
    Public Class EmailSender
        ''' <summary>
        ''' Informa el fin de cada envío asincrónico hecho con un SmtpClient que crea esta clase: e.UserState es el userToken y e.Error el error, si lo hubo
        ''' </summary>
        Public Event OnEnvioEmailCompleted As Net.Mail.SendCompletedEventHandler

        ''' <summary>
        ''' Este método sirve para enviar mail de forma sincrónica con un objeto MailMessage ya definido
        ''' y completo (con attachments, de y para ya definidos, etc) 
        ''' </summary>
        ''' <param name="smtpHost">Un objeto SmtpClient para enviar el correo usando un host en particular; por ejemplo: smtp.gmail.com </param>
        ''' <param name="mimeMessage">El mensaje a enviar. Para componer este mensaje se puede utilizar cualquiera de los EmailCreator existentes</param>
        ''' <remarks></remarks>
        Public Sub EnviarMail(ByVal smtpHost As Net.Mail.SmtpClient, _
                              ByVal mimeMessage As Net.Mail.MailMessage)
            ' Blocks until the server accepts the message. SmtpException and any other error
            ' propagate to the caller.
            Enviar(smtpHost, mimeMessage)
        End Sub

        ''' <summary>
        ''' Este método sirve para enviar mail de forma ASINCRÓNICA con un objeto MailMessage ya definido
        ''' y completo (con attachments, de y para ya definidos, etc) 
        ''' </summary>
        ''' <param name="smtpHost">Un objeto SmtpClient para enviar el correo usando un host en particular; por ejemplo: smtp.gmail.com </param>
        ''' <param name="mimeMessage">El mensaje a enviar. Para componer este mensaje se puede utilizar cualquiera de los EmailCreator existentes</param>
        ''' <param name="userToken">Un objeto identificador del envío que es informado al manejador de eventos OnEnvioEmailCompleted. Identifica cuál mail se envió, en caso de 
        ''' enviar varios</param>
        ''' <remarks></remarks>
        Public Sub EnviarMailAsync(ByVal smtpHost As Net.Mail.SmtpClient, _
                              ByVal mimeMessage As Net.Mail.MailMessage, _
                              ByVal userToken As Object)
            ' Returns at once. Completion and errors arrive through smtpHost's SendCompleted event
            ' with userToken, so the caller must subscribe before calling and keep the message
            ' alive until it fires.
            EnviarAsync(smtpHost, mimeMessage, userToken)
        End Sub

        ''' <summary>
        ''' Este método sirve para enviar mail de forma sincrónica con un objeto MailMessage ya definido
        ''' y completo (con attachments, de y para ya definidos, etc) 
        ''' </summary>
        ''' <param name="mimeMessage">El mensaje a enviar. Para componer este mensaje se puede utilizar cualquiera de los EmailCreator existentes</param>
        ''' <remarks>El SmtpHost por defecto se define en el App.Config utilizando la etiqueta system.net</remarks>
        Public Sub EnviarMail(ByVal mimeMessage As Net.Mail.MailMessage)
            Enviar(mimeMessage)
        End Sub

        ''' <summary>
        ''' Este método sirve para enviar mail de forma ASINCRÓNICA con un objeto MailMessage ya definido
        ''' y completo (con attachments, de y para ya definidos, etc) 
        ''' </summary>
        ''' <param name="mimeMessage">El mensaje a enviar. Para componer este mensaje se puede utilizar cualquiera de los EmailCreator existentes</param>
        ''' <param name="userToken">Un objeto identificador del envío que es informado al manejador de eventos OnEnvioEmailCompleted. Identifica cuál mail se envió, en caso de 
        ''' enviar varios</param>
        ''' <remarks>El SmtpHost por defecto se define en el App.Config utilizando la etiqueta system.net</remarks>
        Public Sub EnviarMail(ByVal mimeMessage As Net.Mail.MailMessage, ByVal userToken As Object)
            ' Sends asynchronously. The extra userToken argument is what selects this overload
            ' over the synchronous EnviarMail(mimeMessage).
            EnviarAsync(mimeMessage, userToken)
        End Sub

        ''' <summary>
        ''' Este método sirve para enviar mail de forma sincrónica, componiendo el email a partir de los parámetros del método
        ''' </summary>
        ''' <param name="desde">email de quién envía el correo</param>
        ''' <param name="para">email de quién recibe el correo</param>
        ''' <param name="subject">asunto del email</param>
        ''' <param name="body">cuerpo del correo</param>
        ''' <param name="isBodyHtml">Indica si el body del correo debe ser interpretado como código HTML</param>
        ''' <param name="conCopia">Array de direcciones de correo que deben recibir copia del mismo</param>
        ''' <param name="attachments">Array de rutas absolutas a los archivos que se adjuntarán al email. Debe incluir la extensión del archivo</param>
        ''' <remarks></remarks>
        Public Sub EnviarMail(ByVal desde As String, _
                              ByVal para As String, _
                              ByVal subject As String, _
                              ByVal body As String, _
                              ByVal isBodyHtml As Boolean, _
                              ByVal conCopia() As String, _
                              ByVal attachments() As String)
            Using mimeMessage As Net.Mail.MailMessage = PrepararMail(desde, para, subject, body, isBodyHtml, conCopia, attachments)
                Enviar(mimeMessage)
            End Using
        End Sub

        ''' <summary>
        ''' Este método sirve para enviar mail de forma ASINCRONICA, componiendo el email a partir de los parámetros del método
        ''' </summary>
        ''' <param name="desde">email de quién envía el correo</param>
        ''' <param name="para">email de quién recibe el correo</param>
        ''' <param name="subject">asunto del email</param>
        ''' <param name="body">cuerpo del correo</param>
        ''' <param name="isBodyHtml">Indica si el body del correo debe ser interpretado como código HTML</param>
        ''' <param name="conCopia">Array de direcciones de correo que deben recibir copia del mismo</param>
        ''' <param name="attachments">Array de rutas absolutas a los archivos que se adjuntarán al email. Debe incluir la extensión del archivo</param>
        ''' <remarks></remarks>
        Public Sub EnviarMailAsync(ByVal desde As String, _
                              ByVal para As String, _
                              ByVal subject As String, _
                              ByVal body As String, _
                              ByVal isBodyHtml As Boolean, _
                              ByVal conCopia() As String, _
                              ByVal attachments() As String, _
                              ByVal userToken As Object)
            Dim mimeMessage As Net.Mail.MailMessage = PrepararMail(desde, para, subject, body, isBodyHtml, conCopia, attachments)

            ' Composition errors, such as a malformed address or a missing attachment, are thrown
            ' here, before anything is queued.
            EnviarAsync(mimeMessage, userToken)
        End Sub

        ''' <summary>
        ''' Este método sirve para enviar mail de forma sincrónica con un objeto MailMessage ya definido
        ''' y completo (con attachments, de y para ya definidos, etc) 
        ''' </summary>
        ''' <param name="smtpHost">Un objeto SmtpClient para enviar el correo usando un host en particular; por ejemplo: smtp.gmail.com </param>
        ''' <param name="desde">email de quién envía el correo</param>
        ''' <param name="para">email de quién recibe el correo</param>
        ''' <param name="subject">asunto del email</param>
        ''' <param name="body">cuerpo del correo</param>
        ''' <param name="isBodyHtml">Indica si el body del correo debe ser interpretado como código HTML</param>
        ''' <param name="conCopia">Array de direcciones de correo que deben recibir copia del mismo</param>
        ''' <param name="attachments">Array de rutas absolutas a los archivos que se adjuntarán al email. Debe incluir la extensión del archivo</param>
        ''' <remarks></remarks>
        Public Sub EnviarMail(ByVal smtpHost As Net.Mail.SmtpClient, _
                              ByVal desde As String, _
                              ByVal para As String, _
                              ByVal subject As String, _
                              ByVal body As String, _
                              ByVal isBodyHtml As Boolean, _
                              ByVal conCopia() As String, _
                              ByVal attachments() As String)
            Using mimeMessage As Net.Mail.MailMessage = PrepararMail(desde, para, subject, body, isBodyHtml, conCopia, attachments)
                Enviar(smtpHost, mimeMessage)
            End Using
        End Sub


        ''' <summary>
        ''' para may hold several comma-separated addresses, as MailMessage accepts. Each conCopia
        ''' entry must be exactly one address.
        ''' </summary>
        Private Function PrepararMail(ByVal desde As String, _
                              ByVal para As String, _
                              ByVal subject As String, _
                              ByVal body As String, _
                              ByVal isBodyHtml As Boolean, _
                              ByVal conCopia() As String, _
                              ByVal attachments() As String) As Net.Mail.MailMessage
            Dim mimeMessage As New Net.Mail.MailMessage(desde, para, subject, body)
            Dim email As String
            ' Nothing means no copies. An empty or malformed entry throws while building, before
            ' any attachment is read.
            If Not IsNothing(conCopia) Then
                For Each email In conCopia
                    Dim ccAddress As New Net.Mail.MailAddress(email)
                    mimeMessage.CC.Add(ccAddress)
                Next
            End If

            If Not IsNothing(attachments) Then
                For Each strAttach As String In attachments
                    Dim attch As IO.FileInfo
                    attch = New IO.FileInfo(strAttach)
                    ' Checked first so the error carries the full path. A file removed after this
                    ' check still fails when Attachment opens it.
                    If Not attch.Exists Then
                        mimeMessage.Dispose()
                        Throw New IO.FileNotFoundException("Archivo no encontrado", attch.FullName)
                    End If

                    Dim attachment As New Net.Mail.Attachment(attch.FullName)

                    mimeMessage.Attachments.Add(attachment)
                Next
            End If

            ' Applies to the body passed to the constructor above.
            mimeMessage.IsBodyHtml = isBodyHtml

            Return mimeMessage
        End Function

        ''' <summary>
        ''' Usado para enviar email de manera asincrónica (sin bloquear el hilo)
        ''' </summary>
        ''' <param name="smtpHost">el nombre de un smtpHost ya definido. Por ejemplo: smtp.gmail.com.</param>
        ''' <param name="mimeMessage">el objeto con los datos del email a ser enviado</param>
        ''' <remarks></remarks>
        Private Sub EnviarAsync(ByVal smtpHost As String, _
                               ByVal mimeMessage As Net.Mail.MailMessage, _
                               ByVal userToken As Object)
            Dim smtp As New Net.Mail.SmtpClient(smtpHost)
            AddHandler smtp.SendCompleted, Sub(sender, e) RaiseEvent OnEnvioEmailCompleted(sender, e)

            EnviarAsync(smtp, mimeMessage, userToken)
        End Sub

        ''' <summary>
        ''' Usado para enviar mail de manera asincrónica (sin bloquear el hilo principal) utilizando el smtpHost dado
        ''' </summary>
        ''' <param name="smtpHost">Objeto smtp que se utilizará para enviar el email en particular</param>
        ''' <param name="mimeMessage">el objeto con los datos del email a ser enviado</param>
        ''' <remarks></remarks>
        Private Sub EnviarAsync(ByVal smtpHost As Net.Mail.SmtpClient, _
                               ByVal mimeMessage As Net.Mail.MailMessage, _
                               ByVal userToken As Object)

            ' SendAsync throws InvalidOperationException if this client already has a send in
            ' progress. A reused client must wait for SendCompleted before sending again.
            smtpHost.SendAsync(mimeMessage, userToken)
        End Sub

        ''' <summary>
        ''' Usado para enviar email de manera asincrónica (sin bloquear el hilo)
        ''' </summary>
        ''' <param name="mimeMessage">el objeto con los datos del email a ser enviado</param>
        ''' <remarks></remarks>
        Private Sub EnviarAsync(ByVal mimeMessage As Net.Mail.MailMessage, _
                                ByVal userToken As Object)
            ' A new client per message, configured from system.net mailSettings. With no host
            ' configured, the send throws InvalidOperationException.
            Dim smtp As New Net.Mail.SmtpClient()
            AddHandler smtp.SendCompleted, Sub(sender, e) RaiseEvent OnEnvioEmailCompleted(sender, e)

            EnviarAsync(smtp, mimeMessage, userToken)
        End Sub

        ''' <summary>
        ''' Para enviar email de manera sincrónica (bloqueando al hilo principal)
        ''' el cual tiene definido por la etiqueta smtpHost dentro de la sección System.net
        ''' del archivo App.Config
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub Enviar(ByVal mimeMessage As Net.Mail.MailMessage)
            ' Created per message, so concurrent synchronous sends never share a client. The same
            ' configuration rule as the asynchronous path applies.
            Using smtp As New Net.Mail.SmtpClient()
                Enviar(smtp, mimeMessage)
            End Using
        End Sub

        ''' <summary>
        ''' para enviar email de manera sincrónica (bloqueando al hilo principal)
        ''' </summary>
        ''' <param name="smtpHost">Objeto smtp que se utilizará para enviar el email en particular</param>
        ''' <param name="mimeMessage">el objeto con los datos del email a ser enviado</param>
        ''' <remarks></remarks>
        Private Sub Enviar(ByVal smtpHost As Net.Mail.SmtpClient, _
                               ByVal mimeMessage As Net.Mail.MailMessage)

            ' Blocks the calling thread until the server answers or the client's Timeout elapses,
            ' which is 100 seconds unless changed.
            smtpHost.Send(mimeMessage)
        End Sub
    End Class
End Namespace
