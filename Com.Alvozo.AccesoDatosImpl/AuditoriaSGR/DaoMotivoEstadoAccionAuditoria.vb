' Reads, deletes, inserts and updates rows of MotivoEstadoAccionAuditoria, the reasons recorded
' against an improvement action's state, and also counts and groups improvement actions by state
' for one audit plan. The query methods and the delete each obtain their own IDataBase from
' LocalizadorAccesoDatos. Queries that return a typed set merge the first result table into a new
' DsMotivoEstadoAccionAuditoria. The save and selection methods instead take a db argument, so the
' caller chooses the connection they run on. GuardarMotivoEstadoAccionMejCumplNormas decides
' between InsertarMotivoEstado and ActualizarMotivoEstado, and all three read only row 0 of the
' table passed in.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
  ''' <summary>
  ''' Holds no fields, so calls share no state in this class beyond what the database object brings.
  ''' </summary>
  Public Class DaoMotivoEstadoAccionAuditoria
    Implements AccesoDatos.AuditoriaSGR.IDaoMotivoEstadoAccionAuditoria

    ''' <summary>
    ''' The WHERE join to AccionMejoramientoCapitulo adds idPlanMejoramientoAuditoria to each
    ''' reason, and it drops any reason whose action has no row there. Rows come back ordered by
    ''' their own id.
    ''' </summary>
    Public Function ConsultarMotivosDeEstadoPorAccionMejoramientoParaCumplNormas(ByVal idAccionMejoramientoAuditoria As Integer) As DsMotivoEstadoAccionAuditoria Implements AccesoDatos.AuditoriaSGR.IDaoMotivoEstadoAccionAuditoria.ConsultarMotivosDeEstadoPorAccionMejoramientoParaCumplNormas
      ' The database service is looked up on every call rather than kept, so each method is
      ' independent of the others.
      Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
      Dim sql As String = "SELECT m.*, a.idPlanMejoramientoAuditoria FROM MotivoEstadoAccionAuditoria m, AccionMejoramientoCapitulo a WHERE m.idAccionMejoramientoAuditoria = @idAccionMejoramientoAuditoria AND m.idAccionMejoramientoAuditoria = a.idAccionMejoramientoAuditoria ORDER BY m.idMotivoEstadoAccionAuditoria"
      Dim motivoEstado As New DsMotivoEstadoAccionAuditoria
      Dim ds As New DataSet
      Dim params(0) As CmdParameter
      params(0) = New CmdParameter("@idAccionMejoramientoAuditoria", idAccionMejoramientoAuditoria)
      db.ExecuteQuery(ds, sql, CommandType.Text, params)
      ' DataTable.Merge adds columns missing from the target by default, so the extra
      ' idPlanMejoramientoAuditoria column lands in the typed table even if the table does not
      ' define it; no match gives an empty table rather than Nothing.
      motivoEstado.TblMotivoEstadoAccionAuditoria.Merge(ds.Tables(0))
      Return motivoEstado
    End Function

    ''' <summary>
    ''' Runs the delete through ExecuteCommand without checking an affected count, so an id with no
    ''' row produces no error here.
    ''' </summary>
    Public Sub EliminarMotivoEstadoAccionMejCumplNormas(ByVal idMotivoEstadoAccionAuditoria As Integer) Implements AccesoDatos.AuditoriaSGR.IDaoMotivoEstadoAccionAuditoria.EliminarMotivoEstadoAccionMejCumplNormas
      Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
      Dim sql As String = "DELETE FROM MotivoEstadoAccionAuditoria WHERE idMotivoEstadoAccionAuditoria = @idMotivoEstadoAccionAuditoria"
      Dim params(0) As CmdParameter
      params(0) = New CmdParameter("@idMotivoEstadoAccionAuditoria", idMotivoEstadoAccionAuditoria)
      db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' Returns the typed set with every row matching the id, or an empty table when there is none.
    ''' </summary>
    Public Function ConsultaMotivoEstadoAccionMejCumplNormasPorId(ByVal idMotivoEstadoAccionAuditoria As Integer) As DsMotivoEstadoAccionAuditoria Implements AccesoDatos.AuditoriaSGR.IDaoMotivoEstadoAccionAuditoria.ConsultaMotivoEstadoAccionMejCumplNormasPorId
      Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
      Dim sql As String = "SELECT m.* FROM MotivoEstadoAccionAuditoria m WHERE m.idMotivoEstadoAccionAuditoria = @idMotivoEstadoAccionAuditoria "
      Dim motivoEstado As New DsMotivoEstadoAccionAuditoria
      Dim ds As New DataSet
      Dim params(0) As CmdParameter
      params(0) = New CmdParameter("@idMotivoEstadoAccionAuditoria", idMotivoEstadoAccionAuditoria)
      db.ExecuteQuery(ds, sql, CommandType.Text, params)
      motivoEstado.TblMotivoEstadoAccionAuditoria.Merge(ds.Tables(0))
      Return motivoEstado
    End Function

    Public Function ConsultarMotivoPorDescripcionAndAccionMejoramientoParaCumplNormas(ByVal idAccionMejoramientoAuditoria As Integer, ByVal motivo As String) As DsMotivoEstadoAccionAuditoria Implements AccesoDatos.AuditoriaSGR.IDaoMotivoEstadoAccionAuditoria.ConsultarMotivoPorDescripcionAndAccionMejoramientoParaCumplNormas
      Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
      ' Matches motivo by SQL equality, so case and trailing-space handling follow the database
      ' collation rather than .NET string rules.
      Dim sql As String = "SELECT m.* FROM MotivoEstadoAccionAuditoria m WHERE m.idAccionMejoramientoAuditoria = @idAccionMejoramientoAuditoria AND m.motivo = @motivo"
      Dim motivoEstado As New DsMotivoEstadoAccionAuditoria
      Dim ds As New DataSet
      Dim params(1) As CmdParameter
      params(0) = New CmdParameter("@idAccionMejoramientoAuditoria", idAccionMejoramientoAuditoria)
      params(1) = New CmdParameter("@motivo", motivo)
      db.ExecuteQuery(ds, sql, CommandType.Text, params)
      motivoEstado.TblMotivoEstadoAccionAuditoria.Merge(ds.Tables(0))
      Return motivoEstado
    End Function

    ''' <summary>
    ''' Null id or id of 0 or below inserts, and a positive id updates. For example -1, the usual
    ''' seed of a new typed-set row, inserts, while 15 updates row 15. An empty table fails at the
    ''' row 0 access.
    ''' </summary>
    Public Function GuardarMotivoEstadoAccionMejCumplNormas(ByVal motivoEstado As DsMotivoEstadoAccionAuditoria, ByVal db As IDataBase) As Integer Implements AccesoDatos.AuditoriaSGR.IDaoMotivoEstadoAccionAuditoria.GuardarMotivoEstadoAccionMejCumplNormas
      If Not motivoEstado.TblMotivoEstadoAccionAuditoria(0).IsidMotivoEstadoAccionAuditoriaNull Then
        If motivoEstado.TblMotivoEstadoAccionAuditoria(0).idMotivoEstadoAccionAuditoria > 0 Then
          Return ActualizarMotivoEstado(motivoEstado, db)
        Else
          Return InsertarMotivoEstado(motivoEstado, db)
        End If
      Else
        Return InsertarMotivoEstado(motivoEstado, db)
      End If
    End Function

    Public Function InsertarMotivoEstado(ByVal motivoEstado As DsMotivoEstadoAccionAuditoria, ByVal db As IDataBase) As Integer
      Dim idMotivoEstadoAccionAuditoria As Integer
      ' The vbTab pieces only separate tokens. SCOPE_IDENTITY in the same batch returns the
      ' identity created by this insert, not one made by a trigger or another session.
      Dim sql As String = "INSERT INTO MotivoEstadoAccionAuditoria (" & vbTab &
                "idAccionMejoramientoAuditoria," & vbTab &
                "motivo," & vbTab &
                "seleccionado) VALUES(" & vbTab &
                "@idAccionMejoramientoAuditoria," & vbTab &
                "@motivo," & vbTab &
                "@seleccionado); SELECT SCOPE_IDENTITY();"
      Dim params(2) As CmdParameter
      params(0) = New CmdParameter("@idAccionMejoramientoAuditoria", motivoEstado.TblMotivoEstadoAccionAuditoria(0).idAccionMejoramientoAuditoria)
      params(1) = New CmdParameter("@motivo", motivoEstado.TblMotivoEstadoAccionAuditoria(0).motivo)
      params(2) = New CmdParameter("@seleccionado", motivoEstado.TblMotivoEstadoAccionAuditoria(0).seleccionado)
      ' SCOPE_IDENTITY yields a numeric value, which CInt narrows to Integer.
      idMotivoEstadoAccionAuditoria = CInt(db.ExecuteScalar(sql, CommandType.Text, params))
      ' Writes the new key back into row 0, so a later save of the same set takes the update path.
      motivoEstado.TblMotivoEstadoAccionAuditoria(0).idMotivoEstadoAccionAuditoria = idMotivoEstadoAccionAuditoria
      Return idMotivoEstadoAccionAuditoria
    End Function

    Public Function ActualizarMotivoEstado(ByVal motivoEstado As DsMotivoEstadoAccionAuditoria, ByVal db As IDataBase) As Integer
      ' Overwrites all three data columns of the row, including its action link, and returns the
      ' id already in row 0 unchanged.
      Dim sql As String = "UPDATE MotivoEstadoAccionAuditoria SET idAccionMejoramientoAuditoria = @idAccionMejoramientoAuditoria, motivo = @motivo, seleccionado = @seleccionado WHERE idMotivoEstadoAccionAuditoria = @idMotivoEstadoAccionAuditoria"
      Dim params(3) As CmdParameter
      params(0) = New CmdParameter("@idMotivoEstadoAccionAuditoria", motivoEstado.TblMotivoEstadoAccionAuditoria(0).idMotivoEstadoAccionAuditoria)
      params(1) = New CmdParameter("@idAccionMejoramientoAuditoria", motivoEstado.TblMotivoEstadoAccionAuditoria(0).idAccionMejoramientoAuditoria)
      params(2) = New CmdParameter("@motivo", motivoEstado.TblMotivoEstadoAccionAuditoria(0).motivo)
      params(3) = New CmdParameter("@seleccionado", motivoEstado.TblMotivoEstadoAccionAuditoria(0).seleccionado)
      db.ExecuteCommand(sql, CommandType.Text, params)
      Return motivoEstado.TblMotivoEstadoAccionAuditoria(0).idMotivoEstadoAccionAuditoria
    End Function

    ''' <summary>
    ''' Changes only the seleccionado flag and leaves motivo and the action link as they are.
    ''' </summary>
    Public Sub GuardarSeleccionMotivoEstadoParaAccionCumplNormas(ByVal idMotivoEstadoAccionAuditoria As Integer, ByVal seleccionado As Boolean, ByVal db As IDataBase) Implements AccesoDatos.AuditoriaSGR.IDaoMotivoEstadoAccionAuditoria.GuardarSeleccionMotivoEstadoParaAccionCumplNormas
      Dim sql As String = "UPDATE MotivoEstadoAccionAuditoria SET seleccionado = @seleccionado WHERE idMotivoEstadoAccionAuditoria = @idMotivoEstadoAccionAuditoria"
      Dim params(1) As CmdParameter
      params(0) = New CmdParameter("@idMotivoEstadoAccionAuditoria", idMotivoEstadoAccionAuditoria)
      params(1) = New CmdParameter("@seleccionado", seleccionado)
      db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    Public Function ConsultarNumeroAccionesMejoramientoPorIdEstadoAccionParaCumplNormas(ByVal idEstadoAccion As Integer, ByVal idPlanAuditoria As Integer) As Integer Implements AccesoDatos.AuditoriaSGR.IDaoMotivoEstadoAccionAuditoria.ConsultarNumeroAccionesMejoramientoPorIdEstadoAccionParaCumplNormas
      Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
      ' Counts actions in the given state whose improvement plan belongs to the given audit plan,
      ' joined through idPlanMejoramientoAuditoria.
      Dim sql As String = "SELECT COUNT(am.idAccionMejoramientoAuditoria) FROM AccionMejoramientoCapitulo am, PlanMejoramientoAuditoria pm WHERE am.idEstadoAccion = @idEstadoAccion AND pm.idPlanAuditoria = @idPlanAuditoria AND am.idPlanMejoramientoAuditoria = pm.idPlanMejoramientoAuditoria"
      Dim total As Integer
      Dim params(1) As CmdParameter
      params(0) = New CmdParameter("@idEstadoAccion", idEstadoAccion)
      params(1) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
      ' COUNT returns 0 rather than NULL when nothing matches, so the CInt conversion always has a
      ' number.
      total = CInt(db.ExecuteScalar(sql, CommandType.Text, params))
      Return total
    End Function

    Public Function ReporteEstadisticaEstadoAccionesMejoramientoParaCumplNormas(ByVal idPlanAuditoria As Integer) As DataSet Implements AccesoDatos.AuditoriaSGR.IDaoMotivoEstadoAccionAuditoria.ReporteEstadisticaEstadoAccionesMejoramientoParaCumplNormas
      Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
      ' Labels each group as valorRecomendacion, a dash, then the description text, so value 2
      ' with text "Abierta" gives "2 - Abierta". Inner joins leave out actions with no matching
      ' state or description. Porcentaje is always 0.0 from the query, so any share must be
      ' computed after return, for example 3 of 12 actions is 25.
      Dim sql As String = "SELECT (CONVERT(VARCHAR, er.valorRecomendacion)+' - ' +der.texto) as EstadoAccionTratamiento, COUNT(am.idAccionMejoramientoAuditoria)AS TotalAcciones, 0.0 AS Porcentaje FROM AccionMejoramientoCapitulo am, PlanMejoramientoAuditoria pm, EstadoRecomendacion er, DescripcionModificada der WHERE pm.idPlanAuditoria = @idPlanAuditoria AND  pm.idPlanMejoramientoAuditoria = am.idPlanMejoramientoAuditoria AND am.idEstadoAccion = er.idEstadoAccion AND er.idDescripcion = der.idDescripcion GROUP BY er.valorRecomendacion, der.texto"
      Dim ds As New DataSet
      Dim params(0) As CmdParameter
      params(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
      db.ExecuteQuery(ds, sql, CommandType.Text, params)
      ' Returns an untyped DataSet whose single table holds the columns EstadoAccionTratamiento,
      ' TotalAcciones and Porcentaje.
      Return ds
    End Function
  End Class
End Namespace
