' Stores and reads a company's outgoing mail settings (host, port, sender address, password, SSL
' flag and display name) in ConfiguraCorreo. The class is not behind an interface, and every
' method fetches its own IDataBase from LocalizadorAccesoDatos. The insert and the update close
' that IDataBase in a Finally block and turn any exception into a result of -1.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa

Namespace ConfiguracionEmpresa
    Public Class DaoConfiguracionCorreo

        Public Function InsertarConfiguracionCorreo(ByVal Host As String, ByVal puerto As Integer, ByVal emailEnvios As String, ByVal pasWord As String, ByVal HabilitaSSL As Boolean, ByVal idempresa As Integer, ByVal NombreIdentificaCorreo As String) As Integer
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim result As Integer
            ' Returns the affected-row count from ExecuteNonQuery, which is 1 for a normal insert,
            ' or -1 when any exception occurs. The exception itself is discarded, so callers can
            ' only test for -1, and no new id is returned.
            Dim sql As String = "INSERT INTO ConfiguraCorreo (host, puerto, emailEnvios, pasWord, habilitaSSL, idEmpresa, nombreIdentificarEnvio) " & _
                " VALUES (@Host, @puerto, @emailEnvios, @pasWord, @HabilitaSSL, @idEmpresa, @NombreIdentificaCorreo) "
            Try
                Dim arg() As CmdParameter = New CmdParameter(6) {}
                arg(0) = New CmdParameter("@Host ", Host)
                arg(1) = New CmdParameter("@puerto", puerto)
                arg(2) = New CmdParameter("@emailEnvios", emailEnvios)
                arg(3) = New CmdParameter("@pasWord", pasWord)
                arg(4) = New CmdParameter("@HabilitaSSL", HabilitaSSL)
                arg(5) = New CmdParameter("@idEmpresa", idempresa)
                arg(6) = New CmdParameter("@NombreIdentificaCorreo", NombreIdentificaCorreo)
                Dim insert As Integer = db.ExecuteNonQuery(sql, CommandType.Text, arg)
                result = insert
            Catch
                result = -1
            Finally
                db.Close()
            End Try
            Return result
        End Function

        Public Function ModificarConfiguracionCorreo(ByVal Host As String, ByVal puerto As Integer, ByVal emailEnvios As String, ByVal pasWord As String, ByVal HabilitaSSL As Boolean, ByVal idConfiguracion As Integer, ByVal idEmpresa As Integer, ByVal NombreIdentificaCorreo As String) As Integer
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim result As Integer
            ' The WHERE clause requires both idConfiguracion and idEmpresa, so a configuration is
            ' changed only through its own company, and idEmpresa itself is never rewritten. A
            ' result of 0 means no row matched, and -1 means an exception occurred.
            Dim sql As String = "UPDATE ConfiguraCorreo SET Host = @Host, puerto = @puerto, emailEnvios = @emailEnvios, pasWord = @pasWord, habilitaSSL = @HabilitaSSL, nombreIdentificarEnvio = @NombreIdentificaCorreo WHERE idConfiguracion = @idConfiguracion AND idEmpresa = @idEmpresa "
            Try
                Dim arg() As CmdParameter = New CmdParameter(7) {}
                arg(0) = New CmdParameter("@Host ", Host)
                arg(1) = New CmdParameter("@puerto", puerto)
                arg(2) = New CmdParameter("@emailEnvios", emailEnvios)
                arg(3) = New CmdParameter("@pasWord", pasWord)
                arg(4) = New CmdParameter("@HabilitaSSL", HabilitaSSL)
                arg(5) = New CmdParameter("@idConfiguracion", idConfiguracion)
                arg(6) = New CmdParameter("@idEmpresa", idEmpresa)
                arg(7) = New CmdParameter("@NombreIdentificaCorreo", NombreIdentificaCorreo)

                Dim insert As Integer = db.ExecuteNonQuery(sql, CommandType.Text, arg)
                result = insert
            Catch
                result = -1
            Finally
                db.Close()
            End Try
            Return result
        End Function

        Public Function ConsultarInformacionConfiguracionCorreoEmpresa(ByVal idEmpresa As Integer, Optional ByVal idConfiguracion As String = "") As DataSet
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' When idConfiguracion is empty, NULL is sent, and IsNull(NULL, idConfiguracion)
            ' compares the column with itself; that holds for any non-null id, leaving only the
            ' company filter. TOP 1 without ORDER BY then returns one unspecified row of that
            ' company, while passing '3' restricts the result to configuration 3.
            Dim sql As String = "SELECT TOP 1 * FROM ConfiguraCorreo WHERE idEmpresa = @idEmpresa AND idConfiguracion = IsNull(@idConfiguracion, idConfiguracion) "
            Dim result As New DataSet
            Dim arg() As CmdParameter = New CmdParameter(1) {}

            arg(0) = New CmdParameter("@idEmpresa", idEmpresa)
            If idConfiguracion <> "" Then
                arg(1) = New CmdParameter("@idConfiguracion", idConfiguracion)
            Else
                arg(1) = New CmdParameter("@idConfiguracion", DBNull.Value)
            End If

            db.ExecuteQuery(result, sql, CommandType.Text, arg)
            Return result
        End Function

    End Class
End Namespace
