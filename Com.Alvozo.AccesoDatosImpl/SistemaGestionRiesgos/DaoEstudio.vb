' Reads and writes study records in the Estudio table, plus a few related tables, through an
' IDataBase wrapper, using SQL text with named CmdParameter values or one stored procedure. Each
' query method fills a plain DataSet and merges its first table into a typed dataset such as
' DsEstudio, which is what callers receive. Methods without a db argument look up their own
' IDataBase from LocalizadorAccesoDatos on each call. Methods that take db run on the caller's
' instance, so a caller can group several writes on one database object, such as a save followed
' by monitoring updates or cascade deletes. The class has no fields, so calls share no state
' beyond the database itself.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports System.Data.SqlClient


Namespace SistemaGestionRiesgos
Public Class DaoEstudio
    Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio


    ''' <summary>
    ''' Returns every study of one company, newest fechaCreacion first, with the company name and
    ''' study type name added from the joined tables. The comma joins act as inner joins. A study
    ''' whose idTipoEstudio is NULL, which InsertarEstudio writes when the row holds 0, has no
    ''' TipoEstudio match and is left out.
    ''' </summary>
    Public Function ConsultarEstudioPorIdEmpresa(ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsEstudio Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ConsultarEstudioPorIdEmpresa
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT e.*, emp.nombreEmpresa, TipoEstudio.nombre FROM Estudio e, Empresa emp, TipoEstudio WHERE e.idEmpresa = @idEmpresa AND emp.idEmpresa = e.idEmpresa AND TipoEstudio.idTipoEstudio = e.idTipoEstudio ORDER BY e.fechaCreacion DESC"
        Dim dsEstudio As New Com.Alvozo.LogicaNegocio.DsEstudio
        Dim ds As New DataSet
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idEmpresa", idEmpresa)
        db.ExecuteQuery(ds, sql, CommandType.Text, params)
        ' DataTable.Merge by default adds columns the typed table lacks, so joined columns such as
        ' nombreEmpresa and nombre reach the caller. An id with no studies yields an empty
        ' TblEstudio, not Nothing.
        dsEstudio.TblEstudio.Merge(ds.Tables(0))

        Return dsEstudio
    End Function

    ''' <summary>
    ''' Finds a company's studies whose name contains the given text anywhere. No joins are used, so
    ''' studies with a NULL type are included here, unlike in ConsultarEstudioPorIdEmpresa.
    ''' </summary>
    Public Function ConsultarEstudioPoridEmpresaAndnombreEstudio(ByVal idEmpresa As Integer, ByVal nombreEstudio As String) As Com.Alvozo.LogicaNegocio.DsEstudio Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ConsultarEstudioPoridEmpresaAndnombreEstudio
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT * FROM Estudio WHERE idEmpresa = @idEmpresa  AND nombreEstudio like @nombreEstudio"
        Dim dsEstudio As New Com.Alvozo.LogicaNegocio.DsEstudio
        Dim ds As New DataSet
        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idEmpresa", idEmpresa)
        ' The text is wrapped in % wildcards. For example, "ries" becomes "%ries%" and matches
        ' "Riesgos 2". Any % or _ typed by the user also acts as a wildcard. An empty or Nothing
        ' name concatenates to "%%", which matches every study of the company.
        params(1) = New CmdParameter("@nombreEstudio", "%" & nombreEstudio & "%")
        db.ExecuteQuery(ds, sql, CommandType.Text, params)
        dsEstudio.TblEstudio.Merge(ds.Tables(0))

        Return dsEstudio

    End Function

    ''' <summary>
    ''' Exact-name lookup within one company, with comparison following the column's collation. A
    ''' non-empty TblEstudio means the name is already taken in that company. The query is the same
    ''' one ConsultarEstudioPoridEmpresaAndnombreEstudioValidarNombre runs.
    ''' </summary>
    Public Function ConsultarEstudioPoridEmpresaAndnombreEstudioParavalidarNombre(ByVal idEmpresa As Integer, ByVal nombreEstudio As String) As Com.Alvozo.LogicaNegocio.DsEstudio Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ConsultarEstudioPoridEmpresaAndnombreEstudioParavalidarNombre
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT * FROM Estudio WHERE idEmpresa = @idEmpresa  AND nombreEstudio = @nombreEstudio"
        Dim dsEstudio As New Com.Alvozo.LogicaNegocio.DsEstudio
        Dim ds As New DataSet
        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idEmpresa", idEmpresa)
        params(1) = New CmdParameter("@nombreEstudio", nombreEstudio)
        db.ExecuteQuery(ds, sql, CommandType.Text, params)
        dsEstudio.TblEstudio.Merge(ds.Tables(0))

        Return dsEstudio

    End Function

    ''' <summary>
    ''' Runs the same exact-match query as
    ''' ConsultarEstudioPoridEmpresaAndnombreEstudioParavalidarNombre and returns the same result
    ''' for the same arguments.
    ''' </summary>
    Public Function ConsultarEstudioPoridEmpresaAndnombreEstudioValidarNombre(ByVal idEmpresa As Integer, ByVal nombreEstudio As String) As Com.Alvozo.LogicaNegocio.DsEstudio Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ConsultarEstudioPoridEmpresaAndnombreEstudioValidarNombre
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT * FROM Estudio WHERE idEmpresa = @idEmpresa  AND nombreEstudio = @nombreEstudio"
        Dim dsEstudio As New Com.Alvozo.LogicaNegocio.DsEstudio
        Dim ds As New DataSet
        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idEmpresa", idEmpresa)
        params(1) = New CmdParameter("@nombreEstudio", nombreEstudio)
        db.ExecuteQuery(ds, sql, CommandType.Text, params)
        dsEstudio.TblEstudio.Merge(ds.Tables(0))

        Return dsEstudio

    End Function

    ''' <summary>
    ''' Loads one study with its company name. ISNULL turns a missing idMonitoreoActual or terminado
    ''' into 0, so callers read 0 or False from the typed row rather than hitting a null.
    ''' evaluacionDelphy is returned as stored and may be NULL after the clearing overload of
    ''' ActualizarCampoEvaluacionDelphy runs.
    ''' </summary>
    Public Function ConsultarEstudioPoridEstudio(ByVal idEstudio As Integer) As Com.Alvozo.LogicaNegocio.DsEstudio Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ConsultarEstudioPoridEstudio
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT e.idEstudio, e.nombreEstudio, e.idTipoEstudio, emp.nombreEmpresa, e.idEmpresa, ISNULL(e.idMonitoreoActual, 0) as idMonitoreoActual, e.numeroParticipante, e.evaluacionDelphy, ISNULL(e.terminado, 0) as terminado, e.fechaCreacion FROM Estudio e, Empresa emp WHERE e.idEstudio = @idEstudio AND e.idEmpresa = emp.idEmpresa "
        Dim dsEstudio As New Com.Alvozo.LogicaNegocio.DsEstudio
        Dim ds As New DataSet
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(ds, sql, CommandType.Text, params)
        dsEstudio.TblEstudio.Merge(ds.Tables(0))

        Return dsEstudio

    End Function

    ''' <summary>
    ''' Plain SELECT * for one study, run on the caller's db instead of a located one. It can
    ''' therefore be part of the same sequence of operations as the caller's writes. No columns are
    ''' renamed or null-mapped.
    ''' </summary>
    Public Function ConsultarDatosPoridEstudio(ByVal idEstudio As Integer, ByVal db As IDataBase) As Com.Alvozo.LogicaNegocio.DsEstudio Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ConsultarDatosPoridEstudio
        Dim sql As String = "SELECT * FROM Estudio WHERE idEstudio = @idEstudio"
        Dim dsEstudio As New Com.Alvozo.LogicaNegocio.DsEstudio
        Dim ds As New DataSet
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(ds, sql, CommandType.Text, params)
        dsEstudio.TblEstudio.Merge(ds.Tables(0))

        Return dsEstudio
    End Function

    Public Function ConsultarEstudioPoridMacroproceso(ByVal idMacroproceso As Integer) As Com.Alvozo.LogicaNegocio.DsEstudio Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ConsultarEstudioPoridMacroproceso
        Return Nothing
    End Function

    ''' <summary>
    ''' Deletes only the Estudio row itself. Rows in other tables that reference it are not touched
    ''' here; EliminacionEnCascada and EliminarAmenazaCategoriaCascada handle deletes in other
    ''' tables on the same db.
    ''' </summary>
    Public Sub EliminarEstudio(ByVal id As Integer, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.EliminarEstudio
        Dim sql As String = "DELETE FROM Estudio WHERE idEstudio = @idEstudio"
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", id)

        db.ExecuteCommand(sql, CommandType.Text, params)

    End Sub

    ''' <summary>
    ''' Saves only the first row of estudio.TblEstudio, which must hold at least one row. An update
    ''' is chosen only when idEstudio is set and positive. For example, a new row with a null id, or
    ''' an id of 0, is inserted, while an id of 12 updates study 12. The return value is the study
    ''' id in both cases.
    ''' </summary>
    Public Function GuardarEstudio(ByVal estudio As Com.Alvozo.LogicaNegocio.DsEstudio, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.GuardarEstudio
        If (Not estudio.TblEstudio(0).IsidEstudioNull) Then
            If estudio.TblEstudio(0).idEstudio > 0 Then
                Return Me.ActualizarEstudio(estudio, db)
            End If
        End If
        Return Me.InsertarEstudio(estudio, db)
    End Function

    ''' <summary>
    ''' Inserts the first row and writes the generated id back into it, so the caller's dataset
    ''' holds the new id after the call. fechaCreacion comes from the server's GetDate(), not from
    ''' the row. numeroParticipante, evaluacionDelphy, terminado and idMonitoreoActual are not
    ''' written here; other methods of this class set them.
    ''' </summary>
    Private Function InsertarEstudio(ByVal estudio As Com.Alvozo.LogicaNegocio.DsEstudio, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer

        Dim idEstudio As Integer
        ' The batch ends with SELECT SCOPE_IDENTITY(), so the scalar result is the identity
        ' generated by this INSERT rather than one created by a trigger in another scope.
        Dim sql As String = "INSERT INTO Estudio (idEmpresa, nombreEstudio, idTipoEstudio, idTipoMacroproceso, idProcesoEmpresa, fechaCreacion) " & _
                            "VALUES (@idEmpresa, @nombreEstudio, @idTipoEstudio, @idTipoMacroproceso, @idProcesoEmpresa, GetDate()); SELECT SCOPE_IDENTITY(); "
        Dim params(4) As CmdParameter
        params(0) = New CmdParameter("@idEmpresa", estudio.TblEstudio(0).idEmpresa)
        params(1) = New CmdParameter("@nombreEstudio", estudio.TblEstudio(0).nombreEstudio)
        ' A value of 0 in any of the three optional foreign keys means "none" and is stored as
        ' NULL. For example, idTipoEstudio 0 becomes NULL, while 5 is stored as 5.
        If (estudio.TblEstudio(0).idTipoEstudio = 0) Then
            params(2) = New CmdParameter("@idTipoEstudio", DBNull.Value)
        Else
            params(2) = New CmdParameter("@idTipoEstudio", estudio.TblEstudio(0).idTipoEstudio)
        End If

        If (estudio.TblEstudio(0).idTipoMacroproceso = 0) Then
            params(3) = New CmdParameter("@idTipoMacroproceso", DBNull.Value)
        Else
            params(3) = New CmdParameter("@idTipoMacroproceso", estudio.TblEstudio(0).idTipoMacroproceso)
        End If

        If (estudio.TblEstudio(0).idProcesoEmpresa = 0) Then
            params(4) = New CmdParameter("@idProcesoEmpresa", DBNull.Value)
        Else
            params(4) = New CmdParameter("@idProcesoEmpresa", estudio.TblEstudio(0).idProcesoEmpresa)
        End If

        ' SCOPE_IDENTITY returns a numeric value; assigning it to the Integer variable converts
        ' it.
        idEstudio = db.ExecuteScalar(sql, CommandType.Text, params)
        estudio.TblEstudio(0).idEstudio = idEstudio
        Return idEstudio

    End Function

    ''' <summary>
    ''' Rewrites the editable columns of the study whose id is in the first row, using the same
    ''' 0-to-NULL rule for optional keys as InsertarEstudio. fechaCreacion and the status columns
    ''' are left unchanged. The method returns the row's id even if no database row matched it.
    ''' </summary>
    Private Function ActualizarEstudio(ByVal estudio As Com.Alvozo.LogicaNegocio.DsEstudio, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer

        Dim sql As String = "UPDATE Estudio SET idEmpresa = @idEmpresa, nombreEstudio = @nombreEstudio, idTipoEstudio = @idTipoEstudio, idTipoMacroproceso = @idTipoMacroproceso, idProcesoEmpresa = @idProcesoEmpresa WHERE idEstudio = @idEstudio"

        Dim params(5) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", estudio.TblEstudio(0).idEstudio)
        params(1) = New CmdParameter("@idEmpresa", estudio.TblEstudio(0).idEmpresa)
        params(2) = New CmdParameter("@nombreEstudio", estudio.TblEstudio(0).nombreEstudio)


        If (estudio.TblEstudio(0).idTipoEstudio = 0) Then
            params(3) = New CmdParameter("@idTipoEstudio", DBNull.Value)
        Else
            params(3) = New CmdParameter("@idTipoEstudio", estudio.TblEstudio(0).idTipoEstudio)
        End If

        If (estudio.TblEstudio(0).idTipoMacroproceso = 0) Then
            params(4) = New CmdParameter("@idTipoMacroproceso", DBNull.Value)
        Else
            params(4) = New CmdParameter("@idTipoMacroproceso", estudio.TblEstudio(0).idTipoMacroproceso)
        End If

        If (estudio.TblEstudio(0).idProcesoEmpresa = 0) Then
            params(5) = New CmdParameter("@idProcesoEmpresa", DBNull.Value)
        Else
            params(5) = New CmdParameter("@idProcesoEmpresa", estudio.TblEstudio(0).idProcesoEmpresa)
        End If

        db.ExecuteCommand(sql, CommandType.Text, params)

        Return estudio.TblEstudio(0).idEstudio

    End Function

    ''' <summary>
    ''' Overwrites numeroParticipante with the given value rather than adding to the stored count.
    ''' It uses its own located db, so it is not grouped with writes made on a caller's db.
    ''' </summary>
    Public Sub AdicionarNumeroParticipante(ByVal idEstudio As Integer, ByVal numeroParticipante As Integer) Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.AdicionarNumeroParticipante
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "UPDATE Estudio SET numeroParticipante = @numeroParticipante WHERE idEstudio = @idEstudio"

        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", idEstudio)
        params(1) = New CmdParameter("@numeroParticipante", numeroParticipante)

        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' Returns the general improvement plans of one study that have the given tipoPlan. Plans of
    ''' other types for the same study are excluded.
    ''' </summary>
    Public Function ConsultarPlanMejoramientoGeneralPoridEstudio(ByVal idEstudio As Integer, ByVal tipoPlan As Integer) As Com.Alvozo.LogicaNegocio.DsPlanMejoramientoGeneral Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ConsultarPlanMejoramientoGeneralPoridEstudio
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT * FROM PlanMejoramientoGeneral  WHERE idEstudio = @IdEstudio AND tipoPlan = @tipoPlan "
        Dim dsPlanMejoramientoGeneral As New Com.Alvozo.LogicaNegocio.DsPlanMejoramientoGeneral
        Dim ds As New DataSet
        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", idEstudio)
        params(1) = New CmdParameter("@tipoPlan", tipoPlan)
        db.ExecuteQuery(ds, sql, CommandType.Text, params)
        dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral.Merge(ds.Tables(0))

        Return dsPlanMejoramientoGeneral

    End Function

    ''' <summary>
    ''' Always inserts a new PlanMejoramientoGeneral from the first row; there is no update path.
    ''' The vbTab characters are only whitespace inside the SQL text. The function has no declared
    ''' return type, so the new id comes back as an Object.
    ''' </summary>
    Public Function GuardarPlanMejoramientoGeneral(ByVal planMejoramientoGeneral As Com.Alvozo.LogicaNegocio.DsPlanMejoramientoGeneral, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.GuardarPlanMejoramientoGeneral
        Dim idPlanMejoramientoGeneral As Integer
        Dim sql As String = "INSERT INTO PlanMejoramientoGeneral (" & vbTab & "idEstudio," & vbTab & "tipoPlan, idMonitoreo) " & _
                            "VALUES(" & vbTab & "@idEstudio," & vbTab & "@tipoPlan, @idMonitoreo); SELECT SCOPE_IDENTITY(); "
        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", planMejoramientoGeneral.TblPlanMejoramientoGeneral(0).idEstudio)
        params(1) = New CmdParameter("@tipoPlan", planMejoramientoGeneral.TblPlanMejoramientoGeneral(0).tipoPlan)
        ' idMonitoreo 0 is stored as NULL, which links the plan to no monitoring.
        If (planMejoramientoGeneral.TblPlanMejoramientoGeneral(0).idMonitoreo = 0) Then
            params(2) = New CmdParameter("@idMonitoreo", DBNull.Value)
        Else
            params(2) = New CmdParameter("@idMonitoreo", planMejoramientoGeneral.TblPlanMejoramientoGeneral(0).idMonitoreo)
        End If
        ' As in InsertarEstudio, SCOPE_IDENTITY supplies the new key. The key is stored in the row
        ' and returned.
        idPlanMejoramientoGeneral = db.ExecuteScalar(sql, CommandType.Text, params)
        planMejoramientoGeneral.TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral = idPlanMejoramientoGeneral

        Return idPlanMejoramientoGeneral
    End Function

    ''' <summary>
    ''' Sets the study's current monitoring reference on the caller's db.
    ''' ConsultarEstudioPoridEstudio reads this column back, mapping NULL to 0.
    ''' </summary>
    Public Sub ActualizarMonitoreoEnEstudio(ByVal idMonitoreo As Integer, ByVal idEstudio As Integer, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ActualizarMonitoreoEnEstudio
        Dim sql As String = "UPDATE Estudio SET idMonitoreoActual = @idMonitoreo WHERE idEstudio = @idEstudio"
        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", idEstudio)
        params(1) = New CmdParameter("@idMonitoreo", idMonitoreo)
        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' Counts Aplicacion rows that reference the study; 0 means none exist.
    ''' </summary>
    Public Function ContarEstudioEnAplicacion(ByVal id As Integer) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ContarEstudioEnAplicacion
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT COUNT(*) FROM Aplicacion WHERE idEstudio = @idEstudio"
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", id)
        Return db.ExecuteScalar(sql, CommandType.Text, params)
    End Function

    ''' <summary>
    ''' Counts Proceso rows that reference the study, in the same way as ContarEstudioEnAplicacion.
    ''' </summary>
    Public Function ContarEstudioEnProceso(ByVal id As Integer) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ContarEstudioEnProceso
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT COUNT(*) FROM Proceso WHERE idEstudio = @idEstudio"
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", id)
        Return db.ExecuteScalar(sql, CommandType.Text, params)
    End Function

    ''' <summary>
    ''' Loads the columns that InsertarEstudio and ActualizarEstudio write, plus the company name,
    ''' for one study. Unlike ConsultarEstudioPoridEstudio, idMonitoreoActual is returned without
    ''' ISNULL, so it can be null in the row.
    ''' </summary>
    Public Function ConsultarEstudioParaCreacion(ByVal idEstudio As Integer) As Com.Alvozo.LogicaNegocio.DsEstudio Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ConsultarEstudioParaCreacion
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT e.idEstudio, e.nombreEstudio, e.idTipoEstudio, emp.nombreEmpresa, e.idProcesoEmpresa, e.idEmpresa, e.idMonitoreoActual, e.idTipoMacroproceso FROM Estudio e, Empresa emp WHERE e.idEstudio = @idEstudio AND e.idEmpresa = emp.idEmpresa "
        Dim dsEstudio As New Com.Alvozo.LogicaNegocio.DsEstudio
        Dim ds As New DataSet
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(ds, sql, CommandType.Text, params)
        dsEstudio.TblEstudio.Merge(ds.Tables(0))

        Return dsEstudio
    End Function

    ''' <summary>
    ''' Lists id and name of the studies linked to an area through EstudioArea. There is no
    ''' DISTINCT, so rows follow the EstudioArea links that match.
    ''' </summary>
    Public Function ConsultarEstudiosParaEvaluador(ByVal idArea As Integer) As Com.Alvozo.LogicaNegocio.DsEstudio Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ConsultarEstudiosParaEvaluador
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT e.idEstudio, e.nombreEstudio FROM Estudio e, EstudioArea ea WHERE ea.idArea = @idArea AND ea.idEstudio = e.idEstudio "
        Dim dsEstudio As New Com.Alvozo.LogicaNegocio.DsEstudio
        Dim ds As New DataSet
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idArea", idArea)
        db.ExecuteQuery(ds, sql, CommandType.Text, params)
        dsEstudio.TblEstudio.Merge(ds.Tables(0))

        Return dsEstudio
    End Function

    ''' <summary>
    ''' Returns the studies assigned to a user through UsuarioEstudio, newest first, with the type
    ''' name. As in ConsultarEstudioPorIdEmpresa, the inner join to TipoEstudio leaves out studies
    ''' with a NULL type.
    ''' </summary>
    Public Function ConsultarEstudiosPorUsuario(ByVal idUsuario As Integer) As Com.Alvozo.LogicaNegocio.DsEstudio Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ConsultarEstudiosPorUsuario
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT e.*, TipoEstudio.nombre FROM Estudio e, UsuarioEstudio ue, TipoEstudio WHERE ue.idUsuario = @idUsuario AND ue.idEstudio = e.idEstudio AND TipoEstudio.idTipoEstudio = e.idTipoEstudio ORDER BY e.fechaCreacion DESC"
        Dim dsEstudio As New Com.Alvozo.LogicaNegocio.DsEstudio
        Dim ds As New DataSet
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idUsuario", idUsuario)
        db.ExecuteQuery(ds, sql, CommandType.Text, params)
        dsEstudio.TblEstudio.Merge(ds.Tables(0))

        Return dsEstudio
    End Function

    ''' <summary>
    ''' The delete logic lives in the SP_EliminarAmenazaCategoria procedure; this method only passes
    ''' the study-threat id and calls ExecuteNonQuery with CommandType.StoredProcedure.
    ''' </summary>
    Public Sub EliminarAmenazaCategoriaCascada(ByVal idEstudioAmenaza As Integer, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.EliminarAmenazaCategoriaCascada
        ' The stored procedure runs on the caller's db, in its transaction.
        Dim sql As String = "SP_EliminarAmenazaCategoria"
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)

        db.ExecuteNonQuery(sql, CommandType.StoredProcedure, params)
    End Sub


    ''' <summary>
    ''' Deletes every row of nombreTabla whose column equals the criterion. Only the value is a
    ''' parameter. The table and column names are placed into the statement text as given, so they
    ''' must be real identifiers. The nombreTabla and Col columns returned by
    ''' ConsultarTablasEliminacionCascada have this shape.
    ''' </summary>
    Public Sub EliminacionEnCascada(ByVal nombreTabla As String, ByVal columna As String, ByVal criterioEliminacion As String, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.EliminacionEnCascada
        Dim sql As String = "DELETE FROM " & nombreTabla & " where " & columna & " = @criterioEliminacion"
        Dim params(0) As CmdParameter
        ' The criterion is passed as a string; SQL Server converts it to the column's type when
        ' comparing, so a non-numeric value against an integer column fails at run time.
        params(0) = New CmdParameter("@criterioEliminacion", criterioEliminacion)

        db.ExecuteCommand(sql, CommandType.Text, params)

    End Sub

    ''' <summary>
    ''' Stores the given flag on the caller's db. Together with the overload below, the column can
    ''' hold true, false or NULL.
    ''' </summary>
    Public Sub ActualizarCampoEvaluacionDelphy(ByVal idEstudio As Integer, ByVal evaluacionDelphy As Boolean, ByVal db As IDataBase) Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ActualizarCampoEvaluacionDelphy
        Dim sql As String = "UPDATE Estudio SET evaluacionDelphy = @evaluacionDelphy WHERE idEstudio = @idEstudio"

        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", idEstudio)
        params(1) = New CmdParameter("@evaluacionDelphy", evaluacionDelphy)

        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' Resets evaluacionDelphy to NULL, meaning no value is recorded, using a db it looks up
    ''' itself.
    ''' </summary>
    Public Sub ActualizarCampoEvaluacionDelphy(ByVal idEstudio As Integer) Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ActualizarCampoEvaluacionDelphy
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "UPDATE Estudio SET evaluacionDelphy = NULL WHERE idEstudio = @idEstudio"

        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", idEstudio)

        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' Returns every study that uses the given company process. An empty TblEstudio means the
    ''' process is not used by any study.
    ''' </summary>
    Public Function ConsultarExistenciaDeProcesoEnEstudio(ByVal idProcesoEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsEstudio Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ConsultarExistenciaDeProcesoEnEstudio
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim dsEstudio As New DsEstudio
        Dim sql As String = "SELECT * FROM Estudio WHERE idProcesoEmpresa = @idProcesoEmpresa"
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idProcesoEmpresa", idProcesoEmpresa)
        Dim ds As New DataSet
        db.ExecuteQuery(ds, sql, CommandType.Text, params)
        dsEstudio.TblEstudio.Merge(ds.Tables(0))

        Return dsEstudio
    End Function

    ''' <summary>
    ''' Reads the old SQL Server system catalogs to list foreign-key columns that point at
    ''' nombreTabla. There is one row per column, with the referencing table, its column, the
    ''' referenced table and column, and the constraint name, sorted by referencing table name
    ''' descending. For example, if Aplicacion.idEstudio references Estudio, passing "Estudio"
    ''' yields a row with nombreTabla Aplicacion and Col idEstudio.
    ''' </summary>
    Public Function ConsultarTablasEliminacionCascada(ByVal nombreTabla As String, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Com.Alvozo.LogicaNegocio.DsTablasEliminacionCascada Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ConsultarTablasEliminacionCascada
        Dim sql As String = "SELECT SO1.name AS nombreTabla, SC1.name AS Col, SO2.name AS RefTab, SC2.name AS RefCol, FO.name AS FKName " & _
                            "FROM dbo.sysforeignkeys FK " & _
                            " INNER JOIN dbo.syscolumns SC1 ON FK.fkeyid = SC1.id AND FK.fkey = SC1.colid " & _
                            "INNER JOIN dbo.syscolumns SC2 ON FK.rkeyid = SC2.id AND FK.rkey = SC2.colid " & _
                            "INNER JOIN dbo.sysobjects SO1 ON FK.fkeyid = SO1.id " & _
                            "INNER JOIN dbo.sysobjects SO2 ON FK.rkeyid = SO2.id " & _
                            "INNER JOIN dbo.sysobjects FO ON FK.constid = FO.id " & _
                            "WHERE SO2.Name = @nombreTabla " & _
                            "order BY SO1.name Desc"

        Dim dsTablasEliminacionCascada As New Com.Alvozo.LogicaNegocio.DsTablasEliminacionCascada
        Dim ds As New DataSet
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@nombreTabla", nombreTabla)
        db.ExecuteQuery(ds, sql, CommandType.Text, params)
        dsTablasEliminacionCascada.TblTablasEliminacionCascada.Merge(ds.Tables(0))

        Return dsTablasEliminacionCascada

    End Function

    ''' <summary>
    ''' Returns the full matching rows of a child table, with table and column names placed into the
    ''' text as in EliminacionEnCascada. Their key values can then be used to look up rows one level
    ''' further down. The rows are merged into the same typed table as the catalog results, and
    ''' Merge adds any columns it lacks.
    ''' </summary>
    Public Function ConsultarIdentidicadoresTablasNietas(ByVal nombreTabla As String, ByVal columna As String, ByVal criterioEliminacion As String, ByVal db As IDataBase) As DsTablasEliminacionCascada Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ConsultarIdentidicadoresTablasNietas
        Dim sql As String = "SELECT * from " & nombreTabla & " where " & columna & " = @criterioEliminacion"

        Dim dsTablasEliminacionCascada As New DsTablasEliminacionCascada
        Dim ds As New DataSet
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@criterioEliminacion", criterioEliminacion)
        db.ExecuteQuery(ds, sql, CommandType.Text, params)
        dsTablasEliminacionCascada.TblTablasEliminacionCascada.Merge(ds.Tables(0))

        Return dsTablasEliminacionCascada

    End Function

    ''' <summary>
    ''' Returns one row when an object named nombreTabla has a column named columna, and an empty
    ''' table otherwise. Callers can use this to check a name before building SQL text from it.
    ''' </summary>
    Public Function ConsultarExistenciaColumnaEnTabla(ByVal nombreTabla As String, ByVal columna As String, ByVal db As IDataBase) As Com.Alvozo.LogicaNegocio.DsTablasEliminacionCascada Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ConsultarExistenciaColumnaEnTabla
        Dim sql As String = "SELECT sysobjects.name AS table_name, syscolumns.name AS column_name " & _
         "FROM sysobjects, syscolumns " & _
         "WHERE syscolumns.id = sysobjects.id " & _
         "AND  sysobjects.name = @nombreTabla " & _
         "AND syscolumns.name = @columna"

        Dim dsTablasEliminacionCascada As New Com.Alvozo.LogicaNegocio.DsTablasEliminacionCascada
        Dim ds As New DataSet
        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@nombreTabla", nombreTabla)
        params(1) = New CmdParameter("@columna", columna)
        db.ExecuteQuery(ds, sql, CommandType.Text, params)
        dsTablasEliminacionCascada.TblTablasEliminacionCascada.Merge(ds.Tables(0))

        Return dsTablasEliminacionCascada

    End Function

    ''' <summary>
    ''' Returns a column name taken from the foreign keys that reference nombreTabla. That is the
    ''' referencing column in the child table, not a column read from nombreTabla's own key
    ''' definition. No ORDER BY is given, so when several such columns exist, this code does not fix
    ''' which one is returned.
    ''' </summary>
    Public Function ConsultarNombreClavePrimaria(ByVal nombreTabla As String, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As String Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ConsultarNombreClavePrimaria
        Dim sql As String = "SELECT SC1.name AS Col " & _
                            "FROM dbo.sysforeignkeys FK " & _
                            "INNER JOIN dbo.syscolumns SC1 ON FK.fkeyid = SC1.id AND FK.fkey = SC1.colid " & _
                            "INNER JOIN dbo.sysobjects SO2 ON FK.rkeyid = SO2.id " & _
                            "WHERE SO2.Name = @nombreTabla"
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@nombreTabla", nombreTabla)
        Return db.ExecuteScalar(sql, CommandType.Text, params)

    End Function

    ''' <summary>
    ''' Sets the study's terminado flag on the caller's db. ConsultarEstudioPoridEstudio maps a NULL
    ''' in this column to 0 when reading.
    ''' </summary>
    Public Sub ActualizarEstudioTerminado(ByVal idEstudio As Integer, ByVal terminado As Boolean, ByVal db As IDataBase) Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ActualizarEstudioTerminado
        Dim sql As String = "UPDATE Estudio SET terminado = @terminado WHERE idEstudio = @idEstudio"

        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", idEstudio)
        params(1) = New CmdParameter("@terminado", terminado)

        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' Combines the user filter of ConsultarEstudiosPorUsuario with a company filter, using
    ''' explicit INNER JOINs. A study must be assigned to the user, belong to the company and have a
    ''' type to appear. Results are sorted newest first.
    ''' </summary>
    Public Function ConsultarUsuarioEstudioEmpresa(ByVal idEmpresa As Integer, ByVal idUsuario As Integer) As DsEstudio Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudio.ConsultarUsuarioEstudioEmpresa
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Dim sql As String = "SELECT Estudio.*, TipoEstudio.nombre FROM Estudio INNER JOIN UsuarioEstudio " & _
                            "ON Estudio.idEstudio = UsuarioEstudio.idEstudio " & _
                            "INNER JOIN TipoEstudio ON TipoEstudio.idTipoEstudio = Estudio.idTipoEstudio " & _
                            "WHERE UsuarioEstudio.idUsuario = @idUsuario AND Estudio.idEmpresa = @idEmpresa " & _
                            "ORDER BY Estudio.fechaCreacion DESC "


        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idUsuario", idUsuario)
        params(1) = New CmdParameter("@idEmpresa", idEmpresa)

        Dim ds As New DataSet
        Dim dsEstudio As New DsEstudio
        db.ExecuteQuery(ds, sql, CommandType.Text, params)
        dsEstudio.TblEstudio.Merge(ds.Tables(0))

        Return dsEstudio

    End Function
End Class
End Namespace
