' Manages the TipoImpacto catalogue and which impact types are selected in a company's
' RangoPerdidaEmpresa rows. Every method fetches its own IDataBase from LocalizadorAccesoDatos and
' returns plain DataSets or scalar results instead of typed datasets. GuardarTipoImpacto depends
' on ExisteTipoImpacto to avoid inserting a description twice. GuardaTipoImpactoSeleccionado sets
' the seleccion flag that TipoImpactoEnRangoPerdida and CriterioEnRangoPerdida later filter on
' (seleccion = 1).
Imports Com.Alvozo.AccesoDatos

Namespace ConfiguracionEmpresa
Public Class DaoTipoImpacto

    ''' <summary>
    ''' Returns every TipoImpacto row, unfiltered, in Tables(0) of a new DataSet.
    ''' </summary>
    Public Function ListarTipoImpacto() As DataSet
        Dim base As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim SQL As String = "SELECT * FROM TipoImpacto"
        Dim dstemp As New DataSet
        base.ExecuteQuery(dstemp, SQL, CommandType.Text)
        Return dstemp
    End Function

    ''' <summary>
    ''' Find-or-insert keyed on the exact descripcion. For example, if "Financiero" already exists
    ''' with id 3, "3" is returned and nothing is written, and detalleDescripcion is ignored.
    ''' Otherwise the row is inserted and the SCOPE_IDENTITY value from the same batch is returned.
    ''' </summary>
    Public Function GuardarTipoImpacto(ByVal descripcion As String, ByVal detalleDescripcion As String) As String

        Dim tipoImpacto As DataSet = ExisteTipoImpacto(descripcion)
        ' ExisteTipoImpacto always returns a DataSet whose Tables(0) has zero or more rows. A
        ' count above zero means this description is already stored.
        If tipoImpacto.Tables(0).Rows.Count > 0 Then
            Return tipoImpacto.Tables(0).Rows(0)("idTipoImpacto")
        Else
            Dim base As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim SQL As String = "INSERT INTO TipoImpacto (descripcion, detalleDescripcion) VALUES (@descripcion, @detalleDescripcion); " & _
                    "SELECT SCOPE_IDENTITY()"
            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@descripcion", descripcion)
            params(1) = New CmdParameter("@detalleDescripcion", detalleDescripcion)

            Return base.ExecuteScalar(SQL, CommandType.Text, params)
        End If
    End Function

    ''' <summary>
    ''' Overwrites both text columns of the row whose idTipoImpacto equals id. The value from
    ''' ExecuteNonQuery is handed back as a String.
    ''' </summary>
    Public Function ActualizarTipoImpacto(ByVal id As String, ByVal descripcion As String, ByVal detalleDescripcion As String) As String
        Dim base As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim SQL As String = "UPDATE TipoImpacto SET descripcion = @descripcion, detalleDescripcion = @detalleDescripcion WHERE idTipoImpacto = @id"
        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@descripcion", descripcion)
        params(1) = New CmdParameter("@id", id)
        params(2) = New CmdParameter("@detalleDescripcion", detalleDescripcion)

        Return base.ExecuteNonQuery(SQL, CommandType.Text, params)
    End Function

    Public Function ConsultarTipoImpactoPorNombre(ByVal nombre As String) As DataSet
        Dim base As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Prefix search: "Fin" matches "Financiero". An empty nombre becomes the pattern '%',
        ' which matches every non-null descripcion. Any % or _ inside nombre also acts as a LIKE
        ' wildcard.
        Dim SQL As String = "SELECT * FROM TipoImpacto WHERE descripcion LIKE @descripcion + '%'"
        Dim dstemp As New DataSet
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@descripcion", nombre)

        base.ExecuteQuery(dstemp, SQL, CommandType.Text, params)
        Return dstemp
    End Function

    ''' <summary>
    ''' Exact-match counterpart of ConsultarTipoImpactoPorNombre, used by GuardarTipoImpacto to
    ''' detect duplicates. The caller checks Tables(0).Rows.Count for existence.
    ''' </summary>
    Public Function ExisteTipoImpacto(ByVal nombre As String) As DataSet
        Dim base As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim SQL As String = "SELECT * FROM TipoImpacto WHERE descripcion = @descripcion "
        Dim dstemp As New DataSet
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@descripcion", nombre)

        base.ExecuteQuery(dstemp, SQL, CommandType.Text, params)
        Return dstemp
    End Function

    ''' <summary>
    ''' Keyed lookup; Tables(0) holds one row or none.
    ''' </summary>
    Public Function ConsultarTipoImpactoPorId(ByVal idTipoImpacto As Integer) As DataSet
        Dim base As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim SQL As String = "SELECT * FROM TipoImpacto WHERE idTipoImpacto = @idTipoImpacto "
        Dim dstemp As New DataSet
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idTipoImpacto", idTipoImpacto)

        base.ExecuteQuery(dstemp, SQL, CommandType.Text, params)
        Return dstemp
    End Function

    ''' <summary>
    ''' Deletes by key. A missing id simply affects zero rows and raises nothing here.
    ''' </summary>
    Public Sub EliminarTipoImpacto(ByVal idTipoImpacto As Integer)
        Dim base As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim SQL As String = "DELETE FROM TipoImpacto WHERE idTipoImpacto = @idTipoImpacto "
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idTipoImpacto", idTipoImpacto)

        base.ExecuteNonQuery(SQL, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' Sets the flag on every RangoPerdidaEmpresa row for this company and impact type, not just
    ''' one. A count of 0 means that pair has no ranges.
    ''' </summary>
    Public Function GuardaTipoImpactoSeleccionado(ByVal idEmpresa As Integer, ByVal idTipoImpacto As Integer, ByVal seleccion As Integer) As Integer
        Dim base As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim SQL As String = "UPDATE RangoPerdidaEmpresa SET seleccion = @seleccion WHERE idTipoImpacto = @idTipoImpacto AND idEmpresa = @idEmpresa"
        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@seleccion", seleccion)
        params(1) = New CmdParameter("@idTipoImpacto", idTipoImpacto)
        params(2) = New CmdParameter("@idEmpresa", idEmpresa)
        Dim numReg As Integer = base.ExecuteNonQuery(SQL, CommandType.Text, params)
        'devuelve el número de los registros afectados
        Return numReg
    End Function

    Public Function TipoImpactoEnRangoPerdida(ByVal idEmpresa As Integer) As DataSet
        Dim base As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' DISTINCT is needed because one impact type can appear in several ranges of the same
        ' company. Each type should be listed once, and only ranges flagged seleccion = 1 count.
        Dim SQL As String = "SELECT DISTINCT TipoImpacto.idTipoImpacto, TipoImpacto.descripcion FROM RangoPerdidaEmpresa INNER JOIN TipoImpacto ON TipoImpacto.idTipoImpacto = RangoPerdidaEmpresa.idTipoImpacto WHERE RangoPerdidaEmpresa.IdEmpresa = @idEmpresa AND RangoPerdidaEmpresa.seleccion = 1"
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idEmpresa", idEmpresa)
        Dim dstemp As New DataSet
        base.ExecuteQuery(dstemp, SQL, CommandType.Text, params)
        Return dstemp
    End Function

    Public Function CriterioEnRangoPerdida(ByVal idEmpresa As Integer, ByVal idTipoImpacto As Integer) As DataSet
        Dim base As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The joins keep only ranges whose Impacto belongs to the company's current method
        ' (Impacto.idMetodo = Empresa.idMetodo). Left(..., 150) cuts each description to at most
        ' 150 characters for display.
        Dim SQL As String = "SELECT RangoPerdidaEmpresa.idRango, Left(RangoPerdidaEmpresa.descripcion, 150) AS descripcion " & _
                            "FROM RangoPerdidaEmpresa INNER JOIN Empresa ON Empresa.idEmpresa = RangoPerdidaEmpresa.idEmpresa INNER JOIN Impacto ON Impacto.idImpacto = RangoPerdidaEmpresa.idImpacto AND Impacto.idMetodo = Empresa.idMetodo " & _
                            "WHERE RangoPerdidaEmpresa.idEmpresa = @idEmpresa AND RangoPerdidaEmpresa.idTipoImpacto = @idTipoImpacto AND RangoPerdidaEmpresa.seleccion = 1"
        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idEmpresa", idEmpresa)
        params(1) = New CmdParameter("@idTipoImpacto", idTipoImpacto)
        Dim dstemp As New DataSet
        base.ExecuteQuery(dstemp, SQL, CommandType.Text, params)
        Return dstemp
    End Function


End Class
End Namespace
