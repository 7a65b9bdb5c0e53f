' Stores per-company TipoMacroproceso rows through the typed DsTipoMacroproceso dataset. Query
' methods fetch their own IDataBase from LocalizadorAccesoDatos. GuardarTipoMacroproceso and
' EliminarTipoProceso run on the caller's IDataBase. GuardarTipoMacroproceso reads row 0 of the
' dataset and picks insert or update from its IDTIPOMACRO value. ContarTiposProcesoEnEstudio
' reports how many Estudio rows reference a type, a count callers can read before deleting.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa

Namespace ConfiguracionEmpresa
Public Class DaoTipoMacroproceso
    Implements IDaoTipoMacroproceso

    ''' <summary>
    ''' Returns the typed table itself, not the enclosing dataset. It holds only the types belonging
    ''' to idEmpresa, or no rows if the company has none.
    ''' </summary>
    Public Function ConsultarTipoMacroproceso(ByVal idEmpresa As Integer) As LogicaNegocio.DsTipoMacroproceso.TblTipoMacroprocesoDataTable Implements IDaoTipoMacroproceso.ConsultarTipoMacroproceso
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim strSQL As String = "SELECT * FROM TipoMacroproceso WHERE idEmpresa = @idEmpresa "
        Dim dsTipoMacroproceso As New DsTipoMacroproceso
        Dim dstemp As New DataSet
        Dim params(0) As CmdParameter

        params(0) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(dstemp, strSQL, CommandType.Text, params)
        dsTipoMacroproceso.TblTipoMacroproceso.Merge(dstemp.Tables(0))
        Return dsTipoMacroproceso.TblTipoMacroproceso
    End Function

    ''' <summary>
    ''' Only row 0 is used. A null or non-positive IDTIPOMACRO, such as 0 or -1, means a new record
    ''' and goes to InsertarTipoProceso. A positive value such as 7 updates the existing row with
    ''' that key.
    ''' </summary>
    Public Function GuardarTipoMacroproceso(ByVal tipoMacroproceso As LogicaNegocio.DsTipoMacroproceso, ByVal db As AccesoDatos.IDataBase) As Integer Implements IDaoTipoMacroproceso.GuardarTipoMacroproceso
        If Not tipoMacroproceso.TblTipoMacroproceso(0).IsIDTIPOMACRONull Then
            If tipoMacroproceso.TblTipoMacroproceso(0).IDTIPOMACRO > 0 Then
                Return ActualizarTipoMacroproceso(tipoMacroproceso, db)
            Else
                Return InsertarTipoProceso(tipoMacroproceso, db)
            End If
        Else
            Return InsertarTipoProceso(tipoMacroproceso, db)
        End If

    End Function

    Public Function InsertarTipoProceso(ByVal tipoMacroproceso As LogicaNegocio.DsTipoMacroproceso, ByVal db As AccesoDatos.IDataBase) As Integer Implements IDaoTipoMacroproceso.InsertarTipoProceso
        ' SCOPE_IDENTITY() in the same batch returns the key generated by this INSERT. That key is
        ' then copied into row 0 so the caller's dataset carries the new id.
        Dim strSQL As String = "INSERT INTO TipoMacroproceso (nombreTipo,idEmpresa) VALUES(@nombreTipo,@idEmpresa) SELECT SCOPE_IDENTITY();"
        Dim params(1) As CmdParameter
        Dim resultado As Integer

        params(0) = New CmdParameter("@nombreTipo", tipoMacroproceso.TblTipoMacroproceso(0).NOMBRETIPO)
        params(1) = New CmdParameter("@idEmpresa", tipoMacroproceso.TblTipoMacroproceso(0).idEmpresa)
        resultado = db.ExecuteScalar(strSQL, CommandType.Text, params)
        tipoMacroproceso.TblTipoMacroproceso(0).IDTIPOMACRO = resultado

        Return resultado
    End Function

    ''' <summary>
    ''' Rewrites idEmpresa and nombreTipo for the row keyed by IDTIPOMACRO. The existing key is
    ''' returned unchanged, whatever number of rows the command touched.
    ''' </summary>
    Private Function ActualizarTipoMacroproceso(ByVal tipoMacroproceso As LogicaNegocio.DsTipoMacroproceso, ByVal db As AccesoDatos.IDataBase) As Integer
        Dim strSQL As String = "UPDATE TipoMacroproceso " & _
                        "SET idEmpresa = @idEmpresa, " & _
                        " nombreTipo = @nombreTipo " & _
                        " WHERE idTipoMacro = @idTipoMacro"
        Dim params(2) As CmdParameter

        params(0) = New CmdParameter("@nombreTipo", tipoMacroproceso.TblTipoMacroproceso(0).NOMBRETIPO)
        params(1) = New CmdParameter("@idEmpresa", tipoMacroproceso.TblTipoMacroproceso(0).idEmpresa)
        params(2) = New CmdParameter("@idTipoMacro", tipoMacroproceso.TblTipoMacroproceso(0).IDTIPOMACRO)
        db.ExecuteCommand(strSQL, CommandType.Text, params)

        Return tipoMacroproceso.TblTipoMacroproceso(0).IDTIPOMACRO
    End Function

    ''' <summary>
    ''' Only the name and idEmpresa from row 0 are used as the filter. The same name can therefore
    ''' exist under different companies, and the result holds only matches for this one.
    ''' </summary>
    Public Function ObtenerTipoMacroprocesoPorNombre(ByVal tipoMacroproceso As LogicaNegocio.DsTipoMacroproceso) As LogicaNegocio.DsTipoMacroproceso Implements IDaoTipoMacroproceso.ObtenerTipoMacroprocesoPorNombre
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim strSQL As String = "SELECT * FROM TipoMacroproceso WHERE nombreTipo = @nombreTipo AND idEmpresa = @idEmpresa"
        Dim dsTipoMacroproceso As New DsTipoMacroproceso
        Dim dstemp As New DataSet
        Dim params(1) As CmdParameter

        params(0) = New CmdParameter("@idEmpresa", tipoMacroproceso.TblTipoMacroproceso(0).idEmpresa)
        params(1) = New CmdParameter("@nombreTipo", tipoMacroproceso.TblTipoMacroproceso(0).NOMBRETIPO)

        db.ExecuteQuery(dstemp, strSQL, CommandType.Text, params)
        dsTipoMacroproceso.TblTipoMacroproceso.Merge(dstemp.Tables(0))
        Return dsTipoMacroproceso
    End Function


    ''' <summary>
    ''' Keyed lookup; the returned dataset's table has one row or none.
    ''' </summary>
    Public Function ConsultarTipoMacroprocesosPoridTipoMacro(ByVal idTipoMacro As Integer) As LogicaNegocio.DsTipoMacroproceso Implements IDaoTipoMacroproceso.ConsultarTipoMacroprocesosPoridTipoMacro
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim strSQL As String = "SELECT * FROM TipoMacroproceso WHERE idTipoMacro = @idTipoMacro"
        Dim dsTipoMacroproceso As New DsTipoMacroproceso
        Dim dstemp As New DataSet
        Dim params(0) As CmdParameter

        params(0) = New CmdParameter("@idTipoMacro", idTipoMacro)

        db.ExecuteQuery(dstemp, strSQL, CommandType.Text, params)
        dsTipoMacroproceso.TblTipoMacroproceso.Merge(dstemp.Tables(0))
        Return dsTipoMacroproceso
    End Function

    ''' <summary>
    ''' Counts Estudio rows whose idTipoMacroproceso points at this type. A result above zero means
    ''' studies still use it; EliminarTipoProceso does not check this itself.
    ''' </summary>
    Public Function ContarTiposProcesoEnEstudio(ByVal idTipoProceso As Integer) As Integer Implements IDaoTipoMacroproceso.ContarTiposProcesoEnEstudio
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim strSQL As String = "SELECT COUNT(*) FROM Estudio WHERE idTipoMacroproceso = @idTipoProceso"
        Dim numero As Integer
        Dim params(0) As CmdParameter

        params(0) = New CmdParameter("@idTipoProceso", idTipoProceso)

        numero = db.ExecuteScalar(strSQL, CommandType.Text, params)

        Return numero
    End Function

    ''' <summary>
    ''' Deletes by the idTipoMacro key using the caller's db. It performs no reference check of its
    ''' own, so any check against ContarTiposProcesoEnEstudio must happen before this call.
    ''' </summary>
    Public Sub EliminarTipoProceso(ByVal idTipoProceso As Integer, ByVal db As AccesoDatos.IDataBase) Implements IDaoTipoMacroproceso.EliminarTipoProceso
        Dim strSQL As String = "DELETE FROM TipoMacroproceso WHERE idTipoMacro = @idTipoProceso"
        Dim params(0) As CmdParameter

        params(0) = New CmdParameter("@idTipoProceso", idTipoProceso)

        db.ExecuteCommand(strSQL, CommandType.Text, params)
    End Sub

End Class
End Namespace
