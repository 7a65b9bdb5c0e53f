' Reads and writes the SQL Server tables behind control-compliance audit guides: which studies are
' linked to an audit plan, one GuiaCumplControlAuditoria row per area, office, threat and control,
' and the company answer stored on each row. Every query method gets its IDataBase from
' LocalizadorAccesoDatos, runs parameterized text SQL into an untyped DataSet, and merges that
' set's first table into a new typed table. The typed table therefore takes its values by column
' name from the result. The three write methods do not look up a connection; they use the
' IDataBase the caller passes. The per-office and per-threat reads return idGuiaCumplControlAud,
' which is the key the answer update needs.
Imports Com.Alvozo.AccesoDatos

Namespace AuditoriaSGR
''' <summary>
''' Keeps no fields. All state lives in the database and in the datasets each call builds and
''' returns.
''' </summary>
Public Class DaoGuiaCumplimientoControl
    Implements AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoControl

    ''' <summary>
    ''' Returns every EstudioAuditoria row of the plan with the study name added. A plan with no
    ''' linked studies gives an empty table, not Nothing.
    ''' </summary>
    Public Function ConsultarSeleccionEstudioParaVerificarCumplimientoControles(ByVal idPlanAuditoria As Integer) As LogicaNegocio.DsEstudioAuditoria Implements AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoControl.ConsultarSeleccionEstudioParaVerificarCumplimientoControles
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "SELECT ae.*, e.nombreEstudio " & _
                            "FROM EstudioAuditoria ae, Estudio e " & _
                            "WHERE ae.idPlanAuditoria = @idPlanAuditoria " &
                            "AND ae.idEstudio = e.idEstudio"
        Dim ds As New LogicaNegocio.DsEstudioAuditoria
        Dim tmp As New DataSet
        Dim parms(0) As CmdParameter

        parms(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

        db.ExecuteQuery(tmp, sql, CommandType.Text, parms)
        ' DataTable.Merge matches columns by name and adds any result column the typed table
        ' lacks, such as nombreEstudio if it is not already in its schema.
        ds.TblEstudioAuditoria.Merge(tmp.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Reports existence as a dataset rather than a Boolean: zero rows in TblEstudioAuditoria means
    ''' the plan and study are not linked. No return type is declared, so the dataset comes back
    ''' typed as Object.
    ''' </summary>
    Public Function ConsultarExistenciaRelacionAuditoriaEstudio(ByVal idPlanAuditoria As Integer, idEstudio As Integer) Implements AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoControl.ConsultarExistenciaRelacionAuditoriaEstudio
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "SELECT ae.* " & _
                            "FROM EstudioAuditoria ae " & _
                            "WHERE ae.idPlanAuditoria = @idPlanAuditoria " &
                            "AND ae.idEstudio = @idEstudio"
        Dim ds As New LogicaNegocio.DsEstudioAuditoria
        Dim tmp As New DataSet
        Dim parms(1) As CmdParameter

        parms(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
        parms(1) = New CmdParameter("@idEstudio", idEstudio)

        db.ExecuteQuery(tmp, sql, CommandType.Text, parms)
        ds.TblEstudioAuditoria.Merge(tmp.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Links a study to a plan by inserting one EstudioAuditoria row on the caller's IDataBase.
    ''' Nothing here checks for an existing link; ConsultarExistenciaRelacionAuditoriaEstudio is the
    ''' shown way to test first. Whether a duplicate fails depends on the table's constraints.
    ''' </summary>
    Public Sub GuardarSeleccionEstudioParaAuditoriaCumplimientoControles(ByVal idPlanAuditoria As Integer, ByVal idEstudio As Integer, ByVal db As IDataBase) Implements AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoControl.GuardarSeleccionEstudioParaAuditoriaCumplimientoControles
        Dim sql As String = "INSERT INTO EstudioAuditoria (" &
                            vbTab & "idPlanAuditoria," &
                            vbTab & "idEstudio" &
                            ") VALUES(" &
                            vbTab & "@idPlanAuditoria," &
                            vbTab & "@idEstudio" &
                            "); SELECT SCOPE_IDENTITY(); "
        Dim parms(1) As CmdParameter

        parms(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
        parms(1) = New CmdParameter("@idEstudio", idEstudio)

        ' ExecuteScalar runs both statements. The new identity from SCOPE_IDENTITY() comes back
        ' from the call, but this Sub does not keep it or pass it on.
        db.ExecuteScalar(sql, CommandType.Text, parms)
    End Sub

    ''' <summary>
    ''' Inserts one guide row from a typed row, copying its ten key columns, idPlanAuditoria
    ''' included. The answer and comment columns are not part of the insert; only
    ''' GuardarEvaluacionAuditoriaCumplimientoControlPorAmenaza sets them.
    ''' </summary>
    Public Sub GuardarFilaGuiaCumplimientoControl(ByVal filaGuia As LogicaNegocio.DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow, ByVal db As IDataBase) Implements AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoControl.GuardarFilaGuiaCumplimientoControl
        Dim SQL As String = "INSERT INTO GuiaCumplControlAuditoria (" & _
                            "idEstudioArea ," & _
                            "idArea ," & _
                            "idEstudioOficinaAuditoria, idOficina, idEstudioAmenazaArea, " &
                            "idEstudioAmenaza, " & _
                            " idAmenaza, " & _
                            "idEstudioControl ," & _
                            "idControl ," & _
                            "idPlanAuditoria " & _
                            ") VALUES(" & _
                            "@idEstudioArea, " & _
                            "@idArea, " & _
                            "@idEstudioOficinaAuditoria,@idOficina, " &
                            "@idEstudioAmenazaArea, " &
                            "@idEstudioAmenaza, " & _
                            "@idAmenaza, " & _
                            "@idEstudioControl, " & _
                            "@idControl, " & _
                            "@idPlanAuditoria" & _
                            ") SELECT SCOPE_IDENTITY(); "
        ' There are ten parameters for ten placeholders. @idEstudioAmenazaArea is last in the
        ' array although its column is fifth in the list; the statement refers to each placeholder
        ' by name.
        Dim parms(9) As CmdParameter

        parms(0) = New CmdParameter("@idEstudioArea", filaGuia.idEstudioArea)
        parms(1) = New CmdParameter("@idArea", filaGuia.idArea)
        parms(2) = New CmdParameter("@idEstudioOficinaAuditoria", filaGuia.idEstudioOficinaAuditoria)
        parms(3) = New CmdParameter("@idOficina", filaGuia.idOficina)
        parms(4) = New CmdParameter("@idEstudioAmenaza", filaGuia.idEstudioAmenaza)
        parms(5) = New CmdParameter("@idAmenaza", filaGuia.idAmenaza)
        parms(6) = New CmdParameter("@idEstudioControl", filaGuia.idEstudioControl)
        parms(7) = New CmdParameter("@idControl", filaGuia.idControl)
        parms(8) = New CmdParameter("@idPlanAuditoria", filaGuia.idPlanAuditoria)
        parms(9) = New CmdParameter("@idEstudioAmenazaArea", filaGuia.idEstudioAmenazaArea)

        ' As with the study link, ExecuteScalar returns the identity selected after the insert,
        ' but this Sub drops it.
        db.ExecuteScalar(SQL, CommandType.Text, parms)

    End Sub

    ''' <summary>
    ''' Builds the blank printable guide for a study: one row per guide entry, with area, office,
    ''' threat and control names, ordered by area, office, threat, then control. No answer columns
    ''' are selected, so rows appear whether or not they have been answered.
    ''' </summary>
    Public Function GenerarGuiasCumplimientoControlSinResponder(ByVal idEstudio As Integer) As LogicaNegocio.DsGuiaAutoaseguramientoControl Implements AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoControl.GenerarGuiasCumplimientoControlSinResponder
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Every table is inner joined, so a guide row appears only if all of these hold: its
        ' office link is marked seleccionImprimir = 1 and belongs to the same plan as the row; the
        ' office lies in the row's area; and its EstudioAmenazaArea ties that same study area to
        ' that same study threat. A row that fails any link, such as one whose office now belongs
        ' to another area, is silently left out. Nothing filters on auditoriaActual, so rows from
        ' every plan of the study can appear.
        Dim sql As String = "SELECT ao.idArea, ao.nombreArea, o.idOficina, o.nombreOficina, a.idAmenaza, a.descripcionAmenaza, c.idControl, c.descripcionControl, o.creadaPorUsuario, gac.idEstudioArea, gac.idEstudioControl " &
                            "FROM GuiaCumplControlAuditoria gac, " &
                            "Estudio e, " &
                            "EstudioArea ea, " &
                            "AreaOrganizacional ao, " &
                            "EstudioOficinaAuditoria eo, Oficina o, " &
                            "EstudioAmenaza eam, " &
                            "Amenaza a, " &
                            "EstudioAmenazaArea eaa, " &
                            "EstudioControl ec, Control c, " &
                            "PlanAuditoria p " &
                            "WHERE e.idEstudio = @idEstudio " &
                            "AND p.idPlanAuditoria = gac.idPlanAuditoria " &
                            "AND e.idEstudio = ea.idEstudio " &
                            "AND ea.idEstudioArea = gac.idEstudioArea " &
                            "AND gac.idArea = ao.idArea " &
                            "AND e.idEstudio = eo.idEstudio " &
                            "AND p.idPlanAuditoria = eo.idPlanAuditoria " &
                            "AND eo.seleccionImprimir = 1 " &
                            "AND eo.idEstudioOficinaAuditoria = gac.idEstudioOficinaAuditoria " &
                            "AND gac.idOficina = o.idOficina " &
                            "AND o.idArea= ao.idArea " &
                            "AND e.idEstudio = eam.idEstudio " &
                            "AND eam.idEstudioAmenaza =gac.idEstudioAmenaza " &
                            "AND gac.idAmenaza = a.idAmenaza " &
                            "AND gac.idEstudioAmenazaArea = eaa.idEstudioAmenazaArea " &
                            "AND eaa.idEstudioArea = ea.idEstudioArea " &
                            "AND eaa.idEstudioAmenaza = eam.idEstudioAmenaza " &
                            "AND e.idEstudio = ec.idEstudio " &
                            "AND ec.idEstudioControl = gac.idEstudioControl " &
                             "AND gac.idControl = c.idControl " &
                             "ORDER BY ao.idArea,  o.idOficina,  a.idAmenaza,c.idControl"
        Dim ds As New LogicaNegocio.DsGuiaAutoaseguramientoControl
        Dim tmp As New DataSet
        Dim parms(0) As CmdParameter

        parms(0) = New CmdParameter("@idEstudio", idEstudio)

        db.ExecuteQuery(tmp, sql, CommandType.Text, parms)
        ds.TblGuiaAutoaseguramientoControl.Merge(tmp.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Lists the threat rows of one office link that have at least one selected control, ordered by
    ''' threat.
    ''' </summary>
    Public Function ConsultarAmenazasDeGuiaPorIdEstudioOficinaParaAuditoria(ByVal idEstudioOficinaAuditoria As Integer) As LogicaNegocio.DsEstudioAmenazaOficina Implements AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoControl.ConsultarAmenazasDeGuiaPorIdEstudioOficinaParaAuditoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' DISTINCT is needed because the join to EstudioAmenazaControl yields one row per selected
        ' control. Without it, a threat with three selected controls would appear three times. A
        ' threat qualifies only if tieneControl = 1 and it has a selected control whose
        ' AmenazaControl belongs to the same threat. A null idProteccionEmpresaAuditoria becomes 0
        ' and is returned under the alias idProteccionEmpresaMonitoreo, the name it is merged
        ' under.
        Dim sql As String = "SELECT DISTINCT a.idAmenaza, a.descripcionAmenaza, eo.idEstudioAmenaza, eo.idEstudioOficinaAuditoria, eo.idEstudioAmenazaAuditoria, ISNULL(eo.idProteccionEmpresaAuditoria,0) AS idProteccionEmpresaMonitoreo " & _
                            "FROM EstudioAmenazaOficinaAuditoria eo," &
                            "EstudioAmenaza ea, " &
                            "Amenaza a, " &
                            "EstudioAmenazaControl eac, " &
                            "AmenazaControl ac " &
                            "WHERE eo.idEstudioOficinaAuditoria = @idEstudioOficinaAuditoria " &
                            "AND eo.idEstudioAmenaza = ea.idEstudioAmenaza " &
                            "AND ea.idAmenaza = a.idAmenaza " &
                            "AND ea.tieneControl = 1 " &
                            "AND ea.idEstudioAmenaza = eac.idEstudioAmenaza " &
                            "AND eac.seleccion = 1 " &
                            "AND eac.idAmenazaControl = ac.idAmenazaControl " &
                            "AND ac.idAmenaza = ea.idAmenaza " &
                            "ORDER BY a.idAmenaza"
        Dim ds As New LogicaNegocio.DsEstudioAmenazaOficina
        Dim tmp As New DataSet
        Dim parms(0) As CmdParameter

        parms(0) = New CmdParameter("@idEstudioOficinaAuditoria", idEstudioOficinaAuditoria)

        db.ExecuteQuery(tmp, sql, CommandType.Text, parms)
        ds.TblEstudioAmenazaOficina.Merge(tmp.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Returns the guide rows of one office link and one study threat, ordered by control. Each row
    ''' carries the control text and the supervisor and executor roles from EstudioAreaControl.
    ''' </summary>
    Public Function ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenazaParaAuditoria(ByVal idEstudioOficinaAuditoria As Integer, ByVal idEstudioAmenaza As Integer) As LogicaNegocio.DsGuiaAutoaseguramientoControl Implements AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoControl.ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenazaParaAuditoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The comma-listed tables are inner joined, while the two LEFT OUTER JOINs attach Cargo
        ' only to eac. A missing supervisor role gives a null nombreCargoSupervisor; a missing
        ' executor gives idCargoEjecutor 0 and nombreCargoEjecutor ''. An unanswered row reads
        ' idRespuestaEmpresa 0, and a null comment reads as a single space. That 0 round-trips,
        ' because the update method writes 0 back as NULL.
        Dim sql As String = "SELECT g.idGuiaCumplControlAud, g.idControl, c.descripcionControl, eac.idCargoSupervisor, c1.nombreCargo as nombreCargoSupervisor, ISNULL(eac.idCargoEjecutor, 0) AS idCargoEjecutor, ISNULL(c2.nombrecargo, '') as nombreCargoEjecutor, ISNULL(g.idRespuestaEmpresa,0) AS idRespuestaEmpresa, ISNULL(g.comentario, ' ') as comentario,g.idEstudioAmenazaArea FROM GuiaCumplControlAuditoria g, Control c, EstudioAreaControl eac LEFT OUTER JOIN Cargo c1 ON eac.idCargoSupervisor  = c1.idcargo LEFT OUTER JOIN Cargo c2 ON eac.idCargoEjecutor  = c2.idCargo WHERE g.idEstudioOficinaAuditoria = @idEstudioOficinaAuditoria AND g.idEstudioAmenaza = @idEstudioAmenaza AND g.idEstudioArea  = eac.idEstudioArea AND g.idControl  = c.idControl AND eac.idEstudioControl  = g.idEstudioControl ORDER BY g.idControl"
        Dim ds As New LogicaNegocio.DsGuiaAutoaseguramientoControl
        Dim tmp As New DataSet
        Dim parms(1) As CmdParameter
        parms(0) = New CmdParameter("@idEstudioOficinaAuditoria", idEstudioOficinaAuditoria)
        parms(1) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
        db.ExecuteQuery(tmp, sql, CommandType.Text, parms)
        ds.TblGuiaAutoaseguramientoControl.Merge(tmp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Stores the answer for one guide row, located by idGuiaCumplControlAud; an id with no row
    ''' updates nothing. The comment is written exactly as given, so a row read by the controls
    ''' query keeps its single-space comment if it is unchanged.
    ''' </summary>
    Public Sub GuardarEvaluacionAuditoriaCumplimientoControlPorAmenaza(ByVal filaGuia As LogicaNegocio.DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow, db As IDataBase) Implements AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoControl.GuardarEvaluacionAuditoriaCumplimientoControlPorAmenaza
        Dim SQL As String = "UPDATE GuiaCumplControlAuditoria SET idRespuestaEmpresa = @idRespuestaEmpresa, idRespuesta = @idRespuesta, valorRespuesta = @valorRespuesta, comentario = @comentario WHERE idGuiaCumplControlAud = @idGuiaCumplControlAud"
        Dim parms(4) As CmdParameter

        parms(0) = New CmdParameter("@idGuiaCumplControlAud", filaGuia.idGuiaCumplControlAud)
        parms(1) = New CmdParameter("@comentario", filaGuia.comentario)

        ' 0 is the unanswered marker produced by the reads' ISNULL(...,0), so it is stored as NULL
        ' rather than as key 0. Any other value is written as it is.
        If filaGuia.idRespuestaEmpresa = 0 Then
            parms(2) = New CmdParameter("@idRespuestaEmpresa", DBNull.Value)
        Else
            parms(2) = New CmdParameter("@idRespuestaEmpresa", filaGuia.idRespuestaEmpresa)
        End If

        ' idRespuesta 0 clears both idRespuesta and valorRespuesta. valorRespuesta is read from
        ' the row only when idRespuesta is set, so idRespuesta 0 with valorRespuesta 5 still
        ' stores NULL for both.
        If filaGuia.idRespuesta = 0 Then
            parms(3) = New CmdParameter("@idRespuesta", DBNull.Value)
            parms(4) = New CmdParameter("@valorRespuesta", DBNull.Value)
        Else
            parms(3) = New CmdParameter("@idRespuesta", filaGuia.idRespuesta)
            parms(4) = New CmdParameter("@valorRespuesta", filaGuia.valorRespuesta)
        End If

        ' Uses ExecuteCommand because the UPDATE selects no value back; it runs on the IDataBase
        ' the caller passed.
        db.ExecuteCommand(SQL, CommandType.Text, parms)
    End Sub

    ''' <summary>
    ''' Returns the guide rows of one office link within one plan, with control text and the answer
    ''' id (0 when unanswered). Rows are sorted by study area, office link, threat, then control.
    ''' Unlike the per-threat query, it returns no role or comment data.
    ''' </summary>
    Public Function ConsultarGuiaPorIdOficinaParaAuditoria(ByVal idEstudioOficinaAuditoria As Integer, ByVal idPlanAuditoria As Integer) As LogicaNegocio.DsGuiaAutoaseguramientoControl Implements AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoControl.ConsultarGuiaPorIdOficinaParaAuditoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "SELECT g.idGuiaCumplControlAud, g.idEstudioArea, g.idEstudioOficinaAuditoria," &
                            "g.idEstudioAmenaza, g.idAmenaza," &
                            "g.idEstudioControl, g.idControl, c.descripcionControl, ISNULL(g.idRespuestaEmpresa,0) AS idRespuestaEmpresa " &
                            "FROM GuiaCumplControlAuditoria g, Control c " &
                            "WHERE g.idEstudioOficinaAuditoria = @idEstudioOficinaAuditoria " &
                            "AND g.idPlanAuditoria = @idPlanAuditoria " &
                            "AND g.idControl = c.idControl " &
                            "ORDER BY g.idEstudioArea, g.idEstudioOficinaAuditoria, g.idAmenaza, g.idControl"
        Dim ds As New LogicaNegocio.DsGuiaAutoaseguramientoControl
        Dim tmp As New DataSet
        Dim parms(1) As CmdParameter

        parms(0) = New CmdParameter("@idEstudioOficinaAuditoria", idEstudioOficinaAuditoria)
        parms(1) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

        db.ExecuteQuery(tmp, sql, CommandType.Text, parms)
        ds.TblGuiaAutoaseguramientoControl.Merge(tmp.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Reads a single guide row by its key with all columns; an unknown id gives an empty table.
    ''' Because of SELECT *, the merge adds any column the typed table lacks.
    ''' </summary>
    Public Function ConsultarFilaGuiaAuditoriaCumplControlPoridGuia(ByVal idGuia As Integer) As LogicaNegocio.DsGuiaAutoaseguramientoControl Implements AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoControl.ConsultarFilaGuiaAuditoriaCumplControlPoridGuia
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "SELECT * " &
                            "FROM GuiaCumplControlAuditoria " &
                            "WHERE idGuiaCumplControlAud= @idGuiaCumplControlAud"
        Dim ds As New LogicaNegocio.DsGuiaAutoaseguramientoControl
        Dim tmp As New DataSet
        Dim parms(0) As CmdParameter

        parms(0) = New CmdParameter("@idGuiaCumplControlAud", idGuia)

        db.ExecuteQuery(tmp, sql, CommandType.Text, parms)
        ds.TblGuiaAutoaseguramientoControl.Merge(tmp.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Builds the filled-in guide for a study: the same area, office, threat and control layout as
    ''' the blank guide, plus answer id, score, answer text and comment. It is limited to plans
    ''' marked auditoriaActual = 1.
    ''' </summary>
    Public Function GenerarGuiasCumplimeintoControlesDiligenciada(ByVal idEstudio As Integer) As LogicaNegocio.DsGuiaAutoaseguramientoControl Implements AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoControl.GenerarGuiasCumplimeintoControlesDiligenciada
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Plans are reached through EstudioAuditoria, so only plans linked to the study count.
        ' RespuestaEmpresa, DescripcionModificada and Respuesta are inner joined, so the result
        ' holds answered rows only. A row is left out if its idRespuestaEmpresa is null or its
        ' answer lacks a description or response. If several linked plans have auditoriaActual =
        ' 1, rows from each appear. Here the office link is tied to the plan only through the
        ' guide row, not directly as in the blank guide.
        Dim sql As String = "SELECT ao.idArea, ao.nombreArea, o.idOficina, o.nombreOficina, a.idAmenaza, a.descripcionAmenaza, c.idControl, c.descripcionControl, o.creadaPorUsuario, re.idRespuestaEmpresa,r.valorRespuesta, d.texto, gac.comentario, gac.idEstudioArea, gac.idEstudioControl " &
                            "FROM GuiaCumplControlAuditoria gac,Estudio e, " &
                            "EstudioArea ea, " &
                            "AreaOrganizacional ao, " &
                            "EstudioOficinaAuditoria eo, Oficina o, " &
                            "EstudioAmenaza eam, " &
                            "Amenaza a, " &
                            "EstudioAmenazaArea eaa, " &
                            "EstudioControl ec, Control c, " &
                            "RespuestaEmpresa re, " &
                            "DescripcionModificada d,Respuesta r, " &
                            "PlanAuditoria p, EstudioAuditoria eau " &
                            "WHERE eau.idEstudio = @idEstudio " &
                            "AND e.idEstudio = eau.idEstudio " &
                            "AND eau.idPlanAuditoria = p.idPlanAuditoria " &
                            "AND p.auditoriaActual = 1 " &
                            "AND p.idPlanAuditoria = gac.idPlanAuditoria " &
                            "AND e.idEstudio = ea.idEstudio " &
                            "AND ea.idEstudioArea = gac.idEstudioArea " &
                            "AND gac.idArea = ao.idArea " &
                            "AND e.idEstudio = eo.idEstudio " &
                            "AND eo.seleccionImprimir = 1 " &
                            "AND eo.idEstudioOficinaAuditoria = gac.idEstudioOficinaAuditoria " &
                            "AND gac.idOficina = o.idOficina " &
                            "AND o.idArea= ao.idArea " &
                            "AND e.idEstudio = eam.idEstudio " &
                            "AND eam.idEstudioAmenaza =gac.idEstudioAmenaza " &
                            "AND gac.idAmenaza = a.idAmenaza " &
                            "AND gac.idEstudioAmenazaArea = eaa.idEstudioAmenazaArea " &
                            "AND eaa.idEstudioArea = ea.idEstudioArea " &
                            "AND eaa.idEstudioAmenaza = eam.idEstudioAmenaza " &
                            "AND e.idEstudio = ec.idEstudio " &
                            "AND ec.idEstudioControl = gac.idEstudioControl " &
                            "AND gac.idControl = c.idControl " &
                            "AND gac.idRespuestaEmpresa= re.idRespuestaEmpresa " &
                            "AND re.idDescripcion = d.idDescripcion " &
                            "AND re.idRespuesta = r.idRespuesta " &
                            "ORDER BY ao.idArea,  o.idOficina,  a.idAmenaza,c.idControl"
        'Order by Area, Oficina, Amenaza, Control
        Dim ds As New LogicaNegocio.DsGuiaAutoaseguramientoControl
        Dim tmp As New DataSet
        Dim parms(0) As CmdParameter

        parms(0) = New CmdParameter("@idEstudio", idEstudio)

        db.ExecuteQuery(tmp, sql, CommandType.Text, parms)
        ds.TblGuiaAutoaseguramientoControl.Merge(tmp.Tables(0))

        Return ds
    End Function
End Class
End Namespace
