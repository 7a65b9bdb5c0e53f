' Reads and writes control objective rows of the ObjetivoControl table, handing results back as
' the typed DsObjetivoControl dataset. Each query method resolves its own IDataBase from
' LocalizadorAccesoDatos, runs a parameterized SELECT into a plain DataSet and merges its first
' table into the typed table. The save and delete methods run on an IDataBase supplied by the
' caller. GuardarObjetivoControl reads only the first row of the dataset and sends it to either
' the insert or the update.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR

Namespace ConfiguracionElementoSGR
Public Class DaoObjetivoControl
    Implements IDaoObjetivoControl
    ''' <summary>
    ''' Joins Empresa to add nombreEmpresa to each objective. The LEFT OUTER JOIN keeps objectives
    ''' that have no model, and ISNULL gives them an empty descriptionModelo instead of NULL. Rows
    ''' come back ordered by idObjetivo. A company with no objectives yields an empty typed table.
    ''' </summary>
    Public Function ConsultarObjetivoControlPoridEmpresa(ByVal idEmpresa As Integer) As DsObjetivoControl Implements AccesoDatos.ConfiguracionElementoSGR.IDaoObjetivoControl.ConsultarObjetivoControlPoridEmpresa
        ' DirectCast throws InvalidCastException if the located service does not implement
        ' IDataBase.
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sqlCmd As String = "SELECT e.nombreEmpresa,oc.*, ISNULL(m.descripcionModelo, '') as descripcionModelo " _
            & " FROM  Empresa e, ObjetivoControl oc LEFT OUTER JOIN Modelo m ON m.idModelo = oc.idModelo " _
            & "WHERE oc.idEmpresa = @idEmpresa AND e.idEmpresa = oc.idEmpresa " _
            & " ORDER BY oc.idObjetivo"
        Dim tblObjetivoControl As New DsObjetivoControl
        Dim objetivoControl As DataSet = New DataSet
        db.ExecuteQuery(objetivoControl, sqlCmd, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa))
        ' Merge matches columns by name, so the SELECT aliases must match the typed table's column
        ' names. Tables(0) requires ExecuteQuery to have filled at least one table.
        tblObjetivoControl.TblObjetivoControl.Merge(objetivoControl.Tables(0))
        Return tblObjetivoControl
    End Function

    ''' <summary>
    ''' Only o.* is selected, so the Modelo join adds no columns, and the outer join removes no
    ''' objective.
    ''' </summary>
    Public Function ConsultarObjetivoControlPoridObjetivo(ByVal idObjetivo As Integer) As DsObjetivoControl Implements AccesoDatos.ConfiguracionElementoSGR.IDaoObjetivoControl.ConsultarObjetivoControlPoridObjetivo
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sqlCmd As String = "SELECT o.* FROM ObjetivoControl o LEFT OUTER JOIN Modelo m ON o.idModelo = m.idModelo WHERE o.idObjetivo = @idObjetivo "
        Dim tblObjetivoControl As New DsObjetivoControl
        Dim objetivoControl As DataSet = New DataSet
        db.ExecuteQuery(objetivoControl, sqlCmd, CommandType.Text, New CmdParameter("@idObjetivo", idObjetivo))
        tblObjetivoControl.TblObjetivoControl.Merge(objetivoControl.Tables(0))
        Return tblObjetivoControl
    End Function

    ''' <summary>
    ''' Uses an exact equality on descripcionObjetivo, unlike the LIKE search below. An empty result
    ''' means the company has no objective with that exact description.
    ''' </summary>
    Public Function ConsultarObjetivoControlPoridEmpresaAnddescripcionObjetivoValidarNombre(ByVal idEmpresa As Integer, ByVal descripcionObjetivo As String) As DsObjetivoControl Implements AccesoDatos.ConfiguracionElementoSGR.IDaoObjetivoControl.ConsultarObjetivoControlPoridEmpresaAnddescripcionObjetivoValidarNombre
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sqlCmd As String = "SELECT * FROM ObjetivoControl WHERE idEmpresa = @idEmpresa  AND descripcionObjetivo = @descripcionObjetivo"
        Dim tblObjetivoControl As New DsObjetivoControl
        Dim objetivoControl As DataSet = New DataSet
        db.ExecuteQuery(objetivoControl, sqlCmd, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@descripcionObjetivo", descripcionObjetivo))
        tblObjetivoControl.TblObjetivoControl.Merge(objetivoControl.Tables(0))
        Return tblObjetivoControl
    End Function

    Public Function ConsultarObjetivoControlPoridEmpresaAnddescripcionObjetivo(ByVal idEmpresa As Integer, ByVal descripcionObjetivo As String) As DsObjetivoControl Implements AccesoDatos.ConfiguracionElementoSGR.IDaoObjetivoControl.ConsultarObjetivoControlPoridEmpresaAnddescripcionObjetivo
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sqlCmd As String = "SELECT * FROM ObjetivoControl WHERE idEmpresa = @idEmpresa  AND descripcionObjetivo like @descripcionObjetivo"
        Dim tblObjetivoControl As New DsObjetivoControl
        Dim objetivoControl As DataSet = New DataSet
        ' The text is wrapped in % so any description containing it matches. For example, "acceso"
        ' matches "Control de acceso físico". An empty string becomes "%%", which matches every
        ' non-null description of the company. Any % or _ typed by the user also acts as a
        ' wildcard.
        db.ExecuteQuery(objetivoControl, sqlCmd, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@descripcionObjetivo", "%" & descripcionObjetivo & "%"))
        tblObjetivoControl.TblObjetivoControl.Merge(objetivoControl.Tables(0))
        Return tblObjetivoControl
    End Function

    ''' <summary>
    ''' The parameters come in the order idEmpresa then codigo, even though the method name puts
    ''' codigo first. The match on codigo is exact.
    ''' </summary>
    Public Function ConsultarObjetivoControlPorcodigoAndidEmpresa(ByVal idEmpresa As Integer, ByVal codigo As String) As DsObjetivoControl Implements AccesoDatos.ConfiguracionElementoSGR.IDaoObjetivoControl.ConsultarObjetivoControlPorcodigoAndidEmpresa
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sqlCmd As String = "SELECT * FROM ObjetivoControl WHERE idEmpresa = @idEmpresa  AND codigo = @codigo"
        Dim tblObjetivoControl As New DsObjetivoControl
        Dim objetivoControl As DataSet = New DataSet
        db.ExecuteQuery(objetivoControl, sqlCmd, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@codigo", codigo))
        tblObjetivoControl.TblObjetivoControl.Merge(objetivoControl.Tables(0))
        Return tblObjetivoControl
    End Function

    ''' <summary>
    ''' Acts only on row 0, so an empty table throws. A null or non-positive idObjetivo inserts a
    ''' new row, and a positive one updates that row. For example, 0 inserts and 17 updates row 17.
    ''' Either way the returned value is the objective's id.
    ''' </summary>
    Public Function GuardarObjetivoControl(ByVal objetivo As LogicaNegocio.DsObjetivoControl, ByVal db As AccesoDatos.IDataBase) As Integer Implements AccesoDatos.ConfiguracionElementoSGR.IDaoObjetivoControl.GuardarObjetivoControl
        ' The null check comes first because reading a null typed column throws
        ' StrongTypingException.
        If Not (objetivo.TblObjetivoControl(0).IsidObjetivoNull) Then
            If (objetivo.TblObjetivoControl(0).idObjetivo > 0) Then
                Return ActualizarObjetivoControl(objetivo, db)
            Else
                Return InsertarObjetivoControl(objetivo, db)
            End If
        Else
            Return InsertarObjetivoControl(objetivo, db)
        End If
    End Function

    ''' <summary>
    ''' The INSERT and SELECT SCOPE_IDENTITY() run in one batch, so the scalar returned is the
    ''' identity generated by this insert.
    ''' </summary>
    Private Function InsertarObjetivoControl(ByVal objetivo As LogicaNegocio.DsObjetivoControl, ByVal db As AccesoDatos.IDataBase) As Integer
        Dim id As Integer
        Dim sqlCmd As String = "INSERT INTO ObjetivoControl " & _
                                "(" & _
                                "	idEmpresa," & _
                                "	descripcionObjetivo," & _
                                "	detalleObjetivo, codigo, idUsuario, idModelo" & _
                                ") " & _
                                "VALUES(" & _
                                "	@idEmpresa," & _
                                "	@descripcionObjetivo," & _
                                "	@detalleObjetivo, @codigo, @idUsuario, @idModelo); SELECT SCOPE_IDENTITY();"

        ' In VB, parameters(5) declares six slots, indices 0 to 5.
        Dim parameters(5) As CmdParameter
        parameters(0) = New CmdParameter("@idEmpresa", objetivo.TblObjetivoControl(0).idEmpresa)
        parameters(1) = New CmdParameter("@descripcionObjetivo", objetivo.TblObjetivoControl(0).descripcionObjetivo)
        parameters(2) = New CmdParameter("@detalleObjetivo", objetivo.TblObjetivoControl(0).detalleObjetivo)
        parameters(3) = New CmdParameter("@codigo", objetivo.TblObjetivoControl(0).codigo)
        parameters(4) = New CmdParameter("@idUsuario", objetivo.TblObjetivoControl(0).idUsuario)
        ' A model id of 0 means "no model" and is stored as NULL, which the LEFT OUTER JOIN
        ' queries above handle. The row's idModelo must not be null, or reading it throws.
        If (objetivo.TblObjetivoControl(0).idModelo = 0) Then
            parameters(5) = New CmdParameter("@idModelo", DBNull.Value)
        Else
            parameters(5) = New CmdParameter("@idModelo", objetivo.TblObjetivoControl(0).idModelo)
        End If

        ' SCOPE_IDENTITY returns a numeric value, and CInt converts it to Integer.
        id = CInt(db.ExecuteScalar(sqlCmd, CommandType.Text, parameters))
        ' Writes the new id back into row 0, so the caller's dataset now holds the key. A later
        ' GuardarObjetivoControl on the same dataset then updates instead of inserting again.
        objetivo.TblObjetivoControl(0).idObjetivo = id
        Return id
    End Function

    ''' <summary>
    ''' Overwrites every column, including idEmpresa and idModelo, with the row's current values,
    ''' and returns the row's existing id.
    ''' </summary>
    Private Function ActualizarObjetivoControl(ByVal objetivo As LogicaNegocio.DsObjetivoControl, ByVal db As AccesoDatos.IDataBase) As Integer
        Dim sqlCmd As String = "UPDATE ObjetivoControl SET idEmpresa = @idEmpresa," & _
                            " descripcionObjetivo = @descripcionObjetivo," & _
                            " detalleObjetivo = @detalleObjetivo, codigo = @codigo" & _
                            ", idUsuario = @idUsuario, idModelo = @idModelo WHERE idObjetivo = @idObjetivo"

        ' Seven slots, indices 0 to 6, with idObjetivo first for the WHERE clause.
        Dim parameters(6) As CmdParameter
        parameters(0) = New CmdParameter("@idObjetivo", objetivo.TblObjetivoControl(0).idObjetivo)
        parameters(1) = New CmdParameter("@idEmpresa", objetivo.TblObjetivoControl(0).idEmpresa)
        parameters(2) = New CmdParameter("@descripcionObjetivo", objetivo.TblObjetivoControl(0).descripcionObjetivo)
        parameters(3) = New CmdParameter("@detalleObjetivo", objetivo.TblObjetivoControl(0).detalleObjetivo)
        parameters(4) = New CmdParameter("@codigo", objetivo.TblObjetivoControl(0).codigo)
        parameters(5) = New CmdParameter("@idUsuario", objetivo.TblObjetivoControl(0).idUsuario)
        ' Uses the same 0-to-NULL mapping for the model as InsertarObjetivoControl.
        If (objetivo.TblObjetivoControl(0).idModelo = 0) Then
            parameters(6) = New CmdParameter("@idModelo", DBNull.Value)
        Else
            parameters(6) = New CmdParameter("@idModelo", objetivo.TblObjetivoControl(0).idModelo)
        End If

        db.ExecuteCommand(sqlCmd, CommandType.Text, parameters)
        Return objetivo.TblObjetivoControl(0).idObjetivo
    End Function

    ''' <summary>
    ''' If no row has that id, the DELETE affects nothing and no error is raised here.
    ''' </summary>
    Public Sub EliminarObjetivoControl(ByVal id As Integer, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.ConfiguracionElementoSGR.IDaoObjetivoControl.EliminarObjetivoControl
        Dim sqlCmd As String = "DELETE FROM ObjetivoControl WHERE idObjetivo = @idObjetivo"

        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idObjetivo", id)

        db.ExecuteCommand(sqlCmd, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Unlike EliminarObjetivoControl, this resolves its own database service rather than taking
    ''' the caller's. It changes only idUsuario on the row.
    ''' </summary>
    Public Sub ActualizarUsuarioParaEliminacionDeObjetivoControl(ByVal id As Integer, ByVal idUsuario As Integer) Implements AccesoDatos.ConfiguracionElementoSGR.IDaoObjetivoControl.ActualizarUsuarioParaEliminacionDeObjetivoControl
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sqlCmd As String = "UPDATE ObjetivoControl SET idUsuario = @idUsuario WHERE idObjetivo = @idObjetivo"

        Dim parameters(1) As CmdParameter
        parameters(0) = New CmdParameter("@idObjetivo", id)
        parameters(1) = New CmdParameter("@idUsuario", idUsuario)

        db.ExecuteCommand(sqlCmd, CommandType.Text, parameters)

    End Sub

End Class

End Namespace
