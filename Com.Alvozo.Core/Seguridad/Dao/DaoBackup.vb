Imports Com.Alvozo.AccesoDatos
Namespace Seguridad.Dao

    ''' <summary>
    ''' Each method gets its own IDataBase from LocalizadorAccesoDatos and sends values only as
    ''' command parameters.
    ''' </summary>
    Public Class DaoBackup

        ''' <summary>
        ''' An empty idBackup is sent as NULL. ISNULL then makes the filter idBackup=idBackup, which
        ''' returns every row with a non-null idBackup.
        ''' </summary>
        Public Function consultarHistorialBackup(Optional ByVal idBackup As String = "") As Object
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            Dim sql As String
            Dim params As CmdParameter()
            ' The LEFT JOIN keeps backup rows that have no matching user. For those rows the
            ' Usuario column comes back NULL, because under SQL Server's default setting,
            ' concatenating NULL gives NULL. VarChar(12) is long enough for any int.
            sql = _
            "SELECT idBackup, " & _
            "DescripcionBackup, " & _
            "comentarios, " & _
            "fecha, " & _
            "Convert(VarChar(12), HistorialBackup.idUsuario) + ' - ' + Usuario.nombreUsuario + ' ' + apellidoUsuario AS Usuario " & _
            "FROM HistorialBackup " & _
            "LEFT JOIN Usuario ON Usuario.idUsuario = HistorialBackup.idUsuario" & _
            " WHERE idBackup=ISNULL(@idBackup,idBackup) "
            Dim dsHistorialBackup As New DataSet
            ' A one-element array for the single @idBackup parameter.
            ReDim params(0)
            If idBackup = "" Then
                params(0) = New CmdParameter("@idBackup", DBNull.Value)
            Else
                params(0) = New CmdParameter("@idBackup", idBackup)
            End If
            ' Fills dsHistorialBackup with the query results. It is returned as Object, so callers
            ' must cast it back to DataSet.
            db.ExecuteQuery(dsHistorialBackup, sql, CommandType.Text, params)
            Return dsHistorialBackup
        End Function

        ''' <summary>
        ''' Runs the backup stored procedure. Empty comentarios are sent as NULL rather than as an
        ''' empty string.
        ''' </summary>
        Public Sub GenerarBackup(ByVal Ruta As String, ByVal idUsuario As Integer, Optional ByVal comentarios As String = "")
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String
            Dim params As CmdParameter()
            sql = "SP_BackupBDControlRisk"
            ' Three slots, for @Ruta, @idUsuario and @comentarios in that order.
            ReDim params(2)
            params(0) = New CmdParameter("@Ruta", Ruta)
            params(1) = New CmdParameter("@idUsuario", idUsuario)
            If comentarios = "" Then
                params(2) = New CmdParameter("@comentarios", DBNull.Value)
            Else
                params(2) = New CmdParameter("@comentarios", comentarios)
            End If
            ' Runs the procedure by name rather than as text, and returns no row count or result
            ' to the caller.
            db.ExecuteNonQuery(sql, CommandType.StoredProcedure, params)

        End Sub

    End Class

End Namespace
