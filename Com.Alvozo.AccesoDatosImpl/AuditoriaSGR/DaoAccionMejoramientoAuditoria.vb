' Reads and writes improvement actions tied to audit chapters, stored in
' AccionMejoramientoCapitulo, through the IDataBase service. Each query method gets its own
' database from LocalizadorAccesoDatos, runs parameterized SQL into a scratch DataSet and merges
' the first result table into a typed dataset. Each write method takes the caller's IDataBase
' instead, so several writes can share one transaction. An action is first saved through
' GuardarAccionMejoramientoAuditoriaCumplNorma, which chooses insert or update from the id on the
' first row. The follow-up planning fields and the state with its comment are then written by
' separate UPDATEs keyed on that id, so they need the action row to exist first.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR

    ''' <summary>
    ''' The class has no fields, so calls share no state apart from the dataset rows and the
    ''' database handle passed between them. InsertarAccionMejoramiento and
    ''' ActualizarAccionMejoramiento are public but do not implement interface members; they are
    ''' reached through GuardarAccionMejoramientoAuditoriaCumplNorma or called directly.
    ''' </summary>
    Public Class DaoAccionMejoramientoAuditoria
        Implements IDaoAccionMejoramientoAuditoria

#Region "Versión 1.2"

        ''' <summary>
        ''' Consulta los capitulos para crear los planes de mejoramiento de las auditorias,
        ''' estos son todos los capitulos con proteccion deficiente (criticos o moderados)
        ''' Versión 1.2
        ''' </summary>
        ''' <param name="idEmpresa">representa el identificador de la empresa</param>
        ''' <param name="idPlanAuditoria">representa el identificador del plan de auditoria</param>
        ''' <returns>objeto DsCapitulo DataSet</returns>
        Public Function ConsultarCapitulosQueRequierenPlanMejAudCumplNormas(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsCapitulo Implements IDaoAccionMejoramientoAuditoria.ConsultarCapitulosQueRequierenPlanMejAudCumplNormas
            ' Reads get the database from the locator rather than from the caller.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' All joins are inner, so a chapter is returned only if it has a
            ' PlanMejoramientoAuditoria row for this company and audit plan and a protection row
            ' whose id matches its idProteccionEmpresaAuditoria. The filter valorProteccion <> 1
            ' drops protections with value 1. A NULL idEfectividad comes back as 0, so readers can
            ' treat it as an integer without a DBNull check.
            Dim sql As String = "SELECT c.idCapitulo, c.descripcionCapitulo, c.idProteccionEmpresaAuditoria, dm.texto as proteccionExistente, nr.colorNivel,  " & _
                                "pma.idPlanMejoramientoAuditoria, ISNULL(pma.idEfectividad, 0) as idEfectividad " & _
                                "FROM Capitulo c, ProtExistenteRiesgoResidualEmpresa perrEmp, ProtExistenteRiesgoResidual perr, " & _
                                "DescripcionModificada dm, NivelRiesgo nr, PlanMejoramientoAuditoria pma " & _
                                "WHERE pma.idEmpresa = @idEmpresa AND pma.idPlanAuditoria = @idPlanAuditoria " & _
                                "AND pma.idCapitulo = c.idCapitulo AND perrEmp.idProteccionEmpresa = c.idProteccionEmpresaAuditoria " & _
                                "AND perrEmp.idProteccion = perr.idProteccion AND perrEmp.idDescripcionPE = dm.idDescripcion " & _
                                "AND perr.idNivel = nr.idNivel AND perr.valorProteccion <> 1 ORDER BY c.idCapitulo"

            Dim response As New DsCapitulo
            Dim ds As New DataSet
            ' In VB the array bound is the upper index, so CmdParameter(1) creates two slots, one
            ' for each parameter below.
            Dim cmds As CmdParameter() = New CmdParameter(1) {}
            cmds(0) = New CmdParameter("@idEmpresa", idEmpresa)
            cmds(1) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            db.ExecuteQuery(ds, sql, CommandType.Text, cmds)
            ' Merge matches columns by name, so the SQL aliases such as proteccionExistente and
            ' idEfectividad are what line the result up with the TblCapitulo columns.
            response.TblCapitulo.Merge(ds.Tables(0))
            Return response
        End Function

#End Region

#Region "Accion de Mejoramiento Auditoria"

        ''' <summary>
        ''' Trae toda la informacion dela accion de mejoramietno, menos los motivos
        ''' </summary>
        ''' <param name="idAccionMejoramientoAuditoria">Identificador unico de la accion</param>
        ''' <returns>Accion de mejoramiento</returns>
        Public Function ConsultaAccionMejoramientoCumplNormaPorId(ByVal idAccionMejoramientoAuditoria As Integer) As DsAccionMejoramientoCapitulo Implements IDaoAccionMejoramientoAuditoria.ConsultaAccionMejoramientoCumplNormaPorId
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Each NULL executor or supervisor id is read as 0, the same convention
            ' GuardarPlaneacionSeguimientoAccionMejoramientoCumplNorma turns back into NULL.
            ' DescripcionModificada is joined twice, as dp and da, to fetch both the priority text
            ' and the alternative text. Because the joins are inner, an action without a matching
            ' priority, alternative or description returns no row, and the typed table stays
            ' empty. The two dates are not wrapped in ISNULL and can come back as DBNull.
            Dim sql As String = "SELECT am.idPlanMejoramientoAuditoria, am.idAccionMejoramientoAuditoria, " & _
                                "am.descripcionAccion, am.detalleAccion, am.idPrioridad, dp.texto as prioridad, " & _
                                "am.idAlternativa, da.texto as alternativa, am.idEstadoAccion, " & _
                                "ISNULL(am.idAreaEjecutora, 0) as idAreaEjecutora, " & _
                                "ISNULL(am.idCargoEjecutor, 0) as idCargoEjecutor, " & _
                                "ISNULL(am.idFuncionarioEjecutor, 0) as idFuncionarioEjecutor, " & _
                                "ISNULL(am.idAreaSupervisora, 0) as idAreaSupervisora, " & _
                                "ISNULL(am.idCargoSupervisor, 0) as idCargoSupervisor, " & _
                                "ISNULL(am.idFuncionarioSupervisor, 0) as idFuncionarioSupervisor, " & _
                                "am.fechaCompromiso, am.fechaSeguimiento " & _
                                "FROM AccionMejoramientoCapitulo am, AlternativaTratamiento a, PrioridadAccionTratamiento p, " & _
                                    "DescripcionModificada dp, DescripcionModificada da " & _
                                "WHERE am.idAccionMejoramientoAuditoria = @idAccionMejoramientoAuditoria " & _
                                "AND am.idPrioridad = p.idPrioridad AND p.idDescripcion = dp.idDescripcion " & _
                                "AND am.idAlternativa = a.idAlternativa AND a.idDescripcion = da.idDescripcion"

            Dim response As New DsAccionMejoramientoCapitulo
            Dim ds As New DataSet
            ' CmdParameter(0) creates a single slot.
            Dim cmds As CmdParameter() = New CmdParameter(0) {}
            cmds(0) = New CmdParameter("@idAccionMejoramientoAuditoria", idAccionMejoramientoAuditoria)
            db.ExecuteQuery(ds, sql, CommandType.Text, cmds)
            response.TblAccionMejoramientoCapitulo.Merge(ds.Tables(0))
            Return response
        End Function

        ''' <summary>
        ''' Verifica si existe una accion a partir de una descripcion y un plan de auditoria
        ''' </summary>
        ''' <param name="idPlanMejoramientoAuditoria">Identificador del plan de mejoramiento</param>
        ''' <param name="descripcionAccion">Descripcion de la accion</param>
        ''' <returns>Objeto DsAccionMejoramientoCapitulo</returns>
        Public Function ConsultarAccionPorDescripcionAndCapituloParaGuardarAccionMejoramiento(ByVal idPlanMejoramientoAuditoria As Integer, ByVal descripcionAccion As String) As DsAccionMejoramientoCapitulo Implements IDaoAccionMejoramientoAuditoria.ConsultarAccionPorDescripcionAndCapituloParaGuardarAccionMejoramiento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The match is exact on descripcionAccion within one improvement plan. Callers can
            ' test the row count of the result to tell whether an action with that description
            ' already exists before saving. SELECT * also returns columns such as comentario that
            ' the other queries in this class leave out.
            Dim sql As String = "SELECT * FROM AccionMejoramientoCapitulo WHERE idPlanMejoramientoAuditoria = @idPlanMejoramientoAuditoria " & _
            "AND descripcionAccion = @descripcionAccion"

            Dim response As New DsAccionMejoramientoCapitulo
            Dim ds As New DataSet
            Dim cmds As CmdParameter() = New CmdParameter(1) {}
            cmds(0) = New CmdParameter("@idPlanMejoramientoAuditoria", idPlanMejoramientoAuditoria)
            cmds(1) = New CmdParameter("@descripcionAccion", descripcionAccion)
            db.ExecuteQuery(ds, sql, CommandType.Text, cmds)
            response.TblAccionMejoramientoCapitulo.Merge(ds.Tables(0))
            Return response
        End Function

        ''' <summary>
        ''' Guarda el encabezado de la accion de mejoramiento para cumplimiento de normas
        ''' </summary>
        ''' <param name="accionMejoramiento">representa el objeto DataSet adaptado a la Accion de Mejoramiento</param>
        ''' <param name="db">representa la transaccion a utilizar</param>
        ''' <returns>identificador de la accion</returns>
        Public Function GuardarAccionMejoramientoAuditoriaCumplNorma(ByVal accionMejoramiento As DsAccionMejoramientoCapitulo, ByVal db As IDataBase) As Integer Implements IDaoAccionMejoramientoAuditoria.GuardarAccionMejoramientoAuditoriaCumplNorma
            ' Row 0 must exist, or the indexer throws. A NULL id inserts. An id above 0 updates.
            ' An id of 0 or below also inserts. For example, an id of 15 runs UPDATE ... WHERE
            ' idAccionMejoramientoAuditoria = 15 and returns 15, while an id of 0 runs the INSERT
            ' and returns the new identity.
            If Not accionMejoramiento.TblAccionMejoramientoCapitulo(0).IsidAccionMejoramientoAuditoriaNull Then
                If accionMejoramiento.TblAccionMejoramientoCapitulo(0).idAccionMejoramientoAuditoria > 0 Then
                    Return ActualizarAccionMejoramiento(accionMejoramiento, db)
                Else
                    Return InsertarAccionMejoramiento(accionMejoramiento, db)
                End If
            Else
                Return InsertarAccionMejoramiento(accionMejoramiento, db)
            End If
        End Function

        ''' <summary>
        ''' Inserta una nueva accion de mejoramiento
        ''' </summary>
        ''' <param name="accionMejoramiento">Entidad de la accion de mejoramiento</param>
        ''' <param name="db">Transaccion</param>
        ''' <returns>Identificador de la accion</returns>
        Public Function InsertarAccionMejoramiento(ByVal accionMejoramiento As DsAccionMejoramientoCapitulo, ByVal db As IDataBase) As Integer
            ' The tabs are only whitespace inside the SQL. The batched SELECT SCOPE_IDENTITY()
            ' returns the identity created by this INSERT in the same scope, and ExecuteScalar
            ' picks it up. Only these six columns are written. The executor, supervisor, date and
            ' comment columns are left for the later planning and state updates.
            Dim campos As String = "(" & _
                                    vbTab & "idPlanMejoramientoAuditoria," & _
                                    vbTab & "descripcionAccion," & _
                                    vbTab & "detalleAccion, idPrioridad, idAlternativa, idEstadoAccion)" & _
                                    " VALUES(" & _
                                    vbTab & "@idPlanMejoramientoAuditoria," & _
                                    vbTab & "@descripcionAccion," & _
                                    vbTab & "@detalleAccion, @idPrioridad, @idAlternativa, @idEstadoAccion); SELECT SCOPE_IDENTITY();"
            Dim sql As String = "INSERT INTO AccionMejoramientoCapitulo " & campos

            ' The upper bound 5 gives six slots, one for each column in the INSERT.
            Dim cmds As CmdParameter() = New CmdParameter(5) {}
            cmds(0) = New CmdParameter("@idPlanMejoramientoAuditoria", accionMejoramiento.TblAccionMejoramientoCapitulo(0).idPlanMejoramientoAuditoria)
            cmds(1) = New CmdParameter("@descripcionAccion", accionMejoramiento.TblAccionMejoramientoCapitulo(0).descripcionAccion)
            cmds(2) = New CmdParameter("@detalleAccion", accionMejoramiento.TblAccionMejoramientoCapitulo(0).detalleAccion)
            cmds(3) = New CmdParameter("@idPrioridad", accionMejoramiento.TblAccionMejoramientoCapitulo(0).idPrioridad)
            cmds(4) = New CmdParameter("@idAlternativa", accionMejoramiento.TblAccionMejoramientoCapitulo(0).idAlternativa)
            cmds(5) = New CmdParameter("@idEstadoAccion", accionMejoramiento.TblAccionMejoramientoCapitulo(0).idEstadoAccion)
            ' SCOPE_IDENTITY returns a numeric value, so CInt converts it to Integer.
            Dim res As Integer = CInt(db.ExecuteScalar(sql, CommandType.Text, cmds))
            ' The new id is written back into row 0. A later
            ' GuardarAccionMejoramientoAuditoriaCumplNorma call with the same dataset then takes
            ' the update branch instead of inserting a duplicate. A following planning save can
            ' also key on this id.
            accionMejoramiento.TblAccionMejoramientoCapitulo(0).idAccionMejoramientoAuditoria = res
            Return res
        End Function

        ''' <summary>
        ''' Actualiza una accion de mejoramiento
        ''' </summary>
        ''' <param name="accionMejoramiento">Entidad de la accion de mejoramiento</param>
        ''' <param name="db">Transaccion</param>
        ''' <returns>Identificador de la accion</returns>
        Public Function ActualizarAccionMejoramiento(ByVal accionMejoramiento As DsAccionMejoramientoCapitulo, ByVal db As IDataBase) As Integer
            ' The same six columns as the insert are rewritten, including
            ' idPlanMejoramientoAuditoria, so an update can move the action to another plan. The
            ' planning, state-comment and motive data are not touched here.
            Dim camposActualizar As String = "idPlanMejoramientoAuditoria = @idPlanMejoramientoAuditoria, descripcionAccion = @descripcionAccion, "
            camposActualizar += "detalleAccion = @detalleAccion, idPrioridad = @idPrioridad, idAlternativa = @idAlternativa, idEstadoAccion = @idEstadoAccion"
            Dim filtro As String = "idAccionMejoramientoAuditoria = @idAccionMejoramientoAuditoria"
            Dim sql As String = "UPDATE AccionMejoramientoCapitulo SET " & camposActualizar & " WHERE " & filtro
            ' Seven slots: the key plus the six columns being set.
            Dim cmds As CmdParameter() = New CmdParameter(6) {}
            cmds(0) = New CmdParameter("@idAccionMejoramientoAuditoria", accionMejoramiento.TblAccionMejoramientoCapitulo(0).idAccionMejoramientoAuditoria)
            cmds(1) = New CmdParameter("@idPlanMejoramientoAuditoria", accionMejoramiento.TblAccionMejoramientoCapitulo(0).idPlanMejoramientoAuditoria)
            cmds(2) = New CmdParameter("@descripcionAccion", accionMejoramiento.TblAccionMejoramientoCapitulo(0).descripcionAccion)
            cmds(3) = New CmdParameter("@detalleAccion", accionMejoramiento.TblAccionMejoramientoCapitulo(0).detalleAccion)
            cmds(4) = New CmdParameter("@idPrioridad", accionMejoramiento.TblAccionMejoramientoCapitulo(0).idPrioridad)
            cmds(5) = New CmdParameter("@idAlternativa", accionMejoramiento.TblAccionMejoramientoCapitulo(0).idAlternativa)
            cmds(6) = New CmdParameter("@idEstadoAccion", accionMejoramiento.TblAccionMejoramientoCapitulo(0).idEstadoAccion)
            db.ExecuteCommand(sql, CommandType.Text, cmds)
            ' The returned id is read from row 0 whether or not the UPDATE matched a row.
            Return accionMejoramiento.TblAccionMejoramientoCapitulo(0).idAccionMejoramientoAuditoria
        End Function

        ''' <summary>
        ''' Consulta las acciones de mejoramiento en el cumplimiento de las normas
        ''' Versión 1.0
        ''' </summary>
        ''' <param name="idEmpresa">representa el identificador de la empresa</param>
        ''' <returns>objeto DsAccionMejoramientoCapitulo DataSet</returns>
        Public Function ConsultarAccionesDeMejoramientoPorEmpresaParaCumplNormas(ByVal idEmpresa As Integer) As DsAccionMejoramientoCapitulo Implements IDaoAccionMejoramientoAuditoria.ConsultarAccionesDeMejoramientoPorEmpresaParaCumplNormas
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Filtering by company goes through PlanMejoramientoAuditoria, so actions from every
            ' plan of that company are returned, with no restriction by audit plan. DISTINCT
            ' removes repeated rows, and a NULL state is read as 0. With no ORDER BY, the row
            ' order is not defined.
            Dim sql As String = "SELECT DISTINCT at.idAccionMejoramientoAuditoria, at.descripcionAccion, at.detalleAccion, " & _
                                "at.idPrioridad, dm.texto as prioridad, ISNULL(at.idEstadoAccion, 0) as idEstadoAccion " & _
                                "FROM AccionMejoramientoCapitulo at, PlanMejoramientoAuditoria pma, PrioridadAccionTratamiento pat, " & _
                                "DescripcionModificada dm " & _
                                "WHERE pma.idEmpresa = @idEmpresa AND pma.idPlanMejoramientoAuditoria = at.idPlanMejoramientoAuditoria " & _
                                "AND at.idPrioridad = pat.idPrioridad AND pat.idDescripcion = dm.idDescripcion"

            Dim response As New DsAccionMejoramientoCapitulo
            Dim ds As New DataSet
            Dim cmds As CmdParameter() = New CmdParameter(0) {}
            cmds(0) = New CmdParameter("@idEmpresa", idEmpresa)
            db.ExecuteQuery(ds, sql, CommandType.Text, cmds)
            response.TblAccionMejoramientoCapitulo.Merge(ds.Tables(0))
            Return response
        End Function

        ''' <summary>
        ''' Permite guardar la planeacion de seguimiento de las acciones de mejoramiento para cumplimiento de normas
        ''' </summary>
        ''' <param name="accionMejoramiento">representa el dataset adaptado a la accion de mejoramiento</param>
        ''' <param name="db">representa la transaccion a utilizar</param>
        Public Sub GuardarPlaneacionSeguimientoAccionMejoramientoCumplNorma(ByVal accionMejoramiento As DsAccionMejoramientoCapitulo, ByVal db As IDataBase) Implements IDaoAccionMejoramientoAuditoria.GuardarPlaneacionSeguimientoAccionMejoramientoCumplNorma
            ' Only the assignment and date columns are changed. This assumes the action row
            ' already exists, typically because GuardarAccionMejoramientoAuditoriaCumplNorma set
            ' its id on row 0 beforehand.
            Dim camposActualizar As String = "idAreaEjecutora = @idAreaEjecutora, " & _
                                                "idCargoEjecutor = @idCargoEjecutor, " & _
                                                "idFuncionarioEjecutor = @idFuncionarioEjecutor, " & _
                                                "idAreaSupervisora = @idAreaSupervisora, " & _
                                                "idCargoSupervisor = @idCargoSupervisor, " & _
                                                "idFuncionarioSupervisor = @idFuncionarioSupervisor, " & _
                                                "fechaCompromiso = @fechaCompromiso, " & _
                                                "fechaSeguimiento = @fechaSeguimiento"
            Dim filtro As String = "idAccionMejoramientoAuditoria = @idAccionMejoramientoAuditoria"
            Dim sql As String = "UPDATE AccionMejoramientoCapitulo SET " & camposActualizar & " WHERE " & filtro
            ' The upper bound 8 gives nine slots: the key, six ids and two dates.
            Dim cmds As CmdParameter() = New CmdParameter(8) {}
            cmds(0) = New CmdParameter("@idAccionMejoramientoAuditoria", accionMejoramiento.TblAccionMejoramientoCapitulo(0).idAccionMejoramientoAuditoria)
            ' An executing area of 0 is stored as NULL.
            If accionMejoramiento.TblAccionMejoramientoCapitulo(0).idAreaEjecutora = 0 Then
                cmds(1) = New CmdParameter("@idAreaEjecutora", DBNull.Value)
            Else
                cmds(1) = New CmdParameter("@idAreaEjecutora", accionMejoramiento.TblAccionMejoramientoCapitulo(0).idAreaEjecutora)
            End If
            ' The same 0-to-NULL rule covers the executor position and person and the three
            ' supervisor fields. It reverses the ISNULL(..., 0) in
            ' ConsultaAccionMejoramientoCumplNormaPorId, so a value read as "unassigned" is
            ' written back as NULL. Callers mark "none" with 0, because a typed-row property
            ' holding DBNull throws StrongTypingException when it is read.
            If accionMejoramiento.TblAccionMejoramientoCapitulo(0).idCargoEjecutor = 0 Then
                cmds(2) = New CmdParameter("@idCargoEjecutor", DBNull.Value)
            Else
                cmds(2) = New CmdParameter("@idCargoEjecutor", accionMejoramiento.TblAccionMejoramientoCapitulo(0).idCargoEjecutor)
            End If
            If accionMejoramiento.TblAccionMejoramientoCapitulo(0).idFuncionarioEjecutor = 0 Then
                cmds(3) = New CmdParameter("@idFuncionarioEjecutor", DBNull.Value)
            Else
                cmds(3) = New CmdParameter("@idFuncionarioEjecutor", accionMejoramiento.TblAccionMejoramientoCapitulo(0).idFuncionarioEjecutor)
            End If
            If accionMejoramiento.TblAccionMejoramientoCapitulo(0).idAreaSupervisora = 0 Then
                cmds(4) = New CmdParameter("@idAreaSupervisora", DBNull.Value)
            Else
                cmds(4) = New CmdParameter("@idAreaSupervisora", accionMejoramiento.TblAccionMejoramientoCapitulo(0).idAreaSupervisora)
            End If
            If accionMejoramiento.TblAccionMejoramientoCapitulo(0).idCargoSupervisor = 0 Then
                cmds(5) = New CmdParameter("@idCargoSupervisor", DBNull.Value)
            Else
                cmds(5) = New CmdParameter("@idCargoSupervisor", accionMejoramiento.TblAccionMejoramientoCapitulo(0).idCargoSupervisor)
            End If
            If accionMejoramiento.TblAccionMejoramientoCapitulo(0).idFuncionarioSupervisor = 0 Then
                cmds(6) = New CmdParameter("@idFuncionarioSupervisor", DBNull.Value)
            Else
                cmds(6) = New CmdParameter("@idFuncionarioSupervisor", accionMejoramiento.TblAccionMejoramientoCapitulo(0).idFuncionarioSupervisor)
            End If
            ' The dates get no DBNull mapping. A typed-row date that is DBNull throws
            ' StrongTypingException when read here, so both dates must be set before this call.
            cmds(7) = New CmdParameter("@fechaCompromiso", accionMejoramiento.TblAccionMejoramientoCapitulo(0).fechaCompromiso)
            cmds(8) = New CmdParameter("@fechaSeguimiento", accionMejoramiento.TblAccionMejoramientoCapitulo(0).fechaSeguimiento)
            db.ExecuteCommand(sql, CommandType.Text, cmds)
        End Sub

        ''' <summary>
        ''' Elimina los motivos de una accion de mejoramiento de cumplimiento de normas
        ''' </summary>
        ''' <param name="idAccionMejoramientoAuditoria">el identificador unico de la accion de mejoramiento</param>
        ''' <param name="db">la transaccion a utilizar</param>
        Public Sub EliminarRelacionAccionConMotivosEstadoParaCumplNormas(ByVal idAccionMejoramientoAuditoria As Integer, ByVal db As IDataBase) Implements IDaoAccionMejoramientoAuditoria.EliminarRelacionAccionConMotivosEstadoParaCumplNormas
            ' Every motive row for the action is removed. Deleting zero rows is not an error, so
            ' the call works for actions that have no motives. These rows are the motives that
            ' ConsultaAccionMejoramientoCumplNormaPorId does not load.
            Dim sql As String = "DELETE FROM MotivoEstadoAccionAuditoria WHERE idAccionMejoramientoAuditoria = @idAccionMejoramientoAuditoria"
            Dim cmds As CmdParameter() = New CmdParameter(0) {}
            cmds(0) = New CmdParameter("@idAccionMejoramientoAuditoria", idAccionMejoramientoAuditoria)
            ' The delete runs on the caller's IDataBase, so it commits or rolls back together with
            ' the caller's other writes on that handle.
            db.ExecuteCommand(sql, CommandType.Text, cmds)
        End Sub

        ''' <summary>
        ''' Actualiza el estado de la accion y su comentario
        ''' </summary>
        ''' <param name="idAccionMejoramientoAuditoria">identificador de la accion</param>
        ''' <param name="idEstadoAccion">identificador del estado de la accion de mejoramiento</param>
        ''' <param name="comentario">observacion de la accion</param>
        ''' <param name="db">manejador de BD</param>
        Public Sub ActualizarEstadoAccionAndComentarioDeAccionPorCapitulo(ByVal idAccionMejoramientoAuditoria As Integer, ByVal idEstadoAccion As Integer, ByVal comentario As String, ByVal db As IDataBase) Implements IDaoAccionMejoramientoAuditoria.ActualizarEstadoAccionAndComentarioDeAccionPorCapitulo
            ' Only the state and the comment change, keyed on the action id. Of the queries in
            ' this class, only the SELECT * in
            ' ConsultarAccionPorDescripcionAndCapituloParaGuardarAccionMejoramiento reads the
            ' comentario column back.
            Dim sql As String = "UPDATE AccionMejoramientoCapitulo SET idEstadoAccion = @idEstadoAccion, comentario = @comentario " & _
                                "WHERE idAccionMejoramientoAuditoria = @idAccionMejoramientoAuditoria"
            Dim cmds As CmdParameter() = New CmdParameter(2) {}
            cmds(0) = New CmdParameter("@idAccionMejoramientoAuditoria", idAccionMejoramientoAuditoria)
            cmds(1) = New CmdParameter("@idEstadoAccion", idEstadoAccion)
            cmds(2) = New CmdParameter("@comentario", comentario)
            ' An id with no matching row changes nothing, and nothing is reported back to the
            ' caller.
            db.ExecuteCommand(sql, CommandType.Text, cmds)
        End Sub

#End Region

    End Class

End Namespace
