Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio
Namespace ConfiguracionEmpresa
''' <summary>
''' All SQL values go through CmdParameter, so names and codes are never concatenated into the
''' statement text.
''' </summary>
Public Class DaoFuncionario
    Implements IDaoFuncionario


    ''' <summary>
    ''' Guarda un Funcionario en la base de datos
    ''' </summary>
    ''' <param name="funcionario">Funcionario.</param>
    ''' <param name="db">Conexión a la Base de Datos.</param>
    ''' <returns>Id del Funcionario.</returns>
    Public Function GuardarFuncionario(ByVal funcionario As DsFuncionario, ByVal db As IDataBase) As Integer Implements IDaoFuncionario.GuardarFuncionario
        ' Only the first row of TblFuncionario is saved, so the table must hold at least one row
        ' or the index throws. A null or non-positive id (0 or -1) inserts a new row; only an id
        ' above 0 updates the existing one.
        If Not funcionario.TblFuncionario(0).IsidFuncionarioNull Then
            If funcionario.TblFuncionario(0).idFuncionario > 0 Then
                Return Me.ActualizarFuncionario(funcionario, db)
            Else
                Return Me.InsertarFuncionario(funcionario, db)
            End If
        Else
            Return Me.InsertarFuncionario(funcionario, db)
        End If
    End Function

    ''' <summary>
    ''' Inserta un Funcionario en la base de datos
    ''' </summary>
    ''' <param name="funcionario">Funcionario.</param>
    ''' <param name="db">Conexión a la Base de Datos.</param>
    ''' <returns>Id del Funcionario.</returns>
    Private Function InsertarFuncionario(ByVal funcionario As DsFuncionario, ByVal db As IDataBase) As Integer
        Dim idFuncionario As Integer
        ' SCOPE_IDENTITY() runs in the same batch as the INSERT, so it returns the identity
        ' created by this statement. Rows inserted by triggers on other tables do not change it.
        Dim sql As String = "INSERT INTO Funcionario" + _
                                      " (" + _
                                      "	idCargo," + _
                                      "	nombreFuncionario," + _
                                      "	idEmpresa, codigo" + _
                                      ") VALUES(" + _
                                      "	@idCargo," + _
                                      "	@nombreFuncionario," + _
                                      "	@idEmpresa, @codigo); SELECT SCOPE_IDENTITY(); "
        ' In VB, cmds(3) declares upper bound 3, which is four parameters. The array size must
        ' stay equal to the number of @ names in the SQL.
        Dim cmds(3) As CmdParameter
        cmds(0) = New CmdParameter("@idCargo", funcionario.TblFuncionario(0).idCargo)
        cmds(1) = New CmdParameter("@nombreFuncionario", funcionario.TblFuncionario(0).nombreFuncionario)
        cmds(2) = New CmdParameter("@idEmpresa", funcionario.TblFuncionario(0).idEmpresa)
        ' An empty codigo is stored as NULL, not as an empty string. A later search by codigo = ''
        ' cannot find these rows, because equality with NULL is never true.
        If funcionario.TblFuncionario(0).codigo = "" Then
            cmds(3) = New CmdParameter("@codigo", DBNull.Value)
        Else
            cmds(3) = New CmdParameter("@codigo", funcionario.TblFuncionario(0).codigo)
        End If
        idFuncionario = db.ExecuteScalar(sql, CommandType.Text, cmds)
        ' The new id is written back into the row, so the caller's dataset now carries it. Passing
        ' the same dataset to GuardarFuncionario again updates this row instead of inserting a
        ' duplicate.
        funcionario.TblFuncionario(0).idFuncionario = idFuncionario
        Return idFuncionario
    End Function

    ''' <summary>
    ''' Actualiza un Funcionario en la base de datos
    ''' </summary>
    ''' <param name="funcionario">Funcionario.</param>
    ''' <param name="db">Conexión a la Base de Datos.</param>
    ''' <returns>Id del Funcionario.</returns>
    Private Function ActualizarFuncionario(ByVal funcionario As DsFuncionario, ByVal db As IDataBase) As Integer
        Dim sql As String = "UPDATE Funcionario SET" + _
                                        " idCargo = @idCargo," + _
                                        " nombreFuncionario = @nombreFuncionario," + _
                                        " idEmpresa = @idEmpresa," + _
                                        " codigo = @codigo" + _
                                        " WHERE idFuncionario = @idFuncionario"
        ' Upper bound 4 gives five parameters, one for each @ name in the UPDATE, including
        ' @idFuncionario in the WHERE clause.
        Dim cmds(4) As CmdParameter
        cmds(0) = New CmdParameter("@idFuncionario", funcionario.TblFuncionario(0).idFuncionario)
        cmds(1) = New CmdParameter("@idCargo", funcionario.TblFuncionario(0).idCargo)
        cmds(2) = New CmdParameter("@nombreFuncionario", funcionario.TblFuncionario(0).nombreFuncionario)
        cmds(3) = New CmdParameter("@idEmpresa", funcionario.TblFuncionario(0).idEmpresa)
        If funcionario.TblFuncionario(0).codigo = "" Then
            cmds(4) = New CmdParameter("@codigo", DBNull.Value)
        Else
            cmds(4) = New CmdParameter("@codigo", funcionario.TblFuncionario(0).codigo)
        End If
        db.ExecuteCommand(sql, CommandType.Text, cmds)
        ' This returns the id taken from the row, not the number of rows affected. If no row has
        ' this idFuncionario, the UPDATE changes nothing and the id is still returned.
        Return funcionario.TblFuncionario(0).idFuncionario
    End Function

    ''' <summary>
    ''' Consulta un Funcionario en la base de datos por su Id
    ''' </summary>
    ''' <param name="idFuncionario">Id Funcionario.</param>
    ''' <returns>Funcionario.</returns>
    Public Function ConsultarFuncionarioPoridFuncionario(ByVal idFuncionario As Integer) As DsFuncionario Implements IDaoFuncionario.ConsultarFuncionarioPoridFuncionario
        ' Query methods without a db parameter take their IDataBase from LocalizadorAccesoDatos.
        ' Save, delete and alert methods use the db the caller passes, so the caller decides which
        ' connection they share.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String = "SELECT" + _
                    " *" + _
                    " FROM Funcionario" + _
                    " WHERE idFuncionario = @idFuncionario "

        Dim funcionario As New DsFuncionario
        Dim ds As New DataSet
        Dim cmds(0) As CmdParameter
        cmds(0) = New CmdParameter("@idFuncionario", idFuncionario)

        db.ExecuteQuery(ds, sql, CommandType.Text, cmds)
        ' DataTable.Merge adds any columns not yet in the typed table, such as nombreEmpresa or
        ' direccionCorreo in the joined queries, because its default MissingSchemaAction is Add. A
        ' query with no matches leaves the table empty rather than returning Nothing.
        funcionario.TblFuncionario.Merge(ds.Tables(0))
        Return funcionario
    End Function

    ''' <summary>
    ''' Consulta un Funcionario en la base de datos por su Id de Cargo
    ''' </summary>
    ''' <param name="idCargo">Id Cargo.</param>
    ''' <returns>Funcionario.</returns>
    Public Function ConsultarFuncionarioPoridCargo(ByVal idCargo As Integer) As DsFuncionario Implements IDaoFuncionario.ConsultarFuncionarioPoridCargo
        ' Many funcionarios can share a cargo, so the result may hold several rows despite the
        ' singular name.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String = "SELECT" + _
                    " *" + _
                    " FROM Funcionario" + _
                    " WHERE idCargo = @idCargo "

        Dim funcionario As New DsFuncionario
        Dim ds As New DataSet
        Dim cmds(0) As CmdParameter
        cmds(0) = New CmdParameter("@idCargo", idCargo)

        db.ExecuteQuery(ds, sql, CommandType.Text, cmds)
        funcionario.TblFuncionario.Merge(ds.Tables(0))
        Return funcionario
    End Function


    ''' <summary>
    ''' Consulta un Funcionario en la base de datos por Id de Empresa
    ''' </summary>
    ''' <param name="idEmpresa">Id de Empresa.</param>
    ''' <returns>Funcionario.</returns>
    Public Function ConsultarFuncionarioPoridEmpresa(ByVal idEmpresa As Integer) As DsFuncionario Implements IDaoFuncionario.ConsultarFuncionarioPoridEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The comma join means a funcionario whose idEmpresa has no Empresa row is not returned.
        ' Rows are ordered by idFuncionario.
        Dim sql As String = "SELECT e.nombreEmpresa, f.*" + _
                            " FROM Funcionario f,Empresa e" + _
                            " WHERE f.idEmpresa = @idEmpresa" + _
                            " AND e.idEmpresa = f.idEmpresa" + _
                            " ORDER BY f.idFuncionario"

        Dim funcionario As New DsFuncionario
        Dim ds As New DataSet
        Dim cmds(0) As CmdParameter
        cmds(0) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(ds, sql, CommandType.Text, cmds)
        funcionario.TblFuncionario.Merge(ds.Tables(0))
        Return funcionario
    End Function

    ''' <summary>
    ''' Consulta un Funcionario en la base de datos por su nombre y Id de Empresa
    ''' </summary>
    ''' <param name="nombreFuncionario">Nombre del Funcionario.</param>
    ''' <param name="idEmpresa">Id de Empresa.</param>
    ''' <returns>Funcionario.</returns>
    Public Function ConsultarFuncionarioPornombreFuncionarioAndidEmpresa(ByVal nombreFuncionario As String, ByVal idEmpresa As Integer) As DsFuncionario Implements IDaoFuncionario.ConsultarFuncionarioPornombreFuncionarioAndidEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String = "SELECT" + _
                    " *" + _
                    " FROM Funcionario" + _
                    " WHERE nombreFuncionario like @nombreFuncionario " + _
                    " AND idEmpresa = @idEmpresa"
        Dim funcionario As New DsFuncionario
        Dim ds As New DataSet
        Dim cmds(1) As CmdParameter
        ' The name is wrapped in % on both sides, so this is a substring match: "Ana" also matches
        ' "Mariana". A % or _ typed inside the name acts as a wildcard. An empty or Nothing name
        ' gives "%%" and returns every funcionario of the company.
        cmds(0) = New CmdParameter("@nombreFuncionario", "%" + nombreFuncionario + "%")
        cmds(1) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(ds, sql, CommandType.Text, cmds)
        funcionario.TblFuncionario.Merge(ds.Tables(0))
        Return funcionario
    End Function

    ''' <summary>
    ''' Consulta un Funcionario en la base de datos por su nombre y Id de Empresa para realizar el Insert
    ''' </summary>
    ''' <param name="nombreFuncionario">Nombre del Funcionario.</param>
    ''' <param name="idEmpresa">Id de Empresa.</param>
    ''' <returns>Funcionario.</returns>
    Public Function ConsultarFuncionarioPornombreFuncionarioAndidEmpresaParaGuardar(ByVal nombreFuncionario As String, ByVal idEmpresa As Integer) As DsFuncionario Implements IDaoFuncionario.ConsultarFuncionarioPornombreFuncionarioAndidEmpresaParaGuardar
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' This uses exact equality instead of LIKE. Callers check it for an existing name in the
        ' company before inserting, and a partial match would report a false duplicate.
        Dim sql As String = "SELECT" + _
                    " *" + _
                    " FROM Funcionario" + _
                    " WHERE nombreFuncionario = @nombreFuncionario " + _
                    " AND idEmpresa = @idEmpresa"
        Dim funcionario As New DsFuncionario
        Dim ds As New DataSet
        Dim cmds(1) As CmdParameter
        cmds(0) = New CmdParameter("@nombreFuncionario", nombreFuncionario)
        cmds(1) = New CmdParameter("@idEmpresa", idEmpresa)
        db.ExecuteQuery(ds, sql, CommandType.Text, cmds)
        funcionario.TblFuncionario.Merge(ds.Tables(0))
        Return funcionario
    End Function

    ''' <summary>
    ''' Consulta un Funcionario en la base de datos por su codigo de Funcionario y Id de Empresa
    ''' </summary>
    ''' <param name="codigoFuncionario">Codigo de Funcionario.</param>
    ''' <param name="idEmpresa">Id de Empresa.</param>
    ''' <returns>Funcionario.</returns>
    Public Function ConsultarFuncionarioPorCodigoFuncionarioAndidEmpresa(ByVal codigoFuncionario As String, ByVal idEmpresa As Integer) As DsFuncionario Implements IDaoFuncionario.ConsultarFuncionarioPorCodigoFuncionarioAndidEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String = "SELECT" + _
                    " *" + _
                    " FROM Funcionario" + _
                    " WHERE codigo = @codigoFuncionario " + _
                    " AND idEmpresa = @idEmpresa"
        Dim funcionario As New DsFuncionario
        Dim ds As New DataSet
        Dim cmds(1) As CmdParameter
        ' A blank codigoFuncionario never matches rows saved with an empty code, because
        ' InsertarFuncionario and ActualizarFuncionario store those as NULL.
        cmds(0) = New CmdParameter("@codigoFuncionario", codigoFuncionario)
        cmds(1) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(ds, sql, CommandType.Text, cmds)
        funcionario.TblFuncionario.Merge(ds.Tables(0))
        Return funcionario
    End Function

    ''' <summary>
    ''' Obtiene el numero de registro que tiene un Correo con tal Id 
    ''' </summary>
    ''' <param name="id">Id del Correo.</param>
    ''' <returns>Numero de registros</returns>
    Public Function ContarFuncionarioEnCorreo(ByVal id As Integer) As Integer Implements IDaoFuncionario.ContarFuncionarioEnCorreo
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The filter is on idCorreo, so the id passed must be a Correo id. The result is the
        ' number of Correo rows with that id.
        Dim sql As String = "SELECT COUNT(*) FROM Correo WHERE idCorreo = @idCorreo"
        Dim cmds(0) As CmdParameter
        cmds(0) = New CmdParameter("@idCorreo", id)

        Return db.ExecuteScalar(sql, CommandType.Text, cmds)

    End Function

    ''' <summary>
    ''' Obtiene el numero de registro que tiene un Funcionario con tal Id en Accion de Tratamiento como Supervisor 
    ''' </summary>
    ''' <param name="idFuncionario">Id del Funcionario.</param>
    ''' <returns>Numero de registros</returns>
    Public Function ContarFuncionarioSupervisorEnAccionTratamiento(ByVal idFuncionario As Integer) As Integer Implements IDaoFuncionario.ContarFuncionarioSupervisorEnAccionTratamiento
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' A count above 0 means the funcionario is still referenced as supervisor and should not
        ' be deleted.
        Dim sql As String = "SELECT COUNT(*) FROM AccionTratamiento WHERE idFuncionarioSupervisor = @idFuncionario"
        Dim cmds(0) As CmdParameter
        cmds(0) = New CmdParameter("@idFuncionario", idFuncionario)

        Return db.ExecuteScalar(sql, CommandType.Text, cmds)

    End Function

    ''' <summary>
    ''' Obtiene el numero de registro que tiene un Funcionario con tal Id en Accion de Tratamiento como Ejecutor 
    ''' </summary>
    ''' <param name="idFuncionario">Id del Funcionario.</param>
    ''' <returns>Numero de registros</returns>
    Public Function ContarFuncionarioEjecutorEnAccionTratamiento(ByVal idFuncionario As Integer) As Integer Implements IDaoFuncionario.ContarFuncionarioEjecutorEnAccionTratamiento
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' A count above 0 means the funcionario is still referenced as ejecutor and should not be
        ' deleted.
        Dim sql As String = "SELECT COUNT(*) FROM AccionTratamiento WHERE idFuncionarioEjecutor = @idFuncionario"
        Dim cmds(0) As CmdParameter
        cmds(0) = New CmdParameter("@idFuncionario", idFuncionario)

        Return db.ExecuteScalar(sql, CommandType.Text, cmds)

    End Function

    ''' <summary>
    ''' Elimina un Funcionario de la Base de Datos
    ''' </summary>
    ''' <param name="id">Id del Funcionario.</param>
    ''' <param name="db">Conexion a la Base de Datos.</param>
    Public Sub EliminarFuncionario(ByVal id As Integer, ByVal db As IDataBase) Implements IDaoFuncionario.EliminarFuncionario
        ' Only the Funcionario row is removed. Rows in AccionTratamiento, Correo and
        ' AlertaFuncionario that point to it are not touched here, so callers check the Contar
        ' methods first.
        Dim sql As String = "DELETE FROM Funcionario WHERE idFuncionario = @idFuncionario"
        Dim cmds(0) As CmdParameter
        cmds(0) = New CmdParameter("@idFuncionario", id)
        db.ExecuteCommand(sql, CommandType.Text, cmds)
    End Sub

    ''' <summary>
    ''' Devuelve el id y nombre de Funcionario de tal Correo.
    ''' </summary>
    ''' <param name="idCorreo">Id del Correo</param>
    ''' <returns>DsFuncionario.</returns>
    Public Function ObtenerNombreFuncionarioPoridCorreo(ByVal idCorreo As Integer) As DsFuncionario Implements IDaoFuncionario.ObtenerNombreFuncionarioPoridCorreo
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Only idFuncionario and nombreFuncionario are filled. The other columns of the returned
        ' rows stay empty. A Correo whose idFuncionario has no Funcionario row gives an empty
        ' table.
        Dim sql As String = "SELECT c.idFuncionario, f.nombreFuncionario" + _
                            " FROM Correo c, Funcionario f" + _
                            " WHERE c.idCorreo = @idCorreo" + _
                            " AND c.idFuncionario = f.idFuncionario "

        Dim funcionario As New DsFuncionario
        Dim ds As New DataSet
        Dim cmds(0) As CmdParameter
        cmds(0) = New CmdParameter("@idCorreo", idCorreo)

        db.ExecuteQuery(ds, sql, CommandType.Text, cmds)
        funcionario.TblFuncionario.Merge(ds.Tables(0))
        Return funcionario
    End Function

    ''' <summary>
    ''' Consulta un Funcionario en la base de datos por Id de Empresa
    ''' </summary>
    ''' <param name="idEmpresa">Id de Empresa.</param>
    ''' <returns>Funcionario.</returns>
    Public Function ConsultarFuncionarioPoridEmpresaConCorreos(ByVal idEmpresa As Integer) As DsFuncionario Implements IDaoFuncionario.ConsultarFuncionarioPoridEmpresaConCorreos
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' These are inner joins, so a funcionario with no Correo row, no Cargo, or a cargo without
        ' an area is left out. A funcionario with several Correo rows comes back once per address.
        Dim sql As String = "SELECT e.nombreEmpresa,f.*,c.nombreCargo,ao.nombreArea , ce.direccionCorreo" + _
                            " FROM Funcionario f,Empresa e, Cargo c, AreaOrganizacional ao, Correo ce" + _
                            " WHERE f.idEmpresa = @idEmpresa" + _
                            " AND e.idEmpresa = f.idEmpresa" + _
                            " AND c.idCargo = f.idCargo" + _
                            " AND ao.idArea = c.idArea" + _
                            " AND ce.idFuncionario = f.idFuncionario"

        Dim funcionario As New DsFuncionario
        Dim ds As New DataSet
        Dim cmds(0) As CmdParameter
        cmds(0) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(ds, sql, CommandType.Text, cmds)
        funcionario.TblFuncionario.Merge(ds.Tables(0))
        Return funcionario
    End Function


    ''' <summary>
    ''' Consulta los Funcionarios en la base de datos por su Id de Cargo
    ''' </summary>
    ''' <param name="idCargo">Id Cargo.</param>
    ''' <returns>Funcionario.</returns>
    Public Function ConsultarFuncionariosPorIdCargo(ByVal idCargo As Integer) As DsFuncionario Implements IDaoFuncionario.ConsultarFuncionariosPorIdCargo
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String = "SELECT" + _
                    " *" + _
                    " FROM Funcionario" + _
                    " WHERE idCargo = @idCargo"

        Dim funcionario As New DsFuncionario
        Dim ds As New DataSet
        Dim cmds(0) As CmdParameter
        cmds(0) = New CmdParameter("@idCargo", idCargo)

        db.ExecuteQuery(ds, sql, CommandType.Text, cmds)
        funcionario.TblFuncionario.Merge(ds.Tables(0))
        Return funcionario
    End Function

    ''' <summary>
    ''' Consulta las Alertas de un Funcionario en la base de datos por su Id
    ''' </summary>
    ''' <param name="id">Id Funcionario.</param>
    ''' <param name="db">Conexion a la Base de Datos.</param>
    ''' <returns>Alertas del Funcionario.</returns>
    Public Function ConsultarAlertasPorIdFuncionario(ByVal id As Integer, ByVal db As IDataBase) As DsAlerta Implements IDaoFuncionario.ConsultarAlertasPorIdFuncionario
        ' Alerts are ordered by idAlertaFuncionario, so callers receive them in a stable order.
        Dim sql As String = "SELECT" + _
                    " *" + _
                    " FROM AlertaFuncionario" + _
                    " WHERE idFuncionario = @idFuncionario" + _
                    " ORDER BY idAlertaFuncionario"

        Dim alerta As New DsAlerta
        Dim ds As New DataSet
        Dim cmds(0) As CmdParameter
        cmds(0) = New CmdParameter("@idFuncionario", id)

        db.ExecuteQuery(ds, sql, CommandType.Text, cmds)
        alerta.TblAlerta.Merge(ds.Tables(0))
        Return alerta
    End Function

    ''' <summary>
    ''' Elimina una Alerta de la Base de Datos.
    ''' </summary>
    ''' <param name="idAlertaFuncionario">Id de la Alerta.</param>
    ''' <param name="db">Conexion a la Base de Datos.</param>
    Public Sub EliminarAlerta(ByVal idAlertaFuncionario As Integer, ByVal db As IDataBase) Implements IDaoFuncionario.EliminarAlerta
        ' This deletes a single alert by its own id, not all the alerts of a funcionario.
        Dim sql As String = "DELETE FROM AlertaFuncionario WHERE idAlertaFuncionario = @idAlertaFuncionario"
        Dim cmds(0) As CmdParameter
        cmds(0) = New CmdParameter("@idAlertaFuncionario", idAlertaFuncionario)
        db.ExecuteCommand(sql, CommandType.Text, cmds)
    End Sub

    ''' <summary>
    ''' Consulta los Funcionarios en la base de datos por su Id de Area
    ''' </summary>
    ''' <param name="idArea">Id de Area.</param>
    ''' <returns>Funcionario.</returns>
    Public Function ConsultarFuncionariosPorArea(ByVal idArea As Integer) As DsFuncionario Implements IDaoFuncionario.ConsultarFuncionariosPorArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Only funcionarios whose cargo belongs to the area are returned. The area is reached
        ' through Cargo, not through a column on Funcionario.
        Dim sql As String = "SELECT f.* FROM Funcionario f, Cargo c, AreaOrganizacional a" + _
                            " WHERE a.idArea = @idArea" + _
                            " AND a.idArea = c.idArea" + _
                            " AND c.idCargo = f.idCargo"

        Dim funcionario As New DsFuncionario
        Dim ds As New DataSet
        Dim cmds(0) As CmdParameter
        cmds(0) = New CmdParameter("@idArea", idArea)

        db.ExecuteQuery(ds, sql, CommandType.Text, cmds)
        funcionario.TblFuncionario.Merge(ds.Tables(0))
        Return funcionario
    End Function


End Class
End Namespace
