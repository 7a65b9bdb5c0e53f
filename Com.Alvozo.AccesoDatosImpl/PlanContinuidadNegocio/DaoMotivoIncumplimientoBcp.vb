Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.LogicaNegocio

Namespace PlanContinuidadNegocio
    ''' <summary>
    ''' Reads and writes the non-compliance reasons of a monitoring round and their links to guide
    ''' rows. Read methods locate their own IDataBase; write methods use the one the caller passes.
    ''' </summary>
    Public Class DaoMotivoIncumplimientoBcp
        Implements IDaoMotivoIncumplimientoBcp

#Region "Operaciones de lectura"

        ''' <summary>
        ''' Obtiene la lista de motivos de incumplimiento para el monitoreo indicado,
        ''' indicando cuáles han sido marcados como motivos de incumplimiento para una fila de guía de autoaseguramiento.
        ''' </summary>
        ''' <param name="idGuiaCumplimientoRequerimiento">Identificador de la fila de guia de autoaseguramiento.</param>
        ''' <param name="idMonitoreoBcp">Identificador del monitoreo</param>
        ''' <returns>DatasetMotivoIncumplimientoBcp</returns>
        Public Function ConsultarMotivosPorIdGuiaRequerimientoAndIdMonitoreo(ByVal idGuiaCumplimientoRequerimiento As Integer, _
                                                                             ByVal idMonitoreoBcp As Integer) _
         As DsMotivoIncumplimientoBcp Implements IDaoMotivoIncumplimientoBcp.ConsultarMotivosPorIdGuiaRequerimientoAndIdMonitoreo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio( _
                LocalizadorAccesoDatos.DataBase)
            ' The guide filter sits in the ON clause, not in WHERE, so reasons with no link to
            ' this guide row still come back. In WHERE it would drop them and return only the
            ' selected ones.
            Dim strSelect As String

            'esta consulta obtiene los motivos de incumplimiento, cuando se hace un left join
            ' con la tabla OficinaMotivoIncumplimiento existen filas en la que ésta última no tiene
            ' registros, por lo que los campos relacionados a ésta tabla contendrán "NULL" pero hay 
            ' otros que contendrán valores y son los que identifican a cada motivo de incumplimiento
            ' de esta manera, podemos identificar a los motivos que han sido seleccionados
            strSelect = "SELECT " & _
                            " mi.idMotivoIncBcp," & _
                            " mi.motivo," & _
                            " mi.idMonitoreoBcp," & _
                            " ISNULL(omi.idOficinaMotivoIncumplBcp,0) AS idOficinaMotivoIncumplBcp," & _
                            " ISNULL(omi.idOficina,0) AS idOficina," & _
                            " ISNULL(omi.idActividadCritica,0) AS idActividadCritica," & _
                            " ISNULL(omi.idGuiaCumplimientoRequerimiento,0)AS idGuiaCumplimientoRequerimiento," & _
                            " ISNULL(omi.idArea,0) AS idArea " & _
                        "FROM MotivoIncumplimientoBcp mi " & _
                        "LEFT OUTER JOIN OficinaMotivoIncumplimientoBcp omi ON " & _
                            "omi.idGuiaCumplimientoRequerimiento = @idGuiaCumplimientoRequerimiento " & _
                            "AND omi.idMotivoIncBcp= mi.idMotivoIncBcp " & _
                        "WHERE mi.idMonitoreoBcp = @idMonitoreoBcp"


            Dim ds As New DsMotivoIncumplimientoBcp
            Dim dsTmp As New DataSet
            ' A declared upper bound of 1 means two elements, and it must equal the number of
            ' initializers.
            Dim params() As CmdParameter = New CmdParameter(1) _
                {
                    New CmdParameter("@idGuiaCumplimientoRequerimiento", idGuiaCumplimientoRequerimiento), _
                    New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
                }
            ' If the guide row has more than one link row to the same reason, that reason comes
            ' back once per link.
            db.ExecuteQuery(dsTmp, strSelect, CommandType.Text, params)

            ' Merge matches columns by name into the typed table. Rows with
            ' idOficinaMotivoIncumplBcp = 0 are the reasons not linked to this guide row, since
            ' ISNULL turns the missing join values into 0.
            ds.TblMotivoIncumplimientoBcp.Merge(dsTmp.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Obtiene un datasetMotivoIncumplimientoBcp en base al identificador del motivo de incumplimiento BCP
        ''' </summary>
        ''' <param name="idMotivoIncBcp">Identificador del motivo de incumplimiento BCP</param>
        ''' <returns>DsMotivoIncumplimientoBcp</returns>
        Public Function ConsultarMotivoIncBcpPorId(ByVal idMotivoIncBcp As Integer) _
         As DsMotivoIncumplimientoBcp Implements IDaoMotivoIncumplimientoBcp.ConsultarMotivoIncBcpPorId
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio( _
                LocalizadorAccesoDatos.DataBase)
            ' The row comes back with the table's own column names, merged by name into the typed
            ' table.
            Dim strSelect As String = "SELECT * FROM MotivoIncumplimientoBcp  WHERE idMotivoIncBcp = @idMotivoIncBcp"

            Dim ds As New DsMotivoIncumplimientoBcp
            Dim dsTmp As New DataSet
            Dim params() As CmdParameter = New CmdParameter(0) _
                {
                     New CmdParameter("@idMotivoIncBcp", idMotivoIncBcp)
                }
            db.ExecuteQuery(dsTmp, strSelect, CommandType.Text, params)

            ds.TblMotivoIncumplimientoBcp.Merge(dsTmp.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Obtiene un datasetMotivoIncumplimientoBcp en base a la descripción del motivo de incumplimiento
        ''' </summary>
        ''' <param name="motivo">Descripción/Motivo de incumplimiento</param>
        ''' <param name="idMonitoreoBcp">Identificador del monitoreo</param>
        ''' <returns>DsMotivoIncumplimientoBcp</returns>
        Public Function ConsultarMotivoIncPorDescripcionAndIdMonitoreo(ByVal motivo As String, _
                                                           ByVal idMonitoreoBcp As Integer) _
         As DsMotivoIncumplimientoBcp Implements IDaoMotivoIncumplimientoBcp.ConsultarMotivoIncPorDescripcionAndIdMonitoreo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio( _
                LocalizadorAccesoDatos.DataBase)
            ' Exact match on the text within one round only, so the same text in another round is
            ' not found.
            Dim strSelect As String = "SELECT idMotivoIncBcp AS idMotivoIncumplimientoBcp, motivo, idMonitoreoBcp FROM MotivoIncumplimientoBcp  WHERE motivo = @motivo AND idMonitoreoBcp = @idMonitoreoBcp"

            Dim ds As New DsMotivoIncumplimientoBcp
            Dim dsTmp As New DataSet
            Dim params() As CmdParameter = New CmdParameter(1) _
                {
                      New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                      New CmdParameter("@motivo", motivo)
                }
            db.ExecuteQuery(dsTmp, strSelect, CommandType.Text, params)

            ds.TblMotivoIncumplimientoBcp.Merge(dsTmp.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Obtiene una lista de motivos de incumplimiento dependiendo del idMonitoreo
        ''' </summary>
        ''' <returns>DsMotivoIncumplimientoBcp con los motivos de incumplimiento</returns>
        Public Function ConsultarMotivosIncumplimientoBcpPorMonitoreo(ByVal idMonitoreoBcp As Integer) As DsMotivoIncumplimientoBcp Implements IDaoMotivoIncumplimientoBcp.ConsultarMotivosIncumplimientoBcpPorMonitoreo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio( _
                LocalizadorAccesoDatos.DataBase)
            ' The alias renames idMotivoIncBcp to idMotivoIncumplimientoBcp, the column name the
            ' typed table and the write methods use.
            Dim strSelect As String = "SELECT " & _
                                            "m.idMotivoIncBcp as idMotivoIncumplimientoBcp, " & _
                                            "m.motivo, " & _
                                            "m.idMonitoreoBcp " & _
                                      "FROM MotivoIncumplimientoBcp m " & _
                                      "WHERE m.idMonitoreoBcp= @idMonitoreoBcp"

            Dim ds As New DsMotivoIncumplimientoBcp
            Dim dsTmp As New DataSet
            Dim params() As CmdParameter = New CmdParameter(0) _
                {
                      New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
                     }
            db.ExecuteQuery(dsTmp, strSelect, CommandType.Text, params)

            ds.TblMotivoIncumplimientoBcp.Merge(dsTmp.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Obtiene el número de veces que un motivo ha sido asignado a una oficina.
        ''' </summary>
        ''' <param name="idOficina">Identificador de la oficina</param>
        ''' <param name="idMotivoIncumplimientoBcp">Identificador del motivo de incumplimento</param>
        ''' <returns>Numero de asociaciones</returns>
        Public Function ConsutarNumMotivosIncumplimientoPorOficina(ByVal idOficina As Integer, ByVal idMotivoIncumplimientoBcp As Integer) As Integer Implements IDaoMotivoIncumplimientoBcp.ConsutarNumMotivosIncumplimientoPorOficina
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio( _
                 LocalizadorAccesoDatos.DataBase)
            ' COUNT(*) always returns one row, so the result is 0, not empty, when the office has
            ' no link to the reason.
            Dim strSelect As String = "SELECT COUNT(*) " & _
                                        "FROM OficinaMotivoIncumplimientoBcp " & _
                                        "WHERE idOficina = @idOficina " & _
                                        "AND idMotivoIncBcp = @idMotivoIncBcp"
            Dim params() As CmdParameter = New CmdParameter(1) _
                {
                    New CmdParameter("@idOficina", idOficina) _
                    , New CmdParameter("@idMotivoIncBcp", idMotivoIncumplimientoBcp)
                }
            ' ExecuteScalar returns an Object that is converted implicitly to the Integer return
            ' type.
            Return db.ExecuteScalar(strSelect, CommandType.Text, params)
        End Function

#End Region

#Region "Operaciones de escritura"

        ''' <summary>
        ''' Links a reason to one office, critical activity, guide row, area and round, and returns
        ''' the new link id. Like the other write methods, it uses the IDataBase passed by the
        ''' caller instead of locating its own.
        ''' </summary>
        Public Function InsertarRelacionOficinaMotIncBcp(ByVal fila As DsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcpRow, _
                                                         ByVal db As IDataBase) As Object Implements IDaoMotivoIncumplimientoBcp.InsertarRelacionOficinaMotIncBcp
            Dim strInsert As String = "INSERT INTO OficinaMotivoIncumplimientoBcp " & _
                                            "(idOficina, " & _
                                            "idMotivoIncBcp, " & _
                                            "idActividadCritica, " & _
                                            "idGuiaCumplimientoRequerimiento, " & _
                                            "idArea, " & _
                                            "idMonitoreoBcp) " & _
                                        "VALUES (@idOficina, " & _
                                                "@idMotivoIncBcp, " & _
                                                "@idActividadCritica, " & _
                                                "@idGuiaCumplimientoRequerimiento, " & _
                                                "@idArea, " & _
                                                "@idMonitoreoBcp); " & _
                                        "SELECT SCOPE_IDENTITY(); "
            ' An upper bound of 5 gives six parameters, one per inserted column. The bound must
            ' match the initializer count. The row's idGuiaAutoaseguramientoRequerimiento feeds
            ' the idGuiaCumplimientoRequerimiento column.
            Dim params() As CmdParameter = New CmdParameter(5) _
                       {
                        New CmdParameter("@idOficina", fila.idOficina), _
                        New CmdParameter("@idMotivoIncBcp", fila.idMotivoIncumplimientoBcp), _
                        New CmdParameter("@idActividadCritica", fila.idActividadCritica), _
                        New CmdParameter("@idGuiaCumplimientoRequerimiento", fila.idGuiaAutoaseguramientoRequerimiento), _
                        New CmdParameter("@idArea", fila.idArea), _
                        New CmdParameter("@idMonitoreoBcp", fila.idMonitoreoBcp)
                       }
            ' SCOPE_IDENTITY runs in the same batch as the INSERT, so it returns the identity
            ' created by this statement. The numeric result is converted to Integer here.
            Dim idMotivoIncBcpInsertado As Integer = db.ExecuteScalar(strInsert, _
                                                         CommandType.Text, _
                                                         params)
            ' The new link id is written back to the row, because EliminarRelacionOficinaMotIncBcp
            ' deletes a link by this id alone.
            fila.idOficinaMotivoIncumplBcp = idMotivoIncBcpInsertado
            Return idMotivoIncBcpInsertado
        End Function

        ''' <summary>
        ''' Guarda un motivo de incumplimiento BCP
        ''' </summary>
        ''' <returns>Identificador único del motivo de incumplimiento BCP</returns>
        Public Function GuardarMotivoIncBcp(ByVal motivo As DsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcpRow, _
                                            ByVal db As IDataBase) As Integer Implements IDaoMotivoIncumplimientoBcp.GuardarMotivoIncBcp
            ' A null id or an id of 0 or less inserts; a positive id updates. For example, id 0
            ' adds a new reason, while id 12 rewrites reason 12.
            If Not motivo.IsidMotivoIncumplimientoBcpNull Then
                If motivo.idMotivoIncumplimientoBcp > 0 Then
                    Return ActualizarMotivoIncBcp(motivo, db)
                Else
                    Return InsertarMotivoIncBcp(motivo, db)
                End If
            Else
                Return InsertarMotivoIncBcp(motivo, db)
            End If
        End Function

        ''' <summary>
        ''' metodo que sirve para insertar un motivo de incumplimiento
        ''' </summary>
        ''' <param name="motivo">Datarow con los datos del motivo de incumplimiento</param>
        ''' <param name="db"> Objeto IDatabase</param>
        ''' <returns>Un entero con el identificador del motivo de incumplimiento BCP</returns>
        Private Function InsertarMotivoIncBcp(ByVal motivo As DsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcpRow, _
                                      ByVal db As IDataBase) As Integer
            ' Si la instrucción se ejecuta correctamente, la sentencia
            ' SELECT SCOPE_IDENTITY() nos regresa el identificador de la fila
            ' recién insertada
            Dim strInsert As String = "INSERT INTO MotivoIncumplimientoBcp (" & _
                                            vbTab & "motivo," & _
                                            vbTab & "idMonitoreoBcp) " & _
                                        "VALUES(" & _
                                            vbTab & "@motivo," & _
                                            vbTab & "@idMonitoreoBcp); " & _
                                        "SELECT SCOPE_IDENTITY(); "
            Dim params() As CmdParameter = New CmdParameter(1) _
                        {
                        New CmdParameter("@motivo", motivo.motivo) _
                        , New CmdParameter("@idMonitoreoBcp", motivo.idMonitoreoBcp) _
                        }
            Dim idMotivoIncBcpInsertado As Integer = db.ExecuteScalar(strInsert, _
                                                            CommandType.Text, _
                                                            params)
            ' The generated id goes back into the row, so later saves of the same row take the
            ' update path in GuardarMotivoIncBcp.
            motivo.idMotivoIncumplimientoBcp = idMotivoIncBcpInsertado
            Return idMotivoIncBcpInsertado
        End Function

        ''' <summary>
        ''' metodo que sirve para actualizar un motivo de incumplimiento
        ''' </summary>
        ''' <param name="motivo">Datarow con los datos del motivo de incumplimiento</param>
        ''' <param name="db"> Objeto IDatabase</param>
        ''' <returns>Un entero con el identificador del motivo de incumplimiento BCP</returns>
        Private Function ActualizarMotivoIncBcp(ByVal motivo As DsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcpRow, _
                                             ByVal db As IDataBase) As Integer
            Dim strUpdate As String = "UPDATE MotivoIncumplimientoBcp " & _
                                        "SET motivo = @motivo, " & _
                                        "idMonitoreoBcp = @idMonitoreoBcp " & _
                                      "WHERE idMotivoIncBcp = @idMotivoIncBcp"

            Dim params() As CmdParameter = New CmdParameter(2) _
                      {
                          New CmdParameter("@idMotivoIncBcp", motivo.idMotivoIncumplimientoBcp) _
                          , New CmdParameter("@motivo", motivo.motivo) _
                          , New CmdParameter("@idMonitoreoBcp", motivo.idMonitoreoBcp)
                      }
            ' The number of affected rows is not checked, so an id with no matching row updates
            ' nothing and the same id is still returned.
            db.ExecuteCommand(strUpdate, CommandType.Text, params)

            Return motivo.idMotivoIncumplimientoBcp
        End Function

        Public Sub EliminarRelacionOficinaMotIncBcp(ByVal idOficinaMotivoIncumplBcp As Integer, _
                                                    ByVal db As IDataBase) Implements IDaoMotivoIncumplimientoBcp.EliminarRelacionOficinaMotIncBcp
            ' Removes one link only; the reason itself stays in MotivoIncumplimientoBcp.
            Dim strDelete As String = "DELETE FROM OficinaMotivoIncumplimientoBcp " & _
                        "WHERE idOficinaMotivoIncumplBcp = @idOficinaMotivoIncumplBcp"
            Dim params() As CmdParameter = New CmdParameter(0) _
             {
              New CmdParameter("@idOficinaMotivoIncumplBcp", idOficinaMotivoIncumplBcp)
             }
            db.ExecuteCommand(strDelete, _
                           CommandType.Text, _
                           params)
        End Sub

        ''' <summary>
        ''' Obtiene el número de relaciones que tiene un motivo de incumplimiento BCP con guías de autoaseguramiento.
        ''' </summary>
        ''' <param name="idMotivoIncBcp">Identificador del motivo de incumplimiento.</param>
        ''' <returns>Número de relaciones</returns>
        Public Function ContarMotIncumplimientoBcpEnOficinaMotivoIncumplimientoBcp(ByVal idMotivoIncBcp As Integer) As Integer Implements IDaoMotivoIncumplimientoBcp.ContarMotIncumplimientoBcpEnOficinaMotivoIncumplimientoBcp
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio( _
                LocalizadorAccesoDatos.DataBase)

            ' Counts links across every office and guide row. A result above 0 means the reason is
            ' still in use somewhere.
            Dim strSelect As String = "SELECT COUNT(*) FROM OficinaMotivoIncumplimientoBcp WHERE idMotivoIncBcp = @idMotivoIncBcp"

            Dim params() As CmdParameter = New CmdParameter(0) _
                {
                    New CmdParameter("@idMotivoIncBcp", idMotivoIncBcp)
                }


            Return db.ExecuteScalar(strSelect, _
                                CommandType.Text, _
                                params)
        End Function

        ''' <summary>
        ''' Elimina un motivo de incumplimiento BCP
        ''' </summary>
        Public Sub EliminarMotIncumplimientoBcp(ByVal idMotivoIncBcp As Integer, _
                                                  ByVal db As IDataBase) Implements IDaoMotivoIncumplimientoBcp.EliminarMotIncumplimientoBcp
            ' Only the reason row is removed here; link rows in OficinaMotivoIncumplimientoBcp are
            ' not touched by this statement.
            Dim strDelete As String = "DELETE FROM MotivoIncumplimientoBcp WHERE idMotivoIncBcp = @idMotivoIncBcp"


            Dim params() As CmdParameter = New CmdParameter(0) _
                            {
                            New CmdParameter("@idMotivoIncBcp", idMotivoIncBcp)
                            }
            db.ExecuteCommand(strDelete, _
                               CommandType.Text, _
                               params)
        End Sub

#End Region

    End Class
End Namespace
