' Reads and writes Macroproceso rows, moving data through the typed DsMacroproceso set and its
' TblMacroproceso table. Every read and count gets its own IDataBase from LocalizadorAccesoDatos,
' runs parameterized SQL into a plain DataSet and merges the first table into a new
' DsMacroproceso. Every write instead takes an IDataBase from the caller. Writes act on row 0 of
' TblMacroproceso only, and GuardarMacroproceso chooses insert or update from that row's
' IDMACROPROCESO. A type id of 0 in the set means no type: inserts and updates store NULL, and the
' single-id query maps NULL back to 0.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionEmpresa
    ''' <summary>
    ''' Objeto de acceso a datos que interactua con la Base de datos directamente
    ''' para realizar procesos de consulta, inserción de nuevos datos, actualizacion
    ''' de datos existentes y eliminación de datos del repositorio.
    ''' </summary>
    Public Class DaoMacroproceso
        Implements IDaoMacroproceso

#Region "Metodos Públicos"

        ''' <summary>
        ''' Consulta todos los procesos de una empresa
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa que desea consultar</param>
        ''' <returns>Modelo conceptual con todos los procesos</returns>
        ''' <remarks>
        ''' Se Modifica la consulta para que retorne el nombre del tipo de macro 
        ''' </remarks>
        Public Function ConsultarMacroprocesosPoridEmpresa(ByVal idEmpresa As Integer) As LogicaNegocio.DsMacroproceso Implements AccesoDatos.ConfiguracionEmpresa.IDaoMacroproceso.ConsultarMacroprocesosPoridEmpresa

            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' The LEFT OUTER JOIN keeps macroprocesses that have no type, or whose type id has no
            ' TipoMacroproceso row in the same empresa. For those rows ISNULL turns nombreTipo
            ' into an empty string instead of NULL. The idEmpresa test in ON only narrows the
            ' join, while WHERE selects the rows.
            Dim sql As String = "SELECT m.*,ISNULL(tm.nombreTipo,'') AS nombreTipo  " &
                                "FROM Macroproceso m LEFT OUTER JOIN TipoMacroproceso tm " &
                                "ON tm.idTipoMacro = m.idTipoMacro  AND m.idEmpresa =tm.idEmpresa " &
                                "WHERE m.idEmpresa = @idEmpresa "

            Dim macroproceso As New DsMacroproceso

            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)

            Dim ds As New DataSet
            ' Only the first result table is read, and Merge copies its rows into the typed table
            ' that is returned to the caller.
            db.ExecuteQuery(ds, sql, System.Data.CommandType.Text, parameters)
            macroproceso.TblMacroproceso.Merge(ds.Tables(0))

            Return macroproceso

        End Function

        ''' <summary>
        ''' Guarda todos los cambios en la base de datos
        ''' </summary>
        ''' <param name="macroproceso">Modelo Conceptual con los cambios que se van a guardar</param>
        ''' <returns>Número de registros afectados.</returns>
        Public Function GuardarMacroproceso(ByVal macroproceso As LogicaNegocio.DsMacroproceso, ByVal db As IDataBase) As Integer Implements AccesoDatos.ConfiguracionEmpresa.IDaoMacroproceso.GuardarMacroproceso

            ' Only row 0 is inspected, so TblMacroproceso must hold at least one row. For example,
            ' IDMACROPROCESO 15 takes the update path and returns 15, while a null id, 0 or a
            ' negative id inserts and returns the new identity. Both paths return an identifier,
            ' not a count of affected rows.
            If Not macroproceso.TblMacroproceso(0).IsIDMACROPROCESONull Then
                If macroproceso.TblMacroproceso(0).IDMACROPROCESO > 0 Then
                    Return ActualizarMacroproceso(macroproceso, db)
                Else
                    Return InsertarMacroproceso(macroproceso, db)
                End If
            Else
                Return InsertarMacroproceso(macroproceso, db)
            End If

        End Function

        ''' <summary>
        ''' Inserta un nuevo macroproceso en la base de datos
        ''' </summary>
        ''' <param name="macroproceso">Modelo Conceptual que enviado por el usuario</param>
        ''' <returns>Identificador del nuevo macroproceso.</returns>
        Private Function InsertarMacroproceso(ByVal macroproceso As LogicaNegocio.DsMacroproceso, ByVal db As IDataBase) As Integer
            ' The trailing SELECT SCOPE_IDENTITY() runs in the same batch and returns the identity
            ' created by this insert, which ExecuteScalar reads as the first value of the result.
            Dim sql As String = "INSERT INTO Macroproceso (idEmpresa, idTipoMacro, descripcionMacroproceso, detalleMacroproceso, objetivo, responsable)" &
                                " VALUES(@idEmpresa, @idTipoMacro, @descripcionMacroproceso, @detalleMacroproceso, @objetivo, @responsable); SELECT SCOPE_IDENTITY()"

            Dim parameters(5) As CmdParameter
            parameters(0) = New CmdParameter("@idEmpresa", macroproceso.TblMacroproceso(0).IDEMPRESA)
            ' A type id of 0 means no type and is stored as NULL; any other value is written as
            ' given.
            If macroproceso.TblMacroproceso(0).IDTIPOMACRO = 0 Then
                parameters(1) = New CmdParameter("@idTipoMacro", DBNull.Value)
            Else
                parameters(1) = New CmdParameter("@idTipoMacro", macroproceso.TblMacroproceso(0).IDTIPOMACRO)
            End If

            parameters(2) = New CmdParameter("@descripcionMacroproceso", macroproceso.TblMacroproceso(0).DESCRIPCIONMACROPROCESO)
            parameters(3) = New CmdParameter("@detalleMacroproceso", macroproceso.TblMacroproceso(0).DETALLEMACROPROCESO)
            parameters(4) = New CmdParameter("@objetivo", macroproceso.TblMacroproceso(0).OBJETIVO)
            parameters(5) = New CmdParameter("@responsable", macroproceso.TblMacroproceso(0).RESPONSABLE)

            ' SCOPE_IDENTITY() yields a numeric value, and CInt converts it to the Integer id.
            Dim idMacroproceso As Integer = CInt(db.ExecuteScalar(sql, CommandType.Text, parameters))

            ' The new id is written back into row 0, so a second GuardarMacroproceso call on the
            ' same set takes the update path instead of inserting again.
            macroproceso.TblMacroproceso(0).IDMACROPROCESO = idMacroproceso

            Return idMacroproceso

        End Function

        ''' <summary>
        ''' Actualiza un nuevo macroproceso en la base de datos
        ''' </summary>
        ''' <param name="macroproceso">Modelo Conceptual que enviado por el usuario</param>
        ''' <returns>Identificador del macroproceso actualizado.</returns>
        Private Function ActualizarMacroproceso(ByVal macroproceso As LogicaNegocio.DsMacroproceso, ByVal db As IDataBase) As Integer

            ' Every editable column, idEmpresa included, is overwritten from row 0, and the record
            ' is found by idMacroproceso alone.
            Dim sql As String = "UPDATE Macroproceso SET idEmpresa = @idEmpresa, " &
                                " idTipoMacro = @idTipoMacro, descripcionMacroproceso = @descripcionMacroproceso, detalleMacroproceso = @detalleMacroproceso, " &
                                "objetivo = @objetivo, responsable = @responsable WHERE idMacroproceso = @idMacroproceso"

            Dim parameters(6) As CmdParameter
            parameters(0) = New CmdParameter("@idEmpresa", macroproceso.TblMacroproceso(0).IDEMPRESA)
            ' The same 0-to-NULL rule as the insert applies, so an update with type 0 clears the
            ' stored type.
            If macroproceso.TblMacroproceso(0).IDTIPOMACRO = 0 Then
                parameters(1) = New CmdParameter("@idTipoMacro", DBNull.Value)
            Else
                parameters(1) = New CmdParameter("@idTipoMacro", macroproceso.TblMacroproceso(0).IDTIPOMACRO)
            End If
            parameters(2) = New CmdParameter("@descripcionMacroproceso", macroproceso.TblMacroproceso(0).DESCRIPCIONMACROPROCESO)
            parameters(3) = New CmdParameter("@detalleMacroproceso", macroproceso.TblMacroproceso(0).DETALLEMACROPROCESO)
            parameters(4) = New CmdParameter("@objetivo", macroproceso.TblMacroproceso(0).OBJETIVO)
            parameters(5) = New CmdParameter("@responsable", macroproceso.TblMacroproceso(0).RESPONSABLE)
            parameters(6) = New CmdParameter("@idMacroproceso", macroproceso.TblMacroproceso(0).IDMACROPROCESO)


            ' The row count from ExecuteCommand is not used; the method returns row 0's id whether
            ' or not a record matched.
            db.ExecuteCommand(sql, CommandType.Text, parameters)

            Return macroproceso.TblMacroproceso(0).IDMACROPROCESO

        End Function

        ''' <summary>
        ''' Actualiza tipo dde un nuevo macroproceso en la base de datos
        ''' </summary>
        ''' <param name="macroproceso">Modelo Conceptual que enviado por el usuario</param>
        ''' <returns>Identificador del macroproceso actualizado.</returns>
        Public Function ActualizarTipoMacroproceso(ByVal macroproceso As LogicaNegocio.DsMacroproceso, ByVal db As IDataBase) As Object Implements IDaoMacroproceso.ActualizarTipoMacroproceso

            ' Only idTipoMacro changes; the other fields of row 0 are not sent.
            Dim sql As String = "UPDATE Macroproceso SET idTipoMacro = @idTipoMacro " &
                                " WHERE idMacroproceso = @idMacroproceso"

            Dim parameters(1) As CmdParameter

            ' Unlike the insert and update paths, IDTIPOMACRO is passed unchanged here, so 0 is
            ' stored as 0 rather than NULL.
            parameters(0) = New CmdParameter("@idTipoMacro", macroproceso.TblMacroproceso(0).IDTIPOMACRO)
            parameters(1) = New CmdParameter("@idMacroproceso", macroproceso.TblMacroproceso(0).IDMACROPROCESO)

            db.ExecuteCommand(sql, CommandType.Text, parameters)
            ' The Integer id is returned boxed in the Object result.
            Return macroproceso.TblMacroproceso(0).IDMACROPROCESO
        End Function
        ''' <summary>
        ''' Elimina un macroproceso de la base de datos segun su numero de identificación
        ''' </summary>
        ''' <param name="id">Identificador del macroproceso que se va a eliminar</param>
        Public Sub EliminarMacroproceso(ByVal id As Integer, ByVal db As IDataBase) Implements AccesoDatos.ConfiguracionEmpresa.IDaoMacroproceso.EliminarMacroproceso

            ' The delete matches on the id only, with no empresa filter.
            Dim sql As String = "DELETE FROM Macroproceso WHERE idMacroproceso = @idMacroproceso"

            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idMacroproceso", id)

            db.ExecuteCommand(sql, CommandType.Text, parameters)

        End Sub

        ''' <summary>
        ''' Consulta todos los procesos de una empresa
        ''' </summary>
        ''' <param name="idMacroproceso">Identificador de la empresa que desea consultar</param>
        ''' <returns>Modelo conceptual con todos los procesos</returns>
        Public Function ConsultarMacroprocesosPoridMacroproceso(ByVal idMacroproceso As Integer) As LogicaNegocio.DsMacroproceso Implements AccesoDatos.ConfiguracionEmpresa.IDaoMacroproceso.ConsultarMacroprocesosPoridMacroproceso

            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' idMacroproceso is selected, so the returned row carries its IDMACROPROCESO value.
            ' Passing this dataset to GuardarMacroproceso takes the update path.
            Dim sql As String = "SELECT m.idMacroproceso, m.idEmpresa, m.descripcionMacroproceso, m.detalleMacroproceso, m.objetivo, m.responsable, ISNULL(m.idTipoMacro,0) AS idTipoMacro " &
                                "FROM Macroproceso m WHERE idMacroproceso = @idMacroproceso"

            Dim macroproceso As New DsMacroproceso

            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idMacroproceso", idMacroproceso)

            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, System.Data.CommandType.Text, parameters)
            macroproceso.TblMacroproceso.Merge(ds.Tables(0))

            Return macroproceso

        End Function

        ''' <summary>
        ''' Obtiene un macroproceso a partir de la empresa y de la descripción del macroproceso
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <param name="descripcionMacroproceso">Descripcion del macroproceso</param>
        Public Function ConsultarMacroprocesosPoridEmpresaAnddescripcionMacroproceso(ByVal idEmpresa As Integer, ByVal descripcionMacroproceso As String) As LogicaNegocio.DsMacroproceso Implements AccesoDatos.ConfiguracionEmpresa.IDaoMacroproceso.ConsultarMacroprocesosPoridEmpresaAnddescripcionMacroproceso

            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' The description must match exactly within the empresa. An empty result means no
            ' macroproceso of that empresa has this description, and several rows come back if
            ' duplicates are stored.
            Dim sql As String = "SELECT * FROM Macroproceso WHERE idEmpresa = @idEmpresa AND descripcionMacroproceso = @descripcionMacroproceso"

            Dim macroproceso As New DsMacroproceso

            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parameters(1) = New CmdParameter("@descripcionMacroproceso", descripcionMacroproceso)

            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, System.Data.CommandType.Text, parameters)
            macroproceso.TblMacroproceso.Merge(ds.Tables(0))

            Return macroproceso

        End Function

        ''' <summary>
        '''  Obtiene una validación de macroprocesos en estudio
        ''' </summary>
        ''' <param name="id">identificador del macroproceso</param>
        ''' <remarks>Validaciones en estudio model</remarks>
        Public Function ContarMacroprocesoEnEstudio(ByVal id As Integer) As Integer Implements AccesoDatos.ConfiguracionEmpresa.IDaoMacroproceso.ContarMacroprocesoEnEstudio

            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' Counts the Estudio rows that reference this macroproceso; 0 means none do.
            Dim sql As String = "SELECT COUNT(*) FROM Estudio WHERE idMacroproceso = @idMacroproceso"

            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idMacroproceso", id)

            Return CInt(db.ExecuteScalar(sql, CommandType.Text, parameters))

        End Function


        ''' <summary>
        ''' Cuenta los eventos operativos cuyo proceso pertenece al macroproceso.
        ''' </summary>
        Public Function ContarMacroprocesosEnEventoOperativo(ByVal id As Integer) As Integer Implements AccesoDatos.ConfiguracionEmpresa.IDaoMacroproceso.ContarMacroprocesosEnEventoOperativo
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' The count goes through ProcesoEmpresa: each event whose process carries this
            ' idMacroproceso counts once. A macroproceso that has processes but no events gives 0.
            Dim sql As String = "SELECT COUNT(*) FROM EventoOperativo eo INNER JOIN ProcesoEmpresa pe ON pe.idProcesoEmpresa = eo.idProcesoEmpresa WHERE pe.idMacroproceso = @idMacroproceso"
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idMacroproceso", id)
            Return CInt(db.ExecuteScalar(sql, CommandType.Text, parameters))
        End Function

        Public Sub ActualizarUsuario(ByVal idMacroproceso As Integer, ByVal idUsuario As Integer, ByVal db As IDataBase) Implements AccesoDatos.ConfiguracionEmpresa.IDaoMacroproceso.ActualizarUsuario
            ' Only idUsuario changes, on the record with the given id.
            Dim sql As String = "UPDATE Macroproceso SET idUsuario = @idUsuario WHERE idMacroproceso = @idMacroproceso"
            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idMacroproceso", idMacroproceso)
            parameters(1) = New CmdParameter("@idUsuario", idUsuario)
            db.ExecuteCommand(sql, CommandType.Text, parameters)
        End Sub

        Public Sub EliminarMacroprocesoPorIdentificador(ByVal id As Integer, ByVal db As IDataBase) Implements AccesoDatos.ConfiguracionEmpresa.IDaoMacroproceso.EliminarMacroprocesoPorIdentificador
            ' Runs the same statement as EliminarMacroproceso.
            Dim sql As String = "DELETE FROM Macroproceso WHERE idMacroproceso = @idMacroproceso"
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idMacroproceso", id)
            db.ExecuteCommand(sql, CommandType.Text, parameters)
        End Sub

        Public Function ConsultarMacroprocesoPorIdentificador(ByVal idMacroproceso As Integer, ByVal idEmpresa As Integer) As LogicaNegocio.DsMacroproceso Implements AccesoDatos.ConfiguracionEmpresa.IDaoMacroproceso.ConsultarMacroprocesoPorIdentificador
            ' Both the id and the empresa must match, so an id that belongs to another empresa
            ' returns an empty table.
            Dim sql As String = "SELECT * FROM Macroproceso WHERE idMacroproceso = @idMacroproceso AND idEmpresa = @idEmpresa"
            Return ConsultarMacroprocesos(sql, New CmdParameter("@idMacroproceso", idMacroproceso), New CmdParameter("@idEmpresa", idEmpresa))
        End Function

        Public Function ConsultarMacroprocesoPorDescripcionPorIdEmpresa(ByVal idEmpresa As Integer, ByVal descripcionMacroproceso As String) As LogicaNegocio.DsMacroproceso Implements AccesoDatos.ConfiguracionEmpresa.IDaoMacroproceso.ConsultarMacroprocesoPorDescripcionPorIdEmpresa
            ' Runs the same query as ConsultarMacroprocesosPoridEmpresaAnddescripcionMacroproceso,
            ' through the shared ConsultarMacroprocesos helper.
            Dim sql As String = "SELECT * FROM Macroproceso WHERE idEmpresa = @idEmpresa AND descripcionMacroproceso = @descripcionMacroproceso"
            Return ConsultarMacroprocesos(sql, New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@descripcionMacroproceso", descripcionMacroproceso))
        End Function

        Public Function ConsultarMacroProcesoPorIdMacroproceso(ByVal idMacroproceso As Integer) As LogicaNegocio.DsMacroproceso Implements AccesoDatos.ConfiguracionEmpresa.IDaoMacroproceso.ConsultarMacroProcesoPorIdMacroproceso
            ' Unlike ConsultarMacroprocesosPoridMacroproceso, this selects every column and leaves
            ' a NULL idTipoMacro as NULL.
            Dim sql As String = "SELECT * FROM Macroproceso WHERE idMacroproceso = @idMacroproceso"
            Return ConsultarMacroprocesos(sql, New CmdParameter("@idMacroproceso", idMacroproceso))
        End Function

        ''' <summary>
        ''' Los macroprocesos de la empresa de la fila 0 que tienen su mismo código.
        ''' </summary>
        Public Function ObtenerMacroprocesoPorCodigoYEmpresa(ByVal macroproceso As LogicaNegocio.DsMacroproceso) As LogicaNegocio.DsMacroproceso Implements AccesoDatos.ConfiguracionEmpresa.IDaoMacroproceso.ObtenerMacroprocesoPorCodigoYEmpresa
            Dim sql As String = "SELECT * FROM Macroproceso WHERE codigo = @codigo AND idEmpresa = @idEmpresa"
            ' codigo is read through the row's column-name indexer, so the typed table must have a
            ' codigo column. If row 0 is already stored with the same codigo, its own record is
            ' among the results.
            Return ConsultarMacroprocesos(sql, New CmdParameter("@codigo", macroproceso.TblMacroproceso(0)("codigo")), New CmdParameter("@idEmpresa", macroproceso.TblMacroproceso(0).IDEMPRESA))
        End Function

        ''' <summary>
        ''' This is the shared read helper. ParamArray lets each caller pass any number of
        ''' CmdParameter objects, which reach ExecuteQuery as one array.
        ''' </summary>
        Private Function ConsultarMacroprocesos(ByVal sql As String, ByVal ParamArray parameters() As CmdParameter) As LogicaNegocio.DsMacroproceso
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim macroproceso As New DsMacroproceso
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, System.Data.CommandType.Text, parameters)
            macroproceso.TblMacroproceso.Merge(ds.Tables(0))
            Return macroproceso
        End Function

#End Region


    End Class
End Namespace
