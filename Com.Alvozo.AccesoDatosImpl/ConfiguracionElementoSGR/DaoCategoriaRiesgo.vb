' Stores and reads risk-category rows (table CategoriaRiesgo) with parameterized SQL text
' commands, and copies every query result into a new typed DsCategoriaRiesgo or DsModRiesgo.
' GuardarCategoriaRiesgo and EliminarCategoriaRiesgo take an IDataBase from the caller. The other
' methods get their own IDataBase from LocalizadorAccesoDatos. GuardarCategoriaRiesgo picks
' between insert and update by looking at the id of the first row only. Insert and update share
' one mapping: a zero idModRiesgo, a zero provision or an empty codigo is written as NULL. Several
' queries turn NULL back into 0 or an empty string. The two counting methods report how many
' EstudioCategoria and RiesgoAmenaza rows reference a category id.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
Public Class DaoCategoriaRiesgo
    Implements IDaoCategoriaRiesgo

#Region "Métodos Guardar"

    ''' <summary>
    ''' Only row 0 of TblCategoriaRiesgo is read, so an empty table fails at the index and any
    ''' further rows are ignored. Traced cases: a null id goes to insert, an id of 0 or a negative
    ''' id also goes to insert, and id 5 goes to update, which returns 5.
    ''' </summary>
    Public Function GuardarCategoriaRiesgo(ByVal categoriaRiesgo As DsCategoriaRiesgo, ByVal db As IDataBase) As Integer _
                            Implements IDaoCategoriaRiesgo.GuardarCategoriaRiesgo
        'Si es el mismo Id, entonces guardar
        If Not categoriaRiesgo.TblCategoriaRiesgo(0).IsidCategoriaRiesgoNull Then
            ' The null check must come before this read, because reading a typed column whose
            ' value is DBNull throws; a new row with no id therefore never reaches this property.
            If categoriaRiesgo.TblCategoriaRiesgo(0).idCategoriaRiesgo > 0 Then
                Return ActualizarCategoriaRiesgo(categoriaRiesgo, db)
            Else
                Return InsertarCategoriaRiesgo(categoriaRiesgo, db)
            End If
        Else
            Return InsertarCategoriaRiesgo(categoriaRiesgo, db)
        End If
    End Function

    ''' <summary>
    ''' SELECT SCOPE_IDENTITY() runs in the same batch as the INSERT, so ExecuteScalar returns the
    ''' identity generated by this insert. That value is written back into the row, so the caller's
    ''' dataset holds the new key and a second save of the same row goes to the update branch.
    ''' </summary>
    Private Function InsertarCategoriaRiesgo(ByVal categoriaRiesgo As DsCategoriaRiesgo, ByVal db As IDataBase) _
                                                        As Integer
        Dim idGenerado As Integer
        Dim sqlCommand As String = "INSERT INTO CategoriaRiesgo (" & _
        "	idEmpresa," & _
        "	idModRiesgo," & _
        "	descripcionCategoria," & _
        "	detalleCategoria," & _
        "	codigo, idUsuario, provision, saldoProvision" & _
        ") VALUES(" & _
        "	@idEmpresa," & _
        "	@idModRiesgo," & _
        "	@descripcionCategoria," & _
        "	@detalleCategoria," & _
        "	@codigo, @idUsuario, @provision, @saldoProvision); SELECT SCOPE_IDENTITY();"
        ' In VB the bound is the upper index, so (7) gives eight slots, 0 to 7, one for each
        ' parameter in the statement.
        Dim paramArr(7) As CmdParameter
        paramArr(0) = New CmdParameter("@idEmpresa", categoriaRiesgo.TblCategoriaRiesgo(0).idEmpresa)
        ' A zero idModRiesgo is stored as NULL. The queries that use ISNULL(c.idModRiesgo,0) map
        ' it back to 0, so zero round-trips as "no modality".
        If categoriaRiesgo.TblCategoriaRiesgo(0).idModRiesgo = 0 Then
            paramArr(1) = New CmdParameter("@idModRiesgo", DBNull.Value)
        Else
            paramArr(1) = New CmdParameter("@idModRiesgo", categoriaRiesgo.TblCategoriaRiesgo(0).idModRiesgo)
        End If
        paramArr(2) = New CmdParameter("@descripcionCategoria", categoriaRiesgo.TblCategoriaRiesgo(0).descripcionCategoria)
        paramArr(3) = New CmdParameter("@detalleCategoria", categoriaRiesgo.TblCategoriaRiesgo(0).detalleCategoria)
        ' An empty codigo is stored as NULL. ConsultarCategoriaPoridEmpresaAndCodigo compares with
        ' =, which never matches NULL, so these rows cannot be found by code.
        If categoriaRiesgo.TblCategoriaRiesgo(0).codigo = "" Then
            paramArr(4) = New CmdParameter("@codigo", DBNull.Value)
        Else
            paramArr(4) = New CmdParameter("@codigo", categoriaRiesgo.TblCategoriaRiesgo(0).codigo)
        End If
        paramArr(5) = New CmdParameter("@idUsuario", categoriaRiesgo.TblCategoriaRiesgo(0).idUsuario)
        ' A zero provision nulls both columns, whatever saldoProvision holds. Example: provision 0
        ' with saldoProvision 150 writes NULL into both.
        If categoriaRiesgo.TblCategoriaRiesgo(0).provision = 0 Then
            paramArr(6) = New CmdParameter("@provision", DBNull.Value)
            paramArr(7) = New CmdParameter("@saldoProvision", DBNull.Value)
        Else
            paramArr(6) = New CmdParameter("@provision", categoriaRiesgo.TblCategoriaRiesgo(0).provision)
            paramArr(7) = New CmdParameter("@saldoProvision", categoriaRiesgo.TblCategoriaRiesgo(0).saldoProvision)
        End If
        ' The scalar result is converted to Integer on assignment.
        idGenerado = db.ExecuteScalar(sqlCommand, CommandType.Text, paramArr)
        categoriaRiesgo.TblCategoriaRiesgo(0).idCategoriaRiesgo = idGenerado
        Return idGenerado
    End Function

    ''' <summary>
    ''' Overwrites all eight data columns from row 0 with the same NULL mapping as the insert, so
    ''' both paths store a row the same way. The result of ExecuteCommand is not checked: if no row
    ''' has this id, nothing changes and the id is still returned.
    ''' </summary>
    Private Function ActualizarCategoriaRiesgo(ByVal categoriaRiesgo As DsCategoriaRiesgo, ByVal db As IDataBase) _
                                                            As Integer
        Dim sqlCommand As String = "UPDATE CategoriaRiesgo SET " & _
            "idEmpresa = @idEmpresa, " & _
            "idModRiesgo = @idModRiesgo, " & _
            "descripcionCategoria = @descripcionCategoria, " & _
            "detalleCategoria = @detalleCategoria, " & _
            "codigo = @codigo, " & _
            "idUsuario = @idUsuario, " & _
            "provision = @provision, " & _
            "saldoProvision = @saldoProvision " & _
            "WHERE idCategoriaRiesgo = @idCategoriaRiesgo"
        ' Nine slots, 0 to 8: the key plus the eight columns being set.
        Dim paramArr(8) As CmdParameter
        paramArr(0) = New CmdParameter("@idCategoriaRiesgo", categoriaRiesgo.TblCategoriaRiesgo(0).idCategoriaRiesgo)
        paramArr(1) = New CmdParameter("@idEmpresa", categoriaRiesgo.TblCategoriaRiesgo(0).idEmpresa)
        If categoriaRiesgo.TblCategoriaRiesgo(0).idModRiesgo = 0 Then
            paramArr(2) = New CmdParameter("@idModRiesgo", DBNull.Value)
        Else
            paramArr(2) = New CmdParameter("@idModRiesgo", categoriaRiesgo.TblCategoriaRiesgo(0).idModRiesgo)
        End If
        paramArr(3) = New CmdParameter("@descripcionCategoria", categoriaRiesgo.TblCategoriaRiesgo(0).descripcionCategoria)
        paramArr(4) = New CmdParameter("@detalleCategoria", categoriaRiesgo.TblCategoriaRiesgo(0).detalleCategoria)
        If categoriaRiesgo.TblCategoriaRiesgo(0).codigo = "" Then
            paramArr(5) = New CmdParameter("@codigo", DBNull.Value)
        Else
            paramArr(5) = New CmdParameter("@codigo", categoriaRiesgo.TblCategoriaRiesgo(0).codigo)
        End If
        paramArr(6) = New CmdParameter("@idUsuario", categoriaRiesgo.TblCategoriaRiesgo(0).idUsuario)
        If categoriaRiesgo.TblCategoriaRiesgo(0).provision = 0 Then
            paramArr(7) = New CmdParameter("@provision", DBNull.Value)
            paramArr(8) = New CmdParameter("@saldoProvision", DBNull.Value)
        Else
            paramArr(7) = New CmdParameter("@provision", categoriaRiesgo.TblCategoriaRiesgo(0).provision)
            paramArr(8) = New CmdParameter("@saldoProvision", categoriaRiesgo.TblCategoriaRiesgo(0).saldoProvision)
        End If
        db.ExecuteCommand(sqlCommand, CommandType.Text, paramArr)
        Return categoriaRiesgo.TblCategoriaRiesgo(0).idCategoriaRiesgo
    End Function

#End Region

#Region "Métodos Consultar"

    ''' <summary>
    ''' The LEFT OUTER JOIN keeps categories that have no modality. ISNULL turns a missing modality
    ''' into 0 and a missing modality name into an empty string. This is the only query here that
    ''' also returns provision and saldoProvision. An unknown id yields a dataset with zero rows.
    ''' </summary>
    Public Function ConsultarCategoriaRiesgoPoridCategoriaRiesgo(ByVal idCategoriaRiesgo As Integer) _
                                                As DsCategoriaRiesgo _
                                                Implements IDaoCategoriaRiesgo.ConsultarCategoriaRiesgoPoridCategoriaRiesgo
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sqlCommand As String = "SELECT c.idCategoriaRiesgo ,ISNULL(c.idModRiesgo,0) AS " & _
        " idModRiesgo, c.idEmpresa, c.descripcionCategoria,c.detalleCategoria, ISNULL(m.nombreModalidad,'') AS " & _
        " nombreModalidad, c.codigo, c.provision, c.saldoProvision FROM CategoriaRiesgo c LEFT OUTER JOIN ModRiesgo m " & _
        "   ON m.idModRiesgo = c.idModRiesgo WHERE c.idCategoriaRiesgo = @idCategoriaRiesgo"
        Dim tblCategoriaRiesgo As New DsCategoriaRiesgo
        Dim dataSet As New DataSet
        Dim paramArr(0) As CmdParameter
        paramArr(0) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
        db.ExecuteQuery(dataSet, sqlCommand, CommandType.Text, paramArr)
        ' Merge copies the untyped result rows into the typed table, which callers then read
        ' through typed properties.
        tblCategoriaRiesgo.TblCategoriaRiesgo.Merge(dataSet.Tables(0))
        Return tblCategoriaRiesgo
    End Function

    ''' <summary>
    ''' The comma join with c.idModRiesgo = m.idModRiesgo is an inner join, so categories with a
    ''' NULL modality never appear. Passing 0 returns no rows, because 0 is stored as NULL and not
    ''' as 0.
    ''' </summary>
    Public Function ConsultarCategoriaRiesgoPoridModRiesgoAndPoridEmpresa(ByVal idModRiesgo As Integer, ByVal idEmpresa As Integer) _
                                            As DsCategoriaRiesgo _
                                            Implements IDaoCategoriaRiesgo.ConsultarCategoriaRiesgoPoridModRiesgoAndPoridEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sqlCommand As String = "SELECT c.idCategoriaRiesgo ,c.idModRiesgo AS " & _
        " idModRiesgo, c.idEmpresa, c.descripcionCategoria, c.detalleCategoria, m.nombreModalidad AS " & _
        " nombreModalidad, c.codigo FROM CategoriaRiesgo c, ModRiesgo m WHERE c.idModRiesgo = @idModRiesgo and c.idModRiesgo = m.idModRiesgo and c.idEmpresa = @idEmpresa "
        Dim tblCategoriaRiesgo As New DsCategoriaRiesgo
        Dim dataSet As New DataSet
        Dim paramArr(1) As CmdParameter
        paramArr(0) = New CmdParameter("@idModRiesgo", idModRiesgo)
        paramArr(1) = New CmdParameter("@idEmpresa", idEmpresa)
        db.ExecuteQuery(dataSet, sqlCommand, CommandType.Text, paramArr)
        tblCategoriaRiesgo.TblCategoriaRiesgo.Merge(dataSet.Tables(0))
        Return tblCategoriaRiesgo
    End Function

    ''' <summary>
    ''' Matches on modality, exact description and company. It finds rows that would collide with a
    ''' given combination.
    ''' </summary>
    Public Function ConsultarCategoriaRiesgoPoridModRiesgoAnddescripcionCategoriaAndidEmpresa(ByVal idModRiesgo As Integer, _
     ByVal descripcionCategoria As String, ByVal idEmpresa As Integer) As DsCategoriaRiesgo _
                                            Implements IDaoCategoriaRiesgo.ConsultarCategoriaRiesgoPoridModRiesgoAnddescripcionCategoriaAndidEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Equality never matches NULL, so the IS NULL branch is what lets a NULL parameter find
        ' rows with a NULL modality.
        Dim sqlCommand As String = "SELECT * FROM CategoriaRiesgo WHERE (idModRiesgo = @idModRiesgo OR (idModRiesgo IS NULL AND @idModRiesgo IS NULL)) AND " & _
                                    "descripcionCategoria = @descripcionCategoria  AND idEmpresa = @idEmpresa "
        Dim tblCategoriaRiesgo As New DsCategoriaRiesgo
        Dim dataSet As New DataSet
        Dim paramArr(2) As CmdParameter
        ' Zero maps to DBNull here in the same way as on insert. Example: idModRiesgo 0 finds
        ' categories stored without a modality, while idModRiesgo 3 finds only rows whose modality
        ' is 3.
        If idModRiesgo = 0 Then
            paramArr(0) = New CmdParameter("@idModRiesgo", DBNull.Value)
        Else
            paramArr(0) = New CmdParameter("@idModRiesgo", idModRiesgo)
        End If
        paramArr(1) = New CmdParameter("@descripcionCategoria", descripcionCategoria)
        paramArr(2) = New CmdParameter("@idEmpresa", idEmpresa)
        db.ExecuteQuery(dataSet, sqlCommand, CommandType.Text, paramArr)
        tblCategoriaRiesgo.TblCategoriaRiesgo.Merge(dataSet.Tables(0))
        Return tblCategoriaRiesgo
    End Function

    ''' <summary>
    ''' Lists every category of a company, with its modality name and company name. The join to
    ''' Empresa is inner, so a category whose idEmpresa has no Empresa row is left out. Missing
    ''' modalities become 0 and an empty string, as in the query by id.
    ''' </summary>
    Public Function ConsultarCategoriaRiesgoPoridEmpresa(ByVal idEmpresa As Integer) As DsCategoriaRiesgo _
                                                    Implements IDaoCategoriaRiesgo.ConsultarCategoriaRiesgoPoridEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sqlCommand As String = "SELECT c.idCategoriaRiesgo ,ISNULL(c.idModRiesgo,0) AS " & _
        " idModRiesgo, c.idEmpresa, c.descripcionCategoria,c.detalleCategoria, ISNULL(m.nombreModalidad,'') AS " & _
        " nombreModalidad, c.codigo, e.nombreEmpresa FROM CategoriaRiesgo c LEFT OUTER JOIN ModRiesgo m " & _
        "   ON m.idModRiesgo = c.idModRiesgo JOIN Empresa e    ON e.idEmpresa = c.idEmpresa " & _
        "WHERE c.idEmpresa = @idEmpresa"
        Dim tblCategoriaRiesgo As New DsCategoriaRiesgo
        Dim dataSet As New DataSet
        Dim paramArr(0) As CmdParameter
        paramArr(0) = New CmdParameter("@idEmpresa", idEmpresa)
        db.ExecuteQuery(dataSet, sqlCommand, CommandType.Text, paramArr)
        tblCategoriaRiesgo.TblCategoriaRiesgo.Merge(dataSet.Tables(0))
        Return tblCategoriaRiesgo
    End Function

#End Region

#Region "Métodos Eliminar"

    ''' <summary>
    ''' Deletes by key through the caller's database. It checks no references itself; the two
    ''' counting methods below report how many EstudioCategoria and RiesgoAmenaza rows still point
    ''' at an id.
    ''' </summary>
    Public Sub EliminarCategoriaRiesgo(ByVal id As Integer, ByVal db As IDataBase) _
                                            Implements IDaoCategoriaRiesgo.EliminarCategoriaRiesgo
        Dim sqlCommand As String = "DELETE FROM CategoriaRiesgo WHERE idCategoriaRiesgo = @idCategoriaRiesgo"
        Dim paramArr(0) As CmdParameter
        paramArr(0) = New CmdParameter("@idCategoriaRiesgo", id)
        db.ExecuteCommand(sqlCommand, CommandType.Text, paramArr)
    End Sub

    ''' <summary>
    ''' Método que determina si existe alguna caracerística con la categoría de riesgo en estudio.
    ''' </summary>
    ''' <param name="id">Id de la categoria de riesgo</param>
    ''' <returns>Número de características que están con la categoría de riesgo </returns>
    Public Function ContarCategoriaRiesgoEnEstudioCategoria(ByVal id As Integer) As Integer _
                                                Implements IDaoCategoriaRiesgo.ContarCategoriaRiesgoEnEstudioCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sqlCommand As String = "SELECT COUNT(*) FROM EstudioCategoria WHERE idCategoriaRiesgo = @idCategoriaRiesgo"
        Dim paramArr(0) As CmdParameter
        paramArr(0) = New CmdParameter("@idCategoriaRiesgo", id)
        ' COUNT(*) always returns one value, which is 0 when no study row references the id, and
        ' it is converted to Integer on return.
        Return db.ExecuteScalar(sqlCommand, CommandType.Text, paramArr)
    End Function

    ''' <summary>
    ''' Método que determina si existe algún registro de la categoría de riesgo con riesgo analisado por amenaza.
    ''' </summary>
    ''' <param name="id">Id de la categoria de riesgo</param>
    ''' <returns>Número de registros que tiene de la categoría de riesgo</returns>
    Public Function ContarCategoriaRiesgoEnRiesgoAmenaza(ByVal id As Integer) As Integer Implements _
                                        IDaoCategoriaRiesgo.ContarCategoriaRiesgoEnRiesgoAmenaza
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sqlCommand As String = _
            "SELECT COUNT(*) FROM RiesgoAmenaza WHERE idCategoriaRiesgo = @idCategoriaRiesgo"
        Dim paramArr(0) As CmdParameter
        paramArr(0) = New CmdParameter("@idCategoriaRiesgo", id)
        ' Returns 0 when no RiesgoAmenaza row uses the id.
        Return db.ExecuteScalar(sqlCommand, CommandType.Text, paramArr)
    End Function

#End Region

#Region "Metodos Existen"

    ''' <summary>
    ''' This is a contains search, not an exact match: the description is wrapped in %, so "Alto"
    ''' also matches "Muy Alto". Characters such as % or _ in the input act as LIKE patterns.
    ''' </summary>
    Public Function ConsultarCategoriaPoridEmpresaAnddescripcionCategoria _
                        (ByVal idEmpresa As Integer, ByVal descripcionCategoria As String) As DsCategoriaRiesgo _
                        Implements IDaoCategoriaRiesgo.ConsultarCategoriaPoridEmpresaAnddescripcionCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sqlCommand As String = "SELECT * FROM CategoriaRiesgo WHERE idEmpresa = @idEmpresa  AND " & _
                                     "descripcionCategoria like @descripcionCategoria "
        Dim tblCategoriaRiesgo As New DsCategoriaRiesgo
        Dim dataSet As New DataSet
        Dim paramArr(1) As CmdParameter
        paramArr(0) = New CmdParameter("@idEmpresa", idEmpresa)
        paramArr(1) = New CmdParameter("@descripcionCategoria", "%" + descripcionCategoria + "%")
        db.ExecuteQuery(dataSet, sqlCommand, CommandType.Text, paramArr)
        tblCategoriaRiesgo.TblCategoriaRiesgo.Merge(dataSet.Tables(0))
        Return tblCategoriaRiesgo
    End Function

    ''' <summary>
    ''' Same columns and NULL handling as the query by id, minus provision and saldoProvision. A row
    ''' is returned only when the category belongs to the given company, so a mismatched pair yields
    ''' zero rows.
    ''' </summary>
    Public Function ConsultarCategoriaRiesgoPoridCategoriaRiesgoAndPoridEmpresa(ByVal idCategoriaRiesgo As Integer, _
        ByVal idEmpresa As Integer) Implements IDaoCategoriaRiesgo.ConsultarCategoriaRiesgoPoridCategoriaRiesgoAndPoridEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sqlCommand As String = "SELECT c.idCategoriaRiesgo ,ISNULL(c.idModRiesgo,0) AS  idModRiesgo, c.idEmpresa, c.descripcionCategoria, " & _
        "c.detalleCategoria, ISNULL(m.nombreModalidad,'') AS  nombreModalidad, c.codigo " & _
        "FROM CategoriaRiesgo c LEFT OUTER JOIN ModRiesgo m ON m.idModRiesgo = c.idModRiesgo " & _
        "WHERE c.idCategoriaRiesgo = @idCategoriaRiesgo and c.idEmpresa = @idEmpresa "
        Dim tblCategoriaRiesgo As New DsCategoriaRiesgo
        Dim dataSet As New DataSet
        Dim paramArr(1) As CmdParameter
        paramArr(0) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
        paramArr(1) = New CmdParameter("@idEmpresa", idEmpresa)
        db.ExecuteQuery(dataSet, sqlCommand, CommandType.Text, paramArr)
        tblCategoriaRiesgo.TblCategoriaRiesgo.Merge(dataSet.Tables(0))
        Return tblCategoriaRiesgo
    End Function

    ''' <summary>
    ''' Loads every risk modality of the company into a typed DsModRiesgo, using the same merge
    ''' pattern as the category queries.
    ''' </summary>
    Public Function ConsultarModRiesgos(ByVal idEmpresa As Integer) As DsModRiesgo Implements IDaoCategoriaRiesgo.ConsultarModRiesgos
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sqlCommand As String = "SELECT * FROM ModRiesgo WHERE idEmpresa = @idEmpresa"
        Dim tblModRiesgo As New DsModRiesgo
        Dim dataSet As New DataSet
        Dim paramArr(0) As CmdParameter
        paramArr(0) = New CmdParameter("@idEmpresa", idEmpresa)
        db.ExecuteQuery(dataSet, sqlCommand, CommandType.Text, paramArr)
        tblModRiesgo.TblModRiesgo.Merge(dataSet.Tables(0))
        Return tblModRiesgo
    End Function

#End Region

#Region "Metodos Existen"

    ''' <summary>
    ''' Exact match on code within a company. A category saved with an empty code holds NULL and is
    ''' never found. Passing an empty string matches only rows that store an empty string, and the
    ''' insert and update in this class never store one.
    ''' </summary>
    Public Function ConsultarCategoriaPoridEmpresaAndCodigo _
                        (ByVal idEmpresa As Integer, ByVal codigo As String) As DsCategoriaRiesgo _
                        Implements IDaoCategoriaRiesgo.ConsultarCategoriaPoridEmpresaAndCodigo
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sqlCommand As String = "SELECT * FROM CategoriaRiesgo WHERE idEmpresa = @idEmpresa  AND " & _
                                     "codigo = @codigo "
        Dim tblCategoriaRiesgo As New DsCategoriaRiesgo
        Dim dataSet As New DataSet
        Dim paramArr(1) As CmdParameter
        paramArr(0) = New CmdParameter("@idEmpresa", idEmpresa)
        paramArr(1) = New CmdParameter("@codigo", codigo)
        db.ExecuteQuery(dataSet, sqlCommand, CommandType.Text, paramArr)
        tblCategoriaRiesgo.TblCategoriaRiesgo.Merge(dataSet.Tables(0))
        Return tblCategoriaRiesgo
    End Function

#End Region

    ''' <summary>
    ''' Actualiza el idUsuario de quien modificó por última vez la categoria de Riesgo antes de ser eliminada. 
    ''' Para poder inncluirlo en la auditoria Delete
    ''' </summary>
    ''' <param name="id">id de la categoria de riesgo</param>
    ''' <param name="idUsuario">Id del usuario que está eliminando la categoria de Riesgo</param>
    Public Sub ActualizarUsuarioParaEliminacionDeCategoria(ByVal id As Integer, ByVal idUsuario As Integer) _
             Implements IDaoCategoriaRiesgo.ActualizarUsuarioParaEliminacionDeCategoria

        ' This method gets its own database from the locator instead of taking the caller's, and
        ' it changes only idUsuario. For the value to land, it has to run while the row still
        ' exists, that is, before EliminarCategoriaRiesgo.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sqlCommand As String = "UPDATE CategoriaRiesgo SET idUsuario = @idUsuario WHERE idCategoriaRiesgo = @idCategoriaRiesgo"
        Dim paramArr(1) As CmdParameter
        paramArr(0) = New CmdParameter("@idCategoriaRiesgo", id)
        paramArr(1) = New CmdParameter("@idUsuario", idUsuario)
        db.ExecuteCommand(sqlCommand, CommandType.Text, paramArr)
    End Sub

    ''' <summary>
    ''' Actualiza el Saldo de dine ro correspondiente la categoria
    ''' </summary>
    ''' <param name="idCategoriaRiesgo">Id de la categoria de riesgo</param>
    ''' <param name="saldoProvision">Nuevo valor para el saldo</param>
    Public Sub ActualizarSaldoProvisionDeCategoria(ByVal idCategoriaRiesgo As Integer, ByVal saldoProvision As Decimal) _
    Implements IDaoCategoriaRiesgo.ActualizarSaldoProvisionDeCategoria

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Changes only saldoProvision and leaves provision alone. A category whose provision was
        ' stored as NULL can therefore end up with a non-null balance.
        Dim sqlCommand As String = "UPDATE CategoriaRiesgo SET saldoProvision = @saldoProvision WHERE idCategoriaRiesgo = @idCategoriaRiesgo"
        Dim paramArr(1) As CmdParameter
        paramArr(0) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
        paramArr(1) = New CmdParameter("@saldoProvision", saldoProvision)
        db.ExecuteCommand(sqlCommand, CommandType.Text, paramArr)
    End Sub

End Class
End Namespace
