' Reads and creates TipoEmpresa rows through the typed DsTipoEmpresa dataset. Each query method
' gets its IDataBase from LocalizadorAccesoDatos, fills a plain DataSet, and merges the first
' result table into a fresh DsTipoEmpresa. GuardarTipoEmpresa instead uses the IDataBase the
' caller passes in. When the caller's row has id 0, the insert runs on that caller-supplied
' database, and the generated id is written back into the caller's row.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa

Namespace ConfiguracionEmpresa
Public Class DaoTipoEmpresa
    Implements IDaoTipoEmpresa

    ''' <summary>
    ''' Exact lookup by primary key. The returned dataset has zero rows when no TipoEmpresa matches,
    ''' or one row when it does.
    ''' </summary>
    Public Function ConsultarTipoEmpresasPoridTipoEmpresa(ByVal idTipoEmpresa As Integer) As LogicaNegocio.DsTipoEmpresa Implements IDaoTipoEmpresa.ConsultarTipoEmpresasPoridTipoEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim strSQL As String = "SELECT * FROM TipoEmpresa WHERE idTipoEmpresa = @idTipoEmpresa"
        Dim dsTipoEmpresa As New DsTipoEmpresa
        Dim dstemp As New DataSet
        Dim params(0) As CmdParameter

        params(0) = New CmdParameter("@idTipoEmpresa", idTipoEmpresa)

        ' ExecuteQuery fills dstemp with an untyped table. Merging Tables(0) copies its rows into
        ' the typed TblTipoEmpresa, so callers get strongly typed row access.
        db.ExecuteQuery(dstemp, strSQL, CommandType.Text, params)
        dsTipoEmpresa.TblTipoEmpresa.Merge(dstemp.Tables(0))
        Return dsTipoEmpresa
    End Function

    ''' <summary>
    ''' Only row 0 of tipoE is looked at. An id of 0 marks a new record and sends it to
    ''' InsertarTipoEmpresa. The database used is the caller's db, not one from the locator.
    ''' </summary>
    Public Function GuardarTipoEmpresa(ByVal tipoE As LogicaNegocio.DsTipoEmpresa, ByVal db As AccesoDatos.IDataBase) As Integer Implements IDaoTipoEmpresa.GuardarTipoEmpresa
        If tipoE.TblTipoEmpresa(0).idTipoEmpresa = 0 Then
            Return InsertarTipoEmpresa(tipoE, db)
        End If
    End Function

    ''' <summary>
    ''' Only nombreTipoEmpresa is sent; the key is left for the database to generate.
    ''' SCOPE_IDENTITY() runs in the same batch, so ExecuteScalar reads back the identity created by
    ''' this INSERT.
    ''' </summary>
    Private Function InsertarTipoEmpresa(ByVal tipoEmpresa As DsTipoEmpresa, ByVal db As IDataBase) As Integer
        Dim strSQL As String = "INSERT INTO TipoEmpresa (" & _
                                vbTab & "nombreTipoEmpresa) " & _
                               "VALUES(" & _
                                vbTab & "@nombreTipoEmpresa); " & _
                               "SELECT SCOPE_IDENTITY(); "
        Dim resultado As Integer, params(0) As CmdParameter
        params(0) = New CmdParameter("@nombreTipoEmpresa", tipoEmpresa.TblTipoEmpresa(0).nombreTipoEmpresa)
        resultado = db.ExecuteScalar(strSQL, CommandType.Text, params)
        ' The new key is written into the caller's row so the dataset matches the stored record.
        ' For example, if the database assigns 15, row 0 goes from 0 to 15 and 15 is returned.
        tipoEmpresa.TblTipoEmpresa(0).idTipoEmpresa = resultado
        Return resultado
    End Function

    ''' <summary>
    ''' Exact equality on the name, not a prefix match. An unknown name yields an empty
    ''' TblTipoEmpresa.
    ''' </summary>
    Public Function ConsultarTipoEmpresasPornombreTipoEmpresa(ByVal nombreTipoEmpresa As String) As LogicaNegocio.DsTipoEmpresa Implements IDaoTipoEmpresa.ConsultarTipoEmpresasPornombreTipoEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim strSQL As String = "SELECT * FROM TipoEmpresa WHERE nombreTipoEmpresa = @nombreTipoEmpresa"
        Dim dsTipoEmpresa As New DsTipoEmpresa
        Dim dstemp As New DataSet
        Dim params(0) As CmdParameter

        params(0) = New CmdParameter("@nombreTipoEmpresa", nombreTipoEmpresa)

        db.ExecuteQuery(dstemp, strSQL, CommandType.Text, params)
        dsTipoEmpresa.TblTipoEmpresa.Merge(dstemp.Tables(0))
        Return dsTipoEmpresa
    End Function

    ''' <summary>
    ''' No filter is applied, so every TipoEmpresa row is loaded into the typed table.
    ''' </summary>
    Public Function ConsultarTipoEmpresa() As DsTipoEmpresa Implements IDaoTipoEmpresa.ConsultarTipoEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim strSQL As String = "SELECT * FROM TIPOEMPRESA"
        Dim temp As DsTipoEmpresa = New DsTipoEmpresa
        Dim dstemp As New DataSet
        db.ExecuteQuery(dstemp, strSQL, CommandType.Text)
        temp.TblTipoEmpresa.Merge(dstemp.Tables(0))
        Return temp
    End Function

End Class
End Namespace
