' Reads and writes the links between an operational event and a company's products and services,
' stored in EventoProductoServicio. The query method opens its own access object from
' LocalizadorAccesoDatos. It returns every product or service of the company, each marked with its
' link id for the event, or 0 when there is no link. The insert method runs on the IDataBase
' passed in and copies the new identity back into the row it was given.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO
Imports Com.Alvozo.LogicaNegocio
Namespace RERO

    Public Class DaoEventoProductoServicio
        Implements Com.Alvozo.AccesoDatos.RERO.IDaoEventoProductoServicio

#Region "Select"

        ''' <summary>
        ''' Consulta de productos y servicios para ser relacionados con un evento
        ''' </summary>
        ''' <param name="idEventoOperativo">Identificador del evento</param>
        ''' <param name="idEmpresa">Empresa</param>
        ''' <returns>Listado de productos y servicios entre los que se debe cargar la relación</returns>
        Public Function ConsultarEventoProductosServicioParaRelacionar(ByVal idEventoOperativo As Integer, _
                                                    ByVal idEmpresa As Integer) As DsEventoProductoServicio _
                                    Implements IDaoEventoProductoServicio.ConsultarEventoProductosServicioParaRelacionar

            Dim objAcceso As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String
            Dim dataSet As DataSet
            Dim parameters() As CmdParameter
            Dim dsOut As DsEventoProductoServicio

            ' The event condition is in the ON clause, not in WHERE, so products with no link to
            ' this event still come back. ISNULL turns their missing link id into 0. For example,
            ' if product 5 is linked as 12 and product 6 is not linked, the rows are (5, 12) and
            ' (6, 0).
            sql = "SELECT ps.idProductoServicio, ps.nombreProducto,ISNULL(ep.idEventoProductoServicio,0) AS idEventoProductoServicio " & _
                  "FROM ProductoYServicio ps LEFT OUTER JOIN EventoProductoServicio ep " & _
                  "ON ep.idProductoServicio = ps.idProductoServicio AND ep.idEventoOperativo = @idEventoOperativo " & _
                  "WHERE ps.idEmpresa =@idEmpresa "

            dsOut = New DsEventoProductoServicio()
            dataSet = New DataSet()
            ReDim parameters(1)

            parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            parameters(1) = New CmdParameter("@idEmpresa", idEmpresa)

            objAcceso.ExecuteQuery(dataSet, sql, CommandType.Text, parameters)
            ' Merge copies the untyped result table into the typed TblEventoProductoServicio
            ' table, matching columns by name.
            dsOut.TblEventoProductoServicio.Merge(dataSet.Tables(0))

            Return dsOut
        End Function

#End Region

#Region "Insert"
        Public Function InsertarEventoProductoServicio(ByVal fila As DsEventoProductoServicio.TblEventoProductoServicioRow, _
                                                        db As IDataBase) As Object _
                                                        Implements IDaoEventoProductoServicio.InsertarEventoProductoServicio

            Dim sql As String
            Dim id As Integer
            Dim parameters() As CmdParameter

            ' Because SELECT SCOPE_IDENTITY() is in the same batch, it yields the identity created
            ' by this insert, and ExecuteScalar returns that single value.
            sql = "INSERT INTO EventoProductoServicio (" & _
                  "	idEventoOperativo,idProductoServicio) VALUES(" & _
                  "	@idEventoOperativo,	@idProductoServicio); SELECT SCOPE_IDENTITY(); "

            ReDim Parameters(1)
            Parameters(0) = New CmdParameter("@idEventoOperativo", fila.idEventoOperativo)
            Parameters(1) = New CmdParameter("@idProductoServicio", fila.idProductoServicio)

            id = db.ExecuteScalar(sql, CommandType.Text, Parameters)
            ' Storing the key back in the caller's row lets later code use the stored record's id
            ' without querying again.
            fila.idEventoProductoServicio = id
            Return id
        End Function
#End Region

    End Class
End Namespace
