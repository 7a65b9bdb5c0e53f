' Reads and writes rows of the HallazgoCumplimientoNorma table through a database service, always
' exchanging data as the typed DsHallazgoCumplimientoNorma dataset. Each query method gets its own
' IDataBase from LocalizadorAccesoDatos, fills a plain DataSet with a parameterized statement and
' merges its first table into a new typed dataset. Every write method reads only row 0 of
' TblHallazgoCumplimientoNorma, so callers must put exactly the finding to save in that first row.
' A finding is created or edited with GuardarHallazgoAuditoriaCumplimientoNorma on a connection
' the caller supplies, and the insert writes the new key back into row 0. The analysis and
' validation saves then update other columns of that same row by that key, so they only take
' effect after the finding exists.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Namespace AuditoriaSGR
    ''' <summary>
    ''' Holds no fields, so each call is independent and shares nothing with other calls except the
    ''' database service the locator returns.
    ''' </summary>
    Public Class DaoHallazgoCumplimientoNorma
        Implements AccesoDatos.AuditoriaSGR.IDaoHallazgoCumplimientoNorma


        ''' <summary>
        ''' Runs the same office-audit and chapter filter as ConsultarHallazgosAuditoriaPorCapitulo.
        ''' Existence is left to the caller to judge from the row count; no match returns a typed
        ''' dataset whose table is empty, not Nothing.
        ''' </summary>
        Function ConsultarExistenciaHallazgoCumplNormaParaAuditoria(ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As DsHallazgoCumplimientoNorma Implements AccesoDatos.AuditoriaSGR.IDaoHallazgoCumplimientoNorma.ConsultarExistenciaHallazgoCumplNormaParaAuditoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM HallazgoCumplimientoNorma WHERE idOficinaAuditoria = @idOficinaAuditoria AND idCapitulo = @idCapitulo "
            Dim dsa As New DsHallazgoCumplimientoNorma
            Dim ds As New DataSet
            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idOficinaAuditoria", idOficinaAuditoria)
            args(1) = New CmdParameter("@idCapitulo", idCapitulo)
            ' ExecuteQuery fills the untyped DataSet, and the next line reads Tables(0), so the
            ' statement must produce a result set for the merge to work.
            db.ExecuteQuery(ds, sql, CommandType.Text, args)
            ' Merge copies rows into the typed table by column name, which turns the generic
            ' result into rows the typed accessors can read.
            dsa.TblHallazgoCumplimientoNorma.Merge(ds.Tables(0))
            Return dsa
        End Function

        ''' <summary>
        ''' Chooses insert or update from the key in row 0. A null key or a key of 0 or below
        ''' inserts, for example -1 or 0 creates a new row. Only a positive key such as 15 updates.
        ''' The table must hold at least one row, because indexing row 0 of an empty table throws.
        ''' </summary>
        Public Function GuardarHallazgoAuditoriaCumplimientoNorma(ByVal hallazgo As LogicaNegocio.DsHallazgoCumplimientoNorma, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.AuditoriaSGR.IDaoHallazgoCumplimientoNorma.GuardarHallazgoAuditoriaCumplimientoNorma
            If hallazgo.TblHallazgoCumplimientoNorma(0).IsidHallazgoCumplimientoNormaNull Then
                Return InsertarHallazgoAuditoriaCumplimientoNorma(hallazgo, db)
            Else
                If hallazgo.TblHallazgoCumplimientoNorma(0).idHallazgoCumplimientoNorma > 0 Then
                    Return ActualizarHallazgoAuditoriaCumplimientoNorma(hallazgo, db)
                Else
                    Return InsertarHallazgoAuditoriaCumplimientoNorma(hallazgo, db)
                End If
            End If
        End Function

        ''' <summary>
        ''' Inserts row 0 using the caller's db, returns the key the database generated, and stores
        ''' it back into the row.
        ''' </summary>
        Private Function InsertarHallazgoAuditoriaCumplimientoNorma(ByVal hallazgo As LogicaNegocio.DsHallazgoCumplimientoNorma, ByVal db As IDataBase) As Integer
            ' The batch ends with SELECT SCOPE_IDENTITY(), so the single scalar returned is the
            ' identity value created by this INSERT in the same scope, not one created by another
            ' session.
            Dim sql As String = "INSERT INTO HallazgoCumplimientoNorma " & _
                                "(idOficinaAuditoria, " & _
                                "idPlanAuditoria, " & _
                                "idCapitulo, " & _
                                "descripcionHallazgo, " & _
                                "detalleHallazgo, " & _
                                "idUsuario, " & _
                                "auditor) " & _
                                "VALUES" & _
                                "(@idOficinaAuditoria, " & _
                                "@idPlanAuditoria, " & _
                                "@idCapitulo, " & _
                                "@descripcionHallazgo, " & _
                                "@detalleHallazgo, " & _
                                "@idUsuario, " & _
                                "@auditor); " & _
                                "SELECT SCOPE_IDENTITY();"
            Dim args(6) As CmdParameter
            args(0) = New CmdParameter("@idOficinaAuditoria", hallazgo.TblHallazgoCumplimientoNorma(0).idOficinaAuditoria)
            args(1) = New CmdParameter("@idPlanAuditoria", hallazgo.TblHallazgoCumplimientoNorma(0).idPlanAuditoria)
            args(2) = New CmdParameter("@idCapitulo", hallazgo.TblHallazgoCumplimientoNorma(0).idCapitulo)
            args(3) = New CmdParameter("@descripcionHallazgo", hallazgo.TblHallazgoCumplimientoNorma(0).descripcionHallazgo)
            ' An empty detail is stored as NULL instead of an empty string, so NULL is the one
            ' form of "no detail" in the table.
            If hallazgo.TblHallazgoCumplimientoNorma(0).detalleHallazgo = "" Then
                args(4) = New CmdParameter("@detalleHallazgo", DBNull.Value)
            Else
                args(4) = New CmdParameter("@detalleHallazgo", hallazgo.TblHallazgoCumplimientoNorma(0).detalleHallazgo)
            End If

            args(5) = New CmdParameter("@idUsuario", hallazgo.TblHallazgoCumplimientoNorma(0).idUsuario)
            args(6) = New CmdParameter("@auditor", hallazgo.TblHallazgoCumplimientoNorma(0).auditor)
            ' ExecuteScalar returns the first column of the first row, which is the SCOPE_IDENTITY
            ' value. VB converts it to Integer on assignment.
            Dim idHallazgo As Integer = db.ExecuteScalar(sql, CommandType.Text, args)
            ' Writing the key back lets the caller, and later analysis or validation saves,
            ' address the row just created without querying for it again.
            hallazgo.TblHallazgoCumplimientoNorma(0).idHallazgoCumplimientoNorma = idHallazgo
            Return idHallazgo
        End Function

        ''' <summary>
        ''' Overwrites only the columns the insert sets. Analysis columns such as impacto and
        ''' validation columns such as aceptado are left as they were. Returns the key from row 0
        ''' rather than a count of affected rows, so a key with no matching row still returns that
        ''' key.
        ''' </summary>
        Private Function ActualizarHallazgoAuditoriaCumplimientoNorma(ByVal hallazgo As LogicaNegocio.DsHallazgoCumplimientoNorma, ByVal db As IDataBase) As Integer
            Dim sql As String = "UPDATE HallazgoCumplimientoNorma " & _
                                "SET   idOficinaAuditoria = @idOficinaAuditoria," & _
                                "      idPlanAuditoria = @idPlanAuditoria," & _
                                "       idCapitulo = @idCapitulo ," & _
                                "       descripcionHallazgo = @descripcionHallazgo," & _
                                "       detalleHallazgo = @detalleHallazgo," & _
                                "       idUsuario = @idUsuario," & _
                                "       auditor = @auditor " & _
                                "WHERE  idHallazgoCumplimientoNorma = @idHallazgoCumplimientoNorma"
            Dim args(7) As CmdParameter
            args(0) = New CmdParameter("@idHallazgoCumplimientoNorma", hallazgo.TblHallazgoCumplimientoNorma(0).idHallazgoCumplimientoNorma)
            args(1) = New CmdParameter("@idOficinaAuditoria", hallazgo.TblHallazgoCumplimientoNorma(0).idOficinaAuditoria)
            args(2) = New CmdParameter("@idPlanAuditoria", hallazgo.TblHallazgoCumplimientoNorma(0).idPlanAuditoria)
            args(3) = New CmdParameter("@idCapitulo", hallazgo.TblHallazgoCumplimientoNorma(0).idCapitulo)
            args(4) = New CmdParameter("@descripcionHallazgo", hallazgo.TblHallazgoCumplimientoNorma(0).descripcionHallazgo)
            ' Same empty-to-NULL rule as the insert, so editing a detail to "" clears it in the
            ' database.
            If hallazgo.TblHallazgoCumplimientoNorma(0).detalleHallazgo = "" Then
                args(5) = New CmdParameter("@detalleHallazgo", DBNull.Value)
            Else
                args(5) = New CmdParameter("@detalleHallazgo", hallazgo.TblHallazgoCumplimientoNorma(0).detalleHallazgo)
            End If

            args(6) = New CmdParameter("@idUsuario", hallazgo.TblHallazgoCumplimientoNorma(0).idUsuario)
            args(7) = New CmdParameter("@auditor", hallazgo.TblHallazgoCumplimientoNorma(0).auditor)
            ' ExecuteCommand runs on the db passed in by the caller, the same object used for an
            ' insert through GuardarHallazgoAuditoriaCumplimientoNorma.
            db.ExecuteCommand(sql, CommandType.Text, args)
            Return hallazgo.TblHallazgoCumplimientoNorma(0).idHallazgoCumplimientoNorma
        End Function

        ''' <summary>
        ''' Filters by office audit and chapter, so the result can hold several findings, or none as
        ''' an empty table.
        ''' </summary>
        Public Function ConsultarHallazgosAuditoriaPorCapitulo(ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As DsHallazgoCumplimientoNorma Implements Com.Alvozo.AccesoDatos.AuditoriaSGR.IDaoHallazgoCumplimientoNorma.ConsultarHallazgosAuditoriaPorCapitulo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM HallazgoCumplimientoNorma WHERE idOficinaAuditoria = @idOficinaAuditoria AND idCapitulo = @idCapitulo"
            Dim dsa As New DsHallazgoCumplimientoNorma
            Dim ds As New DataSet
            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idOficinaAuditoria", idOficinaAuditoria)
            args(1) = New CmdParameter("@idCapitulo", idCapitulo)
            db.ExecuteQuery(ds, sql, CommandType.Text, args)
            dsa.TblHallazgoCumplimientoNorma.Merge(ds.Tables(0))
            Return dsa
        End Function

        ''' <summary>
        ''' Looks up a single key. When no row matches, the returned typed table is empty.
        ''' </summary>
        Public Function ConsultarHallazgoAuditoriaCumplimientoNormaPorId(ByVal idHallazgoCumplimientoNorma As Integer) As LogicaNegocio.DsHallazgoCumplimientoNorma Implements Com.Alvozo.AccesoDatos.AuditoriaSGR.IDaoHallazgoCumplimientoNorma.ConsultarHallazgoAuditoriaCumplimientoNormaPorId
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM HallazgoCumplimientoNorma WHERE idHallazgoCumplimientoNorma  = @idHallazgoCumplimientoNorma"
            Dim dsa As New DsHallazgoCumplimientoNorma
            Dim ds As New DataSet
            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idHallazgoCumplimientoNorma", idHallazgoCumplimientoNorma)
            db.ExecuteQuery(ds, sql, CommandType.Text, args)
            dsa.TblHallazgoCumplimientoNorma.Merge(ds.Tables(0))
            Return dsa
        End Function

        ''' <summary>
        ''' Matches the description exactly, together with office audit and chapter. Whether case or
        ''' trailing spaces count depends on the database collation.
        ''' </summary>
        Public Function ConsultarHallazgoPorDescripcionAndCapitulo(ByVal descripcionHallazgo As String, ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As DsHallazgoCumplimientoNorma Implements Com.Alvozo.AccesoDatos.AuditoriaSGR.IDaoHallazgoCumplimientoNorma.ConsultarHallazgoPorDescripcionAndCapitulo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM HallazgoCumplimientoNorma WHERE descripcionHallazgo  = @descripcionHallazgo AND idOficinaAuditoria = @idOficinaAuditoria AND idCapitulo = @idCapitulo"
            Dim dsa As New DsHallazgoCumplimientoNorma
            Dim ds As New DataSet
            Dim args(2) As CmdParameter
            args(0) = New CmdParameter("@descripcionHallazgo", descripcionHallazgo)
            args(1) = New CmdParameter("@idOficinaAuditoria", idOficinaAuditoria)
            args(2) = New CmdParameter("@idCapitulo", idCapitulo)
            db.ExecuteQuery(ds, sql, CommandType.Text, args)
            dsa.TblHallazgoCumplimientoNorma.Merge(ds.Tables(0))
            Return dsa
        End Function

        ''' <summary>
        ''' Saves the analysis fields of an existing finding by its key, using a database service
        ''' from the locator rather than one passed by the caller. Row 0 must already hold a key,
        ''' for example one set by the insert.
        ''' </summary>
        Public Function GuardarAnalisisHallazgoAuditoriaCumplimientoNormas(ByVal hallazgo As DsHallazgoCumplimientoNorma) As Integer Implements Com.Alvozo.AccesoDatos.AuditoriaSGR.IDaoHallazgoCumplimientoNorma.GuardarAnalisisHallazgoAuditoriaCumplimientoNormas
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "UPDATE HallazgoCumplimientoNorma " & _
                                "SET " & _
                                "impacto = @impacto, " & _
                                "recomendacion = @recomendacion, " & _
                                "idPrioridad = @idPrioridad, " & _
                                "idPrioridadImpacto = @idPrioridadImpacto " & _
                                "WHERE idHallazgoCumplimientoNorma = @idHallazgoCumplimientoNorma"
            Dim args(4) As CmdParameter
            args(0) = New CmdParameter("@idHallazgoCumplimientoNorma", hallazgo.TblHallazgoCumplimientoNorma(0).idHallazgoCumplimientoNorma)
            ' An empty impact text is written as NULL. The report queries then show ' ' for it
            ' through ISNULL.
            If hallazgo.TblHallazgoCumplimientoNorma(0).impacto = "" Then
                args(1) = New CmdParameter("@impacto", DBNull.Value)
            Else
                args(1) = New CmdParameter("@impacto", hallazgo.TblHallazgoCumplimientoNorma(0).impacto)
            End If
            
            If hallazgo.TblHallazgoCumplimientoNorma(0).recomendacion = "" Then
                args(2) = New CmdParameter("@recomendacion", DBNull.Value)
            Else
                args(2) = New CmdParameter("@recomendacion", hallazgo.TblHallazgoCumplimientoNorma(0).recomendacion)
            End If

            ' A priority of 0 means none was chosen and is stored as NULL. For example,
            ' idPrioridad 0 leaves the LEFT OUTER JOIN in the report queries without a match, so
            ' the recommendation column shows "   --   " followed by the text.
            If hallazgo.TblHallazgoCumplimientoNorma(0).idPrioridad = 0 Then
                args(3) = New CmdParameter("@idPrioridad", DBNull.Value)
            Else
                args(3) = New CmdParameter("@idPrioridad", hallazgo.TblHallazgoCumplimientoNorma(0).idPrioridad)
            End If

            ' Same zero-to-NULL rule for the impact priority, which the report queries join
            ' separately from idPrioridad.
            If hallazgo.TblHallazgoCumplimientoNorma(0).idPrioridadImpacto = 0 Then
                args(4) = New CmdParameter("@idPrioridadImpacto", DBNull.Value)
            Else
                args(4) = New CmdParameter("@idPrioridadImpacto", hallazgo.TblHallazgoCumplimientoNorma(0).idPrioridadImpacto)
            End If

            db.ExecuteCommand(sql, CommandType.Text, args)
            Return hallazgo.TblHallazgoCumplimientoNorma(0).idHallazgoCumplimientoNorma
        End Function

        ''' <summary>
        ''' Saves the review result of an existing finding by its key: the review date, who it was
        ''' reviewed with, and whether it was accepted.
        ''' </summary>
        Public Function GuardarValidacionHallazgoAuditoriaCumplimientoNormas(ByVal hallazgo As DsHallazgoCumplimientoNorma) As Integer Implements Com.Alvozo.AccesoDatos.AuditoriaSGR.IDaoHallazgoCumplimientoNorma.GuardarValidacionHallazgoAuditoriaCumplimientoNormas
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "UPDATE HallazgoCumplimientoNorma " & _
                                "SET fechaRevision = @fechaRevision, " & _
                                "revisadoCon = @revisadoCon, " & _
                                "aceptado = @aceptado " & _
                                "WHERE idHallazgoCumplimientoNorma = @idHallazgoCumplimientoNorma"
            Dim args(3) As CmdParameter
            args(0) = New CmdParameter("@idHallazgoCumplimientoNorma", hallazgo.TblHallazgoCumplimientoNorma(0).idHallazgoCumplimientoNorma)
            ' The review date is passed as stored in row 0, with no empty or null check, unlike
            ' the other two fields.
            args(1) = New CmdParameter("@fechaRevision", hallazgo.TblHallazgoCumplimientoNorma(0).fechaRevision)

            ' An empty "reviewed with" value becomes NULL. The second report query shows that NULL
            ' as ' '.
            If hallazgo.TblHallazgoCumplimientoNorma(0).revisadoCon = "" Then
                args(2) = New CmdParameter("@revisadoCon", DBNull.Value)
            Else
                args(2) = New CmdParameter("@revisadoCon", hallazgo.TblHallazgoCumplimientoNorma(0).revisadoCon)
            End If


            ' The acceptance flag uses the typed IsaceptadoNull check instead of a value
            ' comparison, so a null flag stays NULL and is not stored as False.
            If Not hallazgo.TblHallazgoCumplimientoNorma(0).IsaceptadoNull Then
                args(3) = New CmdParameter("@aceptado", hallazgo.TblHallazgoCumplimientoNorma(0).aceptado)
            Else
                args(3) = New CmdParameter("@aceptado", DBNull.Value)
            End If

            db.ExecuteCommand(sql, CommandType.Text, args)
            Return hallazgo.TblHallazgoCumplimientoNorma(0).idHallazgoCumplimientoNorma
        End Function

        ''' <summary>
        ''' Builds the rows for a three-column report of one audit plan. It links each finding to
        ''' its office audit, office and area, ordered by area, office and description. The two LEFT
        ''' OUTER JOIN chains on PrioridadAccionTratamiento and DescripcionModificada map
        ''' idPrioridadImpacto to a label for impact and idPrioridad to a label for recommendation.
        ''' Each label is joined to the free text as label + '  --   ' + text, with ' ' for either
        ''' part when it is NULL.
        ''' </summary>
        Public Function ConsultarInformeAuditoriaTresColumnasParaCumplNormas(ByVal idPlanAuditoria As Integer) As DsHallazgoCumplimientoNorma Implements Com.Alvozo.AccesoDatos.AuditoriaSGR.IDaoHallazgoCumplimientoNorma.ConsultarInformeAuditoriaTresColumnasParaCumplNormas
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT DISTINCT h.idOficinaAuditoria, h.idCapitulo, ao.idArea, ao.nombreArea, oc.nombreOficina, h.idHallazgoCumplimientoNorma, h.descripcionHallazgo, (ISNULL(di.texto, ' ') + '  --   ' + ISNULL(h.impacto, ' ')) as impacto, (ISNULL(dp.texto, ' ') + '  --   ' + ISNULL(h.recomendacion, ' ')) as recomendacion FROM OficinaAuditoria oa, AreaOrganizacional ao, Oficina oc, HallazgoCumplimientoNorma h LEFT OUTER JOIN PrioridadAccionTratamiento p ON p.idPrioridad = h.idPrioridad LEFT OUTER JOIN  DescripcionModificada dp ON p.idDescripcion = dp.idDescripcion LEFT OUTER JOIN PrioridadAccionTratamiento ip ON ip.idPrioridad = h.idPrioridadImpacto LEFT OUTER JOIN  DescripcionModificada di ON ip.idDescripcion = di.idDescripcion WHERE oa.idPlanAuditoria = @idPlanAuditoria AND oa.idOficina = oc.idOficina AND oc.idArea = ao.idArea AND oa.idOficinaAuditoria = h.idOficinaAuditoria ORDER BY ao.nombreArea, oc.nombreOficina, h.descripcionHallazgo"
            Dim dsa As New DsHallazgoCumplimientoNorma
            Dim ds As New DataSet
            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            db.ExecuteQuery(ds, sql, CommandType.Text, args)
            ' Columns the typed table lacks, such as nombreArea and nombreOficina, are added to it
            ' by the merge, because DataTable.Merge adds missing columns by default.
            dsa.TblHallazgoCumplimientoNorma.Merge(ds.Tables(0))
            Return dsa
        End Function

        ''' <summary>
        ''' Returns the detailed finding rows of one audit plan, including plan scope, office data,
        ''' analysis text and review fields. OficinaMotivoIncumplimientoNorma is joined on plan and
        ''' area, so an area with several of its rows would repeat each finding; DISTINCT collapses
        ''' those copies.
        ''' </summary>
        Public Function ConsultarHallazgosAuditoriaParaCumplNormas(ByVal IdPlanAuditoria As Integer) As DsHallazgoCumplimientoNorma Implements Com.Alvozo.AccesoDatos.AuditoriaSGR.IDaoHallazgoCumplimientoNorma.ConsultarHallazgosAuditoriaParaCumplNormas
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The finding key is returned under the alias idHallazgoCumplimientoControl, so after
            ' the merge callers find it in that column rather than in idHallazgoCumplimientoNorma.
            ' ISNULL(h.fechaRevision, '') turns a missing date into SQL Server's default datetime,
            ' 1900-01-01 00:00:00, rather than NULL.
            Dim sql As String = "SELECT DISTINCT e.idOficinaAuditoria, " & _
                                "     h.idCapitulo, " & _
                                "     pa.alcance, " & _
                                "     ao.idArea, " & _
                                "     ao.nombreArea, " & _
                                "     oc.idOficina, " & _
                                "     oc.nombreOficina, " & _
                                "     oc.creadaPorUsuario, " & _
                                "     h.idHallazgoCumplimientoNorma as idHallazgoCumplimientoControl, " & _
                                "     h.descripcionHallazgo, " & _
                                "     h.detalleHallazgo, " & _
                                "     (ISNULL(di.texto, ' ') + '  --   ' + ISNULL(h.impacto, ' ')) as impacto, " & _
                                "     (ISNULL(dp.texto, ' ') + '  --   ' + ISNULL(h.recomendacion, ' ')) as recomendacion, " & _
                                "     h.auditor, " & _
                                "     ISNULL(h.fechaRevision, '') as fechaRevision, " & _
                                "     ISNULL(h.revisadoCon, ' ') as revisadoCon, " & _
                                "     h.aceptado " & _
                                "FROM    OficinaMotivoIncumplimientoNorma o, " & _
                                "        OficinaAuditoria e, " & _
                                "        AreaOrganizacional ao, " & _
                                "        PlanAuditoria pa, " & _
                                "        Oficina oc, " & _
                                "        HallazgoCumplimientoNorma h LEFT OUTER JOIN PrioridadAccionTratamiento p ON p.idPrioridad = h.idPrioridad  " & _
                                "        LEFT OUTER JOIN  DescripcionModificada dp ON p.idDescripcion = dp.idDescripcion " & _
                                "        LEFT OUTER JOIN PrioridadAccionTratamiento ip ON ip.idPrioridad = h.idPrioridadImpacto " & _
                                "        LEFT OUTER JOIN  DescripcionModificada di ON ip.idDescripcion = di.idDescripcion " & _
                                "WHERE   o.idPlanAuditoria = @idPlanAuditoria And e.idOficinaAuditoria = h.idOficinaAuditoria And " & _
                                "        o.idArea = e.idArea And e.idArea = ao.idArea And " & _
                                "        o.idPlanAuditoria = e.idPlanAuditoria And " & _
                                "        e.idOficina = oc.idOficina AND " & _
                                "        o.idPlanAuditoria = pa.idPlanAuditoria " & _
                                "        ORDER BY ao.nombreArea, " & _
                                "        oc.nombreOficina, " & _
                                "        h.descripcionHallazgo"
            Dim dsa As New DsHallazgoCumplimientoNorma
            Dim ds As New DataSet
            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idPlanAuditoria", IdPlanAuditoria)
            db.ExecuteQuery(ds, sql, CommandType.Text, args)
            ' The merge adds any returned column the typed table lacks, including the aliased key
            ' column, before the typed dataset is returned.
            dsa.TblHallazgoCumplimientoNorma.Merge(ds.Tables(0))
            Return dsa
        End Function

    End Class
End Namespace
