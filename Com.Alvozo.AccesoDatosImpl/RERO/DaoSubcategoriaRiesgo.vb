' Provides data access for the SubcategoriaRiesgo table and returns results in the typed
' DsSubcategoria set. Query methods and the reference count each fetch their own IDataBase from
' LocalizadorAccesoDatos and merge the first result table into TblSubcategoriaRiesgo, while
' delete, save and the idUsuario update run on the caller's IDataBase. GuardarSubcategoria sends
' the first row to the private insert or update by its key, and the insert writes the generated
' key back into that row. Lookups cover a category's list, a single id, an id checked against a
' category, and description matches by substring or by exact value.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace RERO

    Public Class DaoSubcategoriaRiesgo
        Implements IDaoSubcategoriaRiesgo

        ''' <summary>
        ''' Lists all subcategories of one category in no guaranteed order, since the SELECT has no
        ''' ORDER BY; a category with none yields an empty table.
        ''' </summary>
        Public Function ConsultarSubcategoriasPorIdCategoria(ByVal idCategoria As Integer) As DsSubcategoria Implements Com.Alvozo.AccesoDatos.IDaoSubcategoriaRiesgo.ConsultarSubcategoriasPorIdCategoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim cadenaSelect As String = "SELECT sr.descripcionSubcategoria, sr.detalleSubcategoria, sr.idSubcategoriaRiesgo, sr.idCategoriaRiesgo " & _
                                         "FROM SubcategoriaRiesgo sr " & _
                                         "WHERE sr.idCategoriaRiesgo = @idCategoriaRiesgo "

            Dim subcategorias As New DsSubcategoria()
            Dim ds As New DataSet
            Dim parametros As CmdParameter() = {
                New CmdParameter("@idCategoriaRiesgo", idCategoria)
            }
            db.ExecuteQuery(ds, cadenaSelect, CommandType.Text, parametros)
            subcategorias.TblSubcategoriaRiesgo.Merge(ds.Tables(0))

            Return subcategorias
        End Function

        ''' <summary>
        ''' Counts EventoSubcategoria rows that reference the subcategory, so a non-zero result
        ''' means events still use it. EliminarSubcategoriaPoridSubcategoria does not make this
        ''' check itself.
        ''' </summary>
        Public Function ContarSubcategoriaEnEventoSubcategoria(ByVal id As Integer) As Integer Implements Com.Alvozo.AccesoDatos.IDaoSubcategoriaRiesgo.ContarSubcategoriaEnEventoSubcategoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim cadenaSelect As String = "SELECT COUNT(*) FROM EventoSubcategoria WHERE idSubcategoriaRiesgo = @idSubcategoriaRiesgo"
            Dim parametros As CmdParameter() = {
                New CmdParameter("@idSubcategoriaRiesgo", id)
            }

            Return db.ExecuteScalar(cadenaSelect, CommandType.Text, parametros)

        End Function

        Public Sub EliminarSubcategoriaPoridSubcategoria(ByVal id As Integer, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) Implements Com.Alvozo.AccesoDatos.IDaoSubcategoriaRiesgo.EliminarSubcategoriaPoridSubcategoria
            Const cadenaUpdate As String = "DELETE FROM SubcategoriaRiesgo WHERE idSubcategoriaRiesgo = @idSubcategoria"
            Dim parametros As CmdParameter() = {
                New CmdParameter("@idSubcategoria", id)
            }

            db.ExecuteCommand(cadenaUpdate, CommandType.Text, parametros)
        End Sub

        ''' <summary>
        ''' Loads the subcategory with the given key, or an empty table if no row has it; callers
        ''' must check the row count before reading row 0.
        ''' </summary>
        Public Function ConsultarSubcategoriaPorIdSubcategoria(ByVal idSubcategoria As Integer) As DsSubcategoria Implements Com.Alvozo.AccesoDatos.IDaoSubcategoriaRiesgo.ConsultarSubcategoriaPorIdSubcategoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim cadenaSelect As String = "SELECT sr.idSubcategoriaRiesgo, sr.idCategoriaRiesgo,sr.descripcionSubcategoria, sr.detalleSubcategoria FROM SubcategoriaRiesgo sr" & _
                " WHERE sr.idSubcategoriaRiesgo =@idSubcategoriaRiesgo"
            Dim subcategoria As New DsSubcategoria()
            Dim ds As New DataSet

            Dim parametros As CmdParameter() = {
                New CmdParameter("@idSubcategoriaRiesgo", idSubcategoria)
            }
            db.ExecuteQuery(ds, cadenaSelect, CommandType.Text, parametros)
            subcategoria.TblSubcategoriaRiesgo.Merge(ds.Tables(0))
            Return subcategoria
        End Function

        ''' <summary>
        ''' Substring search within one category, taking the description first and the category
        ''' second. For "pago" and category 3, the pattern "%pago%" matches any description in
        ''' category 3 containing that text. A % or _ typed into the text acts as a wildcard.
        ''' </summary>
        Public Function ConsultarSubcategoriaPorDescripcionSubcategoriaAndIdCategoriaRiesgo(ByVal descripcionSubcategoria As String, ByVal idCategoria As Integer) As DsSubcategoria Implements Com.Alvozo.AccesoDatos.IDaoSubcategoriaRiesgo.ConsultarSubcategoriaPorDescripcionSubcategoriaAndIdCategoriaRiesgo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim cadenaSelect As String = "SELECT sr.idSubcategoriaRiesgo, sr.idCategoriaRiesgo,sr.descripcionSubcategoria, sr.detalleSubcategoria FROM SubcategoriaRiesgo sr" & _
                " WHERE sr.descripcionSubcategoria like @descripcionSubcategoria AND  sr.idCategoriaRiesgo = @idCategoriaRiesgo"
            Dim subcategoria As New DsSubcategoria()
            Dim ds As New DataSet

            Dim parametros As CmdParameter() = {
                New CmdParameter("@descripcionSubcategoria", "%" & descripcionSubcategoria & "%"),
                New CmdParameter("@idCategoriaRiesgo", idCategoria)
            }
            db.ExecuteQuery(ds, cadenaSelect, CommandType.Text, parametros)
            subcategoria.TblSubcategoriaRiesgo.Merge(ds.Tables(0))
            Return subcategoria
        End Function

        ''' <summary>
        ''' Exact description match within a category. Its argument order is the reverse of the
        ''' substring search above, with the category first and the description second.
        ''' </summary>
        Public Function ConsultarSubcategoriaPorDescripcionSubcategoriaAndIdCategoria(ByVal idCategoriaRiesgo As Integer, ByVal descripcionSubcategoria As String) As DsSubcategoria Implements Com.Alvozo.AccesoDatos.IDaoSubcategoriaRiesgo.ConsultarSubcategoriaPorDescripcionSubcategoriaAndIdCategoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim cadenaSelect As String = "SELECT sr.idSubcategoriaRiesgo, sr.idCategoriaRiesgo,sr.descripcionSubcategoria, sr.detalleSubcategoria FROM SubcategoriaRiesgo sr" & _
                " WHERE sr.descripcionSubcategoria = @descripcionSubcategoria AND  sr.idCategoriaRiesgo = @idCategoriaRiesgo"
            Dim subcategoria As New DsSubcategoria()
            Dim ds As New DataSet

            Dim parametros As CmdParameter() = {
                New CmdParameter("@descripcionSubcategoria", descripcionSubcategoria),
                New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
            }
            db.ExecuteQuery(ds, cadenaSelect, CommandType.Text, parametros)
            subcategoria.TblSubcategoriaRiesgo.Merge(ds.Tables(0))
            Return subcategoria
        End Function

        ''' <summary>
        ''' Saves the first row: a null or non-positive key inserts, and a positive key updates. A
        ''' row with idSubcategoriaRiesgo 0 is inserted and then carries the new key, while a row
        ''' with key 12 updates subcategory 12. Unlike GuardarProductoOServicio it returns Integer,
        ''' and the table must hold at least one row.
        ''' </summary>
        Public Function GuardarSubcategoria(ByVal subcategoria As DsSubcategoria, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.IDaoSubcategoriaRiesgo.GuardarSubcategoria
            If Not subcategoria.TblSubcategoriaRiesgo(0).IsidSubcategoriaRiesgoNull Then
                If subcategoria.TblSubcategoriaRiesgo(0).idSubcategoriaRiesgo > 0 Then
                    Return ActualizarSubcategoria(subcategoria, db)
                Else
                    Return InsertarSubcategoria(subcategoria, db)
                End If
            Else
                Return InsertarSubcategoria(subcategoria, db)
            End If
        End Function

        ''' <summary>
        ''' Runs the INSERT and SELECT SCOPE_IDENTITY() as one batch so ExecuteScalar yields the
        ''' identity SQL Server generated for this row; the tab characters in the text are only
        ''' whitespace to SQL.
        ''' </summary>
        Private Function InsertarSubcategoria(ByVal subcategoria As DsSubcategoria, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer
            Const cadenaInsert As String = "INSERT INTO SubcategoriaRiesgo (" & vbTab &
                                           "descripcionSubcategoria, " &
                                           "detalleSubcategoria, " &
                                           "idCategoriaRiesgo, " &
                                           "idUsuario" &
                                           ") VALUES(" &
                                           "@descripcionSubcategoria, " &
                                           "@detalleSubcategoria, " &
                                           "@idCategoriaRiesgo, @idUsuario" &
                                           "); SELECT SCOPE_IDENTITY();"

            Dim parametros As CmdParameter() = {
                New CmdParameter("@descripcionSubcategoria", subcategoria.TblSubcategoriaRiesgo(0).DescripcionSubcategoria),
                New CmdParameter("@detalleSubcategoria", subcategoria.TblSubcategoriaRiesgo(0).DetalleSubcategoria),
                New CmdParameter("@idCategoriaRiesgo", subcategoria.TblSubcategoriaRiesgo(0).IdCategoriaRiesgo),
                New CmdParameter("@idUsuario", subcategoria.TblSubcategoriaRiesgo(0).idUsuario)
            }

            Dim idSubcategoria As Integer

            idSubcategoria = db.ExecuteScalar(cadenaInsert, CommandType.Text, parametros)
            ' Storing the new key in the row means a second GuardarSubcategoria call on the same
            ' data set updates instead of inserting again.
            subcategoria.TblSubcategoriaRiesgo(0).idSubcategoriaRiesgo = idSubcategoria
            Return idSubcategoria
        End Function

        ''' <summary>
        ''' Overwrites the description, detail, category and idUsuario of the row matching the key,
        ''' so moving a subcategory to another category happens here. An unmatched key changes
        ''' nothing but is still returned.
        ''' </summary>
        Private Function ActualizarSubcategoria(ByVal subcategoria As DsSubcategoria, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer

            Const cadenaUpdate As String = "UPDATE SubcategoriaRiesgo SET " & _
                "descripcionSubcategoria = @descripcionSubcategoria, " & _
                "detalleSubcategoria = @detalleSubcategoria, " & _
                "idCategoriaRiesgo = @idCategoriaRiesgo, idUsuario = @idUsuario " & _
                "WHERE idSubcategoriaRiesgo = @idSubcategoriaRiesgo"

            Dim parametros As CmdParameter() = {
                New CmdParameter("@descripcionSubcategoria", subcategoria.TblSubcategoriaRiesgo(0).DescripcionSubcategoria),
                New CmdParameter("@detalleSubcategoria", subcategoria.TblSubcategoriaRiesgo(0).DetalleSubcategoria),
                New CmdParameter("@idCategoriaRiesgo", subcategoria.TblSubcategoriaRiesgo(0).idCategoriaRiesgo),
                New CmdParameter("@idSubcategoriaRiesgo", subcategoria.TblSubcategoriaRiesgo(0).idSubcategoriaRiesgo),
                New CmdParameter("@idUsuario", subcategoria.TblSubcategoriaRiesgo(0).idUsuario)
            }

            db.ExecuteCommand(cadenaUpdate, CommandType.Text, parametros)
            Return subcategoria.TblSubcategoriaRiesgo(0).idSubcategoriaRiesgo
        End Function

        ''' <summary>
        ''' Returns the subcategory only if it belongs to the given category. A valid id under
        ''' another category gives an empty table, so one query checks both the id and its
        ''' membership.
        ''' </summary>
        Public Function ConsultarSubcategoriaPorIdSubcategoriaAndIdCategoria(ByVal idSubcategoria As Integer, ByVal idCategoria As Integer) As DsSubcategoria Implements Com.Alvozo.AccesoDatos.IDaoSubcategoriaRiesgo.ConsultarSubcategoriaPorIdSubcategoriaAndIdCategoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim cadenaSelect As String = "SELECT sr.idSubcategoriaRiesgo, sr.idCategoriaRiesgo,sr.descripcionSubcategoria, sr.detalleSubcategoria FROM SubcategoriaRiesgo sr" & _
                " WHERE sr.idSubcategoriaRiesgo =@idSubcategoriaRiesgo AND sr.idCategoriaRiesgo = @idCategoriaRiesgo"
            Dim subcategoria As New DsSubcategoria()
            Dim ds As New DataSet

            Dim parametros As CmdParameter() = {
                New CmdParameter("@idSubcategoriaRiesgo", idSubcategoria),
                New CmdParameter("@idCategoriaRiesgo", idCategoria)
            }
            db.ExecuteQuery(ds, cadenaSelect, CommandType.Text, parametros)
            subcategoria.TblSubcategoriaRiesgo.Merge(ds.Tables(0))
            Return subcategoria
        End Function

        ''' <summary>
        ''' Sets only idUsuario of the row on the caller's IDataBase and leaves the other columns as
        ''' they are.
        ''' </summary>
        Public Sub ActualizarIdUsuarioPorIdSubcategoria(ByVal id As Integer, ByVal idUsuario As Integer, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) Implements Com.Alvozo.AccesoDatos.IDaoSubcategoriaRiesgo.ActualizarIdUsuarioPorIdSubcategoria
            Const cadenaUpdate As String = "UPDATE SubcategoriaRiesgo SET " & _
                "idUsuario = @idUsuario " & _
                "WHERE idSubcategoriaRiesgo = @idSubcategoriaRiesgo"

            Dim parametros As CmdParameter() = {
                New CmdParameter("@idSubcategoriaRiesgo", id), _
                New CmdParameter("@idUsuario", idUsuario)
            }

            db.ExecuteCommand(cadenaUpdate, CommandType.Text, parametros)
        End Sub

    End Class

End Namespace
