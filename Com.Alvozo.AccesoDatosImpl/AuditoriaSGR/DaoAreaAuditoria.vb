' Reads and writes the audit records that place organizational areas in an audit plan
' (AreaAuditoria) and chapters under those areas (CapituloAreaAuditoria). It also queries findings
' and office protection levels for the audit of compliance with standards.
' GuardarAreaEnAuditoriaActual returns the identity that the chapter-link insert and the chapter
' queries then take as idAreaAuditoria. The averaged chapter protection can be written back onto
' the area with the update method. Two methods run on an IDataBase passed in by the caller, so a
' sequence of link inserts and checks can share it. The remaining methods each resolve their own
' database service.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR

    Public Class DaoAreaAuditoria
        Implements IDaoAreaAuditoria

        ''' <summary>
        ''' Returns every AreaAuditoria column for the given plan and area pair. An empty table
        ''' means the area is not yet in that plan; a caller can check this before
        ''' GuardarAreaEnAuditoriaActual, which itself inserts without looking for an existing row.
        ''' </summary>
        Public Function ConsultarExistenciaAreaEnAuditoriaActual(ByVal idArea As Integer, ByVal idPlanAuditoria As Integer) As DsAreaAuditoria Implements IDaoAreaAuditoria.ConsultarExistenciaAreaEnAuditoriaActual
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim qr As String = "SELECT * FROM AreaAuditoria " & _
                               "WHERE idPlanAuditoria = @idPlanAuditoria AND idArea = @idArea"
            Dim dsResult As New DsAreaAuditoria
            Dim ds As New DataSet
            Dim arParam(1) As CmdParameter
            arParam(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            arParam(1) = New CmdParameter("@idArea", idArea)
            db.ExecuteQuery(ds, qr, CommandType.Text, arParam)
            dsResult.TblAreaAuditoria.Merge(ds.Tables(0))
            Return dsResult
        End Function

        ''' <summary>
        ''' Inserts the area into the plan and returns the new idAreaAuditoria. The batch ends with
        ''' SELECT SCOPE_IDENTITY(), whose single value ExecuteScalar returns and CInt converts to
        ''' Integer. SCOPE_IDENTITY gives the identity generated within this batch's scope, so
        ''' identities produced by triggers or by other sessions do not take its place.
        ''' </summary>
        Public Function GuardarAreaEnAuditoriaActual(ByVal idArea As Integer, ByVal idPlanAuditoria As Integer) As Integer Implements IDaoAreaAuditoria.GuardarAreaEnAuditoriaActual
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim qr As String = "INSERT INTO AreaAuditoria " & _
                               "( idArea, idPlanAuditoria)  " & _
                               "VALUES ( @idArea, @idPlanAuditoria) SELECT SCOPE_IDENTITY(); "
            Dim dsResult As New DsEstudioOficina
            Dim ds As New DataSet
            Dim arParam(1) As CmdParameter
            arParam(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            arParam(1) = New CmdParameter("@idArea", idArea)
            ' A repeated call with the same pair adds a second AreaAuditoria row and returns a
            ' new, larger id.
            Dim idAA As Integer = CInt(db.ExecuteScalar(qr, CommandType.Text, arParam))
            Return idAA
        End Function

        ''' <summary>
        ''' Links one chapter row to an area audit on the caller's db, so many rows of a DsCapitulo
        ''' can be inserted over the same database object, one call per row. The batch also selects
        ''' the new identity, but ExecuteScalar's result is discarded here.
        ''' </summary>
        Public Sub GuardarRelacionCapituloAreaParaCumplimientoNormas(ByVal idAreaAuditoria As Integer, ByVal fila As DsCapitulo.TblCapituloRow, ByVal db As AccesoDatos.IDataBase) Implements IDaoAreaAuditoria.GuardarRelacionCapituloAreaParaCumplimientoNormas
            Dim qr As String = "INSERT INTO CapituloAreaAuditoria ( idAreaAuditoria,	idCapitulo) " & _
                               "VALUES(@idAreaAuditoria,	@idCapitulo); SELECT SCOPE_IDENTITY(); "
            Dim arParam(1) As CmdParameter
            arParam(0) = New CmdParameter("@idAreaAuditoria", idAreaAuditoria)
            ' Only fila.idCapitulo is read from the row; the other columns of the typed chapter
            ' row are not written.
            arParam(1) = New CmdParameter("@idCapitulo", fila.idCapitulo)
            db.ExecuteScalar(qr, CommandType.Text, arParam)
        End Sub

        ''' <summary>
        ''' Looks up the CapituloAreaAuditoria link for one area audit and one chapter on the
        ''' caller's db. An empty result means the link does not exist yet, which lets a caller skip
        ''' chapters already linked before calling
        ''' GuardarRelacionCapituloAreaParaCumplimientoNormas.
        ''' </summary>
        Public Function ConsultarRelacionAreaCapituloEnAuditoriActual(ByVal idAreaAuditoria As Integer, ByVal idCapitulo As Integer, ByVal db As IDataBase) As DsAreaAuditoria Implements IDaoAreaAuditoria.ConsultarRelacionAreaCapituloEnAuditoriActual
            Dim qr As String = "SELECT * FROM CapituloAreaAuditoria " & _
                               "WHERE idAreaAuditoria = @idAreaAuditoria " & _
                               "AND idCapitulo = @idCapitulo"
            Dim dsResult As New DsAreaAuditoria
            Dim ds As New DataSet
            Dim arParam(1) As CmdParameter
            arParam(0) = New CmdParameter("@idAreaAuditoria", idAreaAuditoria)
            arParam(1) = New CmdParameter("@idCapitulo", idCapitulo)
            db.ExecuteQuery(ds, qr, CommandType.Text, arParam)
            ' The link rows are merged into TblAreaAuditoria, and Merge matches their columns
            ' there by name.
            dsResult.TblAreaAuditoria.Merge(ds.Tables(0))
            Return dsResult
        End Function

        ''' <summary>
        ''' Lists the chapters linked to one area audit, with their descriptions and audit
        ''' protection and risk values. ISNULL reports a chapter with no assigned company protection
        ''' as 0, so callers can test for 0 instead of DBNull.
        ''' </summary>
        Public Function ConsultarCapitulosPorAreaParaAuditoriaCumplNormas(ByVal idAreaAuditoria As Integer) As DsCapituloAreaAuditoria Implements IDaoAreaAuditoria.ConsultarCapitulosPorAreaParaAuditoriaCumplNormas
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim qr As String = "SELECT ca.idCapituloAreaAuditoria, " & _
                               "ca.idAreaAuditoria, " & _
                               "c.idCapitulo, " & _
                               "c.descripcionCapitulo, " & _
                               "ISNULL(ca.idProteccionEmpresaAuditoria, 0) as idProteccionEmpresaAuditoria, " & _
                               "ca.proteccionExistenteAuditoria, " & _
                               "ca.riesgoResidualAuditoria " & _
                               "FROM CapituloAreaAuditoria ca, " & _
                               "Capitulo c " & _
                               "WHERE ca.idAreaAuditoria = @idAreaAuditoria " & _
                               "AND ca.idCapitulo = c.idcapitulo"
            Dim dsResult As New DsCapituloAreaAuditoria
            Dim ds As New DataSet
            Dim arParam(0) As CmdParameter
            arParam(0) = New CmdParameter("@idAreaAuditoria", idAreaAuditoria)
            db.ExecuteQuery(ds, qr, CommandType.Text, arParam)
            dsResult.TblCapituloAreaAuditoria.Merge(ds.Tables(0))
            Return dsResult
        End Function

        ''' <summary>
        ''' Computes the area's protection as the average of its chapters'
        ''' proteccionExistenteAuditoria, rounded to two decimals. For example, chapters at 2 and 4
        ''' give 3. AVG skips chapters whose value is null, and if every value is null the column
        ''' comes back null. GROUP BY gives one row for the area, or no row when the area audit has
        ''' no chapters.
        ''' </summary>
        Public Function ObtenerPEdeAreaParaAuditoriaCumplNormas(ByVal idAreaAuditoria As Integer) As DsAreaAuditoria Implements IDaoAreaAuditoria.ObtenerPEdeAreaParaAuditoriaCumplNormas
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim qr As String = "SELECT ao.idArea, " & _
                               "ao.descripcionArea, " & _
                               "ROUND(AVG(co.proteccionExistenteAuditoria),2) as proteccionExistenteAuditoria " & _
                               "FROM CapituloAreaAuditoria co, " & _
                               "AreaAuditoria aa, " & _
                               "AreaOrganizacional ao " & _
                               "WHERE co.idAreaAuditoria = @idAreaAuditoria " & _
                               "AND co.idAreaAuditoria = aa.idAreaAuditoria " & _
                               "AND aa.idArea = ao.idArea " & _
                               "GROUP BY  ao.idArea, ao.descripcionArea"
            Dim dsResult As New DsAreaAuditoria
            Dim ds As New DataSet
            Dim arParam(0) As CmdParameter
            arParam(0) = New CmdParameter("@idAreaAuditoria", idAreaAuditoria)
            db.ExecuteQuery(ds, qr, CommandType.Text, arParam)
            dsResult.TblAreaAuditoria.Merge(ds.Tables(0))
            Return dsResult
        End Function

        ''' <summary>
        ''' Writes the protection, residual risk and company protection id taken from the first row
        ''' of the given dataset onto the AreaAuditoria row that this first row names. Any later
        ''' rows are ignored. An empty table makes the row indexer throw. A DBNull in one of these
        ''' typed columns makes its property throw before any SQL runs.
        ''' </summary>
        Public Sub GuardarPEyRRDeAuditoriaCumplNormasParaArea(ByVal areaAuditoria As DsAreaAuditoria) Implements IDaoAreaAuditoria.GuardarPEyRRDeAuditoriaCumplNormasParaArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim qr As String = "UPDATE AreaAuditoria " & _
                               "SET proteccionExistenteAuditoria = @proteccionExistenteAuditoria, " & _
                               "riesgoResidualAuditoria = @riesgoResidualAuditoria, " & _
                               "idProteccionEmpresaAuditoria = @idProteccionEmpresaAuditoria " & _
                               "WHERE idAreaAuditoria = @idAreaAuditoria"
            Dim arParam(3) As CmdParameter
            arParam(0) = New CmdParameter("@proteccionExistenteAuditoria", areaAuditoria.TblAreaAuditoria(0).proteccionExistenteAuditoria)
            arParam(1) = New CmdParameter("@riesgoResidualAuditoria", areaAuditoria.TblAreaAuditoria(0).riesgoResidualAuditoria)
            arParam(2) = New CmdParameter("@idProteccionEmpresaAuditoria", areaAuditoria.TblAreaAuditoria(0).idProteccionEmpresaAuditoria)
            arParam(3) = New CmdParameter("@idAreaAuditoria", areaAuditoria.TblAreaAuditoria(0).idAreaAuditoria)
            ' ExecuteCommand runs the UPDATE; an idAreaAuditoria that matches no row changes
            ' nothing and raises no error here.
            db.ExecuteCommand(qr, CommandType.Text, arParam)
        End Sub


        ''' <summary>
        ''' Lists the area audits linked to the given chapter within plans flagged auditoriaActual =
        ''' 1, with the area name and the audit protection values. ISNULL gives 0 for a missing
        ''' company protection. If more than one plan carries the flag, areas from all of them are
        ''' returned.
        ''' </summary>
        Public Function ConsultarPEdeAreasAsociadasACapituloEnAuditoriaActual(ByVal idCapitulo As Integer) As DsAreaAuditoria Implements IDaoAreaAuditoria.ConsultarPEdeAreasAsociadasACapituloEnAuditoriaActual
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim qr As String = "SELECT ca.idAreaAuditoria, " & _
                               "ao.idArea, " & _
                               "ao.nombreArea, " & _
                               "ISNULL(ca.idProteccionEmpresaAuditoria, 0) as idProteccionEmpresaAuditoria, " & _
                               "ca.proteccionExistenteAuditoria, " & _
                               "ca.riesgoResidualAuditoria " & _
                               "FROM AreaAuditoria ca, " & _
                               "AreaOrganizacional ao, " & _
                               "PlanAuditoria p, " & _
                               "CapituloAreaAuditoria caa " & _
                               "WHERE caa.idCapitulo = @idCapitulo " & _
                               "AND ca.idArea = ao.idArea " & _
                               "AND ca.idPlanAuditoria = p.idPlanAuditoria " & _
                               "AND p.auditoriaActual = 1 " & _
                               "AND caa.idAreaAuditoria = ca.idAreaAuditoria"
            Dim dsResult As New DsAreaAuditoria
            Dim ds As New DataSet
            Dim arParam(0) As CmdParameter
            arParam(0) = New CmdParameter("@idCapitulo", idCapitulo)
            db.ExecuteQuery(ds, qr, CommandType.Text, arParam)
            dsResult.TblAreaAuditoria.Merge(ds.Tables(0))
            Return dsResult
        End Function

        ''' <summary>
        ''' Lists the findings recorded on the offices audited for one area within one plan, reached
        ''' through OficinaAuditoria. An area with no audited offices, or offices with no findings,
        ''' gives an empty table.
        ''' </summary>
        Public Function ConsultarHallazgosCumplNormasPorArea(ByVal idArea As Integer, ByVal idPlanAuditoria As Integer) As DsHallazgoCumplimientoNorma Implements IDaoAreaAuditoria.ConsultarHallazgosCumplNormasPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim qr As String = "SELECT h.idHallazgoCumplimientoNorma, " & _
                               "h.descripcionHallazgo " & _
                               "FROM HallazgoCumplimientoNorma h, " & _
                               "OficinaAuditoria oa " & _
                               "WHERE oa.idArea = @idArea " & _
                               "AND oa.idPlanAuditoria = @idPlanAuditoria " & _
                               "AND oa.idOficinaAuditoria = h.idOficinaAuditoria"
            Dim dsResult As New DsHallazgoCumplimientoNorma
            Dim ds As New DataSet
            Dim arParam(1) As CmdParameter
            arParam(0) = New CmdParameter("@idArea", idArea)
            arParam(1) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            db.ExecuteQuery(ds, qr, CommandType.Text, arParam)
            dsResult.TblHallazgoCumplimientoNorma.Merge(ds.Tables(0))
            Return dsResult
        End Function

        ''' <summary>
        ''' Lists each audited office of one area in one plan, ordered by idOficina, with its audit
        ''' protection value and two display strings. Offices whose company protection, protection
        ''' record, descriptions or office row are missing are left out by the inner joins.
        ''' </summary>
        Public Function ConsultarPorcentajeCumplimientoNormasPorOficinas(ByVal idPlanAuditoria As Integer, ByVal idArea As Integer) As DsOficinaAuditoria Implements IDaoAreaAuditoria.ConsultarPorcentajeCumplimientoNormasPorOficinas
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Both display strings join the same valorProteccion, a hyphen and a description. For
            ' example, value 3 with description text X gives "3-X". The protection string takes
            ' its text through idDescripcionPE and the residual-risk string through
            ' idDescripcionRR.
            Dim qr As String = "SELECT o.idOficina, " & _
                               "o.nombreOficina, " & _
                               "o.creadaPorUsuario, " & _
                               "oa.proteccionExistenteAuditoria, " & _
                               "(CONVERT(Varchar, p.valorProteccion) + '-' + CONVERT(varchar,dp.texto)) as proteccionExistente, " & _
                               "(CONVERT(Varchar, p.valorProteccion) + '-' + CONVERT(varchar,dr.texto)) as riesgoResidual " & _
                               "FROM OficinaAuditoria oa, " & _
                               "ProtExistenteRiesgoResidualEmpresa pe, " & _
                               "ProtExistenteRiesgoResidual p, " & _
                               "DescripcionModificada dr, " & _
                               "DescripcionModificada dp, " & _
                               "Oficina o " & _
                               "WHERE oa.idPlanAuditoria = @idPlanAuditoria " & _
                               "AND oa.idArea = @idArea " & _
                               "AND oa.idProteccionEmpresaAuditoria = pe.idProteccionEmpresa " & _
                               "AND pe.idProteccion = p.idProteccion " & _
                               "AND pe.idDescripcionRR = dr.idDescripcion " & _
                               "AND pe.idDescripcionPE = dp.idDescripcion " & _
                               "AND oa.idOficina = o.idOficina " & _
                               "ORDER BY o.idOficina"
            Dim dsResult As New DsOficinaAuditoria
            Dim ds As New DataSet
            ' Each CmdParameter is created with the same name as its placeholder in the SQL text,
            ' @idArea and @idPlanAuditoria.
            Dim arParam(1) As CmdParameter
            arParam(0) = New CmdParameter("@idArea", idArea)
            arParam(1) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            db.ExecuteQuery(ds, qr, CommandType.Text, arParam)
            ' Rows are merged into TblOficinaAuditoria by column name, including the
            ' proteccionExistente and riesgoResidual aliases.
            dsResult.TblOficinaAuditoria.Merge(ds.Tables(0))
            Return dsResult
        End Function

    End Class
End Namespace
