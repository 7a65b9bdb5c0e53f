' Reads and writes rows of the Amenaza table through the typed DsAmenaza dataset. When saving, the
' code always works on the first row of TblAmenaza. GuardarAmenaza is the single write entry
' point: it picks InsertarAmenaza or ActualizarAmenaza from that row's idAmenaza, returns the
' stored key, and writes a newly generated key back into the row. Inserts, updates,
' EliminarAmenaza and ActualizarOcurrenciaEventoOperativo run on an IDataBase supplied by the
' caller. The remaining methods, including ActualizarUsuarioParaEliminacionDeAmenaza, get their
' own IDataBase from LocalizadorAccesoDatos. Queries merge their first result table into a new
' DsAmenaza, and the Contar methods count the rows in RiesgoAmenaza, EstudioAmenaza and
' AmenazaControl that reference an idAmenaza.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
''' <summary>
''' Holds no fields, so calls share no state apart from the datasets and IDataBase instances passed
''' in.
''' </summary>
Public Class DaoAmenaza
    Implements IDaoAmenaza

#Region "Guardar Amenaza"
    ''' <summary>
    ''' Only row 0 of TblAmenaza is saved and any other rows are ignored. A null or non-positive
    ''' idAmenaza means a new record: idAmenaza = 0 or -1 goes to InsertarAmenaza, while 15 goes to
    ''' ActualizarAmenaza. Either way the result is the row's key. An empty TblAmenaza makes the
    ''' index access throw before any SQL runs.
    ''' </summary>
    Public Function GuardarAmenaza(ByVal amenaza As DsAmenaza, ByVal db As AccesoDatos.IDataBase) As Integer Implements IDaoAmenaza.GuardarAmenaza
        ' The null test has to come first, because reading idAmenaza from a typed row whose value
        ' is DBNull throws.
        If Not amenaza.TblAmenaza(0).IsidAmenazaNull Then
            If amenaza.TblAmenaza(0).idAmenaza > 0 Then
                Return ActualizarAmenaza(amenaza, db)
            Else
                Return InsertarAmenaza(amenaza, db)
            End If
        Else
            Return InsertarAmenaza(amenaza, db)
        End If
    End Function
#End Region

#Region "Insertar Amenaza"
    ''' <summary>
    ''' Guarda todos los datos de una instancia TblAmenaza
    ''' </summary>
    Private Function InsertarAmenaza(ByVal amenaza As LogicaNegocio.DsAmenaza, ByVal db As AccesoDatos.IDataBase) As Integer
        ' The INSERT and the SELECT run as one batch, so SCOPE_IDENTITY returns the identity
        ' produced by this INSERT and becomes the scalar result. idAmenaza is absent from the
        ' column list because its value comes back that way. The vbTab pieces only add whitespace
        ' to the SQL text.
        Dim strComando As String =
            "INSERT INTO Amenaza (" & _
            vbTab & "idEmpresa," & _
            vbTab & "descripcionAmenaza," & _
            vbTab & "detalleAmenaza," & _
            vbTab & "eventoOperativo, " & _
            "codigo, " & _
            "idUsuario" & _
            ") VALUES(" & _
            vbTab & "@idEmpresa," & _
            vbTab & "@descripcionAmenaza," & _
            vbTab & "@detalleAmenaza," & _
            vbTab & "@eventoOperativo, " & _
            "@codigo, " & _
            "@idUsuario" & _
            "); SELECT SCOPE_IDENTITY(); "

        ' params(5) declares six slots, indices 0 to 5, one for each placeholder in the INSERT.
        Dim params(5) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idEmpresa", amenaza.TblAmenaza(0).idEmpresa)
        params(1) = New AccesoDatos.CmdParameter("@descripcionAmenaza", amenaza.TblAmenaza(0).descripcionAmenaza)
        params(2) = New AccesoDatos.CmdParameter("@detalleAmenaza", amenaza.TblAmenaza(0).detalleAmenaza)
        params(3) = New AccesoDatos.CmdParameter("@eventoOperativo", amenaza.TblAmenaza(0).eventoOperativo)
        ' In Visual Basic a Nothing string also compares equal to "". So both an empty and a
        ' missing codigo are sent as SQL NULL instead of an empty string.
        If amenaza.TblAmenaza(0).codigo = "" Then
            params(4) = New AccesoDatos.CmdParameter("@codigo", DBNull.Value)
        Else
            params(4) = New AccesoDatos.CmdParameter("@codigo", amenaza.TblAmenaza(0).codigo)
        End If
        params(5) = New AccesoDatos.CmdParameter("@idUsuario", amenaza.TblAmenaza(0).idUsuario)

        ' ExecuteScalar yields the first column of the first row, here the SCOPE_IDENTITY value,
        ' which SQL Server types as numeric. CInt turns it into an Integer, so 42D becomes 42.
        Dim idAmenaza As Integer = CInt(db.ExecuteScalar(strComando, CommandType.Text, params))
        ' Writing the key back lets the caller's dataset identify the saved record. A later
        ' GuardarAmenaza on the same dataset then takes the update path instead of inserting a
        ' second row.
        amenaza.TblAmenaza(0).idAmenaza = idAmenaza

        Return idAmenaza
    End Function

#End Region

#Region "Actualizar Amenaza"
    ''' <summary>
    ''' Actualiza todos los datos de un objeto TblAmenaza
    ''' </summary>
    Private Function ActualizarAmenaza(ByVal amenaza As LogicaNegocio.DsAmenaza, ByVal db As AccesoDatos.IDataBase) As Integer

        ' Every column except the key is overwritten from row 0. Fields the caller did not change
        ' are written again with whatever value the row currently holds.
        Dim strComando As String = _
            "UPDATE Amenaza SET " & _
            "idEmpresa = @idEmpresa, " & _
            "descripcionAmenaza = @descripcionAmenaza, " & _
            "detalleAmenaza = @detalleAmenaza, " & _
            "eventoOperativo = @eventoOperativo, " & _
            "codigo = @codigo, " & _
            "idUsuario= @idUsuario " & _
            "WHERE idAmenaza = @idAmenaza"

        ' Seven slots, indices 0 to 6: six for the SET values and one for the WHERE key.
        Dim params(6) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenaza", amenaza.TblAmenaza(0).idAmenaza)
        params(1) = New AccesoDatos.CmdParameter("@idEmpresa", amenaza.TblAmenaza(0).idEmpresa)
        params(2) = New AccesoDatos.CmdParameter("@descripcionAmenaza", amenaza.TblAmenaza(0).descripcionAmenaza)
        params(3) = New AccesoDatos.CmdParameter("@detalleAmenaza", amenaza.TblAmenaza(0).detalleAmenaza)
        params(4) = New AccesoDatos.CmdParameter("@eventoOperativo", amenaza.TblAmenaza(0).eventoOperativo)
        ' Same rule as on insert: an empty codigo is stored as NULL, so an update can clear a
        ' previously stored code.
        If amenaza.TblAmenaza(0).codigo = "" Then
            params(5) = New AccesoDatos.CmdParameter("@codigo", DBNull.Value)
        Else
            params(5) = New AccesoDatos.CmdParameter("@codigo", amenaza.TblAmenaza(0).codigo)
        End If
        params(6) = New AccesoDatos.CmdParameter("@idUsuario", amenaza.TblAmenaza(0).idUsuario)

        ' If no Amenaza has this idAmenaza, the UPDATE changes no row and the method still returns
        ' that key.
        db.ExecuteCommand(strComando, CommandType.Text, params)

        Return amenaza.TblAmenaza(0).idAmenaza
    End Function

#End Region

#Region "Consultar TblAmenaza por idAmenaza"
    ''' <summary>
    ''' Consulta los datos de un objeto TblAmenaza por id
    ''' </summary>
    Public Function ConsultarAmenazaPoridAmenaza(ByVal idAmenaza As Integer) As LogicaNegocio.DsAmenaza Implements IDaoAmenaza.ConsultarAmenazaPoridAmenaza
        ' Unlike the write methods, this query gets its IDataBase from the service locator, not
        ' from the caller.
        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        Dim strComando As String = "SELECT * FROM Amenaza WHERE idAmenaza = @idAmenaza "

        Dim objRetornar As New LogicaNegocio.DsAmenaza
        Dim ds As New DataSet

        Dim params(0) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenaza", idAmenaza)

        db.ExecuteQuery(ds, strComando, CommandType.Text, params)
        ' Merge copies the rows of the first result table into the typed table. When the id does
        ' not exist, the returned DsAmenaza holds an empty TblAmenaza, not Nothing.
        objRetornar.TblAmenaza.Merge(ds.Tables(0))

        Return objRetornar
    End Function
#End Region

#Region "Consultar TblAmenaza por idEmpresa"
    ''' <summary>
    ''' Consulta los datos de los objetos TblAmenaza por idEmpresa
    ''' </summary>
    Public Function ConsultarAmenazaPoridEmpresa(ByVal idEmpresa As Integer) As LogicaNegocio.DsAmenaza Implements IDaoAmenaza.ConsultarAmenazaPoridEmpresa
        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' The join with Empresa adds nombreEmpresa to every row and leaves out any Amenaza whose
        ' idEmpresa has no Empresa row. Rows come back in ascending idAmenaza.
        Dim strComando As String = "SELECT a.*,e.nombreEmpresa FROM Amenaza a, Empresa e WHERE a.idEmpresa = @idEmpresa AND e.idEmpresa = a.idEmpresa ORDER BY a.idAmenaza"

        Dim objRetornar As New LogicaNegocio.DsAmenaza
        Dim ds As New DataSet

        Dim params(0) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(ds, strComando, CommandType.Text, params)
        ' nombreEmpresa is not an Amenaza column. DataTable.Merge adds columns missing from the
        ' target by default, so it reaches the returned table even if TblAmenaza does not define
        ' it.
        objRetornar.TblAmenaza.Merge(ds.Tables(0))

        Return objRetornar
    End Function
#End Region

#Region "Buscar TblAmenaza por idEmpresa And descripcionAmenaza"
    ''' <summary>
    ''' Consulta los datos de un objeto TblAmenaza por idEmpresa And descripcionAmenaza
    ''' </summary>
    Public Function BuscarAmenazaPoridEmpresaAnddescripcionAmenaza(ByVal idEmpresa As Integer, _
                                                                  ByVal descripcionAmenaza As String) _
        As LogicaNegocio.DsAmenaza Implements IDaoAmenaza.BuscarAmenazaPoridEmpresaAnddescripcionAmenaza


        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' LIKE turns this into a partial match on the description, limited to one company.
        Dim strComando As String = _
            "SELECT * FROM Amenaza " & _
            "WHERE idEmpresa = @idEmpresa  AND descripcionAmenaza like @descripcionAmenaza "

        Dim objRetornar As New LogicaNegocio.DsAmenaza

        Dim ds As New DataSet

        Dim params(1) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)
        ' Wrapping the text in % makes this a contains search: "agua" becomes "%agua%" and matches
        ' any description that includes it. Characters such as _ or % in the argument keep their
        ' LIKE meaning.
        params(1) = New AccesoDatos.CmdParameter("@descripcionAmenaza", "%" + descripcionAmenaza + "%")

        db.ExecuteQuery(ds, strComando, CommandType.Text, params)
        objRetornar.TblAmenaza.Merge(ds.Tables(0))

        Return objRetornar

    End Function
#End Region

#Region "Consultar TblAmenaza por idEmpresa And descripcionAmenaza"
    ''' <summary>
    ''' Consulta los datos de un objeto TblAmenaza por idEmpresa And descripcionAmenaza
    ''' </summary>
    Public Function ConsultarAmenazaPoridEmpresaAnddescripcionAmenaza(ByVal idEmpresa As Integer, _
                                                                  ByVal descripcionAmenaza As String) _
        As LogicaNegocio.DsAmenaza Implements IDaoAmenaza.ConsultarAmenazaPoridEmpresaAnddescripcionAmenaza

        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' Exact comparison, unlike the LIKE search above. Whether case matters follows the
        ' database collation.
        Dim strComando As String = _
            "SELECT * FROM Amenaza " & _
            "WHERE idEmpresa = @idEmpresa  AND descripcionAmenaza = @descripcionAmenaza "

        Dim objRetornar As New LogicaNegocio.DsAmenaza

        Dim ds As New DataSet

        Dim params(1) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)
        params(1) = New AccesoDatos.CmdParameter("@descripcionAmenaza", descripcionAmenaza)

        db.ExecuteQuery(ds, strComando, CommandType.Text, params)
        objRetornar.TblAmenaza.Merge(ds.Tables(0))

        Return objRetornar

    End Function
#End Region

#Region "Consultar TblAmenaza por idEmpresa And codigo"
    ''' <summary>
    ''' Consulta los datos de un objeto TblAmenaza por idEmpresa And codigo
    ''' </summary>
    Public Function ConsultarAmenazaPoridEmpresaAndcodigo(ByVal idEmpresa As Integer, _
                                                       ByVal codigo As String) _
        As LogicaNegocio.DsAmenaza Implements IDaoAmenaza.ConsultarAmenazaPoridEmpresaAndcodigo

        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' codigo is compared with =, so rows whose codigo is NULL never match. This includes rows
        ' saved from an empty code by the write methods.
        Dim strComando As String = _
            "SELECT * FROM Amenaza " & _
            "WHERE idEmpresa = @idEmpresa  AND codigo = @codigo "

        Dim objRetornar As New LogicaNegocio.DsAmenaza

        Dim ds As New DataSet

        Dim params(1) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)
        params(1) = New AccesoDatos.CmdParameter("@codigo", codigo)

        db.ExecuteQuery(ds, strComando, CommandType.Text, params)
        objRetornar.TblAmenaza.Merge(ds.Tables(0))

        Return objRetornar

    End Function
#End Region

#Region "Eliminar Amenaza"
    ''' <summary>
    ''' Elimina un objeto TblAmenaza
    ''' </summary>
    Public Sub EliminarAmenaza(ByVal id As Integer, ByVal db As AccesoDatos.IDataBase) _
        Implements IDaoAmenaza.EliminarAmenaza

        ' Runs on the caller's IDataBase, like the other writes. Rows in RiesgoAmenaza,
        ' EstudioAmenaza or AmenazaControl that refer to this id are not touched here; the Contar
        ' methods report them.
        Dim strComando As String = "DELETE FROM Amenaza WHERE idAmenaza = @idAmenaza"
        Dim params(0) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenaza", id)
        db.ExecuteCommand(strComando, CommandType.Text, params)

    End Sub
#End Region

#Region "Contar TblAmenaza en TblRiesgoAmenaza (ConfigElementosSGR)"
    ''' <summary>
    ''' Permite contar el numero de registros de un objeto TblAmenaza en TblRiesgoAmenaza
    ''' </summary>
    Public Function ContarAmenazaEnRiesgoAmenaza(ByVal id As Integer) As Integer Implements IDaoAmenaza.ContarAmenazaEnRiesgoAmenaza
        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' COUNT(*) always returns exactly one row, so the scalar is never empty. 0 means no
        ' RiesgoAmenaza row references the id.
        Dim strComando As String = "SELECT COUNT(*) FROM RiesgoAmenaza WHERE idAmenaza = @idAmenaza"
        Dim params(0) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenaza", id)

        Return CInt(db.ExecuteScalar(strComando, CommandType.Text, params))
    End Function
#End Region

#Region "Contar TblAmenaza en TblEstudioAmenaza"
    ''' <summary>
    ''' Permite contar el numero de registros de un objeto TblAmenaza en TblEstudioAmenaza
    ''' </summary>
    Public Function ContarAmenazaEnEstudioAmenaza(ByVal id As Integer) As Integer Implements IDaoAmenaza.ContarAmenazaEnEstudioAmenaza
        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' Same pattern against EstudioAmenaza: one count row, and 0 when nothing refers to the id.
        Dim strComando As String = "SELECT COUNT(*) FROM EstudioAmenaza WHERE idAmenaza = @idAmenaza"
        Dim params(0) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenaza", id)

        Return CInt(db.ExecuteScalar(strComando, CommandType.Text, params))
    End Function
#End Region

#Region "Contar TblAmenaza en TblAmenazaControl"
    ''' <summary>
    ''' Permite contar el numero de registros de un objeto TblAmenaza en TblAmenazaControl
    ''' </summary>
    Public Function ContarAmenazaEnAmenazaControl(ByVal id As Integer) As Integer Implements IDaoAmenaza.ContarAmenazaEnAmenazaControl
        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' Same pattern against AmenazaControl, the link table handled by DaoAmenazaControl.
        Dim strComando As String = "SELECT COUNT(*) FROM AmenazaControl WHERE idAmenaza = @idAmenaza"
        Dim params(0) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenaza", id)

        Return CInt(db.ExecuteScalar(strComando, CommandType.Text, params))
    End Function
#End Region

#Region "Consultar TblAmenaza por idAmenaza And idEmpresa"
    ''' <summary>
    ''' Consulta los datos de un objeto TblAmenaza por idAmenaza And idEmpresa
    ''' </summary>
    Public Function ConsultarAmenazaPoridAmenazaAndPoridEmpresa(ByVal idAmenaza As Integer, ByVal idEmpresa As Integer) _
        As LogicaNegocio.DsAmenaza Implements IDaoAmenaza.ConsultarAmenazaPoridAmenazaAndPoridEmpresa
        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' Requiring both keys returns the row only when it belongs to the given company. An
        ' idAmenaza belonging to another company gives an empty table.
        Dim strComando As String = "SELECT * FROM Amenaza WHERE idAmenaza = @idAmenaza and idEmpresa = @idEmpresa "

        Dim objRetornar As New LogicaNegocio.DsAmenaza
        Dim ds As New DataSet

        Dim params(1) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenaza", idAmenaza)
        params(1) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(ds, strComando, CommandType.Text, params)
        objRetornar.TblAmenaza.Merge(ds.Tables(0))

        Return objRetornar
    End Function
#End Region


#Region "Actualizar Amenaza"
    ''' <summary>
    ''' Actualiza el usuario de un objeto TblAmenaza antes de su eliminacion
    ''' </summary>
    Public Sub ActualizarUsuarioParaEliminacionDeAmenaza(ByVal id As Integer, ByVal idUsuario As Integer) _
        Implements IDaoAmenaza.ActualizarUsuarioParaEliminacionDeAmenaza

        ' Uses its own IDataBase from the locator, not the instance that EliminarAmenaza receives.
        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' Only idUsuario changes. This must run before the DELETE of the same id, because
        ' afterwards no row matches and the UPDATE affects nothing.
        Dim strComando As String = "UPDATE Amenaza SET idUsuario= @idUsuario WHERE idAmenaza = @idAmenaza"

        Dim params(1) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenaza", id)
        params(1) = New AccesoDatos.CmdParameter("@idUsuario", idUsuario)

        db.ExecuteCommand(strComando, CommandType.Text, params)
    End Sub
#End Region

#Region "Actualizar Amenaza"
    ''' <summary>
    ''' Actualiza el atributo eventoOperativo de un objeto TblAmenaza
    ''' </summary>
    Public Sub ActualizarOcurrenciaEventoOperativo(ByVal idAmenaza As Integer, ByVal eventoOperativo As Boolean, _
                                                   ByVal db As AccesoDatos.IDataBase) _
        Implements IDaoAmenaza.ActualizarOcurrenciaEventoOperativo

        ' Only eventoOperativo changes, and every other column keeps its stored value, unlike
        ' ActualizarAmenaza. The statement runs on the caller's IDataBase.
        Dim strComando As String = "UPDATE Amenaza SET eventoOperativo= @eventoOperativo WHERE idAmenaza = @idAmenaza"

        Dim params(1) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenaza", idAmenaza)
        params(1) = New AccesoDatos.CmdParameter("@eventoOperativo", eventoOperativo)

        db.ExecuteCommand(strComando, CommandType.Text, params)
    End Sub
#End Region
End Class
End Namespace
