' Reads and writes improvement actions (table AccionMejoramientoBcp) together with their state
' motives, non-compliance motives, reminders and three report queries, all through parameterized
' SQL text sent to an IDataBase. Every query method gets its own IDataBase from
' LocalizadorAccesoDatos, fills an untyped DataSet and then either merges its first table into a
' fresh typed dataset or returns the DataSet as it is. Every write method takes the IDataBase from
' its caller instead, so several writes can run on the same instance. The write methods read only
' row 0 of the typed table. Inserting an action stores the new key back into that row, so a later
' save of the same dataset updates the row instead of inserting it again.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.LogicaNegocio

Namespace PlanContinuidadNegocio
    ''' <summary>
    ''' Stateless implementation of IDaoAccionMejoramientoBcp. It has no fields, and each call
    ''' builds its own SQL text and parameter array, so no data is shared between calls.
    ''' </summary>
    Public Class DaoAccionMejoramientoBcp
        Implements IDaoAccionMejoramientoBcp

        '3.42 1/3
        Public Function ConsultarAccionesDeMejoramientoPorActividad(ByVal idPlanMejoramientoBcp As Integer) As Com.Alvozo.LogicaNegocio.DsAccionMejoramientoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoAccionMejoramientoBcp.ConsultarAccionesDeMejoramientoPorActividad
            ' The joins are written in the WHERE clause, so they work as inner joins. An action is
            ' returned only if its idPrioridad and idAlternativa both reach a text in
            ' DescripcionModificada. That table is joined twice: dp gives the priority text and da
            ' gives the alternative text.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' ISNULL turns a missing state into 0, so callers can test idEstadoAccion = 0 for "no
            ' state yet" without checking for null.
            Dim getAAM As String = "SELECT am.idAccionMejoramientoBcp, am.descripcionAccion, " + _
                "dp.texto as prioridad, da.texto as alternativa, am.fechaCompromiso, ISNULL(am.idEstadoAccion, 0) as idEstadoAccion, " + _
                "am.comentario FROM AccionMejoramientoBcp am, AlternativaTratamiento a, " + _
                "PrioridadAccionTratamiento p, DescripcionModificada dp, DescripcionModificada da " + _
                "WHERE am.idPlanMejoramientoBcp = @idPlanMejoramientoBcp AND am.idPrioridad = p.idPrioridad AND " + _
                "p.idDescripcion = dp.idDescripcion AND am.idAlternativa = a.idAlternativa AND " + _
                "a.idDescripcion = da.idDescripcion ORDER BY am.idAccionMejoramientoBcp"

            ' DataTable.Merge copies the fetched rows into the typed table, matching columns by
            ' name. Typed columns that the query does not select stay null in the merged rows.
            ' When nothing matches, the typed table comes back empty, not Nothing.
            Dim aam As New Com.Alvozo.LogicaNegocio.DsAccionMejoramientoBcp
            Dim dsAam As New DataSet
            Dim parameters As CmdParameter() = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idPlanMejoramientoBcp", idPlanMejoramientoBcp)

            ' Only the first table of the filled DataSet is read, which matches the single SELECT
            ' in the text.
            db.ExecuteQuery(dsAam, getAAM, CommandType.Text, parameters)
            aam.TblAccionMejoramientoBcp.Merge(dsAam.Tables(0))

            Return aam
        End Function

        '3.43 2/2
        Public Function ConsultaAccionMejoramientoBcpPorId(ByVal idAccionMejoramientoBcp As Integer) As Com.Alvozo.LogicaNegocio.DsAccionMejoramientoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoAccionMejoramientoBcp.ConsultaAccionMejoramientoBcpPorId
            ' Loads one action by key with every column the edit screen needs, including the six
            ' responsible-party ids and both dates.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The six responsible ids are wrapped in ISNULL(...,0).
            ' GuardarPlaneacionSeguimientoAccionMejoramientoBcp maps 0 back to DBNull, so a NULL
            ' column round-trips as NULL → 0 → NULL. Unlike the list query, idEstadoAccion is not
            ' wrapped here and can arrive null.
            Dim getAAMById As String = "SELECT am.idPlanMejoramientoBcp,am.idAccionMejoramientoBcp, am.descripcionAccion, " + _
                "am.detalleAccion, am.idPrioridad, dp.texto as prioridad, am.idAlternativa, " + _
                "da.texto as alternativa, am.idEstadoAccion, ISNULL(am.idAreaEjecutora, 0) as idAreaEjecutora, " + _
                "ISNULL(am.idCargoEjecutor, 0) as idCargoEjecutor, " + _
                "ISNULL(am.idFuncionarioEjecutor, 0) as idFuncionarioEjecutor, " + _
                "ISNULL(am.idAreaSupervisora, 0) as idAreaSupervisora, " + _
                "ISNULL(am.idCargoSupervisor, 0) as idCargoSupervisor, " + _
                "ISNULL(am.idFuncionarioSupervisor, 0) as idFuncionarioSupervisor, " + _
                "am.fechaCompromiso, am.fechaSeguimiento FROM AccionMejoramientoBcp am, AlternativaTratamiento a, " + _
                "PrioridadAccionTratamiento p, DescripcionModificada dp, DescripcionModificada da " + _
                "WHERE am.idAccionMejoramientoBcp = @idAccionMejoramientoBcp AND am.idPrioridad = p.idPrioridad AND " + _
                "p.idDescripcion = dp.idDescripcion AND am.idAlternativa = a.idAlternativa AND " + _
                "a.idDescripcion = da.idDescripcion"

            ' The result is empty when the id does not exist, or when its priority or alternative
            ' fails the inner joins.
            Dim aam As New Com.Alvozo.LogicaNegocio.DsAccionMejoramientoBcp
            Dim dsAam As New DataSet
            Dim parameters As CmdParameter() = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idAccionMejoramientoBcp", idAccionMejoramientoBcp)

            db.ExecuteQuery(dsAam, getAAMById, CommandType.Text, parameters)
            aam.TblAccionMejoramientoBcp.Merge(dsAam.Tables(0))

            Return aam
        End Function

        '3.50 2/3
        Public Function ConsultarAccionPorDescripcionAndActividadParaGuardarAccionMejoramiento(ByVal idPlanMejoramientoBcp As Integer, ByVal descripcionAccion As String) As Com.Alvozo.LogicaNegocio.DsAccionMejoramientoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoAccionMejoramientoBcp.ConsultarAccionPorDescripcionAndActividadParaGuardarAccionMejoramiento
            ' Looks up actions of one plan whose description equals the given text exactly, with
            ' no joins. An empty result therefore means no action in that plan has that
            ' description.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' SELECT * brings every table column. Merge adds any column that is absent from the
            ' typed schema, because DataTable.Merge uses MissingSchemaAction.Add by default.
            Dim getAamByDescripcionAccion As String = "SELECT * FROM AccionMejoramientoBcp am " + _
              "WHERE am.idPlanMejoramientoBcp = @idPlanMejoramientoBcp AND am.descripcionAccion = @descripcionAccion"

            Dim aam As New Com.Alvozo.LogicaNegocio.DsAccionMejoramientoBcp
            Dim dsAam As New DataSet
            ' Two slots, indexes 0 and 1, one for each @ name in the text.
            Dim parameters As CmdParameter() = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idPlanMejoramientoBcp", idPlanMejoramientoBcp)
            parameters(1) = New CmdParameter("@descripcionAccion", descripcionAccion)

            db.ExecuteQuery(dsAam, getAamByDescripcionAccion, CommandType.Text, parameters)
            aam.TblAccionMejoramientoBcp.Merge(dsAam.Tables(0))

            Return aam
        End Function

        '3.50 3/3
        Public Function GuardarAccionMejoramientoBcp(ByVal accionMejoramiento As Com.Alvozo.LogicaNegocio.DsAccionMejoramientoBcp, ByVal db As IDataBase) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoAccionMejoramientoBcp.GuardarAccionMejoramientoBcp
            ' Chooses insert or update from the key in row 0, so the table needs at least one row,
            ' and rows after the first are ignored. The null test comes first because a null key
            ' must not be read as a number. Examples: null key → insert; key 0 → insert; key 15 →
            ' update, which returns 15.
            If Not accionMejoramiento.TblAccionMejoramientoBcp(0).IsidAccionMejoramientoBcpNull Then
                If accionMejoramiento.TblAccionMejoramientoBcp(0).idAccionMejoramientoBcp > 0 Then
                    Return Me.ActualizarAccionMejoramiento(accionMejoramiento, db)
                Else
                    Return Me.InsertarAccionMejoramiento(accionMejoramiento, db)
                End If
            Else
                Return Me.InsertarAccionMejoramiento(accionMejoramiento, db)
            End If
        End Function

        '3.50 3/3
        Public Function InsertarAccionMejoramiento(ByVal accionMejoramiento As Com.Alvozo.LogicaNegocio.DsAccionMejoramientoBcp, ByVal db As IDataBase) As Integer
            ' Writes only the six core columns. The responsible parties and dates are filled later
            ' by GuardarPlaneacionSeguimientoAccionMejoramientoBcp, and the comment by
            ' ActualizarEstadoAccionAndComentario. The trailing SELECT SCOPE_IDENTITY() returns
            ' the identity value created by this INSERT in the same batch.
            Dim insertAccionMejoramientoBcp As String = "INSERT INTO AccionMejoramientoBcp (" + _
                vbTab + "idPlanMejoramientoBcp," + _
                vbTab + "descripcionAccion," + _
                vbTab + "detalleAccion, idPrioridad, idAlternativa, idEstadoAccion" + _
                ") VALUES(" + _
                vbTab + "@idPlanMejoramientoBcp," + _
                vbTab + "@descripcionAccion," + _
                vbTab + "@detalleAccion, @idPrioridad, @idAlternativa, @idEstadoAccion" + _
                "); SELECT SCOPE_IDENTITY();"

            ' Six slots, indexes 0 to 5, all read from row 0 of the typed table.
            Dim parameters As CmdParameter() = New CmdParameter(5) {}
            parameters(0) = New CmdParameter("@idPlanMejoramientoBcp", accionMejoramiento.TblAccionMejoramientoBcp(0).idPlanMejoramientoBcp)
            parameters(1) = New CmdParameter("@descripcionAccion", accionMejoramiento.TblAccionMejoramientoBcp(0).descripcionAccion)
            parameters(2) = New CmdParameter("@detalleAccion", accionMejoramiento.TblAccionMejoramientoBcp(0).detalleAccion)
            parameters(3) = New CmdParameter("@idPrioridad", accionMejoramiento.TblAccionMejoramientoBcp(0).idPrioridad)
            parameters(4) = New CmdParameter("@idAlternativa", accionMejoramiento.TblAccionMejoramientoBcp(0).idAlternativa)
            parameters(5) = New CmdParameter("@idEstadoAccion", accionMejoramiento.TblAccionMejoramientoBcp(0).idEstadoAccion)
            ' ExecuteScalar returns the single value of the final SELECT, which is the new key,
            ' and it is assigned to an Integer.
            Dim actividadId As Integer = db.ExecuteScalar(insertAccionMejoramientoBcp, CommandType.Text, parameters)

            ' Writing the key back makes the caller's row carry it. A second
            ' GuardarAccionMejoramientoBcp call with the same dataset then takes the update path,
            ' because the key is now > 0.
            accionMejoramiento.TblAccionMejoramientoBcp(0).idAccionMejoramientoBcp = actividadId

            Return actividadId
        End Function

        '3.50 3/3
        Public Function ActualizarAccionMejoramiento(ByVal accionMejoramiento As Com.Alvozo.LogicaNegocio.DsAccionMejoramientoBcp, ByVal db As IDataBase) As Integer
            ' Rewrites the same six columns that the insert writes, selected by key. Responsible
            ' parties, dates and comment are left untouched.
            Dim updateAccionMejoramientoBcp As String = "UPDATE AccionMejoramientoBcp SET idPlanMejoramientoBcp = @idPlanMejoramientoBcp, " + _
               "descripcionAccion = @descripcionAccion, detalleAccion = @detalleAccion, idPrioridad = @idPrioridad, " + _
               "idAlternativa = @idAlternativa, idEstadoAccion = @idEstadoAccion WHERE idAccionMejoramientoBcp = " + _
               "@idAccionMejoramientoBcp"

            ' Seven slots: the key plus the six updated values.
            Dim parameters As CmdParameter() = New CmdParameter(6) {}
            parameters(0) = New CmdParameter("@idAccionMejoramientoBcp", accionMejoramiento.TblAccionMejoramientoBcp(0).idAccionMejoramientoBcp)
            parameters(1) = New CmdParameter("@idPlanMejoramientoBcp", accionMejoramiento.TblAccionMejoramientoBcp(0).idPlanMejoramientoBcp)
            parameters(2) = New CmdParameter("@descripcionAccion", accionMejoramiento.TblAccionMejoramientoBcp(0).descripcionAccion)
            parameters(3) = New CmdParameter("@detalleAccion", accionMejoramiento.TblAccionMejoramientoBcp(0).detalleAccion)
            parameters(4) = New CmdParameter("@idPrioridad", accionMejoramiento.TblAccionMejoramientoBcp(0).idPrioridad)
            parameters(5) = New CmdParameter("@idAlternativa", accionMejoramiento.TblAccionMejoramientoBcp(0).idAlternativa)
            parameters(6) = New CmdParameter("@idEstadoAccion", accionMejoramiento.TblAccionMejoramientoBcp(0).idEstadoAccion)
            db.ExecuteCommand(updateAccionMejoramientoBcp, CommandType.Text, parameters)

            ' Returns the key taken from the row, not a count of affected rows. If no row has that
            ' key, nothing changes and the same id still comes back.
            Return accionMejoramiento.TblAccionMejoramientoBcp(0).idAccionMejoramientoBcp

        End Function


        '3.78 4/5 - 3.79 2.5/6
        Public Function ConsultarMotivosIncumplimientoPorActividadEnMonitoreoActual(ByVal idPlanMejoramientoBcp As Integer, ByVal idMonitoreoBcp As Integer) As Com.Alvozo.LogicaNegocio.DsMotivoIncumplimientoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoAccionMejoramientoBcp.ConsultarMotivosIncumplimientoPorActividadEnMonitoreoActual
            ' Reaches the motives through the activity, not through the action. The plan gives
            ' idActividadCritica, and OficinaMotivoIncumplimientoBcp links that activity to
            ' motives within the given monitoring.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' OficinaMotivoIncumplimientoBcp can hold several rows for one activity that name the
            ' same motive. DISTINCT collapses them, so if two such rows cite motive 7, motive 7
            ' appears once.
            Dim getMotivosIncumplimiento As String = "SELECT DISTINCT m.idMotivoIncBcp, m.motivo " + _
                "FROM MotivoIncumplimientoBcp m, OficinaMotivoIncumplimientoBcp om, PlanMejoramientoBcp p " + _
                "WHERE p.idPlanMejoramientoBcp = @idPlanMejoramientoBcp AND om.idMonitoreoBcp = @idMonitoreoBcp AND " + _
                "p.idActividadCritica = om.idActividadCritica AND om.idMotivoIncBcp = m.idMotivoIncBcp"

            ' The rows are merged into the typed motive table in the same way as the action
            ' queries.
            Dim motivos As New Com.Alvozo.LogicaNegocio.DsMotivoIncumplimientoBcp
            Dim dsMotivo As New DataSet
            Dim parameters As CmdParameter() = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idPlanMejoramientoBcp", idPlanMejoramientoBcp)
            parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            db.ExecuteQuery(dsMotivo, getMotivosIncumplimiento, CommandType.Text, parameters)
            motivos.TblMotivoIncumplimientoBcp.Merge(dsMotivo.Tables(0))

            Return motivos
        End Function

        '3.79 1.5/6
        Public Function ConsultarAccionesDeMejoramientoPorEmpresa(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsAccionMejoramientoBcp Implements IDaoAccionMejoramientoBcp.ConsultarAccionesDeMejoramientoPorEmpresa
            ' Returns every action of every plan that belongs to the company in the given
            ' monitoring. idPlanMejoramientoBcp is selected so callers can group the actions by
            ' plan.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' DISTINCT drops identical rows. The priority and alternative inner joins still
            ' exclude actions that have no matching text.
            Dim getAAM As String = "SELECT DISTINCT pm.idPlanMejoramientoBcp, am.idAccionMejoramientoBcp, am.descripcionAccion, " + _
                "am.detalleAccion, am.idPrioridad, dp.texto as prioridad, am.idAlternativa, da.texto as alternativa, " + _
                "am.idEstadoAccion " + _
                "FROM AccionMejoramientoBcp am, AlternativaTratamiento a, " + _
                "PrioridadAccionTratamiento p, DescripcionModificada dp, DescripcionModificada da, PlanMejoramientoBcp pm " + _
                "WHERE pm.idEmpresa = @idEmpresa AND pm.idMonitoreoBcp = @idMonitoreoBcp AND pm.idPlanMejoramientoBcp = am.idPlanMejoramientoBcp " + _
                "AND am.idPrioridad = p.idPrioridad AND p.idDescripcion = dp.idDescripcion AND am.idAlternativa = a.idAlternativa AND " + _
                "a.idDescripcion = da.idDescripcion ORDER BY am.idAccionMejoramientoBcp"

            Dim aam As New Com.Alvozo.LogicaNegocio.DsAccionMejoramientoBcp
            Dim dsAam As New DataSet
            ' Parameter order here follows the order of the @ names in the text: company, then
            ' monitoring.
            Dim parameters As CmdParameter() = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            db.ExecuteQuery(dsAam, getAAM, CommandType.Text, parameters)
            aam.TblAccionMejoramientoBcp.Merge(dsAam.Tables(0))

            Return aam
        End Function

        '3.85 1,5/3
        Public Function ConsultarAlertasAsociadasAccionMejoramiento(ByVal idAccionMejoramientoBcp As Integer) As DsRecordatorioBcp Implements IDaoAccionMejoramientoBcp.ConsultarAlertasAsociadasAccionMejoramiento
            ' Lists an action's reminders with the names of the people linked to each one.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' One row is produced for each link in RecordatorioBcpFuncionario. A reminder linked
            ' to three people returns three rows with the same r.* values and different
            ' nombreFuncionario values. A reminder with no linked person is not returned.
            Dim getRec As String = "SELECT r.*, f.nombreFuncionario FROM RecordatorioBcp r, RecordatorioBcpFuncionario rf, Funcionario f " + _
                "WHERE r.idAccionMejoramientoBcp = @idAccionMejoramientoBcp " + _
                "AND r.idAlertaBcp = rf.idAlertaBcp AND rf.idFuncionario = f.idFuncionario ORDER BY idAlertaBcp"

            Dim recordatorio As New Com.Alvozo.LogicaNegocio.DsRecordatorioBcp
            Dim dsRecordatorio As New DataSet
            Dim parameters As CmdParameter() = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idAccionMejoramientoBcp", idAccionMejoramientoBcp)
            db.ExecuteQuery(dsRecordatorio, getRec, CommandType.Text, parameters)
            recordatorio.TblRecordatorioBcp.Merge(dsRecordatorio.Tables(0))

            Return recordatorio
        End Function

        '3.88 2/2
        Public Sub GuardarPlaneacionSeguimientoAccionMejoramientoBcp(ByVal accionMejoramiento As LogicaNegocio.DsAccionMejoramientoBcp, ByVal db As IDataBase) Implements IDaoAccionMejoramientoBcp.GuardarPlaneacionSeguimientoAccionMejoramientoBcp
            ' Saves the planning part of an action: executing and supervising area, position and
            ' person, plus the commitment and follow-up dates, for the key in row 0.
            Dim updateAccionMejoramiento As String = "UPDATE AccionMejoramientoBcp SET idAreaEjecutora = @idAreaEjecutora, " + _
                "idCargoEjecutor = @idCargoEjecutor, idFuncionarioEjecutor = @idFuncionarioEjecutor, " + _
                "idAreaSupervisora = @idAreaSupervisora, idCargoSupervisor = @idCargoSupervisor, " + _
                "idFuncionarioSupervisor = @idFuncionarioSupervisor, fechaCompromiso = @fechaCompromiso, " + _
                "fechaSeguimiento = @fechaSeguimiento WHERE idAccionMejoramientoBcp = @idAccionMejoramientoBcp"

            ' Nine slots: the key, six responsible ids and two dates.
            Dim parameters As CmdParameter() = New CmdParameter(8) {}
            parameters(0) = New CmdParameter("@idAccionMejoramientoBcp", accionMejoramiento.TblAccionMejoramientoBcp(0).idAccionMejoramientoBcp)
            ' Each of the six ids uses 0 to mean "not assigned" and is sent as DBNull. For
            ' example, idCargoSupervisor 0 is stored as NULL and 12 is stored as 12. This mirrors
            ' the ISNULL(...,0) in ConsultaAccionMejoramientoBcpPorId.
            If accionMejoramiento.TblAccionMejoramientoBcp(0).idAreaEjecutora = 0 Then
                parameters(1) = New CmdParameter("@idAreaEjecutora", DBNull.Value)
            Else
                parameters(1) = New CmdParameter("@idAreaEjecutora", accionMejoramiento.TblAccionMejoramientoBcp(0).idAreaEjecutora)
            End If
            If accionMejoramiento.TblAccionMejoramientoBcp(0).idCargoEjecutor = 0 Then
                parameters(2) = New CmdParameter("@idCargoEjecutor", DBNull.Value)
            Else
                parameters(2) = New CmdParameter("@idCargoEjecutor", accionMejoramiento.TblAccionMejoramientoBcp(0).idCargoEjecutor)
            End If

            If accionMejoramiento.TblAccionMejoramientoBcp(0).idFuncionarioEjecutor = 0 Then
                parameters(3) = New CmdParameter("@idFuncionarioEjecutor", DBNull.Value)
            Else
                parameters(3) = New CmdParameter("@idFuncionarioEjecutor", accionMejoramiento.TblAccionMejoramientoBcp(0).idFuncionarioEjecutor)
            End If

            If accionMejoramiento.TblAccionMejoramientoBcp(0).idAreaSupervisora = 0 Then
                parameters(4) = New CmdParameter("@idAreaSupervisora", DBNull.Value)
            Else
                parameters(4) = New CmdParameter("@idAreaSupervisora", accionMejoramiento.TblAccionMejoramientoBcp(0).idAreaSupervisora)
            End If

            If accionMejoramiento.TblAccionMejoramientoBcp(0).idCargoSupervisor = 0 Then
                parameters(5) = New CmdParameter("@idCargoSupervisor", DBNull.Value)
            Else
                parameters(5) = New CmdParameter("@idCargoSupervisor", accionMejoramiento.TblAccionMejoramientoBcp(0).idCargoSupervisor)
            End If

            If accionMejoramiento.TblAccionMejoramientoBcp(0).idFuncionarioSupervisor = 0 Then
                parameters(6) = New CmdParameter("@idFuncionarioSupervisor", DBNull.Value)
            Else
                parameters(6) = New CmdParameter("@idFuncionarioSupervisor", accionMejoramiento.TblAccionMejoramientoBcp(0).idFuncionarioSupervisor)
            End If

            ' The dates get no 0-to-null mapping. They are passed exactly as row 0 holds them.
            parameters(7) = New CmdParameter("@fechaCompromiso", accionMejoramiento.TblAccionMejoramientoBcp(0).fechaCompromiso)
            parameters(8) = New CmdParameter("@fechaSeguimiento", accionMejoramiento.TblAccionMejoramientoBcp(0).fechaSeguimiento)

            db.ExecuteCommand(updateAccionMejoramiento, CommandType.Text, parameters)
        End Sub

        '3.89 3/3
        Public Sub EliminarRelacionAccionConMotivosEstado(ByVal idAccionMejoramientoBcp As Integer, ByVal db As IDataBase) Implements IDaoAccionMejoramientoBcp.EliminarRelacionAccionConMotivosEstado
            ' Removes every state-motive row of one action. Running it for an action with no such
            ' rows simply deletes nothing.
            Dim deleteMotivosEstado As String = "DELETE FROM MotivoEstadoAccionBcp WHERE idAccionMejoramientoBcp = @idAccionMejoramientoBcp"

            Dim parameters As CmdParameter() = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idAccionMejoramientoBcp", idAccionMejoramientoBcp)

            db.ExecuteCommand(deleteMotivosEstado, CommandType.Text, parameters)
        End Sub

        '3.89 3/3
        Public Sub ActualizarEstadoAccionAndComentario(ByVal idAccionMejoramientoBcp As Integer, ByVal idEstadoAccion As Integer, ByVal comentario As String, ByVal db As IDataBase) Implements IDaoAccionMejoramientoBcp.ActualizarEstadoAccionAndComentario
            ' Changes only the state and the comment of one action and leaves every other column
            ' as it was.
            Dim updateAccionMejoramiento As String = "UPDATE AccionMejoramientoBcp SET idEstadoAccion = @idEstadoAccion, " + _
                "comentario = @comentario WHERE idAccionMejoramientoBcp = @idAccionMejoramientoBcp"

            Dim parameters As CmdParameter() = New CmdParameter(2) {}
            parameters(0) = New CmdParameter("@idAccionMejoramientoBcp", idAccionMejoramientoBcp)
            parameters(1) = New CmdParameter("@idEstadoAccion", idEstadoAccion)
            parameters(2) = New CmdParameter("@comentario", comentario)

            db.ExecuteCommand(updateAccionMejoramiento, CommandType.Text, parameters)
        End Sub

        '3.90 2/3
        Public Function ConsultarMotivosDeEstadoPorAccionMejoramiento(ByVal idAccionMejoramientoBcp As Integer) As LogicaNegocio.DsMotivoEstadoAccionBcp Implements IDaoAccionMejoramientoBcp.ConsultarMotivosDeEstadoPorAccionMejoramiento
            ' Returns the state motives of one action, ordered by motive key.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The join to AccionMejoramientoBcp only adds the action's idPlanMejoramientoBcp to
            ' each motive row. If the action itself does not exist, no rows come back.
            Dim getMotivos As String = "SELECT m.*, a.idPlanMejoramientoBcp FROM MotivoEstadoAccionBcp m, AccionMejoramientoBcp a WHERE m.idAccionMejoramientoBcp = @idAccionMejoramientoBcp " + _
                "AND m.idAccionMejoramientoBcp = a.idAccionMejoramientoBcp ORDER BY m.idMotivoEstadoAccionBcp"

            Dim motivosEstado As New Com.Alvozo.LogicaNegocio.DsMotivoEstadoAccionBcp
            Dim dsMotivosEstado As New DataSet
            Dim parameters As CmdParameter() = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idAccionMejoramientoBcp", idAccionMejoramientoBcp)
            db.ExecuteQuery(dsMotivosEstado, getMotivos, CommandType.Text, parameters)
            motivosEstado.TblMotivoEstadoAccionBcp.Merge(dsMotivosEstado.Tables(0))

            Return motivosEstado
        End Function

        '3.90 3/3
        Public Sub GuardarSeleccionMotivoEstado(ByVal idMotivoEstadoAccionBcp As Integer, ByVal seleccionado As Boolean, ByVal db As IDataBase) Implements IDaoAccionMejoramientoBcp.GuardarSeleccionMotivoEstado
            ' Stores the checkbox-style seleccionado flag of a single motive row identified by its
            ' own key.
            Dim updateMotivoEstadoAccion As String = "UPDATE MotivoEstadoAccionBcp SET seleccionado = @seleccionado " + _
                "WHERE idMotivoEstadoAccionBcp = @idMotivoEstadoAccionBcp"

            Dim parameters As CmdParameter() = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idMotivoEstadoAccionBcp", idMotivoEstadoAccionBcp)
            parameters(1) = New CmdParameter("@seleccionado", seleccionado)

            db.ExecuteCommand(updateMotivoEstadoAccion, CommandType.Text, parameters)
        End Sub

        '4.37 1/2
        Public Function ReporteAccionesMejoramientoBcp(ByVal IdEmpresa As Integer, ByVal IdMonitoreoBcp As Integer) As System.Data.DataSet Implements AccesoDatos.PlanContinuidadNegocio.IDaoAccionMejoramientoBcp.ReporteAccionesMejoramientoBcp
            ' Report rows for one company and monitoring: activity, action, priority and
            ' alternative. The rows are ordered by activity and then by action, so consecutive
            ' rows belong to the same activity. The DataSet is returned untyped.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' All joins are inner joins. An action is listed only when its plan, activity,
            ' priority and alternative all resolve.
            Dim getDatos As String = "SELECT ac.idActividadCritica, ac.descripcionActividad, am.idAccionMejoramientoBcp, " + _
                "am.descripcionAccion, dp.texto as prioridad, da.texto as alternativa FROM AccionMejoramientoBcp am, " + _
                "AlternativaTratamiento a, PrioridadAccionTratamiento p, DescripcionModificada dp, " + _
                "DescripcionModificada da, PlanMejoramientoBcp pm, ActividadCritica ac WHERE pm.idEmpresa = @idEmpresa " + _
                "AND pm.idMonitoreoBcp = @idMonitoreoBcp " + _
                " AND am.idPrioridad = p.idPrioridad AND p.idDescripcion = dp.idDescripcion AND am.idAlternativa = a.idAlternativa AND " + _
                "a.idDescripcion = da.idDescripcion AND pm.idActividadCritica = ac.idActividadCritica AND am.idPlanMejoramientoBcp = pm.idPlanMejoramientoBcp ORDER BY ac.idActividadCritica, am.idAccionMejoramientoBcp"

            Dim ds As New DataSet()
            Dim parameters As CmdParameter() = New CmdParameter(1) {}
            ' Parameters are supplied monitoring first and company second, the reverse of their
            ' order in the SQL text.
            parameters(0) = New CmdParameter("@idMonitoreoBcp", IdMonitoreoBcp)
            parameters(1) = New CmdParameter("@idEmpresa", IdEmpresa)
            db.ExecuteQuery(ds, getDatos, CommandType.Text, parameters)

            Return ds
        End Function

        '4.37 2/2
        Public Function ReportePlaneacionseguimientoAccionesMejoramientoBcp(ByVal IdEmpresa As Integer, ByVal IdMonitoreoBcp As Integer) As System.Data.DataSet Implements AccesoDatos.PlanContinuidadNegocio.IDaoAccionMejoramientoBcp.ReportePlaneacionseguimientoAccionesMejoramientoBcp
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Planning report. Ordering by fechaSeguimiento as well keeps actions of an activity
            ' sorted by follow-up date when their keys tie.
            Dim getDatos As String = "SELECT ac.idActividadCritica, ac.descripcionActividad, am.idAccionMejoramientoBcp, " + _
                "am.descripcionAccion, am.detalleAccion, am.fechaCompromiso, am.fechaSeguimiento, " + _
                "dp.texto as prioridad, da.texto as alternativa, de.texto as estado, " + _
                "ce.nombreCargo as cargoEjecutor, fe.nombreFuncionario as funcionarioEjecutor, " + _
                "cs.nombreCargo as cargoSupervisor, fs.nombreFuncionario as funcionarioSupervisor FROM  AccionMejoramientoBcp am, AlternativaTratamiento a, " + _
                "PrioridadAccionTratamiento p, DescripcionModificada dp, DescripcionModificada da, PlanMejoramientoBcp pm, " + _
                "ActividadCritica ac, Cargo cs, Cargo ce, Funcionario fs, Funcionario fe, DescripcionModificada de, " + _
                "EstadoRecomendacion er WHERE pm.idEmpresa = @idEmpresa " + _
                "AND pm.idMonitoreoBcp = @idMonitoreoBcp " + _
                "AND am.idPrioridad = p.idPrioridad AND p.idDescripcion = dp.idDescripcion AND " + _
                "am.idAlternativa = a.idAlternativa AND a.idDescripcion = da.idDescripcion AND " + _
                "pm.idActividadCritica = ac.idActividadCritica AND am.idEstadoAccion = er.idEstadoAccion" + _
                " AND er.idDescripcion = de.idDescripcion AND am.idCargoSupervisor = cs.idCargo " + _
                "AND am.idFuncionarioSupervisor = fs.idFuncionario AND am.idCargoEjecutor = ce.idCargo" + _
                " AND am.idFuncionarioEjecutor = fe.idFuncionario AND am.idPlanMejoramientoBcp = pm.idPlanMejoramientoBcp ORDER BY ac.idActividadCritica, am.idAccionMejoramientoBcp, am.fechaSeguimiento"

            Dim ds As New DataSet()
            Dim parameters As CmdParameter() = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idMonitoreoBcp", IdMonitoreoBcp)
            parameters(1) = New CmdParameter("@idEmpresa", IdEmpresa)
            db.ExecuteQuery(ds, getDatos, CommandType.Text, parameters)

            Return ds
        End Function

        '4.48 2/4
        Public Function ReporteSeguimientoAccionMejoramientoPorestado(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As System.Data.DataSet Implements AccesoDatos.PlanContinuidadNegocio.IDaoAccionMejoramientoBcp.ReporteSeguimientoAccionMejoramientoPorestado
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Status report that includes the effectiveness text of each plan. Each action gives
            ' one row per state motive. Actions with no motive still appear once, with
            ' idMotivoEstadoAccionBcp 0 and motivo '' supplied by ISNULL.
            Dim getDatos As String = "SELECT er.idEstadoAccion, dm.texto as textoEstado, a.idActividadCritica, " + _
                "a.descripcionActividad, dm2.texto as textoEfectividad, at.idAccionMejoramientoBcp, " + _
                "at.descripcionAccion, at.detalleAccion, at.comentario, " + _
                "ISNULL(mer.idMotivoEstadoAccionBcp, 0 ) as idMotivoEstadoAccionBcp, " + _
                "ISNULL(mer.motivo, '') as motivo " + _
                "FROM DescripcionModificada dm, PlanMejoramientoBcp pma, ActividadCritica a, " + _
                "EfectividadTratamiento et, DescripcionModificada dm2, " + _
                "AccionMejoramientoBcp at LEFT OUTER JOIN MotivoEstadoAccionBcp mer ON mer.idAccionMejoramientoBcp = at.idAccionMejoramientoBcp " + _
                "LEFT OUTER JOIN EstadoRecomendacion er " + _
                "ON er.idEstadoAccion = at.idEstadoAccion " + _
                "WHERE er.idEmpresa = @idEmpresa AND pma.idMonitoreoBcp = @idMonitoreoBcp AND " + _
                "er.idDescripcion = dm.idDescripcion AND at.idPlanMejoramientoBcp= pma.idPlanMejoramientoBcp " + _
                "AND pma.idActividadCritica = a.idActividadCritica " + _
                "AND pma.idEfectividad= et.idEfectividad AND et.idDescripcion= dm2.idDescripcion"

            Dim ds As New DataSet()
            Dim parameters As CmdParameter() = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            parameters(1) = New CmdParameter("@idEmpresa", idEmpresa)
            db.ExecuteQuery(ds, getDatos, CommandType.Text, parameters)
            Return ds
        End Function
        ''' <summary>
        ''' Lists actions of every plan in the given monitoring, for all companies, with their state
        ''' text. Because the state is inner-joined through EstadoRecomendacion, an action whose
        ''' idEstadoAccion is NULL is left out. As a result, the ISNULL on that column never yields
        ''' 0 in the returned rows.
        ''' </summary>
        Public Function ConsultarAccionesMejDeMonitoreoAnterior(ByVal idMonitoreoBcp As Integer) As LogicaNegocio.DsAccionMejoramientoBcp Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoAccionMejoramientoBcp.ConsultarAccionesMejDeMonitoreoAnterior
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim getAAM As String = "SELECT am.idAccionMejoramientoBcp, am.descripcionAccion, " +
                "dp.texto as prioridad, da.texto as alternativa, am.fechaCompromiso, ISNULL(am.idEstadoAccion, 0) as idEstadoAccion, dm.texto as estado, " +
                "am.comentario FROM AccionMejoramientoBcp am, AlternativaTratamiento a, " +
                "PrioridadAccionTratamiento p, DescripcionModificada dp, DescripcionModificada da, " +
                "PlanMejoramientoBcp pm, EstadoRecomendacion er, DescripcionModificada dm " +
                "WHERE pm.idMonitoreoBcp = @idMonitoreoBcp AND am.idPrioridad = p.idPrioridad AND " +
                "p.idDescripcion = dp.idDescripcion AND am.idAlternativa = a.idAlternativa AND " +
                "a.idDescripcion = da.idDescripcion AND pm.idPlanMejoramientoBcp = am.idPlanMejoramientoBcp " +
                "AND am.idEstadoAccion = er.idEstadoAccion AND er.idDescripcion = dm.idDescripcion ORDER BY am.idAccionMejoramientoBcp"

            ' The state text arrives in column estado, and all rows are merged into the typed
            ' action table like the other list queries.
            Dim aam As New Com.Alvozo.LogicaNegocio.DsAccionMejoramientoBcp
            Dim dsAam As New DataSet
            Dim parameters As CmdParameter() = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            ' As in the other queries, only the first result table is merged.
            db.ExecuteQuery(dsAam, getAAM, CommandType.Text, parameters)
            aam.TblAccionMejoramientoBcp.Merge(dsAam.Tables(0))

            Return aam
        End Function
    End Class
End Namespace
