Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

''' <summary>The daily mail job (GestorCorreosAutomaticos): today's alerts are mailed once to each employee's addresses.</summary>
<Collection("BaseDeDatos")>
Public Class CorreosAutomaticosTests

    ''' <summary>
    ''' Sets up two alerts due today for two employees and one due tomorrow, then runs the job twice
    ''' against a debugging mail server; the first run must mail exactly today's two, and the second
    ''' must mail nothing because the first marked them sent.
    ''' </summary>
    <Fact>
    Public Sub EnviaSoloLasAlertasDeHoyYUnaSolaVez()
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' The same port goes into the mail settings row, the debugging server's listen address and
        ' the cleanup filter, so the test removes only the settings row it inserted.
        Dim puerto As Integer = PuertoLibre()
        ' Company 1's mail settings, as the ConfiguracionCorreo screen stores them.
        Call New DaoConfiguracionCorreo().InsertarConfiguracionCorreo("127.0.0.1", puerto, "riesgos@empresa.test",
            New Com.Alvozo.Comunes.Crypto().EncriptarDatos("clave"), False, 1, "Riesgos")
        Dim idAccion As Integer = Accion(db)
        Dim ana As Integer = Funcionario(db, "Ana", "ana@empresa.test")
        Dim luis As Integer = Funcionario(db, "Luis", "luis@empresa.test")
        Dim hoyAna As Integer = Alerta(db, idAccion, Date.Today, "Alerta hoy Ana", ana)
        Dim hoyLuis As Integer = Alerta(db, idAccion, Date.Today, "Alerta hoy Luis", luis)
        ' Tomorrow's alert belongs to Ana as well, so a job that ignored the date would show up as
        ' a third message and as a set enviada flag.
        Dim manana As Integer = Alerta(db, idAccion, Date.Today.AddDays(1), "Alerta manana", ana)
        Try
            Dim primera As String = EjecutarTrabajo(puerto)
            ' The debugging server prints this separator once per received message, so the count
            ' equals the number of mails sent: one per alert due today.
            Assert.Equal(2, ContarOcurrencias(primera, "---------- MESSAGE FOLLOWS ----------"))
            Assert.Contains("To: ana@empresa.test", primera)
            Assert.Contains("To: luis@empresa.test", primera)
            Assert.Contains("Subject: Alerta hoy Ana", primera)
            Assert.DoesNotContain("Alerta manana", primera)
            Assert.Equal(True, Enviada(db, hoyLuis))
            Assert.Equal(False, Enviada(db, manana))

            ' The second run starts a new server process, so its output holds only what this run
            ' sent.
            Dim segunda As String = EjecutarTrabajo(puerto)
            Assert.Equal(0, ContarOcurrencias(segunda, "---------- MESSAGE FOLLOWS ----------"))
        Finally
            ' The employee links go before the alerts they name, and the alerts are found through
            ' this test's action.
            db.ExecuteCommand("DELETE FROM AlertaFuncionario WHERE idAlerta IN (@a, @b, @c)", CommandType.Text, New CmdParameter("@a", hoyAna), New CmdParameter("@b", hoyLuis), New CmdParameter("@c", manana))
            db.ExecuteCommand("DELETE FROM Alerta WHERE idAccionTratamiento = @a", CommandType.Text, New CmdParameter("@a", idAccion))
            db.ExecuteCommand("DELETE FROM ConfiguraCorreo WHERE idEmpresa = 1 AND puerto = @p", CommandType.Text, New CmdParameter("@p", puerto))
        End Try
    End Sub

    ''' <summary>No mail settings yet, then a mail server that refuses the connection: the alert stays pending for the next
    ''' run, and a new visitor of the site, whose session start sends today's alerts too, still gets the login page.</summary>
    <Fact>
    Public Sub UnaAlertaQueNoSeEntregaQuedaPendienteYElSitioSigueAbriendo()
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim puerto As Integer = PuertoLibre()
        Dim idAccion As Integer = Accion(db)
        Dim hoy As Integer = Alerta(db, idAccion, Date.Today, "Alerta sin servidor", Funcionario(db, "Eva", "eva@empresa.test"))
        Try
            ' The job runs before this test stores its own settings row, and the alert has to
            ' remain unsent.
            CorrerTrabajo()
            Assert.Equal(False, Enviada(db, hoy))
            ' Nothing is started on this port, so the job's connection attempt is refused.
            Call New DaoConfiguracionCorreo().InsertarConfiguracionCorreo("127.0.0.1", puerto, "riesgos@empresa.test",
                New Com.Alvozo.Comunes.Crypto().EncriptarDatos("clave"), False, 1, "Riesgos")
            CorrerTrabajo()
            Assert.Equal(False, Enviada(db, hoy))
            ' The site's session start tries the same delivery, so the flag is checked again
            ' afterwards.
            Paginas.Ingresar()
            Assert.Equal(False, Enviada(db, hoy))
        Finally
            db.ExecuteCommand("DELETE FROM AlertaFuncionario WHERE idAlerta = @a", CommandType.Text, New CmdParameter("@a", hoy))
            db.ExecuteCommand("DELETE FROM Alerta WHERE idAccionTratamiento = @a", CommandType.Text, New CmdParameter("@a", idAccion))
            db.ExecuteCommand("DELETE FROM ConfiguraCorreo WHERE idEmpresa = 1 AND puerto = @p", CommandType.Text, New CmdParameter("@p", puerto))
        End Try
    End Sub

    ''' <summary>An asynchronous send on a client that the sender creates itself tells its end and its token through OnEnvioEmailCompleted:
    ''' the job's sender (Comunes) when the mail server refuses the connection, Core's when no mail server is configured.</summary>
    <Fact>
    Public Sub EnvioAsincronicoInformaSuErrorConSuToken()
        ' The completion handler may run on another thread, and the blocking collection hands its
        ' event arguments over; TryTake waits up to 60000 ms, so a send that never reports fails
        ' the assert instead of hanging.
        Dim informes As New Collections.Concurrent.BlockingCollection(Of ComponentModel.AsyncCompletedEventArgs)
        Dim informe As ComponentModel.AsyncCompletedEventArgs = Nothing
        Dim comunes As New Com.Alvozo.Comunes.Email.EmailSender()
        AddHandler comunes.OnEnvioEmailCompleted, Sub(s, e) informes.Add(e)
        ' The port comes from PuertoLibre and has no listener, so the send must fail; the last
        ' argument is the token that should come back as UserState.
        comunes.EnviarMailAsync("127.0.0.1", CStr(PuertoLibre()), "clave", "riesgos@empresa.test", "ana@empresa.test", "Alerta", "Alerta", True, Nothing, Nothing, "alerta 1")
        Assert.True(informes.TryTake(informe, 60000))
        Assert.Equal("alerta 1", informe.UserState)
        Assert.NotNull(informe.Error)
        Dim core As New Com.Alvozo.Core.Email.EmailSender()
        AddHandler core.OnEnvioEmailCompleted, Sub(s, e) informes.Add(e)
        ' This call gets no host and no port, so the report comes from the sender's own
        ' configuration path.
        core.EnviarMail(New Net.Mail.MailMessage("riesgos@empresa.test", "ana@empresa.test", "Alerta", "Alerta"), "alerta 2")
        Assert.True(informes.TryTake(informe, 60000))
        Assert.Equal("alerta 2", informe.UserState)
        Assert.NotNull(informe.Error)
    End Sub

    ''' <summary>
    ''' Each INSERT ends with SELECT SCOPE_IDENTITY(), so the scalar is the new row's identity; CInt
    ''' turns SQL Server's numeric result into an Integer.
    ''' </summary>
    Private Shared Function Insertar(ByVal db As IDataBase, ByVal sql As String, ByVal ParamArray parametros() As CmdParameter) As Integer
        Return CInt(db.ExecuteScalar(sql, CommandType.Text, parametros))
    End Function

    ''' <summary>
    ''' Reads the flag the job sets after a delivery, and the tests assert on it directly.
    ''' </summary>
    Private Shared Function Enviada(ByVal db As IDataBase, ByVal idAlerta As Integer) As Boolean
        Return CBool(db.ExecuteScalar("SELECT enviada FROM Alerta WHERE idAlerta = @a", CommandType.Text, New CmdParameter("@a", idAlerta)))
    End Function

    ''' <summary>A corrective action of a company 1 threat study, which the alerts hang from.</summary>
    Private Shared Function Accion(ByVal db As IDataBase) As Integer
        ' The innermost call runs first: a threat study for company 1, then a plan pointing at it,
        ' then the action pointing at the plan, and the action's id is returned.
        Return Insertar(db, "INSERT INTO AccionTratamiento (descripcionAccion, idPlanMejoramientoAmenaza) VALUES (@d, @p); SELECT SCOPE_IDENTITY()",
            New CmdParameter("@d", "Revisar respaldos"), New CmdParameter("@p",
            Insertar(db, "INSERT INTO PlanMejoramientoAmenaza (idEstudioAmenaza) VALUES (@e); SELECT SCOPE_IDENTITY()", New CmdParameter("@e",
            Insertar(db, "INSERT INTO EstudioAmenaza (idEmpresa) VALUES (@i); SELECT SCOPE_IDENTITY()", New CmdParameter("@i", 1))))))
    End Function

    ''' <summary>
    ''' Creates an employee of company 1 with one mail address; the address row's id is not needed
    ''' and is dropped.
    ''' </summary>
    Private Shared Function Funcionario(ByVal db As IDataBase, ByVal nombre As String, ByVal correo As String) As Integer
        Dim id As Integer = Insertar(db, "INSERT INTO Funcionario (nombreFuncionario, idEmpresa) VALUES (@n, 1); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", nombre))
        Insertar(db, "INSERT INTO Correo (idFuncionario, direccionCorreo) VALUES (@f, @c); SELECT SCOPE_IDENTITY()", New CmdParameter("@f", id), New CmdParameter("@c", correo))
        Return id
    End Function

    ''' <summary>
    ''' Stores a pending alert (enviada False) whose body is the subject in bold, and links it to
    ''' one employee, so the job has one recipient for it.
    ''' </summary>
    Private Shared Function Alerta(ByVal db As IDataBase, ByVal idAccion As Integer, ByVal fecha As Date, ByVal asunto As String, ByVal idFuncionario As Integer) As Integer
        Dim id As Integer = Insertar(db, "INSERT INTO Alerta (fechaAlerta, asuntoAlerta, mensajeAlerta, idAccionTratamiento, enviada) VALUES (@f, @a, @m, @t, @e); SELECT SCOPE_IDENTITY()",
            New CmdParameter("@f", fecha), New CmdParameter("@a", asunto), New CmdParameter("@m", "<b>" & asunto & "</b>"), New CmdParameter("@t", idAccion), New CmdParameter("@e", False))
        Insertar(db, "INSERT INTO AlertaFuncionario (idFuncionario, idAlerta) VALUES (@f, @a); SELECT SCOPE_IDENTITY()", New CmdParameter("@f", idFuncionario), New CmdParameter("@a", id))
        Return id
    End Function

    ''' <summary>Runs GestorCorreosAutomaticos.exe as its users do, against Python's smtpd printing each mail.</summary>
    Private Shared Function EjecutarTrabajo(ByVal puerto As Integer) As String
        ' -u turns off Python's output buffering, so each printed line reaches the handler as soon
        ' as the server writes it.
        Dim smtp As Process = Process.Start(New ProcessStartInfo("python3", "-u -W ignore -m smtpd -n -c DebuggingServer 127.0.0.1:" & puerto) With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Dim salida As New System.Text.StringBuilder
        ' The handler runs on a thread-pool thread while the test thread reads the buffer at the
        ' end, hence the lock on both sides; the final call carries Nothing, which adds only an
        ' empty line.
        AddHandler smtp.OutputDataReceived, Sub(s, e)
                                                SyncLock salida
                                                    salida.AppendLine(e.Data)
                                                End SyncLock
                                            End Sub
        smtp.BeginOutputReadLine()
        Try
            ' The job starts only after the server accepts connections; otherwise its mails could
            ' be refused and stay pending.
            EsperarPuerto(puerto)
            CorrerTrabajo()
            ' Allows one second for the server to print the last received message before it is
            ' killed.
            Threading.Thread.Sleep(1000)
        Finally
            smtp.Kill()
            ' With output redirected asynchronously, the parameterless WaitForExit also waits for
            ' the remaining output events, so the buffer is complete when it is read.
            smtp.WaitForExit()
        End Try
        SyncLock salida
            Return salida.ToString()
        End SyncLock
    End Function

    Private Shared Sub CorrerTrabajo()
        ' The root is two directories above the test binaries, and the job runs under mono from
        ' its bin folder so that it finds its own configuration there.
        Dim raiz As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", ".."))
        Dim trabajo As Process = Process.Start(New ProcessStartInfo("mono", "GestorCorreosAutomaticos.exe") With {
            .UseShellExecute = False, .WorkingDirectory = Path.Combine(raiz, "GestorCorreosAutomaticos", "bin")})
        ' Only completion within 120 seconds is asserted; the exit code is not checked, so a
        ' failed delivery shows up only in the enviada flag.
        Assert.True(trabajo.WaitForExit(120000))
    End Sub

    Friend Shared Function PuertoLibre() As Integer
        ' Port 0 makes the system pick a free loopback port; stopping the listener releases it for
        ' the server or the refused connection that follows.
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim puerto As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return puerto
    End Function

    Friend Shared Sub EsperarPuerto(ByVal puerto As Integer)
        ' Up to 100 attempts 100 ms apart, about ten seconds; if the port never answers, the loop
        ' ends quietly and the later asserts fail.
        For i As Integer = 1 To 100
            Try
                Using c As New TcpClient("127.0.0.1", puerto)
                    Return
                End Using
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Private Shared Function ContarOcurrencias(ByVal texto As String, ByVal buscado As String) As Integer
        ' Every occurrence removed shortens the text by buscado.Length, for example two copies of
        ' a 37-character separator remove 74 characters, and 74 \ 37 gives 2; an empty buscado
        ' would divide by zero.
        Return (texto.Length - texto.Replace(buscado, "").Length) \ buscado.Length
    End Function

End Class
