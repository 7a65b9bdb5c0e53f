' Reads and writes the links between an operational event and the risk subcategories of a
' category, stored in EventoSubcategoria. The query method gets its own access object from
' LocalizadorAccesoDatos. It lists every subcategory of the category, with the event's link id or
' 0 when there is no link. The insert and delete methods run on the IDataBase passed in, not on
' one from the locator, so both can share the caller's connection. Delete removes all of an
' event's subcategory links in one statement, while insert adds one link at a time from a typed
' row.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO
Imports Com.Alvozo.LogicaNegocio
Namespace RERO

    Public Class DaoEventoSubcategoria
        Implements Com.Alvozo.AccesoDatos.RERO.IDaoEventoSubcategoria

#Region "select"
        ''' <summary>
        ''' Consulta las subcategorias asociadas a un evento luego de haberlo validado 
        ''' </summary>
        ''' <param name="IdEventoOperativo">Identificador del evento</param>
        ''' <param name="idCategoriaRiesgo">Identificador de la categoria</param>
        ''' <returns>Subcategorias asociadas al evento</returns>
        Public Function ConsultarSubcategoriasAsociadasAEvento(ByVal IdEventoOperativo As Integer, idCategoriaRiesgo As Integer) As DsEventoSubcategoria _
                                                                                   Implements IDaoEventoSubcategoria.ConsultarSubcategoriasAsociadasAEvento
            Dim objAcceso As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String
            Dim dataSet As DataSet
            Dim parameters() As CmdParameter
            Dim dsOut As DsEventoSubcategoria

            ' Only the category filter is in WHERE; the event match is in the ON clause. This
            ' keeps every subcategory of the category in the result, linked or not. For example,
            ' in category 3 with subcategories 7 (linked as 40) and 8 (unlinked), the rows are (7,
            ' 40) and (8, 0).
            sql = "SELECT sr.idSubcategoriaRiesgo, sr.descripcionSubcategoria, ISNULL(es.idEventoSubcategoria,0) " & _
                  "AS idEventoSubcategoria FROM SubcategoriaRiesgo sr LEFT OUTER JOIN EventoSubcategoria es ON " & _
                  "es.idSubcategoriaRiesgo = sr.idSubcategoriaRiesgo AND es.idEventoOperativo = @idEventoOperativo " & _
                  "WHERE sr.idCategoriaRiesgo = @idCategoriaRiesgo "

            dsOut = New DsEventoSubcategoria()
            dataSet = New DataSet()
            ReDim parameters(1)

            parameters(0) = New CmdParameter("@idEventoOperativo", IdEventoOperativo)
            parameters(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)

            objAcceso.ExecuteQuery(dataSet, sql, CommandType.Text, parameters)
            ' Merge moves the single result table into the typed TblEventoSubcategoria table,
            ' matching columns by name.
            dsOut.TblEventoSubcategoria.Merge(dataSet.Tables(0))

            Return dsOut
        End Function

#End Region

#Region "Insert"
        Public Function InsertarEventoSubcategoria(ByVal fila As DsEventoSubcategoria.TblEventoSubcategoriaRow, _
                                                   ByVal db As IDataBase) As Integer _
                                                       Implements IDaoEventoSubcategoria.InsertarEventoSubcategoria
            Dim sql As String
            Dim id As Integer
            Dim parameters() As CmdParameter

            ' SCOPE_IDENTITY in the same batch returns the key just generated by this insert, and
            ' ExecuteScalar reads it as the one scalar value.
            sql = "INSERT INTO EventoSubcategoria (" & _
                  "	idEventoOperativo,idSubcategoriaRiesgo) VALUES(" & _
                  "	@idEventoOperativo,	@idSubcategoriaRiesgo); SELECT SCOPE_IDENTITY(); "

            ReDim parameters(1)

            parameters(0) = New CmdParameter("@idEventoOperativo", fila.idEventoOperativo)
            parameters(1) = New CmdParameter("@idSubcategoriaRiesgo", fila.idSubcategoriaRiesgo)

            id = db.ExecuteScalar(sql, CommandType.Text, parameters)
            ' The new key is written into the caller's row and also returned as an Integer.
            fila.idEventoSubcategoria = id
            Return id
        End Function
#End Region

#Region "Delete"
        Public Sub EliminarRelacionesEventoSubcategoria(ByVal idEventoOperativo As Integer,
                                                         ByVal db As IDataBase) _
                                                                            Implements IDaoEventoSubcategoria.EliminarRelacionesEventoSubcategoria

            Dim sql As String
            Dim Parameters() As CmdParameter

            ' Every link of the event is removed, whatever the subcategory. For an event with no
            ' links the statement just affects zero rows.
            sql = "DELETE FROM EventoSubcategoria WHERE idEventoOperativo = @idEventoOperativo"

            ReDim Parameters(0)
            parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            db.ExecuteCommand(sql, CommandType.Text, parameters)
        End Sub
#End Region

    End Class
End Namespace
