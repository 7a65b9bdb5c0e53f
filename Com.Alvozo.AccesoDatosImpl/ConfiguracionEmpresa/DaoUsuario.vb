' Reads and writes user accounts and related records in a SQL Server database: users with their
' company and profile names, user-to-study links, profiles, per-company session values and
' subscriber access entries. Each query method gets an IDataBase from LocalizadorAccesoDatos, runs
' parameterised SQL into a plain DataSet, and merges the first result table into a typed dataset
' (DsUsuario, DsPerfil or DsSesionEmpresa) by column name. Saving a user goes through
' GuardarUsuario, which picks insert or update from the row's key. The insert writes the new
' identity back into the same row. Study links and session values are saved by deleting the
' existing rows and inserting the incoming ones.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports System.Data

Namespace ConfiguracionEmpresa

    ''' <summary>
    ''' Data access for users, implementing IDaoUsuario. Most methods fetch their own IDataBase per
    ''' call. EliminarUsuario and GuardarUsuario instead take one from the caller, so several calls
    ''' can run on the same instance.
    ''' </summary>
    Public Class DaoUsuario
        Implements Com.Alvozo.AccesoDatos.ConfiguracionEmpresa.IDaoUsuario

        ''' <summary>
        ''' Lists a company's users who have no row in Suscriptor. The inner joins on Perfil and
        ''' DescripcionModificada drop users whose profile has no description. The left join on
        ''' Empresa keeps users without a company, with nombreEmpresa as ''. nombreCompletoUsuario
        ''' joins first and last name with one space, so "Ana" and "Ruiz" give "Ana Ruiz".
        ''' </summary>
        Public Function ConsultarUsuarioPoridEmpresa(ByVal idEmpresa As Integer) As LogicaNegocio.DsUsuario Implements AccesoDatos.ConfiguracionEmpresa.IDaoUsuario.ConsultarUsuarioPoridEmpresa
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim query As String =
                "SELECT u.*,ISNULL(e.nombreEmpresa,'') nombreEmpresa, dm.texto as nombrePerfil, u.nombreUsuario + ' ' + apellidoUsuario AS nombreCompletoUsuario " &
                "FROM Usuario u " &
                "LEFT OUTER JOIN Empresa e ON u.idEmpresa = e.idEmpresa " &
                "JOIN Perfil p ON p.idPerfil = u.idPerfil " &
                "JOIN DescripcionModificada dm ON dm.idDescripcion = p.idDescripcionPerfil " &
                "WHERE u.idEmpresa = @idEmpresa " &
                "AND idUsuario NOT IN (SELECT idUsuario FROM Suscriptor) "
            Dim datos As New DsUsuario
            Dim ds As New DataSet
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            db.ExecuteQuery(ds, query, CommandType.Text, parameters)
            ' Merge matches columns by name, so the aliased columns (nombreEmpresa, nombrePerfil,
            ' nombreCompletoUsuario) reach TblUsuario only where it defines columns with those
            ' names.
            datos.TblUsuario.Merge(ds.Tables(0))

            Return datos
        End Function

        ''' <summary>
        ''' Lists every user, across all companies and including subscribers, with the same name
        ''' columns as ConsultarUsuarioPoridEmpresa plus two dates formatted as text. Convert style
        ''' 113 yields "dd mon yyyy hh:mi:ss:mmm". varchar(12) keeps only the first 12 characters,
        ''' so just the "dd mon yyyy" part and a trailing space remain and the time is dropped.
        ''' fechaRegistro is taken from FechaUltimoLogin, and ultimoCambio from
        ''' FechaUltimoCambioPassWord.
        ''' </summary>
        Public Function ConsultarUsuarios() As LogicaNegocio.DsUsuario Implements AccesoDatos.ConfiguracionEmpresa.IDaoUsuario.ConsultarUsuarios
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim query As String =
                "SELECT u.*,ISNULL(e.nombreEmpresa,'') nombreEmpresa, dm.texto as nombrePerfil, u.nombreUsuario + ' ' + apellidoUsuario AS nombreCompletoUsuario, " &
                "Convert(varchar(12), u.FechaUltimoLogin, 113) AS fechaRegistro, " &
                "Convert(varchar(12), u.FechaUltimoCambioPassWord, 113) AS ultimoCambio " &
                "FROM Usuario u " &
                "LEFT OUTER JOIN Empresa e ON u.idEmpresa = e.idEmpresa " &
                "JOIN Perfil p ON p.idPerfil = u.idPerfil " &
                "JOIN DescripcionModificada dm ON dm.idDescripcion = p.idDescripcionPerfil "

            Dim datos As New DsUsuario
            Dim ds As New DataSet
            db.ExecuteQuery(ds, query, CommandType.Text)
            datos.TblUsuario.Merge(ds.Tables(0))

            Return datos
        End Function

        ''' <summary>
        ''' Loads one user by key into TblUsuario, then that user's study links into
        ''' TblUsuarioEstudio. Missing area or office come back as 0 through ISNULL, matching how
        ''' InsertarUsuario and ActualizarUsuario turn 0 into NULL. A key with no matching user
        ''' gives an empty TblUsuario, while the study query still runs.
        ''' </summary>
        Public Function ConsultarUsuarioPoridUsuario(ByVal idUsuario As Integer) As LogicaNegocio.DsUsuario Implements AccesoDatos.ConfiguracionEmpresa.IDaoUsuario.ConsultarUsuarioPoridUsuario
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim query As String =
                "SELECT ISNULL(u.idArea,0) idArea, ISNULL(u.idOficina,0) idOficina, u.*,ISNULL(e.nombreEmpresa,'') nombreEmpresa, " &
                " dm.texto as nombrePerfil, u.nombreUsuario + ' ' + apellidoUsuario AS nombreCompletoUsuario " &
                "FROM Usuario u " &
                "LEFT OUTER JOIN Empresa e ON u.idEmpresa = e.idEmpresa " &
                "JOIN Perfil p ON p.idPerfil = u.idPerfil " &
                "JOIN DescripcionModificada dm ON dm.idDescripcion = p.idDescripcionPerfil " &
                "LEFT OUTER JOIN AreaOrganizacional a ON a.idArea = u.idArea " &
                "LEFT OUTER JOIN Oficina o ON o.idOficina = u.idOficina " &
                "WHERE u.idUsuario = @idUsuario "

            Dim datos As New DsUsuario
            Dim ds As New DataSet
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idUsuario", idUsuario)
            db.ExecuteQuery(ds, query, CommandType.Text, parameters)
            datos.TblUsuario.Merge(ds.Tables(0))

            ' The second query reuses the same one-element parameters array, because it needs the
            ' same @idUsuario value.
            query = "SELECT ue.idUsuarioEstudio,ue.idUsuario,ue.idEstudio,e.nombreEstudio " &
                "FROM UsuarioEstudio ue,Estudio e WHERE ue.idUsuario = @idUsuario  AND e.idEstudio = ue.idEstudio "

            Dim dsEstudio As New DataSet
            db.ExecuteQuery(dsEstudio, query, CommandType.Text, parameters)
            datos.TblUsuarioEstudio.Merge(dsEstudio.Tables(0))

            Return datos
        End Function

        ''' <summary>
        ''' Loads the user with the given login plus their study links. The study query needs the
        ''' numeric key, which is only known after the first query returns a row.
        ''' </summary>
        Public Function ConsultarUsuarioPorLogin(ByVal login As String) As LogicaNegocio.DsUsuario Implements AccesoDatos.ConfiguracionEmpresa.IDaoUsuario.ConsultarUsuarioPorLogin
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim query As String =
                "SELECT ISNULL(u.idArea, 0) as idArea, ISNULL(u.idOficina, 0) as idOficina, u.*,ISNULL(e.nombreEmpresa,'') nombreEmpresa, dm.texto as nombrePerfil, u.nombreUsuario + ' ' + apellidoUsuario AS nombreCompletoUsuario " &
                "FROM Usuario u " &
                "LEFT OUTER JOIN Empresa e ON u.idEmpresa = e.idEmpresa " &
                "JOIN Perfil p ON p.idPerfil = u.idPerfil " &
                "JOIN DescripcionModificada dm ON dm.idDescripcion = p.idDescripcionPerfil " &
                "WHERE u.login = @login "

            Dim datos As New DsUsuario
            Dim ds As New DataSet
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@login", login)
            db.ExecuteQuery(ds, query, CommandType.Text, parameters)
            datos.TblUsuario.Merge(ds.Tables(0))

            ' With no matching login, the study query is skipped and TblUsuarioEstudio stays
            ' empty.
            If ds.Tables(0).Rows.Count > 0 Then
                query = "SELECT ue.idUsuarioEstudio,ue.idUsuario,ue.idEstudio,e.nombreEstudio " &
                    "FROM UsuarioEstudio ue,Estudio e WHERE ue.idUsuario = @idUsuario  AND e.idEstudio = ue.idEstudio "

                ' Overwrites the single slot of the parameters array with the key read back from
                ' the first merged row. If several users shared the login, only the first row's
                ' studies are loaded.
                parameters(0) = New CmdParameter("@idUsuario", datos.TblUsuario(0).idUsuario)

                Dim dsEstudio As New DataSet
                db.ExecuteQuery(dsEstudio, query, CommandType.Text, parameters)
                datos.TblUsuarioEstudio.Merge(dsEstudio.Tables(0))
            End If

            Return datos
        End Function

        ''' <summary>
        ''' Returns the raw DataSet without merging into DsUsuario, so callers read Tables(0) with
        ''' every Usuario column and no joined names. A cedula nobody has gives an empty table.
        ''' </summary>
        Public Function ConsultarUsuarioPorCedula(ByVal cedula As String) As System.Data.DataSet Implements AccesoDatos.ConfiguracionEmpresa.IDaoUsuario.ConsultarUsuarioPorCedula
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim query As String =
                "SELECT * FROM Usuario WHERE cedula = @cedula"

            Dim ds As New DataSet
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@cedula", cedula)
            db.ExecuteQuery(ds, query, CommandType.Text, parameters)

            Return ds
        End Function

        ''' <summary>
        ''' Deletes one user row on the caller-supplied IDataBase. An id that matches no row deletes
        ''' nothing.
        ''' </summary>
        Public Sub EliminarUsuario(ByVal id As Integer, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) Implements AccesoDatos.ConfiguracionEmpresa.IDaoUsuario.EliminarUsuario
            Dim query As String = _
                "DELETE FROM Usuario WHERE idUsuario = @idUsuario"

            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idUsuario", id)
            db.ExecuteCommand(query, CommandType.Text, parameters)
        End Sub

        ''' <summary>
        ''' Chooses update or insert from the first TblUsuario row only. A null key, or a key of 0
        ''' or less, inserts; for example, idUsuario 15 updates row 15. Either branch returns the
        ''' user's key.
        ''' </summary>
        Public Function GuardarUsuario(ByVal Usuario As DsUsuario, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer Implements AccesoDatos.ConfiguracionEmpresa.IDaoUsuario.GuardarUsuario
            If Usuario.TblUsuario(0).IsidUsuarioNull = False AndAlso Usuario.TblUsuario(0).idUsuario > 0 Then
                Return ActualizarUsuario(Usuario, db)
            Else
                Return InsertarUsuario(Usuario, db)
            End If
        End Function

        ''' <summary>
        ''' Inserts the first TblUsuario row and reads the new identity in the same batch through
        ''' SELECT SCOPE_IDENTITY().
        ''' </summary>
        Private Function InsertarUsuario(ByVal Usuario As DsUsuario, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer
            Dim query As String = _
                "INSERT INTO Usuario (login, password, nombreUsuario, apellidoUsuario, idEmpresa, idPerfil, email, activo, debeCambiarPassword, fechaUltimoLogin, fechaUltimoCambioPassword, idArea, idOficina, vencimientoPassword, cedula) VALUES (@login, @password, @nombreUsuario, @apellidoUsuario, @idEmpresa, @idPerfil, @email, @activo, @debeCambiarPassword, @fechaUltimoLogin, @fechaUltimoCambioPassword, @idArea, @idOficina, @vencimientoPassword, @cedula); SELECT SCOPE_IDENTITY(); "

            Dim parameters(14) As CmdParameter
            parameters(0) = New CmdParameter("@login", Usuario.TblUsuario(0).login)
            parameters(1) = New CmdParameter("@password", Usuario.TblUsuario(0).password)
            parameters(2) = New CmdParameter("@nombreUsuario", Usuario.TblUsuario(0).nombreUsuario)
            parameters(3) = New CmdParameter("@apellidoUsuario", Usuario.TblUsuario(0).apellidoUsuario)
            parameters(4) = New CmdParameter("@idEmpresa", Usuario.TblUsuario(0).idEmpresa)
            parameters(5) = New CmdParameter("@idPerfil", Usuario.TblUsuario(0).idPerfil)
            parameters(6) = New CmdParameter("@email", Usuario.TblUsuario(0).email)
            parameters(7) = New CmdParameter("@activo", Usuario.TblUsuario(0).activo)
            parameters(8) = New CmdParameter("@debeCambiarPassword", Usuario.TblUsuario(0).debeCambiarPassword)
            parameters(9) = New CmdParameter("@fechaUltimoLogin", Usuario.TblUsuario(0).fechaUltimoLogin)
            parameters(10) = New CmdParameter("@fechaUltimoCambioPassword", Usuario.TblUsuario(0).fechaUltimoCambioPassword)

            ' An area of 0 is written as NULL. ConsultarUsuarioPoridUsuario and
            ' ConsultarUsuarioPorLogin read NULL back as 0, so 0 round-trips as "no area".
            If Usuario.TblUsuario(0).idArea <> 0 Then
                parameters(11) = New CmdParameter("@idArea", Usuario.TblUsuario(0).idArea)
            Else
                parameters(11) = New CmdParameter("@idArea", DBNull.Value)
            End If

            ' Same 0-to-NULL mapping as idArea, here for the office.
            If Usuario.TblUsuario(0).idOficina <> 0 Then
                parameters(12) = New CmdParameter("@idOficina", Usuario.TblUsuario(0).idOficina)
            Else
                parameters(12) = New CmdParameter("@idOficina", DBNull.Value)
            End If

            parameters(13) = New CmdParameter("@vencimientoPassword", Usuario.TblUsuario(0).vencimientoPassword)
            parameters(14) = New CmdParameter("@cedula", Usuario.TblUsuario(0).cedula)

            ' SCOPE_IDENTITY() comes back as a numeric value, so CInt converts it. The key is
            ' stored on the row so the same DsUsuario carries it after saving.
            Dim result As Integer = CInt(db.ExecuteScalar(query, CommandType.Text, parameters))
            Usuario.TblUsuario(0).idUsuario = result
            Return result
        End Function

        ''' <summary>
        ''' Overwrites every listed column of the row whose key is idUsuario, taking all values from
        ''' the first TblUsuario row. Returns that key unchanged. A key with no matching row updates
        ''' nothing and still returns the key.
        ''' </summary>
        Private Function ActualizarUsuario(ByVal Usuario As DsUsuario, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer
            Dim query As String = _
                "UPDATE Usuario SET login = @login, password = @password, nombreUsuario = @nombreUsuario, apellidoUsuario = @apellidoUsuario, idEmpresa = @idEmpresa, idPerfil = @idPerfil, email = @email, activo = @activo, debeCambiarPassword = @debeCambiarPassword, fechaUltimoLogin = @fechaUltimoLogin, fechaUltimoCambioPassword = @fechaUltimoCambioPassword, idArea = @idArea, idOficina = @idOficina, vencimientoPassword = @vencimientoPassword, cedula = @cedula WHERE idUsuario = @idUsuario"

            Dim parameters(15) As CmdParameter
            parameters(0) = New CmdParameter("@login", Usuario.TblUsuario(0).login)
            parameters(1) = New CmdParameter("@password", Usuario.TblUsuario(0).password)
            parameters(2) = New CmdParameter("@nombreUsuario", Usuario.TblUsuario(0).nombreUsuario)
            parameters(3) = New CmdParameter("@apellidoUsuario", Usuario.TblUsuario(0).apellidoUsuario)
            parameters(4) = New CmdParameter("@idEmpresa", Usuario.TblUsuario(0).idEmpresa)
            parameters(5) = New CmdParameter("@idPerfil", Usuario.TblUsuario(0).idPerfil)
            parameters(6) = New CmdParameter("@email", Usuario.TblUsuario(0).email)
            parameters(7) = New CmdParameter("@activo", Usuario.TblUsuario(0).activo)
            parameters(8) = New CmdParameter("@debeCambiarPassword", Usuario.TblUsuario(0).debeCambiarPassword)
            parameters(9) = New CmdParameter("@fechaUltimoLogin", Usuario.TblUsuario(0).fechaUltimoLogin)
            ' @idUsuario sits at index 10 although it is the last placeholder in the statement.
            ' The names in the array match the placeholders one to one.
            parameters(10) = New CmdParameter("@idUsuario", Usuario.TblUsuario(0).idUsuario)
            parameters(11) = New CmdParameter("@fechaUltimoCambioPassword", Usuario.TblUsuario(0).fechaUltimoCambioPassword)

            ' Same 0-to-NULL mapping for area and office as in InsertarUsuario, keeping both save
            ' paths consistent with the read queries.
            If Usuario.TblUsuario(0).idArea <> 0 Then
                parameters(12) = New CmdParameter("@idArea", Usuario.TblUsuario(0).idArea)
            Else
                parameters(12) = New CmdParameter("@idArea", DBNull.Value)
            End If

            If Usuario.TblUsuario(0).idOficina <> 0 Then
                parameters(13) = New CmdParameter("@idOficina", Usuario.TblUsuario(0).idOficina)
            Else
                parameters(13) = New CmdParameter("@idOficina", DBNull.Value)
            End If

            parameters(14) = New CmdParameter("@vencimientoPassword", Usuario.TblUsuario(0).vencimientoPassword)
            parameters(15) = New CmdParameter("@cedula", Usuario.TblUsuario(0).cedula)

            db.ExecuteCommand(query, CommandType.Text, parameters)
            Return Usuario.TblUsuario(0).idUsuario

        End Function

        ''' <summary>
        ''' Lists every profile whose description row exists, with that description's text as
        ''' nombrePerfil. It uses an implicit inner join, so a profile without a matching
        ''' description is left out.
        ''' </summary>
        Public Function ConsultarPerfiles() As DsPerfil Implements AccesoDatos.ConfiguracionEmpresa.IDaoUsuario.ConsultarPerfiles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim query As String =
                "SELECT p.idPerfil,dm.texto as nombrePerfil " &
                "FROM Perfil p,DescripcionModificada dm " &
                "WHERE dm.idDescripcion = p.idDescripcionPerfil "

            Dim datos As New DsPerfil
            Dim ds As New DataSet
            db.ExecuteQuery(ds, query, CommandType.Text)
            datos.TblPerfil.Merge(ds.Tables(0))

            Return datos
        End Function

        ''' <summary>
        ''' Replaces a user's study links with the rows in Usuario.TblUsuarioEstudio. It first
        ''' deletes all existing links for idUsuario, then inserts one link per row. Each insert
        ''' uses the idUsuario argument, not the row's own idUsuario. An empty table leaves the user
        ''' with no studies.
        ''' </summary>
        Public Function GuardarUsuarioEstudio(ByVal idUsuario As Integer, ByVal Usuario As DsUsuario) As Integer Implements AccesoDatos.ConfiguracionEmpresa.IDaoUsuario.GuardarUsuarioEstudio
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            EliminarUsuarioEstudio(idUsuario, db)
            Dim Result As Integer
            Dim rowEstudio As DsUsuario.TblUsuarioEstudioRow

            For Each rowEstudio In Usuario.TblUsuarioEstudio
                InsertarUsuarioEstudio(idUsuario, rowEstudio, db)
            Next

            Return Result
        End Function

        ''' <summary>
        ''' Private overload used by GuardarUsuarioEstudio to remove all of a user's study links. It
        ''' differs from the public overload by taking an IDataBase instead of a study key.
        ''' </summary>
        Private Sub EliminarUsuarioEstudio(ByVal idUsuario As Integer, ByVal db As Com.Alvozo.AccesoDatos.IDataBase)
            Dim query As String = _
                "DELETE UsuarioEstudio WHERE idUsuario = @idUsuario"

            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idUsuario", idUsuario)
            db.ExecuteCommand(query, CommandType.Text, parameters)
        End Sub

        ''' <summary>
        ''' Removes a single user-to-study link, leaving the user's other studies in place.
        ''' </summary>
        Public Sub EliminarUsuarioEstudio(ByVal idUsuario As Integer, ByVal idEstudio As Integer) Implements AccesoDatos.ConfiguracionEmpresa.IDaoUsuario.EliminarUsuarioEstudio
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim query As String =
                "DELETE UsuarioEstudio WHERE idUsuario = @idUsuario AND idEstudio = @idEstudio"

            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idUsuario", idUsuario)
            parameters(1) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteCommand(query, CommandType.Text, parameters)

        End Sub

        Private Function InsertarUsuarioEstudio(ByVal idUsuario As Integer, ByVal UsuarioEstudioRow As DsUsuario.TblUsuarioEstudioRow, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer
            Dim query As String = _
                "INSERT INTO UsuarioEstudio (idUsuario, idEstudio) VALUES (@idUsuario, @idEstudio); SELECT @@Identity; "


            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idUsuario", idUsuario)
            parameters(1) = New CmdParameter("@idEstudio", UsuarioEstudioRow.idEstudio)
            Dim result As Integer = CInt(db.ExecuteScalar(query, CommandType.Text, parameters))

            Return result
        End Function

        ''' <summary>
        ''' Adds one link without touching existing ones. Nothing here checks whether the same user
        ''' and study pair already exists.
        ''' </summary>
        Public Function AdicionarUsuarioEstudio(ByVal idUsuario As Integer, ByVal idEstudio As Integer) As Integer Implements AccesoDatos.ConfiguracionEmpresa.IDaoUsuario.AdicionarUsuarioEstudio
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim query As String =
                "INSERT INTO UsuarioEstudio (idUsuario, idEstudio) VALUES (@idUsuario, @idEstudio); SELECT @@Identity; "

            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idUsuario", idUsuario)
            parameters(1) = New CmdParameter("@idEstudio", idEstudio)
            Dim result As Integer = CInt(db.ExecuteScalar(query, CommandType.Text, parameters))

            Return result
        End Function

#Region "Guarda datos en la empresa sesion "
        ''' <summary>
        ''' Lists every company once per matching CurEmpresa row. The left join keeps companies
        ''' without session data, giving them a null idCurEmpresa and ses 0.
        ''' </summary>
        Public Function DatosSesionEmpresa() As LogicaNegocio.DsSesionEmpresa Implements AccesoDatos.ConfiguracionEmpresa.IDaoUsuario.DatosSesionEmpresa
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim query As String =
                "SELECT cu.idCurEmpresa,e.idEmpresa,e.nombreEmpresa,ISNULL(cu.ses,0) AS ses " &
                " FROM Empresa e  LEFT OUTER JOIN CurEmpresa cu ON cu.idEmpresa = e.idEmpresa "

            Dim datos As New DsSesionEmpresa
            Dim ds As New DataSet
            db.ExecuteQuery(ds, query, CommandType.Text)
            datos.TblCurEmpresa.Merge(ds.Tables(0))

            Return datos
        End Function

        ''' <summary>
        ''' Rewrites CurEmpresa in full: it deletes every row, then inserts one row per entry in
        ''' datos.TblCurEmpresa. Companies missing from datos lose their session value, and an empty
        ''' table leaves CurEmpresa empty.
        ''' </summary>
        Public Sub GuardarDatosSesionEmpresa(ByVal datos As DsSesionEmpresa) Implements AccesoDatos.ConfiguracionEmpresa.IDaoUsuario.GuardarDatosSesionEmpresa
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim query As String =
                "DELETE FROM CurEmpresa "
            db.ExecuteCommand(query, CommandType.Text)

            query = "INSERT INTO CurEmpresa (idEmpresa,ses) VALUES (@idEmpresa,@ses) "
            For Each row As DsSesionEmpresa.TblCurEmpresaRow In datos.TblCurEmpresa
                ' A new parameter array is built for each row, so every insert gets its own
                ' idEmpresa and ses values.
                Dim parameters(1) As CmdParameter
                parameters(0) = New CmdParameter("@idEmpresa", row.idEmpresa)
                parameters(1) = New CmdParameter("@ses", row.ses)
                db.ExecuteCommand(query, CommandType.Text, parameters)
            Next
        End Sub
#End Region

        ''' <summary>
        ''' Returns the raw UsuarioEstudio rows for a user, without the study names that the
        ''' TblUsuarioEstudio queries join in.
        ''' </summary>
        Public Function ConsultarUsuarioEstudio(ByVal idUsuario As Integer) As DataSet Implements AccesoDatos.ConfiguracionEmpresa.IDaoUsuario.ConsultarUsuarioEstudio
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim query As String =
                "SELECT * FROM UsuarioEstudio WHERE idUsuario = @idUsuario"

            Dim ds As New DataSet
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idUsuario", idUsuario)
            db.ExecuteQuery(ds, query, CommandType.Text, parameters)

            Return ds
        End Function

        ''' <summary>
        ''' Looks up subscriber rows by the usuario column and returns them unmerged. An unknown
        ''' name gives an empty Tables(0).
        ''' </summary>
        Public Function ConsultarSuscriptor(ByVal usuario As String) As DataSet Implements AccesoDatos.ConfiguracionEmpresa.IDaoUsuario.ConsultarSuscriptor
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim query As String = "SELECT * FROM Suscriptor WHERE usuario = @usuario"
            Dim datos As New DataSet
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@usuario", usuario)
            db.ExecuteQuery(datos, query, CommandType.Text, parameters)
            Return datos
        End Function

        ''' <summary>
        ''' Records one access for a subscriber with the given pc text. The timestamp comes from the
        ''' database server's GetDate(), not from the calling machine's clock.
        ''' </summary>
        Public Sub AgragaSuscripcionAcceso(ByVal idSuscriptor As Integer, ByVal pc As String) Implements AccesoDatos.ConfiguracionEmpresa.IDaoUsuario.AgragaSuscripcionAcceso
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim query As String = "INSERT INTO SuscriptorAcceso (idSuscriptor, fecha, pc) VALUES (@idSuscriptor, GetDate(), @pc) "
            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idSuscriptor", idSuscriptor)
            parameters(1) = New CmdParameter("@pc", pc)
            db.ExecuteCommand(query, CommandType.Text, parameters)
        End Sub
    End Class

End Namespace
