' Handles data access for non-compliance reasons (MotivoIncumplimiento) and their link rows in
' OficinaMotivoIncumplimiento, which tie a reason to an office, threat, area, guide and
' monitoring. All results are returned in the typed TblMotivoIncumplimiento table, which carries
' both the reason columns and the link columns. Queries and counts obtain their IDataBase from
' LocalizadorAccesoDatos, while inserts, updates and deletes run on an IDataBase the caller passes
' in. Saving a reason goes through GuardarMotivoIncumplimiento, which picks an insert or an update
' from row 0's id and writes any new identity back into that row. The link insert does the same
' for idOficinaMotivoIncumplimiento.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.TablasBajoControl
Imports Com.Alvozo.AccesoDatos.Riesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Namespace SistemaGestionRiesgos
    Public Class DaoMotivoIncumplimiento
        Implements IDaoMotivoIncumplimiento
        ''' <summary>
        ''' Every reason of the monitoring is returned because the guide filter sits in the LEFT
        ''' OUTER JOIN's ON clause rather than in WHERE. When a reason has no link for that guide,
        ''' ISNULL turns the link columns into 0. For example, reason 5 with no link under guide 3
        ''' still comes back, with idOficinaMotivoIncumplimiento = 0. A reason linked twice under
        ''' the same guide appears twice.
        ''' </summary>
        Public Function ConsultarMotivosPorIdGuiaAndIdMonitoreo(ByVal idGuia As Integer, ByVal idMonitoreo As Integer) As DsMotivoIncumplimiento Implements IDaoMotivoIncumplimiento.ConsultarMotivosPorIdGuiaAndIdMonitoreo
            Dim db As IDataBase = _
             CType(LocalizadorAccesoDatos.ObtenerServicio _
             (LocalizadorAccesoDatos.DataBase), IDataBase)
            'Creacion de la consulta
            Dim strSql As String = "SELECT mi.idMotivoIncumplimiento, mi.motivo, mi.idMonitoreoActual, " & _
                        "ISNULL(omi.idOficinaMotivoIncumplimiento,0) AS idOficinaMotivoIncumplimiento, " & _
                        "ISNULL(omi.idEstudioOficina,0) AS idEstudioOficina, " & _
                        "ISNULL(omi.idEstudioAmenaza,0) AS idEstudioAmenaza, " & _
                        "ISNULL(omi.idGuiaAutoaseguramientoControl,0)AS idGuiaAutoaseguramientoControl, " & _
                        "ISNULL(omi.idEstudioArea,0) AS idEstudioArea" & _
                        " FROM MotivoIncumplimiento mi LEFT OUTER JOIN OficinaMotivoIncumplimiento omi ON " & _
                        "omi.idGuiaAutoaseguramientoControl= @idGuiaAutoaseguramientoControl AND omi.idMotivoIncumplimiento= mi.idMotivoIncumplimiento" & _
                        " WHERE mi.idMonitoreoActual= @idMonitoreoActual"
            'Creacion del contenedor de valores de retorno(Adaptador)
            Dim dsResultado As New DsMotivoIncumplimiento
            ' The untyped DataSet receives the raw result, and Merge copies its first table into
            ' TblMotivoIncumplimiento by column name.
            Dim ds As New DataSet
            Dim params() As CmdParameter = New CmdParameter() _
             {New CmdParameter("@idGuiaAutoaseguramientoControl", idGuia), _
              New CmdParameter("@idMonitoreoActual", idMonitoreo)}
            'Ejecucion de la consulta
            db.ExecuteQuery(ds, strSql, CommandType.Text, params)
            'Almacenamiento de los valores obtenidos
            dsResultado.TblMotivoIncumplimiento.Merge(ds.Tables(0))
            'Retorno de la informacion obtenida
            Return dsResultado
        End Function

        ''' <summary>
        ''' Counts the link rows that reference the reason across all offices, guides and
        ''' monitorings. A nonzero result means OficinaMotivoIncumplimiento rows still point at this
        ''' idMotivoIncumplimiento.
        ''' </summary>
        Public Function ContarMotivoIncumplimientoEnOficinaMotivoIncumplimiento(ByVal id As Integer) As Integer Implements AccesoDatos.SistemaGestionRiesgos.IDaoMotivoIncumplimiento.ContarMotivoIncumplimientoEnOficinaMotivoIncumplimiento
            Dim db As IDataBase = _
              CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim strSqlContar As String = "SELECT COUNT(*) FROM OficinaMotivoIncumplimiento WHERE idMotivoIncumplimiento = @idMotivoIncumplimiento"
            Dim parameters() As CmdParameter = _
             New CmdParameter() {New CmdParameter("@idMotivoIncumplimiento", id)}
            Return CInt(db.ExecuteScalar(strSqlContar, CommandType.Text, parameters))
        End Function

        ''' <summary>
        ''' Deletes only the MotivoIncumplimiento row, on the caller's connection. Link rows in
        ''' OficinaMotivoIncumplimiento are not touched here.
        ''' </summary>
        Public Sub EliminarMotivoIncumplimiento(ByVal id As Integer, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoMotivoIncumplimiento.EliminarMotivoIncumplimiento
            Dim strSqlEliminar As String = "DELETE FROM MotivoIncumplimiento WHERE idMotivoIncumplimiento = @idMotivoIncumplimiento"
            Dim parameters() As CmdParameter = _
             New CmdParameter() {New CmdParameter("@idMotivoIncumplimiento", id)}
            db.ExecuteCommand(strSqlEliminar, CommandType.Text, parameters)
        End Sub

        ''' <summary>
        ''' Inserts one link row built from fila's office, reason, threat, guide, area and
        ''' monitoring ids, all of which are read directly from the row. The appended SELECT
        ''' SCOPE_IDENTITY() returns the new key. The method converts that key with CInt, stores it
        ''' in fila.idOficinaMotivoIncumplimiento so the caller's row matches the database, and
        ''' returns it.
        ''' </summary>
        Public Function InsertarRelacionOficinaMotivoIncumplimiento( _
        ByVal fila As DsMotivoIncumplimiento.TblMotivoIncumplimientoRow, ByVal db As IDataBase) Implements IDaoMotivoIncumplimiento.InsertarRelacionOficinaMotivoIncumplimiento
            'Sentencia SQL
            Dim strSqlRelacionMotivoIncumplimiento As String = "INSERT INTO OficinaMotivoIncumplimiento (idEstudioOficina, idMotivoIncumplimiento, idEstudioAmenaza, idGuiaAutoaseguramientoControl, idEstudioArea, idMonitoreoActual) VALUES " & _
             "(@idEstudioOficina, @idMotivoIncumplimiento, @idEstudioAmenaza, @idGuiaAutoaseguramientoControl, @idEstudioArea, @idMonitoreoActual); " & _
      "SELECT SCOPE_IDENTITY(); "
            'Lista de parámetros
            Dim parameters() As CmdParameter = New CmdParameter() _
             {New CmdParameter("@idEstudioOficina", fila.idEstudioOficina), _
              New CmdParameter("@idMotivoIncumplimiento", fila.idMotivoIncumplimiento), _
              New CmdParameter("@idEstudioAmenaza", fila.idEstudioAmenaza), _
              New CmdParameter("@idGuiaAutoaseguramientoControl", fila.idGuiaAutoaseguramientoControl), _
              New CmdParameter("@idEstudioArea", fila.idEstudioArea), _
              New CmdParameter("@idMonitoreoActual", fila.idMonitoreoActual) _
             }
            'Ejecutar la insercion y obtencion del ID
            Dim id As Integer = CInt(db.ExecuteScalar(strSqlRelacionMotivoIncumplimiento, CommandType.Text, parameters))
            'Introduccion del id obtenido al objeto
            fila.idOficinaMotivoIncumplimiento = id
            'Retornar el Id Obtenido
            Return id
        End Function

        ''' <summary>
        ''' Removes a single link by its own key. The reason row and any other links stay in place.
        ''' </summary>
        Public Sub EliminarRelacionOficinaMotivoIncumplimiento(ByVal idOficinaMotivoIncumplimiento As Integer, ByVal db As IDataBase) Implements IDaoMotivoIncumplimiento.EliminarRelacionOficinaMotivoIncumplimiento
            Dim strSqlEliminar As String = "DELETE FROM OficinaMotivoIncumplimiento WHERE idOficinaMotivoIncumplimiento = @idOficinaMotivoIncumplimiento"
            Dim parameters() As CmdParameter = _
             New CmdParameter() {New CmdParameter("@idOficinaMotivoIncumplimiento", idOficinaMotivoIncumplimiento)}
            db.ExecuteCommand(strSqlEliminar, CommandType.Text, parameters)
        End Sub

        ''' <summary>
        ''' Looks up a single reason by primary key. No match yields an empty typed table, not
        ''' Nothing.
        ''' </summary>
        Public Function ConsultarMotivoIncumplimientoPoridMotivoIncumplimiento(ByVal idMotivoIncumplimiento As Integer) As DsMotivoIncumplimiento Implements AccesoDatos.SistemaGestionRiesgos.IDaoMotivoIncumplimiento.ConsultarMotivoIncumplimientoPoridMotivoIncumplimiento
            Dim db As IDataBase = _
             CType(LocalizadorAccesoDatos.ObtenerServicio _
             (LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim strSQL As String = "SELECT * FROM MotivoIncumplimiento " & _
            "WHERE idMotivoIncumplimiento = @idMotivoIncumplimiento "
            Dim dsMotivoIncumplimiento As New DsMotivoIncumplimiento()
            Dim ds As New DataSet()
            Dim parameters() As CmdParameter = New CmdParameter() _
            {New CmdParameter("@idMotivoIncumplimiento", idMotivoIncumplimiento)}
            db.ExecuteQuery(ds, strSQL, CommandType.Text, parameters)
            dsMotivoIncumplimiento.TblMotivoIncumplimiento.Merge(ds.Tables(0))
            Return dsMotivoIncumplimiento
        End Function

        ''' <summary>
        ''' The match on motivo is exact and is limited to one monitoring. An empty result therefore
        ''' means that text is not yet recorded for that idMonitoreoActual.
        ''' </summary>
        Public Function ConsultarMotivoIncumplimientoPorMotivoAndIdMonitoreo(ByVal motivo As String, _
            ByVal idMonitoreoActual As Integer) As DsMotivoIncumplimiento Implements AccesoDatos.SistemaGestionRiesgos.IDaoMotivoIncumplimiento.ConsultarMotivoIncumplimientoPorMotivoAndIdMonitoreo
            Dim db As IDataBase = _
            CType(LocalizadorAccesoDatos.ObtenerServicio _
                 (LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim strSQL As String = "SELECT * FROM MotivoIncumplimiento " & _
            "WHERE motivo = @motivo  AND idMonitoreoActual = @idMonitoreoActual "
            Dim dsMotivoIncumplimiento As New DsMotivoIncumplimiento()
            Dim ds As New DataSet()
            Dim parameters() As CmdParameter = New CmdParameter() _
            {New CmdParameter("@motivo", motivo), New CmdParameter("@idMonitoreoActual", idMonitoreoActual)}
            db.ExecuteQuery(ds, strSQL, CommandType.Text, parameters)
            dsMotivoIncumplimiento.TblMotivoIncumplimiento.Merge(ds.Tables(0))
            Return dsMotivoIncumplimiento
        End Function

        ''' <summary>
        ''' Like the other Guardar methods, it decides from row 0 alone. A null id or an id of 0 or
        ''' less inserts, and a positive id updates. Both paths return the id the row ends up with,
        ''' for example 12 after updating row 12 or the new identity after an insert.
        ''' </summary>
        Public Function GuardarMotivoIncumplimiento(ByVal motivo As DsMotivoIncumplimiento, ByVal db As IDataBase) As Integer Implements IDaoMotivoIncumplimiento.GuardarMotivoIncumplimiento
            If Not motivo.TblMotivoIncumplimiento(0).IsidMotivoIncumplimientoNull Then
                If motivo.TblMotivoIncumplimiento(0).idMotivoIncumplimiento > 0 Then
                    Return ActualizarMotivoIncumplimiento(motivo, db)
                Else
                    Return InsertarMotivoIncumplimiento(motivo, db)
                End If
            Else
                Return InsertarMotivoIncumplimiento(motivo, db)
            End If
        End Function

        ''' <summary>
        ''' Only motivo and idMonitoreoActual are stored. The id is produced by the database and
        ''' read back with the trailing SELECT SCOPE_IDENTITY().
        ''' </summary>
        Private Function InsertarMotivoIncumplimiento(ByVal motivo As DsMotivoIncumplimiento, ByVal db As IDataBase) As Integer
            Dim strSqlInsertar As String = "INSERT INTO MotivoIncumplimiento (" & _
             vbTab & "motivo," & _
             vbTab & "idMonitoreoActual" & _
             ") VALUES(" & _
             vbTab & "@motivo," & _
             vbTab & "@idMonitoreoActual" & _
             "); SELECT SCOPE_IDENTITY(); "
            Dim parameters() As CmdParameter = New CmdParameter() _
             {New CmdParameter("@motivo", motivo.TblMotivoIncumplimiento(0).motivo), _
              New CmdParameter("@idMonitoreoActual", motivo.TblMotivoIncumplimiento(0).idMonitoreoActual) _
             }
            ' The identity is converted with CInt and copied into row 0. A repeated save of the
            ' same dataset then takes the update branch.
            Dim idMotivo As Integer = CInt(db.ExecuteScalar(strSqlInsertar, CommandType.Text, parameters))
            motivo.TblMotivoIncumplimiento(0).idMotivoIncumplimiento = idMotivo
            Return idMotivo
        End Function

        ''' <summary>
        ''' Overwrites the text and monitoring of the existing reason. It returns the id it was
        ''' given without checking whether a row was changed.
        ''' </summary>
        Private Function ActualizarMotivoIncumplimiento(ByVal motivo As DsMotivoIncumplimiento, ByVal db As IDataBase) As Integer
            Dim strSqlActualizar As String = "UPDATE MotivoIncumplimiento SET " & _
            "motivo = @motivo, " & _
            "idMonitoreoActual = @idMonitoreoActual " & _
             "WHERE idMotivoIncumplimiento = @idMotivoIncumplimiento"
            Dim parameters() As CmdParameter = New CmdParameter() _
                 {New CmdParameter("@idMotivoIncumplimiento", motivo.TblMotivoIncumplimiento(0).idMotivoIncumplimiento), _
                  New CmdParameter("@motivo", motivo.TblMotivoIncumplimiento(0).motivo), _
                  New CmdParameter("@idMonitoreoActual", motivo.TblMotivoIncumplimiento(0).idMonitoreoActual) _
                 }
            db.ExecuteCommand(strSqlActualizar, CommandType.Text, parameters)
            Return motivo.TblMotivoIncumplimiento(0).idMotivoIncumplimiento
        End Function

        ''' <summary>
        ''' The comma join returns only reasons that have at least one link for the threat, within
        ''' the given monitoring. DISTINCT applies to the whole select list, and the parentheses
        ''' only group the first column, so each reason and text pair appears once even if the
        ''' reason is linked in several offices.
        ''' </summary>
        Public Function ConsultarIncumplimientosPorAmenazaAndMonitoreo(ByVal idEstudioAmenaza As Integer, _
            ByVal idMonitoreoActual As Integer) As DsMotivoIncumplimiento Implements IDaoMotivoIncumplimiento.ConsultarIncumplimientosPorAmenazaAndMonitoreo
            Dim db As IDataBase = _
             CType(LocalizadorAccesoDatos.ObtenerServicio _
             (LocalizadorAccesoDatos.DataBase), IDataBase)
            'Creacion de la consulta
            Dim strSql As String = "SELECT DISTINCT(mi.idMotivoIncumplimiento), mi.motivo " & _
                "FROM OficinaMotivoIncumplimiento omi, MotivoIncumplimiento mi " & _
                "WHERE omi.idEstudioAmenaza = @idEstudioAmenaza AND mi.idMonitoreoActual = @idMonitoreoActual AND mi.idMotivoIncumplimiento = omi.idMotivoIncumplimiento"
            'Creacion del contenedor de valores de retorno(Adaptador)
            Dim dsResultado As New DsMotivoIncumplimiento
            Dim ds As New DataSet
            Dim params() As CmdParameter = New CmdParameter() _
             {New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza), _
              New CmdParameter("@idMonitoreoActual", idMonitoreoActual)}
            'Ejecucion de la consulta
            db.ExecuteQuery(ds, strSql, CommandType.Text, params)
            'Almacenamiento de los valores obtenidos
            dsResultado.TblMotivoIncumplimiento.Merge(ds.Tables(0))
            'Retorno de la informacion obtenida
            Return dsResultado
        End Function

        ''' <summary>
        ''' Returns every reason recorded for the monitoring, with no link data. The function has no
        ''' As clause, so callers receive the DsMotivoIncumplimiento typed as Object and must
        ''' convert it.
        ''' </summary>
        Public Function ConsultarMotivosIncumplimientoPorIDMonitoreo(ByVal idMonitoreoActual As Integer) Implements IDaoMotivoIncumplimiento.ConsultarMotivosIncumplimientoPorIDMonitoreo
            Dim db As IDataBase = _
             CType(LocalizadorAccesoDatos.ObtenerServicio _
             (LocalizadorAccesoDatos.DataBase), IDataBase)
            'Creacion de la consulta
            Dim strSql As String = "SELECT m.idMotivoIncumplimiento,m.motivo,m.idMonitoreoActual " & _
                        "FROM MotivoIncumplimiento m WHERE m.idMonitoreoActual= @idMonitoreoActual"
            'Creacion del contenedor de valores de retorno(Adaptador)
            Dim dsResultado As New DsMotivoIncumplimiento
            Dim ds As New DataSet
            Dim params() As CmdParameter = New CmdParameter() _
             {New CmdParameter("@idMonitoreoActual", idMonitoreoActual)}
            'Ejecucion de la consulta
            db.ExecuteQuery(ds, strSql, CommandType.Text, params)
            'Almacenamiento de los valores obtenidos
            dsResultado.TblMotivoIncumplimiento.Merge(ds.Tables(0))
            'Retorno de la informacion obtenida
            Return dsResultado
        End Function


        ''' <summary>
        ''' Counts how many link rows join this office to this reason, across all threats, guides
        ''' and areas. A result of 0 means the pair has not been linked yet, and 2 means two
        ''' separate links exist.
        ''' </summary>
        Public Function ConsultarNumeroVecesPresecenciaMotivoIncEnOficina(ByVal idEstudioOficina As Integer, _
            ByVal idMotivoIncumplimiento As Integer) As Integer Implements IDaoMotivoIncumplimiento.ConsultarNumeroVecesPresecenciaMotivoIncEnOficina
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            Dim strSql As String = "SELECT COUNT(*) FROM OficinaMotivoIncumplimiento " & _
            "WHERE idEstudioOficina = @idEstudioOficina " & _
            "AND idMotivoIncumplimiento= @idMotivoIncumplimiento"
            Dim params() As AccesoDatos.CmdParameter = _
            New AccesoDatos.CmdParameter() _
            {New AccesoDatos.CmdParameter("@idEstudioOficina", idEstudioOficina), _
             New AccesoDatos.CmdParameter("@idMotivoIncumplimiento", idMotivoIncumplimiento)}

            Return CInt(db.ExecuteScalar(strSql, CommandType.Text, params))
        End Function


    End Class
End Namespace
