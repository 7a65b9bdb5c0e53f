' Stores and reads audit findings about control compliance, kept in the
' HallazgoCumplimientoControl table. Each query method gets a database service from
' LocalizadorAccesoDatos, runs parameterized SQL into an untyped DataSet, and merges its first
' table into the typed DsHallazgoCumplimientoControl returned to the caller. Every write method
' works only on row 0 of the typed table. The finding is first saved through
' GuardarHallazgoAuditoriaCumplimientoControl, which chooses insert or update by id. The analysis
' and validation steps then update other column groups of the same row by its id. The two report
' queries join the finding to its plan, area, office and priority texts.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR

Namespace AuditoriaSGR
    ''' <summary>
    ''' Holds no fields. The public queries and the analysis and validation saves each obtain their
    ''' own database service. The main save and its two private helpers instead use the IDataBase
    ''' the caller passes in.
    ''' </summary>
    Public Class DaoHallazgoCumplimientoControl
        Implements IDaoHallazgoCumplimientoControl

#Region "Crear Hallazgo en Auditoria"

        ''' <summary>
        ''' Returns the findings recorded for one plan and one threat-study pair. When there are
        ''' none, the typed table is empty, so callers decide whether a finding exists by counting
        ''' its rows.
        ''' </summary>
        Public Function ConsultarExistenciaHallazgoParaAuditoria(ByVal idPlanAuditoria As Integer, ByVal idEstudioAmenazaAuditoria As Integer) As DsHallazgoCumplimientoControl Implements IDaoHallazgoCumplimientoControl.ConsultarExistenciaHallazgoParaAuditoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strSQL As String = "SELECT * " & _
                                   "FROM HallazgoCumplimientoControl " & _
                                   "WHERE idPlanAuditoria = @idPlanAuditoria " & _
                                   "AND idEstudioAmenazaAuditoria  = @idEstudioAmenazaAuditoria"
            Dim ds As New DsHallazgoCumplimientoControl
            Dim dts As New DataSet
            Dim parametros(1) As CmdParameter
            parametros(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            parametros(1) = New CmdParameter("@idEstudioAmenazaAuditoria", idEstudioAmenazaAuditoria)
            ' ExecuteQuery fills the untyped DataSet. Merging its first table into the typed table
            ' gives callers strongly typed rows without mapping columns by hand.
            db.ExecuteQuery(dts, strSQL, CommandType.Text, parametros)
            ds.TblHallazgoCumplimientoControl.Merge(dts.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Chooses insert or update from row 0's id. A null id or an id of zero or below inserts,
        ''' and a positive id updates. For example, id 0 inserts and returns the new identity, while
        ''' id 15 updates row 15 and returns 15. The dataset must hold at least one row, and only
        ''' the first row is saved.
        ''' </summary>
        Public Function GuardarHallazgoAuditoriaCumplimientoControl(ByVal hallazgo As DsHallazgoCumplimientoControl, ByVal db As IDataBase) As Integer Implements IDaoHallazgoCumplimientoControl.GuardarHallazgoAuditoriaCumplimientoControl
            ' The typed id property is read only after the null check, so a row created without an
            ' id goes straight to insert.
            If Not hallazgo.TblHallazgoCumplimientoControl(0).IsidHallazgoCumplimientoControlNull Then
                If hallazgo.TblHallazgoCumplimientoControl(0).idHallazgoCumplimientoControl > 0 Then
                    Return ActualizarHallazgoAuditoriaCumplimientoControl(hallazgo, db)
                Else
                    Return InsertarHallazgoAuditoriaCumplimientoControl(hallazgo, db)
                End If
            Else
                Return InsertarHallazgoAuditoriaCumplimientoControl(hallazgo, db)
            End If
        End Function

        ''' <summary>
        ''' Inserts the six core columns of row 0. It returns the new identity and also writes that
        ''' identity back into the row.
        ''' </summary>
        Private Function InsertarHallazgoAuditoriaCumplimientoControl(ByVal hallazgo As DsHallazgoCumplimientoControl, ByVal db As IDataBase) As Integer
            ' Putting SELECT SCOPE_IDENTITY() in the same batch returns the identity created by
            ' this INSERT in this scope. Identities created by triggers or by other sessions are
            ' not returned.
            Dim strSQL As String = "INSERT INTO HallazgoCumplimientoControl " & _
                                    "(idEstudioAmenazaAuditoria,	" & _
                                    "idPlanAuditoria,	" & _
                                    "descripcionHallazgo, detalleHallazgo, " & _
                                    "idUsuario, " & _
                                    "auditor) " & _
                                    "VALUES(@idEstudioAmenazaAuditoria,	" & _
                                    "@idPlanAuditoria,@descripcionHallazgo,@detalleHallazgo,@idUsuario, @auditor); " & _
                                    "SELECT SCOPE_IDENTITY();"
            Dim parametros(5) As CmdParameter
            Dim idHallazgoIC As Integer
            parametros(0) = New CmdParameter("@idEstudioAmenazaAuditoria", hallazgo.TblHallazgoCumplimientoControl(0).idEstudioAmenazaAuditoria)
            parametros(1) = New CmdParameter("@idPlanAuditoria", hallazgo.TblHallazgoCumplimientoControl(0).idPlanAuditoria)
            parametros(2) = New CmdParameter("@descripcionHallazgo", hallazgo.TblHallazgoCumplimientoControl(0).descripcionHallazgo)
            ' The VB = operator treats Nothing as equal to "". Both an empty and an unset detail
            ' are therefore stored as NULL, not as an empty string.
            If hallazgo.TblHallazgoCumplimientoControl(0).detalleHallazgo = "" Then
                parametros(3) = New CmdParameter("@detalleHallazgo", DBNull.Value)
            Else
                parametros(3) = New CmdParameter("@detalleHallazgo", hallazgo.TblHallazgoCumplimientoControl(0).detalleHallazgo)
            End If
            parametros(4) = New CmdParameter("@idUsuario", hallazgo.TblHallazgoCumplimientoControl(0).idUsuario)
            parametros(5) = New CmdParameter("@auditor", hallazgo.TblHallazgoCumplimientoControl(0).auditor)
            ' The scalar identity value is converted to Integer when it is assigned.
            idHallazgoIC = db.ExecuteScalar(strSQL, CommandType.Text, parametros)
            ' Writing the new id back into the row matters. A later Guardar call with the same
            ' dataset then takes the update path, and the analysis and validation updates find the
            ' row by this id.
            hallazgo.TblHallazgoCumplimientoControl(0).idHallazgoCumplimientoControl = idHallazgoIC
            Return idHallazgoIC
        End Function

        ''' <summary>
        ''' Overwrites the same six core columns that the insert sets, matched by the row's id.
        ''' Impact, recommendation, priorities and review fields are left unchanged, because the
        ''' analysis and validation methods own them.
        ''' </summary>
        Private Function ActualizarHallazgoAuditoriaCumplimientoControl(ByVal hallazgo As DsHallazgoCumplimientoControl, ByVal db As IDataBase) As Integer
            Dim strSQL As String = "UPDATE HallazgoCumplimientoControl" & _
                                   " SET idEstudioAmenazaAuditoria = @idEstudioAmenazaAuditoria, " & _
                                   "idPlanAuditoria = @idPlanAuditoria, " & _
                                   "descripcionHallazgo = @descripcionHallazgo, " & _
                                   "detalleHallazgo = @detalleHallazgo, " & _
                                   "idUsuario = @idUsuario, " & _
                                   "auditor = @auditor " & _
                                   "WHERE idHallazgoCumplimientoControl = @idHallazgoCumplimientoControl"
            Dim parametros(6) As CmdParameter
            parametros(0) = New CmdParameter("@idHallazgoCumplimientoControl", hallazgo.TblHallazgoCumplimientoControl(0).idHallazgoCumplimientoControl)
            parametros(1) = New CmdParameter("@idEstudioAmenazaAuditoria", hallazgo.TblHallazgoCumplimientoControl(0).idEstudioAmenazaAuditoria)
            parametros(2) = New CmdParameter("@idPlanAuditoria", hallazgo.TblHallazgoCumplimientoControl(0).idPlanAuditoria)
            parametros(3) = New CmdParameter("@descripcionHallazgo", hallazgo.TblHallazgoCumplimientoControl(0).descripcionHallazgo)
            ' Same rule as on insert: an empty or unset detail is written as NULL.
            If hallazgo.TblHallazgoCumplimientoControl(0).detalleHallazgo = "" Then
                parametros(4) = New CmdParameter("@detalleHallazgo", DBNull.Value)
            Else
                parametros(4) = New CmdParameter("@detalleHallazgo", hallazgo.TblHallazgoCumplimientoControl(0).detalleHallazgo)
            End If
            parametros(5) = New CmdParameter("@idUsuario", hallazgo.TblHallazgoCumplimientoControl(0).idUsuario)
            parametros(6) = New CmdParameter("@auditor", hallazgo.TblHallazgoCumplimientoControl(0).auditor)
            db.ExecuteCommand(strSQL, CommandType.Text, parametros)
            ' Returns the id already held in the row, not the number of rows the UPDATE affected.
            Return hallazgo.TblHallazgoCumplimientoControl(0).idHallazgoCumplimientoControl
        End Function

        ''' <summary>
        ''' Returns findings for a plan whose threat study is linked to the given office study,
        ''' through EstudioAmenazaOficinaAuditoria. SELECT * brings back columns from both tables,
        ''' and the merge places them into the typed table.
        ''' </summary>
        Public Function ConsultarExistenciaHallazgosParaOficina(ByVal idPlanAuditoria As Integer, ByVal idEstudioOficinaAuditoria As Integer) As DsHallazgoCumplimientoControl Implements IDaoHallazgoCumplimientoControl.ConsultarExistenciaHallazgosParaOficina
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strSQL As String = "SELECT * " & _
                                   "FROM HallazgoCumplimientoControl h, " & _
                                   "EstudioAmenazaOficinaAuditoria eaa " & _
                                   "WHERE h.idPlanAuditoria = @idPlanAuditoria " & _
                                   "AND eaa.idEstudioOficinaAuditoria = @idEstudioOficinaAuditoria " & _
                                   "AND eaa.idEstudioAmenazaAuditoria = h.idEstudioAmenazaAuditoria"
            Dim ds As New DsHallazgoCumplimientoControl
            Dim dts As New DataSet
            Dim parametros(1) As CmdParameter
            parametros(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            parametros(1) = New CmdParameter("@idEstudioOficinaAuditoria", idEstudioOficinaAuditoria)
            db.ExecuteQuery(dts, strSQL, CommandType.Text, parametros)
            ds.TblHallazgoCumplimientoControl.Merge(dts.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Returns findings for one threat study, each with the office study it is linked to. The
        ''' join produces one result row for every office link that matches the threat.
        ''' </summary>
        Public Function ConsultarHallazgosAuditoriaPorAmenaza(ByVal idEstudioAmenazaAuditoria As Integer) As DsHallazgoCumplimientoControl Implements IDaoHallazgoCumplimientoControl.ConsultarHallazgosAuditoriaPorAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strSQL As String = "SELECT h.*, eao.idEstudioOficinaAuditoria " & _
                                   "FROM HallazgoCumplimientoControl h, " & _
                                   "EstudioAmenazaOficinaAuditoria eao " & _
                                   "WHERE h.idEstudioAmenazaAuditoria = @idEstudioAmenazaAuditoria " & _
                                   "AND h.idEstudioAmenazaAuditoria = eao.idEstudioAmenazaAuditoria"
            Dim ds As New DsHallazgoCumplimientoControl
            Dim dts As New DataSet
            Dim parametros(0) As CmdParameter
            parametros(0) = New CmdParameter("@idEstudioAmenazaAuditoria", idEstudioAmenazaAuditoria)
            db.ExecuteQuery(dts, strSQL, CommandType.Text, parametros)
            ds.TblHallazgoCumplimientoControl.Merge(dts.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Loads findings by their id, for example to reload a finding before it is analysed or
        ''' validated.
        ''' </summary>
        Public Function ConsultarHallazgoAuditoriaCumplimientoControlPorId(ByVal idHallazgoCumplimientoControl As Integer) As DsHallazgoCumplimientoControl Implements IDaoHallazgoCumplimientoControl.ConsultarHallazgoAuditoriaCumplimientoControlPorId
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strSQL As String = "SELECT * " & _
                                   "FROM HallazgoCumplimientoControl " & _
                                   "WHERE idHallazgoCumplimientoControl  = @idHallazgoCumplimientoControl"
            Dim ds As New DsHallazgoCumplimientoControl
            Dim dts As New DataSet
            Dim parametros(0) As CmdParameter
            parametros(0) = New CmdParameter("@idHallazgoCumplimientoControl", idHallazgoCumplimientoControl)
            db.ExecuteQuery(dts, strSQL, CommandType.Text, parametros)
            ds.TblHallazgoCumplimientoControl.Merge(dts.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Matches the description exactly, under the database collation, within one threat study.
        ''' A caller can use this to see whether the same text was already recorded for that threat.
        ''' </summary>
        Public Function ConsultarHallazgoPorDescripcionAndAmenaza(ByVal descripcionHallazgo As String, ByVal idEstudioAmenazaAuditoria As Integer) As DsHallazgoCumplimientoControl Implements IDaoHallazgoCumplimientoControl.ConsultarHallazgoPorDescripcionAndAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strSQL As String = "SELECT * " & _
                                   "FROM HallazgoCumplimientoControl " & _
                                   "WHERE descripcionHallazgo = @descripcionHallazgo " & _
                                   "AND idEstudioAmenazaAuditoria = @idEstudioAmenazaAuditoria"
            Dim ds As New DsHallazgoCumplimientoControl
            Dim dts As New DataSet
            Dim parametros(1) As CmdParameter
            parametros(0) = New CmdParameter("@descripcionHallazgo", descripcionHallazgo)
            parametros(1) = New CmdParameter("@idEstudioAmenazaAuditoria", idEstudioAmenazaAuditoria)
            db.ExecuteQuery(dts, strSQL, CommandType.Text, parametros)
            ds.TblHallazgoCumplimientoControl.Merge(dts.Tables(0))
            Return ds
        End Function
#End Region

#Region "Analizar Hallazgo Auditoria"
        ''' <summary>
        ''' Saves the analysis fields of row 0, matched by its id. The row must already have a
        ''' positive id from an earlier save, otherwise no stored finding matches.
        ''' </summary>
        Public Function GuardarAnalisisHallazgoAuditoriaCumplimientoControles(ByVal hallazgo As DsHallazgoCumplimientoControl) As Integer Implements IDaoHallazgoCumplimientoControl.GuardarAnalisisHallazgoAuditoriaCumplimientoControles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strSQL As String = "UPDATE HallazgoCumplimientoControl SET impacto = @impacto, recomendacion = @recomendacion, idPrioridad = @idPrioridad, idPrioridadImpacto = @idPrioridadImpacto WHERE idHallazgoCumplimientoControl = @idHallazgoCumplimientoControl"
            Dim parametros(4) As CmdParameter

            parametros(0) = New CmdParameter("@idHallazgoCumplimientoControl", hallazgo.TblHallazgoCumplimientoControl(0).idHallazgoCumplimientoControl)

            ' An empty or unset impact text, like the recommendation below, is stored as NULL. The
            ' report queries then replace NULL with a blank through ISNULL.
            If hallazgo.TblHallazgoCumplimientoControl(0).impacto = "" Then
                parametros(1) = New CmdParameter("@impacto", DBNull.Value)
            Else
                parametros(1) = New CmdParameter("@impacto", hallazgo.TblHallazgoCumplimientoControl(0).impacto)
            End If

            If hallazgo.TblHallazgoCumplimientoControl(0).recomendacion = "" Then
                parametros(2) = New CmdParameter("@recomendacion", DBNull.Value)
            Else
                parametros(2) = New CmdParameter("@recomendacion", hallazgo.TblHallazgoCumplimientoControl(0).recomendacion)
            End If

            ' A priority id of 0 means no priority was chosen and is stored as NULL. In the report
            ' queries, the LEFT OUTER JOIN on PrioridadAccionTratamiento then finds no match, and
            ' the priority text becomes a blank.
            If hallazgo.TblHallazgoCumplimientoControl(0).IdPrioridad = 0 Then
                parametros(3) = New CmdParameter("@idPrioridad", DBNull.Value)
            Else
                parametros(3) = New CmdParameter("@idPrioridad", hallazgo.TblHallazgoCumplimientoControl(0).IdPrioridad)
            End If

            If hallazgo.TblHallazgoCumplimientoControl(0).IdPrioridadImpacto = 0 Then
                parametros(4) = New CmdParameter("@idPrioridadImpacto", DBNull.Value)
            Else
                parametros(4) = New CmdParameter("@idPrioridadImpacto", hallazgo.TblHallazgoCumplimientoControl(0).IdPrioridadImpacto)
            End If
            db.ExecuteCommand(strSQL, CommandType.Text, parametros)
            Return hallazgo.TblHallazgoCumplimientoControl(0).idHallazgoCumplimientoControl
        End Function
#End Region

#Region "Validar Hallazgo Auditoria"

        ''' <summary>
        ''' Saves the review result of row 0 (review date, who it was reviewed with, and whether it
        ''' was accepted), matched by its id. It returns nothing, unlike the other save methods.
        ''' </summary>
        Public Sub GuardarValidacionHallazgoAuditoriaCumplimientoControles(ByVal hallazgo As DsHallazgoCumplimientoControl) Implements IDaoHallazgoCumplimientoControl.GuardarValidacionHallazgoAuditoriaCumplimientoControles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strSQL As String = "UPDATE HallazgoCumplimientoControl SET fechaRevision = @fechaRevision, revisadoCon = @revisadoCon, aceptado = @aceptado WHERE idHallazgoCumplimientoControl = @idHallazgoCumplimientoControl"
            Dim parametros(3) As CmdParameter

            parametros(0) = New CmdParameter("@idHallazgoCumplimientoControl", hallazgo.TblHallazgoCumplimientoControl(0).idHallazgoCumplimientoControl)
            ' The review date is passed as it is, with no null or empty mapping like the text
            ' fields get.
            parametros(1) = New CmdParameter("@fechaRevision", hallazgo.TblHallazgoCumplimientoControl(0).fechaRevision)
            If hallazgo.TblHallazgoCumplimientoControl(0).revisadoCon = "" Then
                parametros(2) = New CmdParameter("@revisadoCon", DBNull.Value)
            Else
                parametros(2) = New CmdParameter("@revisadoCon", hallazgo.TblHallazgoCumplimientoControl(0).revisadoCon)
            End If
            ' The accepted flag may be left undecided. A null flag is checked through
            ' IsaceptadoNull and written as NULL, so the flag property is not read when it is
            ' empty.
            If Not hallazgo.TblHallazgoCumplimientoControl(0).IsaceptadoNull Then
                parametros(3) = New CmdParameter("@aceptado", hallazgo.TblHallazgoCumplimientoControl(0).aceptado)
            Else
                parametros(3) = New CmdParameter("@aceptado", DBNull.Value)
            End If

            db.ExecuteCommand(strSQL, CommandType.Text, parametros)
        End Sub

#End Region

#Region "Reporte de Auditoria"
        ''' <summary>
        ''' Builds the data for the three-column report of one plan: finding, impact and
        ''' recommendation, grouped by area and office. DISTINCT removes repeated rows when several
        ''' links in OficinaMotivoIncumpControlAuditoria lead to the same finding and office.
        ''' </summary>
        Public Function ConsultarDatosDeHallazgosParaGenerarReporteTresColumnasCumplControles(ByVal idPlanAuditoria As Integer) As DsHallazgoCumplimientoControl Implements IDaoHallazgoCumplimientoControl.ConsultarDatosDeHallazgosParaGenerarReporteTresColumnasCumplControles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Each text column joins a priority description with the finding's own text. For
            ' example, with no impact priority and the impact "X", the result is a space, then the
            ' separator, then "X". This works because ISNULL replaces each missing part with a
            ' space before concatenation, so a NULL part cannot make the whole result NULL. The
            ' table PrioridadAccionTratamiento is joined twice. The alias p follows idPrioridad to
            ' the recommendation text, and ip follows idPrioridadImpacto to the impact text. The
            ' joins are outer joins, so findings without priorities are still listed.
            Dim strSQL As String = "SELECT DISTINCT e.idEstudioAmenaza, ao.idArea, ao.nombreArea, oc.nombreOficina, h.idHallazgoCumplimientoControl, h.descripcionHallazgo, (ISNULL(di.texto, ' ') + '  --   ' + ISNULL(h.impacto, ' ')) as impacto, (ISNULL(dp.texto, ' ') + '  --   ' + ISNULL(h.recomendacion, ' ')) as recomendacion " & _
                                    "FROM OficinaMotivoIncumpControlAuditoria o, EstudioAmenazaOficinaAuditoria e, EstudioArea ea, AreaOrganizacional ao, EstudioOficinaAuditoria eo, Oficina oc, HallazgoCumplimientoControl h " & _
                                    "LEFT OUTER JOIN PrioridadAccionTratamiento p ON p.idPrioridad = h.idPrioridad " & _
                                    "LEFT OUTER JOIN  DescripcionModificada dp ON p.idDescripcion = dp.idDescripcion " & _
                                    "LEFT OUTER JOIN PrioridadAccionTratamiento ip ON ip.idPrioridad = h.idPrioridadImpacto " & _
                                    "LEFT OUTER JOIN  DescripcionModificada di ON ip.idDescripcion = di.idDescripcion " & _
                                    "WHERE o.idPlanAuditoria = @idPlanAuditoria " & _
                                    "AND e.idEstudioOficinaAuditoria = o.idEstudioOficinaAuditoria " & _
                                    "AND e.idEstudioAmenazaAuditoria = h.idEstudioAmenazaAuditoria " & _
                                    "AND o.idEstudioArea = ea.idEstudioArea " & _
                                    "AND ea.idArea = ao.idArea " & _
                                    "AND o.idEstudioArea = eo.idEstudioArea " & _
                                    "AND o.idPlanAuditoria = eo.idPlanAuditoria " & _
                                    "AND eo.idOficina = oc.idOficina " & _
                                    "ORDER BY ao.nombreArea, oc.nombreOficina, h.descripcionHallazgo"
            Dim ds As New DsHallazgoCumplimientoControl
            Dim dts As New DataSet
            Dim parametros(0) As CmdParameter
            parametros(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            db.ExecuteQuery(dts, strSQL, CommandType.Text, parametros)
            ds.TblHallazgoCumplimientoControl.Merge(dts.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Builds the full findings report for one plan. It uses the same joins and text
        ''' concatenation as the three-column report, and also joins PlanAuditoria to add the plan
        ''' scope.
        ''' </summary>
        Public Function ConsultarHallazgosAuditoriaParaCumplControles(ByVal IdPlanAuditoria As Integer) As DsHallazgoCumplimientoControl Implements IDaoHallazgoCumplimientoControl.ConsultarHallazgosAuditoriaParaCumplControles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Besides the three-column data, this query returns the office id and its creator
            ' flag, the finding detail, study id, auditor and the review fields. A missing
            ' revisadoCon comes back as a space, and a missing fechaRevision comes back as
            ' ISNULL's replacement value, so the report does not receive NULL for these two
            ' columns.
            Dim strSQL As String = "SELECT DISTINCT pa.alcance, e.idEstudioAmenaza, ao.idArea, ao.nombreArea, oc.idOficina, oc.nombreOficina, oc.creadaPorUsuario, h.idHallazgoCumplimientoControl, h.descripcionHallazgo, h.detalleHallazgo, (ISNULL(di.texto, ' ') + '  --   ' + ISNULL(h.impacto, ' ')) as impacto, ea.idEstudio, (ISNULL(dp.texto, ' ') + '  --   ' + ISNULL(h.recomendacion, ' ')) as recomendacion, h.auditor, ISNULL(h.fechaRevision, '') as fechaRevision, ISNULL(h.revisadoCon, ' ') as revisadoCon, h.aceptado " & _
                    "FROM OficinaMotivoIncumpControlAuditoria o, EstudioAmenazaOficinaAuditoria e, EstudioArea ea, AreaOrganizacional ao, PlanAuditoria pa, EstudioOficinaAuditoria eo, Oficina oc, HallazgoCumplimientoControl h " & _
                    "LEFT OUTER JOIN PrioridadAccionTratamiento p ON p.idPrioridad = h.idPrioridad " & _
                    "LEFT OUTER JOIN  DescripcionModificada dp ON p.idDescripcion = dp.idDescripcion " & _
                    "LEFT OUTER JOIN PrioridadAccionTratamiento ip ON ip.idPrioridad = h.idPrioridadImpacto " & _
                    "LEFT OUTER JOIN  DescripcionModificada di ON ip.idDescripcion = di.idDescripcion " & _
                    "WHERE o.idPlanAuditoria = @idPlanAuditoria " & _
                    "AND e.idEstudioOficinaAuditoria = o.idEstudioOficinaAuditoria " & _
                    "AND e.idEstudioAmenazaAuditoria = h.idEstudioAmenazaAuditoria " & _
                    "AND o.idEstudioArea = ea.idEstudioArea " & _
                    "AND ea.idArea = ao.idArea " & _
                    "AND o.idEstudioArea = eo.idEstudioArea " & _
                    "AND o.idPlanAuditoria = eo.idPlanAuditoria " & _
                    "AND eo.idOficina = oc.idOficina " & _
                    "AND o.idPlanAuditoria = pa.idPlanAuditoria " & _
                    "ORDER BY ao.nombreArea, oc.nombreOficina, h.descripcionHallazgo"
            Dim ds As New DsHallazgoCumplimientoControl
            Dim dts As New DataSet
            Dim parametros(0) As CmdParameter
            parametros(0) = New CmdParameter("@idPlanAuditoria", IdPlanAuditoria)
            db.ExecuteQuery(dts, strSQL, CommandType.Text, parametros)
            ds.TblHallazgoCumplimientoControl.Merge(dts.Tables(0))
            Return ds
        End Function

#End Region
    End Class
End Namespace
