' Sends pending alert emails to employees and marks an alert as sent once at least one mail goes
' out. A caller either passes a date to envioRecordatorios, which gets that date's alerts from the
' alerts DAO and hands them to EnviarAlertasAFuncionarios, or calls EnviarAlertasAFuncionarios
' directly with a dataset it already holds. The class is a lazily created singleton with no
' per-instance state. Each method resolves its DAO from LocalizadorAccesoDatos at call time.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.EnvioDeAlertas
Imports Com.Alvozo.Comunes.Email
Imports Com.Alvozo.Excepciones
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Namespace GestorEnvioDeAlertas
    Public Class GestorEnvioAlertas

        Private Shared instance As GestorEnvioAlertas = Nothing

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Creates the single instance on the first call and returns that same one afterward; the
        ''' private constructor makes this the only way to obtain it.
        ''' </summary>
        Public Shared Function getInstance() As GestorEnvioAlertas

            If IsNothing(instance) Then
                instance = New GestorEnvioAlertas()
            End If
            Return instance
        End Function

        Public Function ConsultarAlertasSegunFechaActual(ByVal fecha As DateTime) As DsEnvioAlertas
            Dim daoEnvioAlertas As IDaoEnvioAlertas
            daoEnvioAlertas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEnvioAlertas)
            Return daoEnvioAlertas.ConsultarAlertasSegunFechaActual(fecha)
        End Function

        Public Sub envioRecordatorios(ByVal fecha As DateTime)
            Dim daoEnvioAlertas As IDaoEnvioAlertas
            Dim dsResultado As DsEnvioAlertas

            daoEnvioAlertas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEnvioAlertas)
            dsResultado = daoEnvioAlertas.ConsultarAlertasSegunFechaActual(fecha)

            EnviarAlertasAFuncionarios(dsResultado)

        End Sub

        ''' <summary>
        ''' For each alert row, looks up the employee's email addresses and sends the alert's
        ''' subject and body to every address. No transaction wraps the loop, so if a send or an
        ''' update throws, the remaining alert rows are not reached.
        ''' </summary>
        Public Sub EnviarAlertasAFuncionarios(ByVal alertas As DsEnvioAlertas)

            Dim daoEnvioAlertas As IDaoEnvioAlertas
            daoEnvioAlertas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEnvioAlertas)

            Dim pos As Integer
            pos = 0

            Dim idFuncionario As Integer
            Dim idAlerta As Integer
            Dim estadoEnvio As Boolean

            For Each rowAlerta As DsEnvioAlertas.TblEnvioAlertasRow In alertas.TblEnvioAlertas

                idFuncionario = rowAlerta.idFuncionario
                Dim correos As DsEnvioAlertas

                correos = daoEnvioAlertas.ConsultarCorreosDeFuncionario(idFuncionario)

                ' An employee with no addresses is skipped, so that alert is never passed to
                ' ActualizacionDeAlesrtaEnviada.
                If correos.TblEnvioAlertas.Count > 0 Then

                    Dim enviado As Boolean = False

                    For Each rowEmail As DsEnvioAlertas.TblEnvioAlertasRow In correos.TblEnvioAlertas

                        Dim emailConfiguracion As DaoConfiguracionCorreo
                        Dim dsCConfiguracion As DataSet
                        emailConfiguracion = New DaoConfiguracionCorreo
                        ' Mail settings are read again for every address. If the settings table
                        ' comes back empty, nothing is sent and enviado stays False; for example,
                        ' an employee with two addresses and no configuration row gets zero mails
                        ' and the alert is not updated.
                        dsCConfiguracion = emailConfiguracion.ConsultarInformacionConfiguracionCorreoEmpresa(1, "")

                        If (dsCConfiguracion.Tables(0).Rows.Count > 0) Then

                            Dim emailSender As Email.EmailSender
                            emailSender = New Email.EmailSender()
                            Dim crypto As Crypto
                            crypto = New Crypto()

                            Dim pasWord As String
                            Dim emailRemitente As String
                            Dim host As String
                            Dim puerto As String
                            host = dsCConfiguracion.Tables(0).Rows(0).Item("host")
                            puerto = dsCConfiguracion.Tables(0).Rows(0).Item("puerto")
                            emailRemitente = dsCConfiguracion.Tables(0).Rows(0).Item("emailEnvios")
                            ' The stored password column is decrypted before it goes to the
                            ' sender, together with the host, port and sender address from the
                            ' first configuration row.
                            pasWord = crypto.DesencriptarDatos(dsCConfiguracion.Tables(0).Rows(0).Item("pasWord"))
                            emailSender.EnviarMail(host, puerto, pasWord, emailRemitente, rowEmail.direccionCorreo, rowAlerta.asunto,
                                rowAlerta.mensaje, True, Nothing, Nothing)
                            enviado = True

                        End If

                    Next

                    ' This is reached only after every address of the employee has been processed,
                    ' and the alert is flagged only when at least one mail was sent.
                    If enviado Then
                        idAlerta = rowAlerta.idAlerta
                        estadoEnvio = True
                        daoEnvioAlertas.ActualizacionDeAlesrtaEnviada(idAlerta, estadoEnvio)
                    End If

                End If

            Next

        End Sub

    End Class

End Namespace
