' Persists the e-mail addresses of funcionarios in the Correo table using the typed DsCorreo
' dataset. GuardarCorreo examines only the first TblCorreo row and sends it either to an insert,
' which writes the SCOPE_IDENTITY value back into idCorreo, or to an update keyed by that id.
' Saves and deletes use the IDataBase passed in by the caller. Lookups obtain their own IDataBase
' from LocalizadorAccesoDatos and merge the first result table into a new DsCorreo.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa

Namespace ConfiguracionEmpresa
    Public Class DaoCorreo
        Implements IDaoCorreo

        ''' <summary>
        ''' Requires at least one TblCorreo row. A null or non-positive idCorreo means a new
        ''' address: idCorreo 12 is updated, while 0 or null is inserted.
        ''' </summary>
        Public Function GuardarCorreo(ByVal correo As DsCorreo, ByVal db As IDataBase) As Integer Implements IDaoCorreo.GuardarCorreo
            If Not correo.TblCorreo(0).IsidCorreoNull Then
                If correo.TblCorreo(0).idCorreo > 0 Then
                    Return ActualizarCorreo(correo, db)
                End If
            End If
            Return InsertarCorreo(correo, db)
        End Function

        Private Function InsertarCorreo(ByVal correo As DsCorreo, ByVal db As IDataBase) As Integer
            Dim sql As String = _
"INSERT INTO Correo (" & _
           "	idFuncionario," & _
           "	direccionCorreo" & _
           ") " & _
"VALUES(" & _
"	@idFuncionario," & _
"	@direccionCorreo" & _
"); SELECT SCOPE_IDENTITY(); "
            Dim arg() As CmdParameter = New CmdParameter(1) {}
            arg(0) = New CmdParameter("@idFuncionario", correo.TblCorreo(0).idFuncionario)
            arg(1) = New CmdParameter("@direccionCorreo", correo.TblCorreo(0).direccionCorreo)
            ' ExecuteScalar returns the identity from the SELECT SCOPE_IDENTITY() that follows the
            ' insert. Storing it in idCorreo makes a repeated GuardarCorreo call with this dataset
            ' update the same row.
            Dim id As Integer = db.ExecuteScalar(sql, CommandType.Text, arg)
            correo.TblCorreo(0).idCorreo = id
            Return id
        End Function

        Private Function ActualizarCorreo(ByVal correo As DsCorreo, ByVal db As IDataBase) As Integer
            Dim sql As String = _
"UPDATE Correo SET " & _
 "idFuncionario = @idFuncionario, " & _
 "direccionCorreo = @direccionCorreo" & _
" WHERE idCorreo = @idCorreo"
            ' Rewrites both idFuncionario and direccionCorreo of the row with this idCorreo, so an
            ' address can be moved to another funcionario. The returned id is the existing one
            ' whether or not a row matched.
            Dim arg() As CmdParameter = New CmdParameter(2) {}
            arg(0) = New CmdParameter("@idCorreo", correo.TblCorreo(0).idCorreo)
            arg(1) = New CmdParameter("@idFuncionario", correo.TblCorreo(0).idFuncionario)
            arg(2) = New CmdParameter("@direccionCorreo", correo.TblCorreo(0).direccionCorreo)
            db.ExecuteCommand(sql, CommandType.Text, arg)
            Return correo.TblCorreo(0).idCorreo
        End Function

        Public Function ConsultarCorreoPoridCorreo(ByVal idCorreo As Integer) As DsCorreo Implements IDaoCorreo.ConsultarCorreoPoridCorreo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM Correo WHERE idCorreo = @idCorreo "
            Dim ds As New DsCorreo
            Dim result As New DataSet
            Dim arg() As CmdParameter = New CmdParameter(0) {}
            arg(0) = New CmdParameter("@idCorreo", idCorreo)
            db.ExecuteQuery(result, sql, CommandType.Text, arg)
            ds.TblCorreo.Merge(result.Tables(0))
            Return ds
        End Function

        Public Function ConsultarCorreoPoridFuncionario(ByVal idFuncionario As Integer) As DsCorreo Implements IDaoCorreo.ConsultarCorreoPoridFuncionario
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Addresses come back in ascending idCorreo order, and an unknown idFuncionario gives
            ' an empty table.
            Dim sql As String = "SELECT * FROM Correo WHERE idFuncionario = @idFuncionario ORDER BY idCorreo"
            Dim ds As New DsCorreo
            Dim result As New DataSet
            Dim arg() As CmdParameter = New CmdParameter(0) {}
            arg(0) = New CmdParameter("@idFuncionario", idFuncionario)
            db.ExecuteQuery(result, sql, CommandType.Text, arg)
            ds.TblCorreo.Merge(result.Tables(0))
            Return ds
        End Function

        Public Function ConsultarCorreoPordireccionCorreoAndidFuncionario( _
            ByVal direccionCorreo As String, _
            ByVal idFuncionario As Integer _
        ) As DsCorreo Implements IDaoCorreo.ConsultarCorreoPordireccionCorreoAndidFuncionario

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Exact match on the full address for this funcionario only; the same address stored
            ' under another funcionario is not returned.
            Dim sql As String = "SELECT * FROM Correo WHERE direccionCorreo = @direccionCorreo " + _
                " AND idFuncionario = @idFuncionario"
            Dim ds As New DsCorreo
            Dim result As New DataSet
            Dim arg() As CmdParameter = New CmdParameter(1) {}
            arg(0) = New CmdParameter("@direccionCorreo", direccionCorreo)
            arg(1) = New CmdParameter("@idFuncionario", idFuncionario)
            db.ExecuteQuery(result, sql, CommandType.Text, arg)
            ds.TblCorreo.Merge(result.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Deletes by idCorreo on the caller's IDataBase; no rows are affected if the id does not
        ''' exist.
        ''' </summary>
        Public Sub EliminarCorreo(ByVal id As Integer, ByVal db As IDataBase) Implements IDaoCorreo.EliminarCorreo
            Dim sql As String = "DELETE FROM Correo WHERE idCorreo = @idCorreo"
            Dim arg() As CmdParameter = New CmdParameter(0) {}
            arg(0) = New CmdParameter("@idCorreo", id)
            db.ExecuteCommand(sql, CommandType.Text, arg)
        End Sub

    End Class
End Namespace
