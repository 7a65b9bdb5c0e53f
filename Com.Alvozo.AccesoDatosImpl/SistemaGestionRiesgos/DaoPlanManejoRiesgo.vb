Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Namespace SistemaGestionRiesgos

    ''' <summary>
    ''' Reads and writes PlanMejoramientoAmenaza rows, the threats of a plan for each study
    ''' scenario. Methods without a db argument get their IDataBase from LocalizadorAccesoDatos. The
    ''' insert, the delete and the existence check run on the instance the caller passes.
    ''' </summary>
    Public Class DaoPlanManejoRiesgo
        Implements IDaoPlanManejoRiesgo

        ''' <summary>
        ''' Returns one row per selected threat-scenario pair of the study, each carrying the plan
        ''' row id when the given general plan has already saved that pair. A caller can treat an
        ''' idPlanMejoramientoAmenaza of 0 as not yet saved and a nonzero value as an existing plan
        ''' row.
        ''' </summary>
        Public Function ConsultarPlanMejoramientoAmenazaPorIdPlanMejoramientoGeneral(ByVal idPlanMejoramientoGeneral As Integer, ByVal idEstudio As Integer) As DsPlanMejoramientoAmenaza Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoPlanManejoRiesgo.ConsultarPlanMejoramientoAmenazaPorIdPlanMejoramientoGeneral
            ' The read methods resolve an IDataBase from LocalizadorAccesoDatos on each call
            ' instead of receiving one from the caller. DirectCast raises InvalidCastException if
            ' the registered service is not an IDataBase, so a misregistered service fails here
            ' before any SQL runs.
            Dim DataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' The plan conditions sit in the LEFT JOIN's ON clause rather than in WHERE, so every
            ' selected threat-scenario pair of the study is returned even when the plan has no row
            ' for it. Such pairs come back with idPlanMejoramientoAmenaza and
            ' idPlanMejoramientoGeneral as 0, and their scenario comes from
            ' EstudioAmenazaEscenario. Moving the conditions to WHERE would drop them. Example: a
            ' threat in scenarios 10 and 11 with only scenario 10 saved yields two rows, and the
            ' second has both ids as 0.
            Dim sql As String = "SELECT ea.idAmenaza, ea.idEstudioAmenaza, " & _
                                "ISNULL(pma.idPlanMejoramientoAmenaza, 0) AS idPlanMejoramientoAmenaza, " & _
                                "ISNULL(pma.idPlanMejoramientoGeneral,0) AS idPlanMejoramientoGeneral, " & _
                                "IsNull(pma.idEstudioEscenario, eae.idEstudioEscenario) AS idEstudioEscenario " & _
                                "FROM EstudioAmenaza ea " & _
                                "INNER JOIN EstudioAmenazaEscenario eae ON eae.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                                "LEFT OUTER JOIN PlanMejoramientoAmenaza pma " & _
                                "ON pma.idEstudioAmenaza = ea.idEstudioAmenaza AND pma.idPlanMejoramientoGeneral=@idPlanMejoramientoGeneral AND eae.idEstudioEscenario = pma.idEstudioEscenario " & _
                                "WHERE ea.idEstudio = @idEstudio AND ea.seleccion = 1"
            ' The typed dataset is what the caller receives, and only its
            ' TblPlanMejoramientoAmenaza table is filled.
            Dim dsDatos As New DsPlanMejoramientoAmenaza
            ' A plain DataSet receives the raw result first, because the query's columns are
            ' copied into the typed table afterwards rather than loaded into it directly.
            Dim ds As New DataSet
            ' VB array bounds are upper indices, so (1) allocates two parameters, one per
            ' placeholder.
            Dim cmdParameters(1) As CmdParameter
            ' This value is used only in the join condition. A plan id with no saved rows, such as
            ' a new plan or 0, therefore still returns every selected pair of the study, each with
            ' both plan ids 0.
            cmdParameters(0) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            ' The study filter sits in WHERE together with ea.seleccion = 1. A study with no
            ' selected threats, or whose selected threats have no EstudioAmenazaEscenario row,
            ' therefore yields an empty table rather than zero-filled rows.
            cmdParameters(1) = New CmdParameter("@idEstudio", idEstudio)

            ' Only the first table of ds is read below.
            DataBase.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
            ' Merge copies rows into the typed table by column name, so the SQL aliases must match
            ' the typed columns. Typed columns missing from the result stay null.
            dsDatos.TblPlanMejoramientoAmenaza.Merge(ds.Tables(0))

            Return dsDatos

        End Function

        ''' <summary>
        ''' Inserts one plan threat row and returns its identity. idPlanMejoramientoGeneral and
        ''' idEstudioAmenaza are read through the typed properties, which throw
        ''' StrongTypingException when the column holds DBNull, so both must be set and only the
        ''' scenario may be null. No return type is declared, so the Integer id reaches the caller
        ''' as Object.
        ''' </summary>
        Public Function GuardarPlanMejoramientoAmenaza(ByVal fila As DsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenazaRow, ByVal db As IDataBase) Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoPlanManejoRiesgo.GuardarPlanMejoramientoAmenaza
            ' SCOPE_IDENTITY returns the identity generated in this batch's own scope, so
            ' identities created by triggers on the table do not replace it. It comes back as a
            ' numeric value, which the caller converts with CInt.
            Dim strSql As String = "INSERT INTO PlanMejoramientoAmenaza (idPlanMejoramientoGeneral, idEstudioAmenaza, idEstudioEscenario)" & _
                                    " VALUES (@idPlanMejoramientoGeneral, @idEstudioAmenaza, @idEstudioEscenario); SELECT SCOPE_IDENTITY(); "
            ' Three parameters, at indices 0 to 2, one for each value in the INSERT.
            Dim cmdParameters(2) As CmdParameter
            ' Example: a typed row with idPlanMejoramientoGeneral 3, idEstudioAmenaza 42 and
            ' scenario 10 inserts (3, 42, 10). If the new identity is 57,
            ' fila.idPlanMejoramientoAmenaza becomes 57 and 57 is returned.
            cmdParameters(0) = New CmdParameter("@idPlanMejoramientoGeneral", fila.idPlanMejoramientoGeneral)
            cmdParameters(1) = New CmdParameter("@idEstudioAmenaza", fila.idEstudioAmenaza)
            ' A row without a scenario stores NULL, not 0. The existence check treats NULL and 0
            ' alike.
            If fila.IsidEstudioEscenarioNull Then
                ' DBNull.Value is what reaches the database as NULL. Example: plan 3 and threat 42
                ' with no scenario are stored as (3, 42, NULL).
                cmdParameters(2) = New CmdParameter("@idEstudioEscenario", DBNull.Value)
            Else
                ' The typed getter is reached only after the null test, because it throws
                ' StrongTypingException on DBNull.
                cmdParameters(2) = New CmdParameter("@idEstudioEscenario", fila.idEstudioEscenario)
            End If

            ' The insert runs on the IDataBase the caller supplies, not on one from the locator.
            Dim id As Integer = CInt(db.ExecuteScalar(strSql, CommandType.Text, cmdParameters))

            ' The new key is written back into the row, so the caller's dataset points to the
            ' stored record without a reload.
            fila.idPlanMejoramientoAmenaza = id
            ' The same value now sits in fila, so the caller can use either.
            Return id
        End Function

        ''' <summary>
        ''' Lists the threats of one general plan with the data shown when planning risk handling:
        ''' the scenario description, the protection text and level color reached through the
        ''' threat-scenario protection, and manageability. Each plan row that survives every join
        ''' gives one result row. A threat whose study row no longer has seleccion = 1 is left out
        ''' even if the plan still holds it.
        ''' </summary>
        Public Function ConsultarAmenazasQueRequierenPlanManejoRiesgo(ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza Implements IDaoPlanManejoRiesgo.ConsultarAmenazasQueRequierenPlanManejoRiesgo
            Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' The comma joins act as inner joins. A plan threat is left out if any link is
            ' missing: its protection, level, description, scenario, or an EstudioAmenazaEscenario
            ' row for the plan row's scenario. An unset idManejabilidad comes back as 0, and rows
            ' are ordered by idAmenaza.
            Dim strSql As String = "SELECT ea.idAmenaza, ea.idEstudio, e.descripcionEscenario, ea.idEstudioAmenaza, a.descripcionAmenaza, " & _
                                    "eae.idProteccionEmpresa, dm.texto as proteccionExistente, nr.colorNivel, " & _
                                    "ISNULL(pma.idManejabilidad,0) as idManejabilidad, pma.idPlanMejoramientoAmenaza, pma.idEstudioEscenario " & _
                                    "FROM EstudioAmenaza ea, " & _
                                    "ProtExistenteRiesgoResidualEmpresa perrEmp, ProtExistenteRiesgoResidual perr, " & _
                                    "Amenaza a, DescripcionModificada dm, NivelRiesgo nr, PlanMejoramientoAmenaza pma, PlanMejoramientoGeneral pmg, " & _
                                    "EstudioAmenazaEscenario eae, Escenario e, EstudioEscenario ee " & _
                                    "WHERE pma.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral " & _
                                    "AND pma.idPlanMejoramientoGeneral = pmg.idPlanMejoramientoGeneral " & _
                                    "AND ea.idEstudioAmenaza = pma.idEstudioAmenaza " & _
                                    "AND perrEmp.idProteccionEmpresa = eae.idProteccionEmpresa " & _
                                    "AND perrEmp.idProteccion = perr.idProteccion " & _
                                    "AND perrEmp.idDescripcionPE = dm.idDescripcion " & _
                                    "AND eae.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                                    "AND eae.idEstudioEscenario = pma.idEstudioEscenario " & _
                                    "AND perr.idNivel = nr.idNivel " & _
                                    "AND ea.idAmenaza= a.idAmenaza " & _
                                    "AND ea.seleccion = 1 " & _
                                    "AND eae.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                                    "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                                    "AND ea.idEstudio = ee.idEstudio " & _
                                    "AND e.idEscenario = ee.idEscenario " & _
                                    "AND eae.idEstudioEscenario = pma.idEstudioEscenario " & _
                                    "ORDER BY ea.idAmenaza"

            ' The raw DataSet and the typed one are kept separate, so the query's column set can
            ' differ from the typed table's. Merge reconciles them by column name.
            Dim ds As New DataSet
            Dim dsDatos As New DsEstudioAmenaza
            ' A bound of 0 gives a one-element array for the single placeholder.
            Dim cmdParameters(0) As CmdParameter
            cmdParameters(0) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            ' The single parameter filters plan rows. A plan id with no rows, or whose rows all
            ' fail some join, returns an empty table.
            dataBase.ExecuteQuery(ds, strSql, CommandType.Text, cmdParameters)
            ' The result lands in TblEstudioAmenaza of DsEstudioAmenaza, not in a plan dataset.
            ' Plan columns such as idPlanMejoramientoAmenaza and idManejabilidad travel in that
            ' study threat table, matched by name.
            dsDatos.TblEstudioAmenaza.Merge(ds.Tables(0))

            Return dsDatos

        End Function

        ''' <summary>
        ''' Reads one plan threat by its key, with the effectiveness and risk state ids and their
        ''' description texts. An unknown key gives an empty table.
        ''' </summary>
        Public Function ConsultarAmenazaEnEjecutarSeguimiento(ByVal idPlanMejoramientoAmenaza As Integer) As DsPlanMejoramientoAmenaza Implements IDaoPlanManejoRiesgo.ConsultarAmenazaEnEjecutarSeguimiento
            Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' Each nested LEFT JOIN binds a description to its lookup table before joining to the
            ' plan row. A missing effectiveness or state therefore still returns the plan row,
            ' with id 0 and empty text.
            Dim sql As String = "SELECT pma.idPlanMejoramientoAmenaza, " & _
                                "ISNULL(pma.idEfectividad,0) AS idEfectividad, ISNULL(dm1.texto,'') as efectividad," & _
                                "ISNULL(pma.idEstadoRiesgo,0) AS idEstadoRiesgo, ISNULL(dm2.texto,'') as estadoRiesgo, pma.idPlanMejoramientoGeneral " & _
                                "FROM PlanMejoramientoAmenaza pma LEFT OUTER JOIN EfectividadTratamiento et " & _
                                "LEFT OUTER JOIN DescripcionModificada dm1 ON et.idDescripcion = dm1.idDescripcion " & _
                                "ON pma.idEfectividad = et.idEfectividad " & _
                                "LEFT OUTER JOIN EstadoRiesgo er " & _
                                "LEFT OUTER JOIN DescripcionModificada dm2 ON er.idDescripcion = dm2.idDescripcion " & _
                                "ON pma.idEstadoRiesgo = er.idEstadoRiesgo " & _
                                "WHERE pma.idPlanMejoramientoAmenaza = @idPlanMejoramientoAmenaza "
            Dim datos As New DsPlanMejoramientoAmenaza
            Dim ds As New DataSet
            Dim cmdParameters(0) As CmdParameter
            ' The key is the only filter, and every join is outer, so whether a row comes back
            ' depends only on the plan row existing.
            cmdParameters(0) = New CmdParameter("@idPlanMejoramientoAmenaza", idPlanMejoramientoAmenaza)
            dataBase.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
            ' idEfectividad and idEstadoRiesgo arrive as 0 rather than NULL. The typed getters can
            ' then be read without null checks, and the 0 can go straight to
            ' GuardarEfectividadYEstadoRiesgo, which turns it back into NULL.
            datos.TblPlanMejoramientoAmenaza.Merge(ds.Tables(0))
            Return datos
        End Function

        ''' <summary>
        ''' Writes effectiveness and risk state for a single plan threat, taking the key and both
        ''' values from the first row of the given dataset. It resolves its own IDataBase from the
        ''' locator instead of taking one from the caller. Example: a row with key 12, idEfectividad
        ''' 3 and idEstadoRiesgo 0 stores 3 and NULL on plan row 12.
        ''' </summary>
        Public Sub GuardarEfectividadYEstadoRiesgo(ByVal planMejoramientoAmenaza As DsPlanMejoramientoAmenaza) Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoPlanManejoRiesgo.GuardarEfectividadYEstadoRiesgo
            Dim DataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' Only these two columns change, and the plan, threat and scenario links of the row
            ' are left as they are. If no row has the key, the UPDATE changes nothing, and this
            ' method does not read how many rows were affected.
            Dim sql As String = "UPDATE PlanMejoramientoAmenaza SET idEfectividad = @idEfectividad, idEstadoRiesgo = @idEstadoRiesgo" & _
                                " WHERE idPlanMejoramientoAmenaza = @idPlanMejoramientoAmenaza"
            ' The typed getters used below throw StrongTypingException on DBNull. Row 0 must
            ' therefore hold 0, not null, for an unset effectiveness or state, and the reads in
            ' this class that apply ISNULL supply that 0.
            Dim cmdParameters(2) As CmdParameter
            ' Only row 0 of the table is used and any further rows are ignored. The dataset must
            ' hold at least one row, or the index throws.
            cmdParameters(0) = New CmdParameter("@idPlanMejoramientoAmenaza", planMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idPlanMejoramientoAmenaza)
            ' A value of 0 in idEfectividad or idEstadoriesgo means no value and is stored as
            ' NULL. This mirrors the reads that turn NULL into 0 with ISNULL, so a read-edit-save
            ' round trip keeps unset values NULL.
            If planMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEfectividad = 0 Then
                cmdParameters(1) = New CmdParameter("@idEfectividad", DBNull.Value)
            Else
                cmdParameters(1) = New CmdParameter("@idEfectividad", planMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEfectividad)
            End If
            ' VB identifiers are case-insensitive, so idEstadoriesgo here is the same typed
            ' property as idEstadoRiesgo.
            If planMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEstadoriesgo = 0 Then
                cmdParameters(2) = New CmdParameter("@idEstadoRiesgo", DBNull.Value)
            Else
                cmdParameters(2) = New CmdParameter("@idEstadoRiesgo", planMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEstadoriesgo)
            End If
            ' The update runs on the IDataBase resolved at the top of this method. No db argument
            ' is accepted, unlike the insert, the delete and the existence check.
            DataBase.ExecuteCommand(sql, CommandType.Text, cmdParameters)
        End Sub

        ''' <summary>
        ''' Loads header data for one plan threat: the threat's id and description, its study threat
        ''' id, and the general plan with its tipoPlan. An unknown key gives an empty table.
        ''' </summary>
        Public Function ConsultarDatosPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer) As DsPlanMejoramientoAmenaza Implements IDaoPlanManejoRiesgo.ConsultarDatosPlanMejoramientoAmenaza
            Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' These are inner joins: a plan row whose threat or general plan is missing yields an
            ' empty table. tipoPlan is read from the general plan.
            Dim sql As String = "SELECT pma.idPlanMejoramientoAmenaza,a.idAmenaza, a.descripcionAmenaza, ea.idEstudioAmenaza, pma.idPlanMejoramientoGeneral, pmg.tipoPlan " & _
                                "FROM Amenaza a,PlanMejoramientoAmenaza pma, EstudioAmenaza ea, PlanMejoramientoGeneral pmg " & _
                                "WHERE pma.idPlanMejoramientoAmenaza = @idPlanMejoramientoAmenaza " & _
                                "AND pma.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                                "AND pma.idPlanMejoramientoGeneral = pmg.idPlanMejoramientoGeneral " & _
                                "AND ea.idAmenaza = a.idAmenaza"
            Dim datos As New DsPlanMejoramientoAmenaza
            Dim ds As New DataSet
            Dim cmdParameters(0) As CmdParameter
            cmdParameters(0) = New CmdParameter("@idPlanMejoramientoAmenaza", idPlanMejoramientoAmenaza)
            dataBase.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
            ' tipoPlan and descripcionAmenaza are copied into the plan threat table by name,
            ' alongside the ids.
            datos.TblPlanMejoramientoAmenaza.Merge(ds.Tables(0))
            Return datos
        End Function

        ''' <summary>
        ''' Returns only idEstudioAmenaza values, the study threats considered when updating the
        ''' plan's threats. A threat saved in the plan under several scenarios still appears once,
        ''' because UNION removes duplicates.
        ''' </summary>
        Public Function ConsultarAmenazasParaActualizarPlanMejoramientoAmenaza(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza Implements IDaoPlanManejoRiesgo.ConsultarAmenazasParaActualizarPlanMejoramientoAmenaza
            Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' UNION both combines and de-duplicates. It returns the study's threats whose
            ' protection value is not 1, plus every threat already in the plan, so a threat stays
            ' listed after its protection reaches 1. Example: threat 5 at value 3 and threat 8
            ' already in the plan at value 1 both appear, each once. The study branch reads
            ' ea.idProteccionEmpresa.
            Dim sql As String = "SELECT ea.idEstudioAmenaza " & _
                                "FROM EstudioAmenaza ea, ProtExistenteRiesgoResidualEmpresa perrEmp, ProtExistenteRiesgoResidual perr " & _
                                "WHERE ea.idEstudio = @idEstudio " & _
                                "AND perrEmp.idProteccionEmpresa = ea.idProteccionEmpresa " & _
                                "AND perrEmp.idProteccion = perr.idProteccion " & _
                                "AND perr.valorProteccion <> 1 " & _
                                "UNION " & _
                                " SELECT idEstudioAmenaza FROM PlanMejoramientoAmenaza WHERE idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral"
            Dim datos As New DsEstudioAmenaza
            Dim ds As New DataSet
            ' Two parameters, one for each UNION branch.
            Dim cmdParameters(1) As CmdParameter
            cmdParameters(0) = New CmdParameter("@idEstudio", idEstudio)
            ' @idPlanMejoramientoGeneral drives only the second branch. With a plan id that has no
            ' rows, the result is just the study threats whose protection value is not 1.
            cmdParameters(1) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            dataBase.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
            ' Only idEstudioAmenaza is filled in each TblEstudioAmenaza row. The other typed
            ' columns stay null, and their typed getters would throw if read.
            datos.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return datos
        End Function

        ''' <summary>
        ''' An empty table means the plan has no row yet for this threat and scenario pair. The
        ''' query runs on the caller's IDataBase.
        ''' </summary>
        Public Function ConsultarExistenciaDeAmenazaEnPlanMejoramientoAmenaza(ByVal idPlanMejoramientoGeneral As Integer, ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer, ByVal db As AccesoDatos.IDataBase) As DsPlanMejoramientoAmenaza Implements IDaoPlanManejoRiesgo.ConsultarExistenciaDeAmenazaEnPlanMejoramientoAmenaza
            ' SELECT * returns every column of the matching plan rows. Nothing here limits the
            ' result to one row, so every stored match is returned.
            Dim sql As String = "SELECT * FROM PlanMejoramientoAmenaza WHERE idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral " & _
                                "AND idEstudioAmenaza = @idEstudioAmenaza AND IsNull(idEstudioEscenario, 0) = IsNull(@idEstudioEscenario, 0) "
            ' Matching rows are merged with all their stored columns, so a caller that finds one
            ' can read its idPlanMejoramientoAmenaza, for example to pass the row to
            ' EliminarPlanMejoramientoAmenaza.
            Dim datos As New DsPlanMejoramientoAmenaza
            Dim ds As New DataSet
            Dim cmdParameters(2) As CmdParameter
            cmdParameters(0) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            cmdParameters(1) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            ' A scenario id of 0 is sent as NULL. The SQL compares ISNULL(column, 0) with
            ' ISNULL(@param, 0), so 0 and NULL match the same rows: passing 0 finds plan rows
            ' whose idEstudioEscenario is NULL, and a stored 0 would match as well. IIf evaluates
            ' both branches and returns Object, which lets DBNull and an Integer share one
            ' parameter.
            cmdParameters(2) = New CmdParameter("@idEstudioEscenario", IIf(idEstudioEscenario = 0, DBNull.Value, idEstudioEscenario))
            db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
            datos.TblPlanMejoramientoAmenaza.Merge(ds.Tables(0))
            Return datos
        End Function


        ''' <summary>
        ''' Only idPlanMejoramientoAmenaza is used, so the row must already carry its key.
        ''' </summary>
        Public Sub EliminarPlanMejoramientoAmenaza(ByVal fila As DsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenazaRow, ByVal db As IDataBase) Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoPlanManejoRiesgo.EliminarPlanMejoramientoAmenaza
            ' Removes a single plan threat row by key. A key that matches nothing deletes nothing,
            ' and the method does not report it.
            Dim sql As String = "DELETE FROM PlanMejoramientoAmenaza WHERE idPlanMejoramientoAmenaza = @idPlanMejoramientoAmenaza"
            Dim cmdParameters(0) As CmdParameter
            ' Reading a column from a typed row that is already in the Deleted state throws
            ' DeletedRowInaccessibleException. The row must therefore be passed here before it is
            ' marked deleted in its table.
            cmdParameters(0) = New CmdParameter("@idPlanMejoramientoAmenaza", fila.idPlanMejoramientoAmenaza)
            ' The delete runs on the db passed in, the same kind of instance the insert receives.
            db.ExecuteCommand(sql, CommandType.Text, cmdParameters)
        End Sub

        ''' <summary>
        ''' Lists the threats of one general plan saved for one study scenario, with risk state and
        ''' effectiveness as 0 when unset. Protection is taken per threat and scenario through
        ''' EstudioAmenazaEscenario, and threats whose protection value is 1 are left out. Rows come
        ''' ordered by idAmenaza.
        ''' </summary>
        Public Function ConsultarAmenazasYEstadoEnEjecutarSeguimiento(ByVal idPlanMejoramientoGeneral As Integer, ByVal idEstudioEscenario As Integer) As DsPlanMejoramientoAmenaza Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoPlanManejoRiesgo.ConsultarAmenazasYEstadoEnEjecutarSeguimiento
            Dim DataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' The scenario is tied both to the plan row and to @idEstudioEscenario, so only plan
            ' rows stored with that scenario return. A plan row whose idEstudioEscenario is NULL
            ' never matches, because an equality with NULL is not true in SQL.
            Dim sql As String = "SELECT ea.idAmenaza, ea.idEstudioAmenaza, a.descripcionAmenaza, pma.idPlanMejoramientoAmenaza, pma.idPlanMejoramientoGeneral, " & _
                "ISNULL (pma.idEstadoRiesgo,0) AS idEstadoRiesgo, ISNULL(pma.idEfectividad,0) AS idEfectividad " & _
                "FROM EstudioAmenaza ea, Amenaza a, PlanMejoramientoAmenaza pma, PlanMejoramientoGeneral pmg, ProtExistenteRiesgoResidualEmpresa peemp, ProtExistenteRiesgoResidual pe, EstudioAmenazaEscenario eae, EstudioEscenario ee " & _
                "WHERE pma.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral " & _
                "AND pma.idPlanMejoramientoGeneral = pmg.idPlanMejoramientoGeneral " & _
                "AND ea.idEstudioAmenaza = pma.idEstudioAmenaza " & _
                "AND ea.idAmenaza= a.idAmenaza " & _
                "AND ea.seleccion = 1 " & _
                "AND peemp.idProteccion = pe.idProteccion " & _
                "AND pe.valorProteccion <> 1 " & _
                "AND ea.idEstudioAmenaza = eae.idEstudioAmenaza " & _
                 "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                "AND ea.idEstudio = ee.idEstudio " & _
                "AND ee.idEstudioEscenario = pma.idEstudioEscenario " & _
                "AND eae.idProteccionEmpresa = peemp.idProteccionEmpresa " & _
                "AND ee.idEstudioEscenario = @idEstudioEscenario " & _
                "ORDER BY ea.idAmenaza"
            Dim datos As New DsPlanMejoramientoAmenaza
            Dim ds As New DataSet
            Dim cmdParameters(1) As CmdParameter
            cmdParameters(0) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            ' Unlike the existence check, a scenario id of 0 is sent as 0, not NULL, so it does
            ' not select plan rows that have no scenario.
            cmdParameters(1) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            DataBase.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
            datos.TblPlanMejoramientoAmenaza.Merge(ds.Tables(0))
            Return datos
        End Function

        ''' <summary>
        ''' Reads one general plan by key. An unknown key gives an empty table.
        ''' </summary>
        Public Function ConsultarPlanMejoramientoGeneralPorIdPlanMejoramientoGeneral(ByVal idPlanMejoramientoGeneral As Integer) As DsPlanMejoramientoGeneral Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoPlanManejoRiesgo.ConsultarPlanMejoramientoGeneralPorIdPlanMejoramientoGeneral
            Dim DataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' SELECT * ties the typed result to whatever columns the table currently has.
            Dim sql As String = "SELECT * FROM PlanMejoramientoGeneral WHERE idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral "
            Dim datos As New DsPlanMejoramientoGeneral
            Dim ds As New DataSet
            Dim cmdParameters(0) As CmdParameter
            cmdParameters(0) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            DataBase.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
            ' Columns of PlanMejoramientoGeneral that the typed table lacks are added by Merge
            ' rather than dropped.
            datos.TblPlanMejoramientoGeneral.Merge(ds.Tables(0))
            Return datos
        End Function

        ''' <summary>
        ''' Only idEstudioAmenaza is returned, and UNION lists each id once.
        ''' </summary>
        Public Function ConsultarAmenazasParaActualizarPlanMejoramientoAmenazaDeMonitoreo(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza Implements IDaoPlanManejoRiesgo.ConsultarAmenazasParaActualizarPlanMejoramientoAmenazaDeMonitoreo
            Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' This has the same shape as ConsultarAmenazasParaActualizarPlanMejoramientoAmenaza.
            ' The study branch uses the monitoring protection level and keeps only threats with
            ' tieneControl = 1, while plan rows are included regardless of either condition.
            Dim sql As String = "SELECT ea.idEstudioAmenaza " & _
                                "FROM EstudioAmenaza ea, ProtExistenteRiesgoResidualEmpresa perrEmp, ProtExistenteRiesgoResidual perr " & _
                                "WHERE ea.idEstudio = @idEstudio " & _
                                "AND perrEmp.idProteccionEmpresa = ea.idProteccionEmpresaMonitoreo " & _
                                "AND perrEmp.idProteccion = perr.idProteccion " & _
                                "AND perr.valorProteccion <> 1 AND ea.tieneControl = 1 " & _
                                "UNION Select idEstudioAmenaza FROM PlanMejoramientoAmenaza WHERE idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral"
            Dim datos As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim cmdParameters(1) As CmdParameter
            ' Example: a threat with tieneControl 0 is absent from the first branch. It is still
            ' listed if plan 4 already holds it and 4 is passed.
            cmdParameters(0) = New CmdParameter("@idEstudio", idEstudio)
            cmdParameters(1) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            dataBase.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
            datos.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return datos
        End Function

        ''' <summary>
        ''' Returns the threats of one general plan that still need mitigation for one monitoring,
        ''' one row per study threat, scenario and plan row. Protection is recomputed from the
        ''' self-assessment answers of that monitoring instead of read from a stored value. It is
        ''' passed with the averaged inherent risk to fn_ProteccionMonitoreo, whose 'VP', 'DP' and
        ''' 'CP' results fill idProteccionEmpresa, proteccionExistente and colorNivel.
        ''' </summary>
        Public Function ConsultarAmenazasQueRequierenPlanMitigacionRiesgo(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza Implements IDaoPlanManejoRiesgo.ConsultarAmenazasQueRequierenPlanMitigacionRiesgo
            Dim DataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' Every join is INNER, so a threat drops out if any link is missing: a control, its
            ' per-scenario link in EstudioEscenarioAmenazaControl, an answer for @idMonitoreo, an
            ' inherent risk under the company's method, or a plan row for that scenario. Count(1)
            ' counts the joined rows of a group, the same rows whose answers SUM adds, so the
            ' divisor grows along with the sum.
            Dim strSql As String
            ' The protection percentage is the sum of the answers divided by a maximum of five per
            ' joined row, times 100. Using 5.0 forces decimal division, so integer sums are not
            ' truncated. Example: answers 4, 3 and 5 give 12 / (3 * 5.0) * 100 = 80.00, which fits
            ' Decimal(5,2). The same fn_ProteccionMonitoreo call appears four times with the same
            ' arguments except the last one, and its 'VP' result feeds both idProteccionEmpresa
            ' and the HAVING filter, so the four copies must be edited together.
            strSql = "SELECT Amenaza.idAmenaza, EstudioAmenaza.idEstudio, EstudioAmenaza.idEstudioAmenaza, " & _
                    "Amenaza.descripcionAmenaza, Cast(dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, AVG(RiesgoInherente.valorRiesgoInherente), Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)), 'VP') AS Int) AS idProteccionEmpresa, dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, AVG(RiesgoInherente.valorRiesgoInherente), Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)), 'DP') AS proteccionExistente, dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, AVG(RiesgoInherente.valorRiesgoInherente), Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)), 'CP') AS colorNivel, IsNull(PlanMejoramientoAmenaza.idManejabilidad,0) AS idManejabilidad, PlanMejoramientoAmenaza.idPlanMejoramientoAmenaza, EstudioEscenario.idEstudioEscenario, Escenario.idEscenario, Escenario.descripcionEscenario, Escenario.idEscenario, " & _
                        " Escenario.descripcionEscenario " & _
                        "FROM EstudioAmenazaControl " & _
                        "INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                        "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl " & _
                        "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
                        "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaControl.idEstudioEscenario " & _
                        "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario " & _
                        "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
                        "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
                        "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
                        "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND Control.idControl = GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                        "INNER JOIN AreaOrganizacional ON AreaOrganizacional.idArea = GuiaAutoaseguramientoControl.idArea " & _
                        "INNER JOIN RiesgoInherente ON RiesgoInherente.idRiesgo = EstudioAmenaza.idRiesgoInherente " & _
                        "INNER JOIN Empresa ON Empresa.idEmpresa = EstudioAmenaza.idEmpresa AND RiesgoInherente.idMetodo = Empresa.idMetodo " & _
                        "INNER JOIN PlanMejoramientoAmenaza ON PlanMejoramientoAmenaza.idEstudioAmenaza = EstudioAmenaza.idEstudioAmenaza AND PlanMejoramientoAmenaza.idEstudioEscenario = EstudioEscenario.idEstudioEscenario " & _
                        "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo AND EstudioAmenaza.tieneControl = 1 AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL " & _
                        "AND PlanMejoramientoAmenaza.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral " & _
                        "GROUP BY EstudioAmenaza.idEstudioAmenaza, Amenaza.idAmenaza, Amenaza.descripcionAmenaza, GuiaAutoaseguramientoControl.idMonitoreo, " & _
                        "EstudioEscenario.idEstudioEscenario, Escenario.idEscenario, Escenario.descripcionEscenario, EstudioAmenaza.idEstudio, EstudioEscenario.idEstudioEscenario, PlanMejoramientoAmenaza.idManejabilidad, PlanMejoramientoAmenaza.idPlanMejoramientoAmenaza " & _
                        "HAVING dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, AVG(RiesgoInherente.valorRiesgoInherente), Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)), 'VP') <> 1"
            ' Four parameters. @idEmpresa and @idEstudio appear many times in the SQL but are each
            ' supplied once, since a named parameter can be referenced repeatedly in one command.
            Dim parameters(3) As CmdParameter
            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parameters(1) = New CmdParameter("@idEstudio", idEstudio)
            ' @idMonitoreo selects whose self-assessment answers are summed. Another monitoring of
            ' the same study can give a different percentage and so a different set of threats.
            parameters(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            parameters(3) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            Dim dsDatos As New DsEstudioAmenaza
            Dim ds As New DataSet
            DataBase.ExecuteQuery(ds, strSql, CommandType.Text, parameters)
            ' The Int-cast 'VP' result fills idProteccionEmpresa, so a caller reading that typed
            ' column gets the level computed for this monitoring, not the value stored on
            ' EstudioAmenaza.
            dsDatos.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' This is the same query as ConsultarAmenazasQueRequierenPlanMitigacionRiesgo, except the
        ''' protection id is returned as idProteccionEmpresaMonitoreo and fills that typed column
        ''' instead. Any change to the joins or the percentage must be made in both.
        ''' </summary>
        Public Function ConsultarAmenazasQueRequierenPlanMejoramientoEtapaSiete(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza Implements IDaoPlanManejoRiesgo.ConsultarAmenazasQueRequierenPlanMejoramientoEtapaSiete
            Dim DataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim strSql As String
            ' The HAVING test compares the function's uncast 'VP' result with 1, while the
            ' selected idProteccionEmpresaMonitoreo is that result cast to Int.
            strSql = "SELECT Amenaza.idAmenaza, EstudioAmenaza.idEstudio, EstudioAmenaza.idEstudioAmenaza, " & _
                     "Amenaza.descripcionAmenaza, Cast(dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, AVG(RiesgoInherente.valorRiesgoInherente), Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)), 'VP') AS Int) AS idProteccionEmpresaMonitoreo, dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, AVG(RiesgoInherente.valorRiesgoInherente), Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)), 'DP') AS proteccionExistente, dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, AVG(RiesgoInherente.valorRiesgoInherente), Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)), 'CP') AS colorNivel, IsNull(PlanMejoramientoAmenaza.idManejabilidad,0) AS idManejabilidad, PlanMejoramientoAmenaza.idPlanMejoramientoAmenaza, EstudioEscenario.idEstudioEscenario, Escenario.idEscenario, Escenario.descripcionEscenario, " & _
                     "Escenario.idEscenario, Escenario.descripcionEscenario " & _
                     "FROM EstudioAmenazaControl " & _
                     "INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                     "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl " & _
                     "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
                     "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaControl.idEstudioEscenario " & _
                     "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario " & _
                     "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
                     "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
                     "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
                     "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND Control.idControl = GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                     "INNER JOIN AreaOrganizacional ON AreaOrganizacional.idArea = GuiaAutoaseguramientoControl.idArea " & _
                     "INNER JOIN RiesgoInherente ON RiesgoInherente.idRiesgo = EstudioAmenaza.idRiesgoInherente " & _
                     "INNER JOIN Empresa ON Empresa.idEmpresa = EstudioAmenaza.idEmpresa AND RiesgoInherente.idMetodo = Empresa.idMetodo " & _
                     "INNER JOIN PlanMejoramientoAmenaza ON PlanMejoramientoAmenaza.idEstudioAmenaza = EstudioAmenaza.idEstudioAmenaza AND PlanMejoramientoAmenaza.idEstudioEscenario = EstudioEscenario.idEstudioEscenario " & _
                     "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo AND EstudioAmenaza.tieneControl = 1 " & _
                     "AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL AND PlanMejoramientoAmenaza.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral " & _
                     "GROUP BY EstudioAmenaza.idEstudioAmenaza, Amenaza.idAmenaza, Amenaza.descripcionAmenaza, GuiaAutoaseguramientoControl.idMonitoreo, " & _
                     "EstudioEscenario.idEstudioEscenario, Escenario.idEscenario, Escenario.descripcionEscenario, EstudioAmenaza.idEstudio, EstudioEscenario.idEstudioEscenario, PlanMejoramientoAmenaza.idManejabilidad, PlanMejoramientoAmenaza.idPlanMejoramientoAmenaza " & _
                    "HAVING dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, AVG(RiesgoInherente.valorRiesgoInherente), Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)), 'VP') <> 1"
            ' The parameters match the mitigation query one for one, so both queries see the same
            ' groups for the same arguments.
            Dim parameters(3) As CmdParameter
            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parameters(1) = New CmdParameter("@idEstudio", idEstudio)
            parameters(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            parameters(3) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            Dim dsDatos As New DsEstudioAmenaza
            Dim ds As New DataSet
            DataBase.ExecuteQuery(ds, strSql, CommandType.Text, parameters)
            ' The computed id fills idProteccionEmpresaMonitoreo, and idProteccionEmpresa stays
            ' unset in these rows.
            dsDatos.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Finds the general plans of a study and plan type whose monitoring has estadoMonitoreo 1
        ''' or 2. Both parameters are declared without a type, so they are Object and go to
        ''' CmdParameter as whatever the caller supplies. An empty table means no such plan.
        ''' </summary>
        Public Function ConsultarExistenciaPlanMejoramientoGeneralParaMonitoreo(ByVal idEstudio, ByVal tipoPlan) As DsPlanMejoramientoGeneral Implements IDaoPlanManejoRiesgo.ConsultarExistenciaPlanMejoramientoGeneralParaMonitoreo
            Dim DataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' Only plans whose monitoring has estadoMonitoreo 1 or 2 are returned. SELECT * spans
            ' both tables, so Monitoreo columns come back too, and Merge adds any that the typed
            ' table lacks.
            Dim sql As String = "SELECT * FROM PlanMejoramientoGeneral pm, Monitoreo m WHERE pm.idEstudio = @idEstudio AND pm.tipoPlan = @tipoPlan " & _
                                "AND pm.idEstudio = m.idEstudio AND (m.estadoMonitoreo = 1 OR m.estadoMonitoreo = 2) AND pm.idMonitoreo = m.idMonitoreo"
            Dim datos As New DsPlanMejoramientoGeneral
            Dim ds As New DataSet
            Dim cmdParameters(1) As CmdParameter
            cmdParameters(0) = New CmdParameter("@idEstudio", idEstudio)
            cmdParameters(1) = New CmdParameter("@tipoPlan", tipoPlan)
            DataBase.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
            datos.TblPlanMejoramientoGeneral.Merge(ds.Tables(0))
            Return datos
        End Function

        ''' <summary>
        ''' This uses the same joins and percentage as the stage-seven plan query, narrowed to one
        ''' scenario. It returns effectiveness and risk state with NULL turned into 0. The HAVING
        ''' keeps only threats whose 'VP' result, cast to Int, is not 1.
        ''' </summary>
        Public Function ConsultarAmenazasYEstadoEnEjecutarSeguimientoEtapa7(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idPlanMejoramientoGeneral As Integer, ByVal idEstudioEscenario As Integer) As DsPlanMejoramientoAmenaza Implements IDaoPlanManejoRiesgo.ConsultarAmenazasYEstadoEnEjecutarSeguimientoEtapa7
            Dim DataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String
            ' Here the protection percentage is computed only inside HAVING, and no protection
            ' column is selected. The typed rows therefore carry state and effectiveness but no
            ' protection id, text or color.
            sql = "SELECT Amenaza.idAmenaza, EstudioAmenaza.idEstudioAmenaza, Amenaza.descripcionAmenaza, " & _
                 "PlanMejoramientoAmenaza.idPlanMejoramientoAmenaza, PlanMejoramientoAmenaza.idPlanMejoramientoGeneral, IsNull(PlanMejoramientoAmenaza.idEstadoRiesgo,0) AS idEstadoRiesgo, " & _
                 "ISNULL(PlanMejoramientoAmenaza.idEfectividad,0) AS idEfectividad, EstudioEscenario.idEstudioEscenario " & _
                 "FROM EstudioAmenazaControl " & _
                 "INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                 "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl " & _
                 "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
                 "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaControl.idEstudioEscenario " & _
                 "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario " & _
                 "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
                 "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
                 "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
                 "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND Control.idControl = GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                 "INNER JOIN AreaOrganizacional ON AreaOrganizacional.idArea = GuiaAutoaseguramientoControl.idArea " & _
                 "INNER JOIN RiesgoInherente ON RiesgoInherente.idRiesgo = EstudioAmenaza.idRiesgoInherente " & _
                 "INNER JOIN Empresa ON Empresa.idEmpresa = EstudioAmenaza.idEmpresa AND RiesgoInherente.idMetodo = Empresa.idMetodo " & _
                 "INNER JOIN PlanMejoramientoAmenaza ON EstudioAmenaza.idEstudioAmenaza = PlanMejoramientoAmenaza.idEstudioAmenaza AND PlanMejoramientoAmenaza.idEstudioEscenario = EstudioEscenario.idEstudioEscenario " & _
                 "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo AND EstudioAmenaza.tieneControl = 1 " & _
                 "AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL AND PlanMejoramientoAmenaza.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral " & _
                 "AND EstudioEscenario.idEstudioEscenario = @idEstudioEscenario " & _
                 "GROUP BY EstudioAmenaza.idEstudioAmenaza, Amenaza.idAmenaza, GuiaAutoaseguramientoControl.idMonitoreo, EstudioEscenario.idEstudioEscenario, Amenaza.descripcionAmenaza, PlanMejoramientoAmenaza.idPlanMejoramientoAmenaza, PlanMejoramientoAmenaza.idPlanMejoramientoGeneral, PlanMejoramientoAmenaza.idEstadoRiesgo, PlanMejoramientoAmenaza.idEfectividad " & _
                 "HAVING Cast(dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, AVG(RiesgoInherente.valorRiesgoInherente), Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)), 'VP') AS Int) <> 1"
            ' Five parameters: the four of the stage-seven query plus the scenario.
            Dim parameters(4) As CmdParameter
            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parameters(1) = New CmdParameter("@idEstudio", idEstudio)
            parameters(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            parameters(3) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            ' The scenario filter sits in WHERE, so answers from other scenarios are removed
            ' before grouping and do not affect the percentage.
            parameters(4) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            Dim datos As New DsPlanMejoramientoAmenaza
            Dim ds As New DataSet
            DataBase.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            ' Each row carries idEstudioEscenario, and its value always equals @idEstudioEscenario
            ' because of the WHERE filter.
            datos.TblPlanMejoramientoAmenaza.Merge(ds.Tables(0))
            Return datos
        End Function

        ''' <summary>
        ''' This is the audit version. Protection comes from ea.idProteccionEmpresaAuditoria, which
        ''' holds one value per threat, so there is no scenario join or filter. Threats whose
        ''' protection value is 1 are left out.
        ''' </summary>
        Public Function ConsultarAmenazasYEstadoEnEjecutarSeguimientoParaAuditoria(ByVal idPlanMejoramientoGeneral As Integer) As DsPlanMejoramientoAmenaza Implements IDaoPlanManejoRiesgo.ConsultarAmenazasYEstadoEnEjecutarSeguimientoParaAuditoria
            Dim DataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' The joins are inner, so a plan threat whose study threat has no matching audit
            ' protection, or is no longer selected, is left out. Rows come ordered by idAmenaza.
            Dim sql As String = "SELECT ea.idAmenaza, ea.idEstudioAmenaza, a.descripcionAmenaza, pma.idPlanMejoramientoAmenaza, pma.idPlanMejoramientoGeneral, " & _
                "ISNULL (pma.idEstadoRiesgo,0) AS idEstadoRiesgo, ISNULL(pma.idEfectividad,0) AS idEfectividad " & _
                "FROM EstudioAmenaza ea, Amenaza a, PlanMejoramientoAmenaza pma, PlanMejoramientoGeneral pmg, ProtExistenteRiesgoResidualEmpresa peemp, ProtExistenteRiesgoResidual pe " & _
                "WHERE pma.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral " & _
                "AND pma.idPlanMejoramientoGeneral = pmg.idPlanMejoramientoGeneral " & _
                "AND ea.idEstudioAmenaza = pma.idEstudioAmenaza " & _
                "AND ea.idAmenaza= a.idAmenaza " & _
                "AND ea.seleccion = 1 " & _
                "AND ea.idProteccionEmpresaAuditoria = peemp.idProteccionEmpresa " & _
                "AND peemp.idProteccion = pe.idProteccion " & _
                "AND pe.valorProteccion <> 1 " & _
                "ORDER BY ea.idAmenaza"
            Dim datos As New DsPlanMejoramientoAmenaza
            Dim ds As New DataSet
            Dim cmdParameters(0) As CmdParameter
            cmdParameters(0) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            DataBase.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
            ' State and effectiveness arrive as 0 when unset, ready to be edited and passed to
            ' GuardarEfectividadYEstadoRiesgo.
            datos.TblPlanMejoramientoAmenaza.Merge(ds.Tables(0))
            Return datos
        End Function

        ''' <summary>
        ''' DISTINCT gives one row per scenario even when several plan threats share it.
        ''' nombreEscenario is the id, " - " and the description; for example, idEscenario 7 gives
        ''' "7 - " followed by the description text. The result is an untyped DataSet whose first
        ''' table has these two columns.
        ''' </summary>
        Public Function ConsultarEncenarioEnEjecutarSeguimiento(ByVal idPlanMejoramientoGeneral As Integer) As DataSet
            ' The scenario list uses the same joins as
            ' ConsultarAmenazasYEstadoEnEjecutarSeguimiento. A scenario therefore appears only if
            ' at least one of its plan threats has a protection value other than 1.
            Dim DataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' CAST to Varchar without a length allows up to 30 characters, which is enough for an
            ' integer id. If descripcionEscenario is NULL, the + concatenation yields NULL under
            ' SQL Server's default setting, so nombreEscenario is NULL for that row. ORDER BY
            ' names a selected column, which DISTINCT requires.
            Dim sql As String = "SELECT DISTINCT ee.idEstudioEscenario, Cast(e.idEscenario as Varchar) + ' - ' + e.descripcionEscenario AS nombreEscenario " & _
                "FROM EstudioAmenaza ea, PlanMejoramientoAmenaza pma, PlanMejoramientoGeneral pmg, ProtExistenteRiesgoResidualEmpresa peemp, ProtExistenteRiesgoResidual pe, EstudioAmenazaEscenario eae, EstudioEscenario ee, Escenario e " & _
                "WHERE pma.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral " & _
                "AND pma.idPlanMejoramientoGeneral = pmg.idPlanMejoramientoGeneral " & _
                "AND ea.idEstudioAmenaza = pma.idEstudioAmenaza " & _
                "AND ea.seleccion = 1 " & _
                "AND eae.idProteccionEmpresa = peemp.idProteccionEmpresa " & _
                "AND peemp.idProteccion = pe.idProteccion " & _
                "AND pe.valorProteccion <> 1 " & _
                "AND ea.idEstudioAmenaza = eae.idEstudioAmenaza " & _
                "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                "AND e.idEscenario= ee.idEscenario " & _
                "AND ea.idEstudio = ee.idEstudio " & _
                "AND ee.idEstudioEscenario = pma.idEstudioEscenario " & _
                "ORDER BY ee.idEstudioEscenario"
            Dim ds As New DataSet
            Dim cmdParameters(0) As CmdParameter
            cmdParameters(0) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            DataBase.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
            Return ds
        End Function

        ''' <summary>
        ''' The first column of the first row is returned, and a NULL scenario gives 0. The action
        ''' must exist and be linked to a plan row, because Rows(0) on an empty table throws.
        ''' </summary>
        Public Function ConsultarEstudioEncenarioEnPlanPorAccionTratamiento(ByVal idAccionTratamiento As Integer) As Integer
            ' Finds the study scenario of the plan threat that owns one treatment action.
            Dim DataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' DISTINCT collapses repeated scenario ids. If rows with different scenarios came
            ' back, only the first would be read, and with no ORDER BY which one comes first is
            ' not fixed.
            Dim sql As String = "SELECT DISTINCT PlanMejoramientoAmenaza.idEstudioEscenario FROM PlanMejoramientoAmenaza INNER JOIN AccionTratamiento ON PlanMejoramientoAmenaza.idPlanMejoramientoAmenaza = AccionTratamiento.idPlanMejoramientoAmenaza WHERE AccionTratamiento.idAccionTratamiento = @idAccionTratamiento "
            Dim ds As New DataSet
            ' This 0 is what the method returns when the stored scenario is NULL.
            Dim idEstudioEscenario As Integer = 0
            Dim cmdParameters(0) As CmdParameter
            cmdParameters(0) = New CmdParameter("@idAccionTratamiento", idAccionTratamiento)
            DataBase.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
            ' CInt on DBNull would throw InvalidCastException, so NULL is tested first. Example: a
            ' stored scenario of 15 returns 15, and a NULL scenario returns 0.
            If Not IsDBNull(ds.Tables(0).Rows(0).Item(0)) Then
                idEstudioEscenario = CInt(ds.Tables(0).Rows(0).Item(0))
            End If
            Return idEstudioEscenario
        End Function


    End Class

End Namespace
