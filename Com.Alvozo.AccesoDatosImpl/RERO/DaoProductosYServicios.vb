' Reads and writes rows of the ProductoYServicio table through the IDataBase abstraction and
' returns them in the typed DsProductoYServicio data set. Each query method gets its own IDataBase
' from LocalizadorAccesoDatos, runs a parameterized SELECT into an untyped DataSet and merges its
' first table into TblProductoYServicio. Delete and save instead run on the IDataBase the caller
' passes, so several writes can share one instance the caller controls. GuardarProductoOServicio
' sends the first row of a data set to the private insert or update method according to its key.
' Counting references in EventoOperativo is a separate call from the delete itself.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO
Imports Com.Alvozo.LogicaNegocio

Namespace RERO
    Public Class DaoProductosYServicios
        Implements IDaoProductosYServicios

        ''' <summary>
        ''' Returns every product or service of one company, ordered by key; a company with no rows
        ''' yields a data set whose TblProductoYServicio is empty rather than Nothing.
        ''' </summary>
        Public Function ConsultarProductosYServiciosPorEmpresa(ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsProductoYServicio Implements Com.Alvozo.AccesoDatos.RERO.IDaoProductosYServicios.ConsultarProductosYServiciosPorEmpresa
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim cadenaSelect As String = "SELECT * FROM ProductoYServicio WHERE idEmpresa = @idEmpresa ORDER BY idProductoServicio"
            Dim productoServicio As New DsProductoYServicio()
            Dim ds As New DataSet
            Dim parametros As CmdParameter() = {
                New CmdParameter("@idEmpresa", idEmpresa)
            }
            ' ExecuteQuery fills ds, and Tables(0) is the single result set of the SELECT; Merge
            ' then copies its rows into the typed table that callers read.
            db.ExecuteQuery(ds, cadenaSelect, CommandType.Text, parametros)
            productoServicio.TblProductoYServicio.Merge(ds.Tables(0))

            Return productoServicio
        End Function

        ''' <summary>
        ''' Deletes one row by key on the caller's IDataBase, and an id that matches nothing leaves
        ''' the table unchanged. EventoOperativo rows that reference the product are not checked
        ''' here; ContarProductoEnRegistroDeEvento reports them.
        ''' </summary>
        Public Sub EliminarProductoYServicio(ByVal idProductoServicio As Integer, ByVal db As IDataBase) Implements IDaoProductosYServicios.EliminarProductoYServicio
            Const cadenaDelete As String = "DELETE FROM ProductoYServicio WHERE idProductoServicio = @idProductoServicio"
            Dim parametros As CmdParameter() = {
                New CmdParameter("@idProductoServicio", idProductoServicio)
            }

            db.ExecuteCommand(cadenaDelete, CommandType.Text, parametros)
        End Sub

        ''' <summary>
        ''' Counts EventoOperativo rows that reference the product, so a result above zero means
        ''' events still use it; the COUNT(*) scalar is converted to Integer on return.
        ''' </summary>
        Public Function ContarProductoEnRegistroDeEvento(ByVal idProductoServicio As Integer) As Integer Implements IDaoProductosYServicios.ContarProductoEnRegistroDeEvento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim cadenaSelect As String = "SELECT COUNT(*) FROM EventoOperativo WHERE idProductoServicio = @idProductoServicio"
            Dim parametros As CmdParameter() = {
                New CmdParameter("@idProductoServicio", idProductoServicio)
            }

            Return db.ExecuteScalar(cadenaSelect, CommandType.Text, parametros)

        End Function

        ''' <summary>
        ''' Searches by substring within one company; despite the parameter name, the pattern is
        ''' matched against the nombreProducto column, not descripcionProducto.
        ''' </summary>
        Public Function BuscarProductoYServicioPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcionProducto As String) _
            As DsProductoYServicio Implements IDaoProductosYServicios.BuscarProductoYServicioPorDescripcion

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim cadenaSelect As String = "SELECT * FROM ProductoYServicio WHERE idEmpresa = @idEmpresa " & _
                " AND nombreProducto like @descripcionProducto"
            Dim productoServicio As New DsProductoYServicio()
            Dim ds As New DataSet

            ' Wrapping the text in % makes LIKE match it anywhere in the name, so "tor" becomes
            ' "%tor%" and matches both "Motor" and "Tornillo". A % or _ inside the text keeps its
            ' wildcard meaning, and an empty string matches every product of the company.
            Dim parametros As CmdParameter() = {
                New CmdParameter("@idEmpresa", idEmpresa),
                New CmdParameter("@descripcionProducto", "%" & descripcionProducto & "%")
            }

            db.ExecuteQuery(ds, cadenaSelect, CommandType.Text, parametros)
            productoServicio.TblProductoYServicio.Merge(ds.Tables(0))

            Return productoServicio

        End Function

        ''' <summary>
        ''' Loads the row with the given key; an unknown key gives an empty table, so callers must
        ''' check the row count before indexing row 0.
        ''' </summary>
        Public Function ConsultarProductoYServicioPorIdentificador(ByVal idProductoServicio As Integer) _
            As DsProductoYServicio Implements IDaoProductosYServicios.ConsultarProductoYServicioPorIdentificador

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim cadenaSelect As String = "SELECT * FROM ProductoYServicio WHERE idProductoServicio = @idProductoServicio"
            Dim productoServicio As New DsProductoYServicio()
            Dim ds As New DataSet

            Dim parametros As CmdParameter() = {
                New CmdParameter("@idProductoServicio", idProductoServicio)
            }

            db.ExecuteQuery(ds, cadenaSelect, CommandType.Text, parametros)
            productoServicio.TblProductoYServicio.Merge(ds.Tables(0))

            Return productoServicio

        End Function

        ''' <summary>
        ''' Exact match on the name within a company, unlike the substring search above; a non-empty
        ''' result shows the name already exists for that company.
        ''' </summary>
        Public Function ConsultarProductoPorNombreAndidEmpresa(ByVal idEmpresa As Integer, ByVal nombreProducto As String) As Com.Alvozo.LogicaNegocio.DsProductoYServicio Implements Com.Alvozo.AccesoDatos.RERO.IDaoProductosYServicios.ConsultarProductoPorNombreAndidEmpresa
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim cadenaSelect As String = "SELECT * FROM ProductoYServicio WHERE idEmpresa = @idEmpresa " & _
               " AND nombreProducto = @nombreProducto"

            Dim producto As New DsProductoYServicio()
            Dim ds As New DataSet

            Dim parametros As CmdParameter() = {
                New CmdParameter("@idEmpresa", idEmpresa),
                New CmdParameter("@nombreProducto", nombreProducto)
            }

            db.ExecuteQuery(ds, cadenaSelect, CommandType.Text, parametros)
            producto.TblProductoYServicio.Merge(ds.Tables(0))

            Return producto
        End Function

        ''' <summary>
        ''' Saves the first row only. A null key or a key of zero or less means a new row and goes
        ''' to InsertarProductoOServicio, while a positive key goes to ActualizarProductoOServicio:
        ''' a row with idProductoServicio 15 updates row 15, but 0 or -1 inserts. The table must
        ''' hold at least one row, the null test runs before the value is read, and either branch
        ''' returns the key as Object.
        ''' </summary>
        Public Function GuardarProductoOServicio(ByVal producto As Com.Alvozo.LogicaNegocio.DsProductoYServicio, _
                                                 ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Object Implements Com.Alvozo.AccesoDatos.RERO.IDaoProductosYServicios.GuardarProductoOServicio
            If Not producto.TblProductoYServicio(0).IsidProductoServicioNull Then
                If producto.TblProductoYServicio(0).idProductoServicio > 0 Then
                    Return Me.ActualizarProductoOServicio(producto, db)
                Else
                    Return Me.InsertarProductoOServicio(producto, db)
                End If
            Else
                Return Me.InsertarProductoOServicio(producto, db)
            End If
        End Function

        ''' <summary>
        ''' Appends SELECT SCOPE_IDENTITY() to the INSERT in the same batch, so the scalar that
        ''' ExecuteScalar returns is the identity SQL Server generated for this row.
        ''' </summary>
        Private Function InsertarProductoOServicio(ByVal producto As Com.Alvozo.LogicaNegocio.DsProductoYServicio, _
                                                   ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer

            Const cadenaInsert As String = "INSERT INTO ProductoYservicio (" & vbTab & _
                  "idEmpresa," & vbTab & _
                  "nombreProducto," & vbTab & _
                  "descripcionProducto, " & _
                  "codigo, " & _
                  "idUsuario " & _
                  ") VALUES(" & vbTab & _
                  "@idEmpresa," & vbTab & _
                  "@nombreProducto," & vbTab & _
                  "@descripcionProducto, @codigo, " & _
                  "@idUsuario" & _
                  "); SELECT SCOPE_IDENTITY();"

            Dim parametros As CmdParameter() = {
                New CmdParameter("@idEmpresa", producto.TblProductoYServicio(0).idEmpresa),
                New CmdParameter("@nombreProducto", producto.TblProductoYServicio(0).nombreProducto),
                New CmdParameter("@descripcionProducto", producto.TblProductoYServicio(0).descripcionProducto),
                New CmdParameter("@codigo", producto.TblProductoYServicio(0).codigo),
                New CmdParameter("@idUsuario", producto.TblProductoYServicio(0).idUsuario)
            }

            Dim idProducto As Integer

            idProducto = db.ExecuteScalar(cadenaInsert, CommandType.Text, parametros)
            ' Writing the new key back into the row lets a later GuardarProductoOServicio on the
            ' same data set take the update branch instead of inserting a duplicate.
            producto.TblProductoYServicio(0).idProductoServicio = idProducto
            Return idProducto
        End Function

        ''' <summary>
        ''' Overwrites every editable column, including idEmpresa and idUsuario, of the row whose
        ''' key is in the data set. A key with no matching row changes nothing, yet the key is still
        ''' returned.
        ''' </summary>
        Private Function ActualizarProductoOServicio(ByVal producto As Com.Alvozo.LogicaNegocio.DsProductoYServicio, _
                                                     ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer

            Const cadenaUpdate As String = "UPDATE ProductoYServicio SET " & _
              "idEmpresa = @idEmpresa, " & _
              "nombreProducto = @nombreProducto, " & _
              "descripcionProducto = @descripcionProducto, " & _
              "codigo = @codigo, " & _
              "idUsuario = @idUsuario " & _
              "WHERE idProductoServicio = @idProductoServicio"

            Dim parametros As CmdParameter() = {
                New CmdParameter("@idProductoServicio", producto.TblProductoYServicio(0).idProductoServicio),
                New CmdParameter("@idEmpresa", producto.TblProductoYServicio(0).idEmpresa),
                New CmdParameter("@nombreProducto", producto.TblProductoYServicio(0).nombreProducto),
                New CmdParameter("@descripcionProducto", producto.TblProductoYServicio(0).descripcionProducto),
                New CmdParameter("@codigo", producto.TblProductoYServicio(0).codigo),
                New CmdParameter("@idUsuario", producto.TblProductoYServicio(0).idUsuario)
            }

            db.ExecuteCommand(cadenaUpdate, CommandType.Text, parametros)
            Return producto.TblProductoYServicio(0).idProductoServicio
        End Function

        ''' <summary>
        ''' Exact match on codigo within a company, with the same shape as the name lookup; it
        ''' returns an empty table when no product has that code.
        ''' </summary>
        Public Function ConsultarProductoPorCodigoAndIdEmpresa(ByVal idEmpresa As Integer, ByVal codigo As String) As Com.Alvozo.LogicaNegocio.DsProductoYServicio Implements Com.Alvozo.AccesoDatos.RERO.IDaoProductosYServicios.ConsultarProductoPorCodigoAndIdEmpresa
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim cadenaSelect As String = "SELECT * FROM ProductoYServicio WHERE idEmpresa = @idEmpresa " & _
               " AND codigo = @codigo"

            Dim producto As New DsProductoYServicio()
            Dim ds As New DataSet

            Dim parametros As CmdParameter() = {
                New CmdParameter("@idEmpresa", idEmpresa),
                New CmdParameter("@codigo", codigo)
            }

            db.ExecuteQuery(ds, cadenaSelect, CommandType.Text, parametros)
            producto.TblProductoYServicio.Merge(ds.Tables(0))

            Return producto
        End Function

        ''' <summary>
        ''' Only stamps idUsuario on the row and deletes nothing. It gets its own IDataBase from
        ''' LocalizadorAccesoDatos rather than taking the caller's, unlike
        ''' EliminarProductoYServicio.
        ''' </summary>
        Public Sub ActualizarUsuarioParaEliminacionDeProducto(ByVal idProductoServicio As Integer, ByVal idUsuario As Integer) Implements Com.Alvozo.AccesoDatos.RERO.IDaoProductosYServicios.ActualizarUsuarioParaEliminacionDeProducto
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Const cadenaUpdate As String = "UPDATE ProductoYServicio SET " & _
              "idUsuario = @idUsuario " & _
              "WHERE idProductoServicio = @idProductoServicio"

            Dim parametros As CmdParameter() = {
                New CmdParameter("@idProductoServicio", idProductoServicio),
                New CmdParameter("@idUsuario", idUsuario)
            }

            db.ExecuteCommand(cadenaUpdate, CommandType.Text, parametros)
        End Sub

    End Class
End Namespace
