' Reads and writes rows of the AreaOrganizacional table through the typed dataset
' DsAreaOrganizacional. GuardarAreaOrganizacional looks at the first row of TblAreaOrganizacional
' and sends it to a private insert or update, depending on its idArea. The save and delete methods
' run on the IDataBase the caller passes in. The queries, the count and the two single-column
' updates get their own connection from LocalizadorAccesoDatos. Every query fills a plain DataSet
' and merges its first table into a new typed table, so the caller always gets a dataset, even
' when no rows match.
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Namespace ConfiguracionEmpresa
Public Class DaoAreaOrganizacional
    Implements IDaoAreaOrganizacional
    Public Function GuardarAreaOrganizacional(ByVal areaOrganizacional As DsAreaOrganizacional, ByVal db As IDataBase) As Integer Implements IDaoAreaOrganizacional.GuardarAreaOrganizacional
        ' Only row 0 is used, so the table must hold at least one row or the indexing throws. A
        ' null or non-positive idArea means a new area: idArea 0 or null goes to insert, and
        ' idArea 15 goes to update.
        If Not areaOrganizacional.TblAreaOrganizacional(0).IsidAreaNull Then
            If (areaOrganizacional.TblAreaOrganizacional(0).idArea > 0) Then
                Return ActualizarAreaOrganizacional(areaOrganizacional, db)
            Else
                Return InsertarAreaOrganizacional(areaOrganizacional, db)
            End If
        Else
            Return InsertarAreaOrganizacional(areaOrganizacional, db)
        End If
    End Function

    Private Function InsertarAreaOrganizacional(ByVal areaOrganizacional As DsAreaOrganizacional, ByVal db As IDataBase) As Integer
        ' The batch runs the INSERT and then SELECT SCOPE_IDENTITY(), so ExecuteScalar returns the
        ' identity just generated for the new row. The tabs inside the string are only whitespace
        ' to SQL.
        Dim sql As String = "INSERT INTO AreaOrganizacional (idEmpresa,	nombreArea,	descripcionArea, interna, codigo, tieneOficinas, idUsuario)" & " VALUES(@idEmpresa,	@nombreArea,@descripcionArea,@interna, @codigo,@tieneOficinas, @idUsuario); " & "SELECT SCOPE_IDENTITY();"
        ' Seven slots, indexes 0 to 6, one for each placeholder in the statement.
        Dim parameters(6) As CmdParameter
        parameters(0) = New CmdParameter("@tieneOficinas", areaOrganizacional.TblAreaOrganizacional(0).tieneOficinas)
        parameters(1) = New CmdParameter("@idEmpresa", areaOrganizacional.TblAreaOrganizacional(0).idEmpresa)
        parameters(2) = New CmdParameter("@nombreArea", areaOrganizacional.TblAreaOrganizacional(0).nombreArea)
        parameters(3) = New CmdParameter("@descripcionArea", areaOrganizacional.TblAreaOrganizacional(0).descripcionArea)
        parameters(4) = New CmdParameter("@interna", areaOrganizacional.TblAreaOrganizacional(0).interna)
        ' An empty code is stored as NULL rather than as an empty string. In VB, Nothing = "" is
        ' True, so a code that is Nothing also becomes NULL.
        If areaOrganizacional.TblAreaOrganizacional(0).codigo = "" Then
            parameters(5) = New CmdParameter("@codigo", DBNull.Value)
        Else
            parameters(5) = New CmdParameter("@codigo", areaOrganizacional.TblAreaOrganizacional(0).codigo)
        End If
        parameters(6) = New CmdParameter("@idUsuario", areaOrganizacional.TblAreaOrganizacional(0).idUsuario)
        'En todas las inserciones se utiliza el executeScalar para retornar el id
        Dim id As Integer = db.ExecuteScalar(sql, CommandType.Text, parameters)
        ' Writing the new key back into row 0 means that saving the same dataset again takes the
        ' update path instead of inserting a duplicate.
        areaOrganizacional.TblAreaOrganizacional(0).idArea = id
        Return id
    End Function

    Private Function ActualizarAreaOrganizacional(ByVal areaOrganizacional As DsAreaOrganizacional, ByVal db As IDataBase) As Integer
        ' Every editable column is overwritten, keyed by idArea. If no row has that id, nothing
        ' changes and the method still returns the id.
        Dim sql As String = "UPDATE AreaOrganizacional" & " SET idEmpresa = @idEmpresa," & " nombreArea = @nombreArea," & " descripcionArea = @descripcionArea," & " interna = @interna," & " codigo = @codigo, tieneOficinas = @tieneOficinas, idUsuario = @idUsuario" & " WHERE idArea = @idArea"
        ' Eight slots: the key plus the seven columns that are set.
        Dim parameters(7) As CmdParameter
        parameters(0) = New CmdParameter("@idArea", areaOrganizacional.TblAreaOrganizacional(0).idArea)
        parameters(1) = New CmdParameter("@tieneOficinas", areaOrganizacional.TblAreaOrganizacional(0).tieneOficinas)
        parameters(2) = New CmdParameter("@idEmpresa", areaOrganizacional.TblAreaOrganizacional(0).idEmpresa)
        parameters(3) = New CmdParameter("@nombreArea", areaOrganizacional.TblAreaOrganizacional(0).nombreArea)
        parameters(4) = New CmdParameter("@descripcionArea", areaOrganizacional.TblAreaOrganizacional(0).descripcionArea)
        parameters(5) = New CmdParameter("@interna", areaOrganizacional.TblAreaOrganizacional(0).interna)
        If areaOrganizacional.TblAreaOrganizacional(0).codigo = "" Then
            parameters(6) = New CmdParameter("@codigo", DBNull.Value)
        Else
            parameters(6) = New CmdParameter("@codigo", areaOrganizacional.TblAreaOrganizacional(0).codigo)
        End If
        parameters(7) = New CmdParameter("@idUsuario", areaOrganizacional.TblAreaOrganizacional(0).idUsuario)
        'en el update se utiliza el ExecuteCommand ya que no retorna ningun resultado
        db.ExecuteCommand(sql, CommandType.Text, parameters)
        ' The id is echoed back so that both paths of GuardarAreaOrganizacional return the area's
        ' key.
        Return areaOrganizacional.TblAreaOrganizacional(0).idArea
    End Function

    Public Function ConsultarAreaOrganizacionalPoridArea(ByVal idArea As Integer) As DsAreaOrganizacional Implements IDaoAreaOrganizacional.ConsultarAreaOrganizacionalPoridArea
        ' The connection comes from the locator instead of the caller, unlike the save and delete
        ' methods.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' idUsuario is not selected, so the merged rows carry no value for that column.
        Dim sql As String = "SELECT a.idArea , a.idEmpresa, a.nombreArea, a.descripcionArea, a.interna, a.codigo, a.tieneOficinas FROM AreaOrganizacional a " & " WHERE a.idArea =@idArea"
        Dim areas As New DsAreaOrganizacional
        Dim ds As New DataSet
        Dim comParams(0) As CmdParameter
        'pPara asignar los parametros, se debe de respetar el mapeo.
        comParams(0) = New CmdParameter("@idArea", idArea)
        db.ExecuteQuery(ds, sql, CommandType.Text, comParams)
        ' Merge copies the rows of the first result table into the typed table. When nothing
        ' matches, the result is an empty table, not Nothing.
        areas.TblAreaOrganizacional.Merge(ds.Tables(0))
        Return areas
    End Function

    Public Function ConsultarAreaOrganizacionalPoridZona(ByVal idZona As Integer) As DsAreaOrganizacional Implements IDaoAreaOrganizacional.ConsultarAreaOrganizacionalPoridZona
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Every column of the table is returned, filtered by idZona.
        Dim sql As String = "SELECT * FROM AreaOrganizacional" & " WHERE idZona = @idZona"
        Dim areas As New DsAreaOrganizacional
        Dim ds As New DataSet
        Dim comParams(0) As CmdParameter
        'pPara asignar los parametros, se debe de respetar el mapeo.
        comParams(0) = New CmdParameter("@idZona", idZona)
        db.ExecuteQuery(ds, sql, CommandType.Text, comParams)
        areas.TblAreaOrganizacional.Merge(ds.Tables(0))
        Return areas
    End Function

    Public Function ConsultarAreaOrganizacionalPoridEmpresaAndnombreArea(ByVal idEmpresa As Integer, _
                             ByVal nombreArea As String) As DsAreaOrganizacional Implements IDaoAreaOrganizacional.ConsultarAreaOrganizacionalPoridEmpresaAndnombreArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The name is compared exactly with =, unlike the LIKE search in
        ' ConsultarAreaOrganizacionalPornombreAreaAndPoridEmpresa. "Ventas" does not match "Area
        ' de Ventas" here.
        Dim sql As String = "SELECT * FROM AreaOrganizacional" & " WHERE idEmpresa = @idEmpresa AND nombreArea = @nombreArea"
        Dim areas As New DsAreaOrganizacional
        Dim ds As New DataSet
        Dim comParams(1) As CmdParameter
        'pPara asignar los parametros, se debe de respetar el mapeo.
        comParams(0) = New CmdParameter("@idEmpresa", idEmpresa)
        comParams(1) = New CmdParameter("@nombreArea", nombreArea)
        db.ExecuteQuery(ds, sql, CommandType.Text, comParams)
        areas.TblAreaOrganizacional.Merge(ds.Tables(0))
        Return areas
    End Function

    Public Function ConsultarAreaOrganizacionalPoridEmpresa(ByVal idEmpresa As Integer) As DsAreaOrganizacional Implements IDaoAreaOrganizacional.ConsultarAreaOrganizacionalPoridEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The comma join with Empresa adds nombreEmpresa to each row. An area whose idEmpresa has
        ' no row in Empresa is left out. The rows are ordered by idArea.
        Dim sql As String = "SELECT e.nombreEmpresa,a.idArea, a.idEmpresa, a.nombreArea, a.descripcionArea, a.interna, a.tieneOficinas, a.codigo FROM AreaOrganizacional a, Empresa e WHERE a.idEmpresa = @idEmpresa AND a.idEmpresa = e.idEmpresa ORDER BY a.idArea "
        Dim areas As New DsAreaOrganizacional
        Dim ds As New DataSet
        Dim comParams(0) As CmdParameter
        'pPara asignar los parametros, se debe de respetar el mapeo.
        comParams(0) = New CmdParameter("@idEmpresa", idEmpresa)
        db.ExecuteQuery(ds, sql, CommandType.Text, comParams)
        areas.TblAreaOrganizacional.Merge(ds.Tables(0))
        Return areas
    End Function

    ''' <summary>
    ''' Runs on the caller's db and removes only the area row. Rows in EstudioArea that point to
    ''' this idArea are not touched here; ContarAreaOrganizacionalEnEstudioArea gives how many there
    ''' are.
    ''' </summary>
    Public Sub EliminarAreaOrganizacional(ByVal id As Integer, ByVal db As IDataBase) Implements IDaoAreaOrganizacional.EliminarAreaOrganizacional
        Dim sql As String = "DELETE FROM AreaOrganizacional WHERE idArea = @idArea"
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idArea", id)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    Public Function ContarAreaOrganizacionalEnEstudioArea(ByVal id As Integer) As Integer Implements IDaoAreaOrganizacional.ContarAreaOrganizacionalEnEstudioArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "SELECT COUNT(*) FROM EstudioArea WHERE idArea = @idArea"
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idArea", id)
        ' COUNT(*) always returns one number, which is 0 when the area is not referenced. It is
        ' converted to Integer on return.
        Return db.ExecuteScalar(sql, CommandType.Text, parameters)
    End Function

    Public Function ConsultarAreaOrganizacionalPoridAreaAndPoridEmpresa(ByVal idArea As Integer, ByVal idEmpresa As Integer) As DsAreaOrganizacional Implements IDaoAreaOrganizacional.ConsultarAreaOrganizacionalPoridAreaAndPoridEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Both the id and the company must match. An idArea that belongs to another company gives
        ' an empty table.
        Dim sql As String = "SELECT a.idArea , a.idEmpresa, a.nombreArea, a.descripcionArea, a.interna, a.codigo,a.tieneOficinas FROM AreaOrganizacional a " & " WHERE a.idArea = @idArea and a.idEmpresa = @idEmpresa"
        Dim areas As New DsAreaOrganizacional
        Dim ds As New DataSet
        Dim comParams(1) As CmdParameter
        'pPara asignar los parametros, se debe de respetar el mapeo.
        comParams(0) = New CmdParameter("@idArea", idArea)
        comParams(1) = New CmdParameter("@idEmpresa", idEmpresa)
        db.ExecuteQuery(ds, sql, CommandType.Text, comParams)
        areas.TblAreaOrganizacional.Merge(ds.Tables(0))
        Return areas
    End Function

    Public Function ConsultarAreaOrganizacionalPornombreAreaAndPoridEmpresa(ByVal nombre As String, ByVal idEmpresa As Integer) As DsAreaOrganizacional Implements IDaoAreaOrganizacional.ConsultarAreaOrganizacionalPornombreAreaAndPoridEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "SELECT a.idArea , a.idEmpresa, a.nombreArea, a.descripcionArea, a.interna, a.codigo,a.tieneOficinas FROM AreaOrganizacional a " & " WHERE a.nombreArea like @nombreArea and a.idEmpresa = @idEmpresa "
        Dim areas As New DsAreaOrganizacional
        Dim ds As New DataSet
        Dim comParams(1) As CmdParameter
        'pPara asignar los parametros, se debe de respetar el mapeo.
        comParams(0) = New CmdParameter("@nombreArea", "%" + nombre + "%")
        comParams(1) = New CmdParameter("@idEmpresa", idEmpresa)
        db.ExecuteQuery(ds, sql, CommandType.Text, comParams)
        areas.TblAreaOrganizacional.Merge(ds.Tables(0))
        Return areas
    End Function

    Public Function ConsultarAreaPoridEmpresaAndCodigo(ByVal idEmpresa As Integer, ByVal codigo As String) As DsAreaOrganizacional Implements IDaoAreaOrganizacional.ConsultarAreaPoridEmpresaAndCodigo
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' codigo is compared with =. Because saves store an empty code as NULL, passing "" finds
        ' none of the areas saved without a code, since NULL = '' is never true.
        Dim sql As String = "SELECT * FROM AreaOrganizacional" & " WHERE idEmpresa = @idEmpresa " & " AND codigo = @codigo "
        Dim areas As New DsAreaOrganizacional
        Dim ds As New DataSet
        Dim comParams(1) As CmdParameter
        'pPara asignar los parametros, se debe de respetar el mapeo.
        comParams(0) = New CmdParameter("@idEmpresa", idEmpresa)
        comParams(1) = New CmdParameter("@codigo", codigo)
        db.ExecuteQuery(ds, sql, CommandType.Text, comParams)
        areas.TblAreaOrganizacional.Merge(ds.Tables(0))
        Return areas
    End Function

    Public Sub ActualizarAreaTieneOficina(ByVal idArea As Integer) Implements IDaoAreaOrganizacional.ActualizarAreaTieneOficina
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Only sets the flag to 1. Nothing in this class sets it back to 0 except a full save with
        ' tieneOficinas false.
        Dim sql As String = "UPDATE AreaOrganizacional SET tieneOficinas = 1" & " WHERE idArea = @idArea "
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idArea", idArea)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Changes only idUsuario and leaves the row in place. The row itself is removed separately by
    ''' EliminarAreaOrganizacional.
    ''' </summary>
    Public Sub ActualizarUsuarioParaEliminacionDeArea(ByVal id As Integer, ByVal idUsuario As Integer) Implements IDaoAreaOrganizacional.ActualizarUsuarioParaEliminacionDeArea 'utiliza el db de manera local
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "UPDATE AreaOrganizacional SET idUsuario = @idUsuario WHERE idArea = @idArea"
        Dim parameters(1) As CmdParameter
        ' Parameter values are bound from the method arguments: id goes to @idArea and idUsuario
        ' to @idUsuario.
        parameters(0) = New CmdParameter("@idArea", id)
        parameters(1) = New CmdParameter("@idUsuario", idUsuario)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub
End Class
End Namespace
