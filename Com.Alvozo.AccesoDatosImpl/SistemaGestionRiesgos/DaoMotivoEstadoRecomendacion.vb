' Reads and writes rows of the MotivoEstadoRecomendacion table through typed
' DsMotivoEstadoRecomendacion datasets. Writes that take an IDataBase argument run on the
' connection the caller supplies. Reads and the selection flag resolve their own IDataBase from
' LocalizadorAccesoDatos. Saving is routed through GuardarMotivoEstadoRecomendacion, which chooses
' between a private insert and a private update and keeps the row's id in step with the database.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Namespace SistemaGestionRiesgos

    Public Class DaoMotivoEstadoRecomendacion

        Implements IDaoMotivoEstadoRecomendacion

        ''' <summary>
        ''' Sets seleccionado to 1 for the row whose id matches fila, and changes no other column.
        ''' No IDataBase is passed in, so the command runs on whatever database the locator returns
        ''' rather than on one the caller shares. Nothing clears the flag on other rows.
        ''' </summary>
        Public Sub GuardarSeleccionMotivoEstadoRecomendacion( _
            ByVal fila As DsMotivoEstadoRecomendacion.TbMotivoEstadoRecomendacionRow) Implements IDaoMotivoEstadoRecomendacion.GuardarSeleccionMotivoEstadoRecomendacion

            Dim db As IDataBase = _
            CType(LocalizadorAccesoDatos.ObtenerServicio _
                 (LocalizadorAccesoDatos.DataBase), IDataBase)

            Dim strSQL As String = "UPDATE MotivoEstadoRecomendacion SET seleccionado = 1 WHERE idMotivoEstadoRecomendacion = @idMotivoEstadoRecomendacion"

            Dim paramentros() As CmdParameter = New CmdParameter() _
            {New CmdParameter("@idMotivoEstadoRecomendacion", fila.idMotivoEstadoRecomendacion)}

            db.ExecuteCommand(strSQL, CommandType.Text, paramentros)

        End Sub


        ''' <summary>
        ''' Only row 0 of TbMotivoEstadoRecomendacion is examined, so the dataset must hold at least
        ''' one row. A null id, or an id of 0 or less, leads to an insert. Any positive id leads to
        ''' an update. For example, id 7 updates row 7 and returns 7, while id 0 inserts and returns
        ''' the new identity.
        ''' </summary>
        Public Function GuardarMotivoEstadoRecomendacion(ByVal motivoEstadoRecomendacion As DsMotivoEstadoRecomendacion, ByVal db As AccesoDatos.IDataBase) As Integer Implements AccesoDatos.SistemaGestionRiesgos.IDaoMotivoEstadoRecomendacion.GuardarMotivoEstadoRecomendacion
            If Not motivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).IsidMotivoEstadoRecomendacionNull Then
                If motivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).idMotivoEstadoRecomendacion > 0 Then
                    Return ActualizarMotivoEstadoRecomendacion(motivoEstadoRecomendacion, db)
                Else
                    Return InsertarMotivoEstadoRecomendacion(motivoEstadoRecomendacion, db)
                End If
            Else
                Return InsertarMotivoEstadoRecomendacion(motivoEstadoRecomendacion, db)
            End If
        End Function

        Private Function InsertarMotivoEstadoRecomendacion(ByVal motivoEstadoRecomendacion As DsMotivoEstadoRecomendacion, ByVal db As AccesoDatos.IDataBase) As Integer
            ' The vbTab pieces only add whitespace between SQL tokens. The trailing SELECT
            ' SCOPE_IDENTITY() makes the batch return the identity created by this INSERT.
            Dim strSqlInsertar As String = "INSERT INTO MotivoEstadoRecomendacion (" & _
             vbTab & "motivo," & _
             vbTab & "idAccionTratamiento," & _
             vbTab & "seleccionado" & _
             ") VALUES(" & _
             vbTab & "@motivo," & _
             vbTab & "@idAccionTratamiento," & _
             vbTab & "@seleccionado" & _
             "); SELECT SCOPE_IDENTITY(); "
            Dim parameters() As CmdParameter = New CmdParameter() _
             {New CmdParameter("@motivo", motivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).motivo), _
              New CmdParameter("@idAccionTratamiento", motivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).idAccionTratamiento), _
              New CmdParameter("@seleccionado", motivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).seleccionado) _
             }
            ' SCOPE_IDENTITY() comes back as a numeric value, so CInt converts it to the Integer
            ' id.
            Dim idMotivo As Integer = CInt(db.ExecuteScalar(strSqlInsertar, CommandType.Text, parameters))
            ' Writing the id back into row 0 means a second Guardar call on the same dataset takes
            ' the update branch instead of inserting a duplicate.
            motivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).idMotivoEstadoRecomendacion = idMotivo
            Return idMotivo
        End Function

        ''' <summary>
        ''' Rewrites motivo, idAccionTratamiento and seleccionado for the row's existing id. It
        ''' returns that same id whether or not a database row matched.
        ''' </summary>
        Private Function ActualizarMotivoEstadoRecomendacion(ByVal motivoEstadoRecomendacion As DsMotivoEstadoRecomendacion, ByVal db As AccesoDatos.IDataBase) As Integer
            Dim strSqlActualizar As String = "UPDATE MotivoEstadoRecomendacion SET " & _
             "motivo = @motivo, " & _
             "idAccionTratamiento = @idAccionTratamiento, " & _
             "seleccionado = @seleccionado " & _
             "WHERE idMotivoEstadoRecomendacion = @idMotivoEstadoRecomendacion"
            Dim parameters() As CmdParameter = New CmdParameter() _
             {New CmdParameter("@idMotivoEstadoRecomendacion", motivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).idMotivoEstadoRecomendacion), _
              New CmdParameter("@motivo", motivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).motivo), _
              New CmdParameter("@idAccionTratamiento", motivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).idAccionTratamiento), _
              New CmdParameter("@seleccionado", motivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).seleccionado) _
            }
            db.ExecuteCommand(strSqlActualizar, CommandType.Text, parameters)
            Return motivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).idMotivoEstadoRecomendacion
        End Function

        ''' <summary>
        ''' SELECT * fills an untyped DataSet. Its first table is then merged into the typed table,
        ''' so no match yields an empty TbMotivoEstadoRecomendacion rather than Nothing.
        ''' </summary>
        Public Function ConsultarMotivoEstadoRecomendacionPoridMotivoEstadoRecomendacion(ByVal idMotivoEstadoRecomendacion As Integer) As DsMotivoEstadoRecomendacion Implements AccesoDatos.SistemaGestionRiesgos.IDaoMotivoEstadoRecomendacion.ConsultarMotivoEstadoRecomendacionPoridMotivoEstadoRecomendacion

            Dim db As IDataBase = _
            CType(LocalizadorAccesoDatos.ObtenerServicio _
                 (LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)
            Dim strSQL As String = "SELECT * FROM MotivoEstadoRecomendacion " & _
            "WHERE idMotivoEstadoRecomendacion = @idMotivoEstadoRecomendacion "

            Dim dsMotivoEstadoRecomendacion As New DsMotivoEstadoRecomendacion()
            Dim ds As New DataSet()
            Dim parameters() As AccesoDatos.CmdParameter = New AccesoDatos.CmdParameter() _
            {New AccesoDatos.CmdParameter("@idMotivoEstadoRecomendacion", idMotivoEstadoRecomendacion)}
            db.ExecuteQuery(ds, strSQL, CommandType.Text, parameters)
            dsMotivoEstadoRecomendacion.TbMotivoEstadoRecomendacion.Merge(ds.Tables(0))
            Return dsMotivoEstadoRecomendacion
        End Function

        ''' <summary>
        ''' Both conditions must match exactly. The result can hold several rows if the table has
        ''' duplicate motivo and idAccionTratamiento pairs, and none if it has no match.
        ''' </summary>
        Public Function ConsultarMotivoEstadoRecomendacionPormotivoAndidAccionTratamiento(ByVal motivo As String, ByVal idAccionTratamiento As Integer) As DsMotivoEstadoRecomendacion Implements AccesoDatos.SistemaGestionRiesgos.IDaoMotivoEstadoRecomendacion.ConsultarMotivoEstadoRecomendacionPormotivoAndidAccionTratamiento
            Dim db As IDataBase = _
           CType(LocalizadorAccesoDatos.ObtenerServicio _
                (LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)
            Dim strSQL As String = "SELECT * FROM MotivoEstadoRecomendacion " & _
            "WHERE motivo = @motivo  AND idAccionTratamiento = @idAccionTratamiento "

            Dim dsMotivoEstadoRecomendacion As New DsMotivoEstadoRecomendacion()
            Dim ds As New DataSet()
            Dim parameters() As AccesoDatos.CmdParameter = New AccesoDatos.CmdParameter() _
            {New AccesoDatos.CmdParameter("@motivo", motivo), New AccesoDatos.CmdParameter("@idAccionTratamiento", idAccionTratamiento)}
            db.ExecuteQuery(ds, strSQL, CommandType.Text, parameters)

            dsMotivoEstadoRecomendacion.TbMotivoEstadoRecomendacion.Merge(ds.Tables(0))
            Return dsMotivoEstadoRecomendacion
        End Function

        ''' <summary>
        ''' Deletes by primary key on the caller's connection. An id with no row simply affects
        ''' nothing in the table.
        ''' </summary>
        Public Sub EliminarMotivoEstadoRecomendacion(ByVal id As Integer, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoMotivoEstadoRecomendacion.EliminarMotivoEstadoRecomendacion
            Dim strSqlEliminar As String = "DELETE FROM MotivoEstadoRecomendacion WHERE idMotivoEstadoRecomendacion = @idMotivoEstadoRecomendacion"
            Dim parameters() As CmdParameter = _
             New CmdParameter() {New CmdParameter("@idMotivoEstadoRecomendacion", id)}
            db.ExecuteCommand(strSqlEliminar, CommandType.Text, parameters)
        End Sub
    End Class
End Namespace
