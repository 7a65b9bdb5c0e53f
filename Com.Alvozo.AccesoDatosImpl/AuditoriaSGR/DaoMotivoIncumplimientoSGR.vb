' Reads and writes non-compliance reasons (MotivoIncumplimientoSgr rows) and the rows that link
' each reason to an office and guide, for two kinds of audit. Control-compliance audits use
' tipoMotivo 1 and the OficinaMotivoIncumpControlAuditoria table; norm-compliance audits use
' tipoMotivo 2 and the OficinaMotivoIncumplimientoNorma table. Each read method fetches its own
' IDataBase from LocalizadorAccesoDatos, runs parameterized SQL into an untyped DataSet and merges
' its first table into a typed dataset. Write methods instead use the IDataBase the caller passes
' in, so several writes can run on the caller's instance. Saving a reason goes through
' GuardarMotivoIncumplimientoParaAuditoria, which picks insert or update from the id in row 0.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR
Imports System.Data

Namespace AuditoriaSGR
''' <summary>
''' Holds no fields, so instances keep no state between calls; every call either resolves the
''' database itself or works on the one it is given.
''' </summary>
Public Class DaoMotivoIncumplimientoSGR
    Implements IDaoMotivoIncumplimientoSGR

#Region "Métodos para Auditoria de Cumplimiento de Control"

    ''' <summary>
    ''' Lists every type-1 reason of the plan, each with its link for the given guide if there is
    ''' one. The guide test sits in the ON clause rather than the WHERE clause, so reasons without a
    ''' link for this guide still come back, with 0 in every link column. Example: plan 7 has
    ''' reasons 10 and 11, and only 10 is linked to guide 3; the result is a row for 10 carrying its
    ''' link ids and a row for 11 carrying zeros. A reason linked twice to the same guide appears
    ''' twice.
    ''' </summary>
    Public Function ConsultarMotivosPorIdGuiaAndIdPlanAuditoria(ByVal idGuia As Integer, ByVal idPlanAuditoria As Integer) As DsMotivoIncumplimientoSgr Implements IDaoMotivoIncumplimientoSGR.ConsultarMotivosPorIdGuiaAndIdPlanAuditoria
        ' The database service is resolved on each call rather than kept in a field, which is why
        ' the class needs no setup before use.
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim ds As DsMotivoIncumplimientoSgr
        Dim dts As DataSet
        Dim params As CmdParameter()

        'Construcción de Comando
        Dim cmd = "SELECT mi.idMotivoIncumplimientoSgr, mi.motivo, mi.idPlanAuditoria, " & _
                    "ISNULL(omi.idOficinaMotIncumpAuditoria,0) AS idOficinaMotIncumpAuditoria, " & _
                    "ISNULL(omi.idEstudioOficinaAuditoria,0) AS idEstudioOficinaAuditoria, ISNULL(omi.idEstudioAmenaza,0) AS idEstudioAmenaza, ISNULL(omi.idGuiaCumplControlAud,0)AS idGuiaCumplControlAud, " & _
                    "ISNULL(omi.idEstudioArea,0) AS idEstudioArea " & _
                    "FROM MotivoIncumplimientoSgr mi " & _
                    "LEFT OUTER JOIN OficinaMotivoIncumpControlAuditoria omi ON omi.idGuiaCumplControlAud= @idGuiaCumplControlAud " & _
                    "AND omi.idMotivoIncumplimientoSgr= mi.idMotivoIncumplimientoSgr " & _
                    "WHERE mi.idPlanAuditoria = @idPlanAuditoria AND mi.tipoMotivo = 1"

        'Inicializar parámetros y variables
        ds = New DsMotivoIncumplimientoSgr
        dts = New DataSet
        ' ReDim takes an upper bound, so params(1) makes a two-element array, indices 0 and 1.
        ReDim params(1)

        'Asignar valores
        params(0) = New CmdParameter("@idGuiaCumplControlAud", idGuia)
        params(1) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

        'Ejecutar
        db.ExecuteQuery(dts, cmd, CommandType.Text, params)
        ' ExecuteQuery fills dts with a single result table, and Merge copies its rows into the
        ' typed table, matching columns by name. The SQL aliases must therefore equal the typed
        ' column names. The ISNULL wrappers keep DBNull out of those columns, because reading a
        ' typed property over DBNull throws.
        ds.TblMotivoIncumplimientoSgr.Merge(dts.Tables(0))

        Return ds

    End Function

    ''' <summary>
    ''' Counts link rows for the reason across every office, guide and amenaza in the control-audit
    ''' link table. COUNT(*) gives 0, not null, when the reason has no links.
    ''' </summary>
    Public Function ContarMotivoIncumplimientoEnOficinaMotivoIncumpControlAuditoria(ByVal idMotivoIncumplimientoSgr As Integer) As Integer Implements IDaoMotivoIncumplimientoSGR.ContarMotivoIncumplimientoEnOficinaMotivoIncumpControlAuditoria
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim cmd As String
        Dim params As CmdParameter()

        'Confugurando parámetros del comando
        cmd = "SELECT COUNT(*) FROM OficinaMotivoIncumpControlAuditoria WHERE idMotivoIncumplimientoSgr = @idMotivoIncumplimientoSgr"
        ReDim params(0)
        params(0) = New CmdParameter("@idMotivoIncumplimientoSgr", idMotivoIncumplimientoSgr)

        ' ExecuteScalar returns the single value of the single row that COUNT(*) always yields.
        Return db.ExecuteScalar(cmd, CommandType.Text, params)

    End Function

    ''' <summary>
    ''' Removes only the reason row, using the caller's database. Link rows that point at this
    ''' reason in either link table are not touched here;
    ''' ContarMotivoIncumplimientoEnOficinaMotivoIncumpControlAuditoria gives their count in the
    ''' control-audit table.
    ''' </summary>
    Public Sub EliminarMotivoIncumplimiento(ByVal idMotivoIncumplimientoSgr As Integer, ByVal db As IDataBase) Implements IDaoMotivoIncumplimientoSGR.EliminarMotivoIncumplimiento
        Dim cmd As String
        Dim params() As CmdParameter

        cmd = "DELETE FROM MotivoIncumplimientoSgr WHERE idMotivoIncumplimientoSgr = @idMotivoIncumplimientoSgr"
        ReDim params(0)

        params(0) = New CmdParameter("@idMotivoIncumplimientoSgr", idMotivoIncumplimientoSgr)
        db.ExecuteCommand(cmd, CommandType.Text, params)


    End Sub

#End Region

#Region "Métodos para Relación de Oficina con Motivo de Incumplimiento para Auditoria de Control"

    ''' <summary>
    ''' Writes one control-audit link built from the typed row's fields. Every one of those six
    ''' columns must be non-null in fila, since the typed property getters throw on DBNull. The
    ''' batch ends with SELECT SCOPE_IDENTITY(), but the value ExecuteScalar returns is not stored,
    ''' so fila does not receive the new link id.
    ''' </summary>
    Public Sub InsertarRelacionOficinaMotivoIncumplimientoParaAuditoriaSGR(fila As DsMotivoIncumplimientoSgr.TblMotivoIncumplimientoSgrRow, db As IDataBase) Implements IDaoMotivoIncumplimientoSGR.InsertarRelacionOficinaMotivoIncumplimientoParaAuditoriaSGR
        Dim cmd As String
        Dim params() As CmdParameter

        cmd = "INSERT INTO OficinaMotivoIncumpControlAuditoria " + _
            "(idEstudioOficinaAuditoria, idMotivoIncumplimientoSgr, idEstudioAmenaza, idGuiaCumplControlAud, idEstudioArea, idPlanAuditoria) " + _
            "VALUES " + _
            "(@idEstudioOficinaAuditoria, @idMotivoIncumplimientoSgr, @idEstudioAmenaza, @idGuiaCumplControlAud, @idEstudioArea, @idPlanAuditoria); " + _
            "SELECT SCOPE_IDENTITY(); "

        ' Six parameters, indices 0 to 5, one for each column in the INSERT list.
        ReDim params(5)

        params(0) = New CmdParameter("@idEstudioOficinaAuditoria", fila.idEstudioOficinaAuditoria)
        params(1) = New CmdParameter("@idMotivoIncumplimientoSgr", fila.idMotivoIncumplimientoSgr)
        params(2) = New CmdParameter("@idEstudioAmenaza", fila.idEstudioAmenaza)
        params(3) = New CmdParameter("@idGuiaCumplControlAud", fila.idGuiaCumplControlAud)
        params(4) = New CmdParameter("@idEstudioArea", fila.idEstudioArea)
        params(5) = New CmdParameter("@idPlanAuditoria", fila.idPlanAuditoria)

        db.ExecuteScalar(cmd, CommandType.Text, params)


    End Sub

    ''' <summary>
    ''' Deletes a single link by its own key (idOficinaMotIncumpAuditoria), not by reason or office.
    ''' The reason row and any other links stay as they are.
    ''' </summary>
    Public Sub EliminarRelacionOficinaMotivoIncumplimientoParaAuditoriaSGR(idOficinaMotIncumpAuditoria As Integer, db As IDataBase) Implements IDaoMotivoIncumplimientoSGR.EliminarRelacionOficinaMotivoIncumplimientoParaAuditoriaSGR
        Dim cmd As String
        Dim params() As CmdParameter

        cmd = "DELETE FROM OficinaMotivoIncumpControlAuditoria WHERE idOficinaMotIncumpAuditoria = @idOficinaMotIncumpAuditoria"
        ReDim params(0)
        params(0) = New CmdParameter("@idOficinaMotIncumpAuditoria", idOficinaMotIncumpAuditoria)
        db.ExecuteCommand(cmd, CommandType.Text, params)


    End Sub

#End Region


#Region "Métodos de Motivo de Incumplimiento para Auditoria de Control"

    ''' <summary>
    ''' Fetches a reason by its id with SELECT *, so every column of MotivoIncumplimientoSgr reaches
    ''' the typed table. No match gives an empty table rather than an error.
    ''' </summary>
    Public Function ConsultarMotivoIncumplimientoSGRParaAuditoria(idMotivoIncumplimientoSgr As Integer) As DsMotivoIncumplimientoSgr Implements IDaoMotivoIncumplimientoSGR.ConsultarMotivoIncumplimientoSGRParaAuditoria
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim ds As DsMotivoIncumplimientoSgr
        Dim dts As DataSet
        Dim cmd As String
        Dim params() As CmdParameter

        ds = New DsMotivoIncumplimientoSgr
        dts = New DataSet

        cmd = "SELECT * FROM MotivoIncumplimientoSgr WHERE idMotivoIncumplimientoSgr = @idMotivoIncumplimientoSgr"

        ReDim params(0)

        params(0) = New CmdParameter("@idMotivoIncumplimientoSgr", idMotivoIncumplimientoSgr)
        db.ExecuteQuery(dts, cmd, CommandType.Text, params)
        ds.TblMotivoIncumplimientoSgr.Merge(dts.Tables(0))

        Return ds

    End Function

    ''' <summary>
    ''' Matches the reason text exactly, together with the plan, and applies no tipoMotivo filter. A
    ''' text stored for a control audit is therefore found when looking within the same plan for a
    ''' norm audit too. Trailing spaces and case follow the database's comparison rules.
    ''' </summary>
    Public Function ConsultarMotivoIncumplimientoPorMotivoAndIdPlanAuditoria(ByVal motivo As String, ByVal idPlanAuditoria As Integer) As DsMotivoIncumplimientoSgr Implements IDaoMotivoIncumplimientoSGR.ConsultarMotivoIncumplimientoPorMotivoAndIdPlanAuditoria
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim ds As DsMotivoIncumplimientoSgr
        Dim dts As DataSet
        Dim cmd As String
        Dim params() As CmdParameter

        ds = New DsMotivoIncumplimientoSgr
        dts = New DataSet

        cmd = "SELECT * FROM MotivoIncumplimientoSgr WHERE motivo = @motivo  AND idPlanAuditoria = @idPlanAuditoria"

        ReDim params(1)

        params(0) = New CmdParameter("@motivo", motivo)
        params(1) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
        db.ExecuteQuery(dts, cmd, CommandType.Text, params)
        ds.TblMotivoIncumplimientoSgr.Merge(dts.Tables(0))

        Return ds

    End Function

    ''' <summary>
    ''' Picks the write from row 0 only. A non-null id above 0 means update; a null or 0 id means
    ''' insert. Example: id 0 inserts and writes the new key back into the row, while id 42 runs an
    ''' UPDATE ... WHERE id = 42. An empty TblMotivoIncumplimientoSgr fails on the (0) index. Either
    ''' path returns the reason's id.
    ''' </summary>
    Public Function GuardarMotivoIncumplimientoParaAuditoria(ByVal motivo As DsMotivoIncumplimientoSgr, ByVal db As IDataBase) Implements IDaoMotivoIncumplimientoSGR.GuardarMotivoIncumplimientoParaAuditoria
        If Not motivo.TblMotivoIncumplimientoSgr(0).IsidMotivoIncumplimientoSgrNull AndAlso motivo.TblMotivoIncumplimientoSgr(0).idMotivoIncumplimientoSgr > 0 Then
            Return Me.ActualizarMotivoIncumplimientoParaAuditoria(motivo, db)
        End If
        Return Me.InsertarMotivoIncumplimientoParaAuditoria(motivo, db)
    End Function

    ''' <summary>
    ''' Inserts row 0 and returns the generated key. The vbTab pieces only add whitespace inside the
    ''' SQL text. SCOPE_IDENTITY() returns the identity created in this batch's scope, so an
    ''' identity generated by a trigger on another table cannot be picked up in its place.
    ''' </summary>
    Private Function InsertarMotivoIncumplimientoParaAuditoria(ByVal motivo As DsMotivoIncumplimientoSgr, ByVal db As IDataBase) As Integer
        Dim cmd As String
        Dim params() As CmdParameter
        Dim idMotivoIncumplimientoSgr As Integer

        cmd = "INSERT INTO MotivoIncumplimientoSgr (" + vbTab +
            "motivo," + vbTab +
            "idPlanAuditoria, " +
            "tipoMotivo) " +
            "VALUES(" + vbTab + "@motivo," + vbTab + "@idPlanAuditoria, @tipoMotivo); SELECT SCOPE_IDENTITY(); "

        ReDim params(2)

        params(0) = New CmdParameter("@motivo", motivo.TblMotivoIncumplimientoSgr(0).motivo)
        params(1) = New CmdParameter("@idPlanAuditoria", motivo.TblMotivoIncumplimientoSgr(0).idPlanAuditoria)
        params(2) = New CmdParameter("@tipoMotivo", motivo.TblMotivoIncumplimientoSgr(0).tipoMotivo)

        ' The identity from the trailing SELECT is converted to Integer on assignment.
        idMotivoIncumplimientoSgr = db.ExecuteScalar(cmd, CommandType.Text, params)
        ' Writing the key back means that calling GuardarMotivoIncumplimientoParaAuditoria again
        ' with the same dataset takes the update path instead of inserting a duplicate.
        motivo.TblMotivoIncumplimientoSgr(0).idMotivoIncumplimientoSgr = idMotivoIncumplimientoSgr

        Return idMotivoIncumplimientoSgr

    End Function

    ''' <summary>
    ''' Overwrites motivo, idPlanAuditoria and tipoMotivo for the row's id and returns that same id.
    ''' If no row has that id, nothing changes and the id is still returned, because the
    ''' affected-row count is not checked.
    ''' </summary>
    Private Function ActualizarMotivoIncumplimientoParaAuditoria(ByVal motivo As DsMotivoIncumplimientoSgr, ByVal db As IDataBase) As Integer
        Dim cmd As String
        Dim params() As CmdParameter

        cmd = "UPDATE MotivoIncumplimientoSgr SET " +
                "motivo = @motivo, " +
                "idPlanAuditoria = @idPlanAuditoria, " +
                "tipoMotivo = @tipoMotivo " +
                "WHERE idMotivoIncumplimientoSgr = @idMotivoIncumplimientoSgr"

        ReDim params(3)

        params(0) = New CmdParameter("@idMotivoIncumplimientoSgr", motivo.TblMotivoIncumplimientoSgr(0).idMotivoIncumplimientoSgr)
        params(1) = New CmdParameter("@motivo", motivo.TblMotivoIncumplimientoSgr(0).motivo)
        params(2) = New CmdParameter("@idPlanAuditoria", motivo.TblMotivoIncumplimientoSgr(0).idPlanAuditoria)
        params(3) = New CmdParameter("@tipoMotivo", motivo.TblMotivoIncumplimientoSgr(0).tipoMotivo)

        db.ExecuteCommand(cmd, CommandType.Text, params)

        Return motivo.TblMotivoIncumplimientoSgr(0).idMotivoIncumplimientoSgr

    End Function

    ''' <summary>
    ''' Returns all reasons of a plan for one tipoMotivo. Elsewhere in this class, 1 goes with
    ''' control-audit links and 2 with norm links.
    ''' </summary>
    Public Function ConsultarMotivosIncumplimientoParaAuditoria(ByVal idPlanAuditoria As Integer, ByVal tipoMotivo As Integer) As DsMotivoIncumplimientoSgr Implements IDaoMotivoIncumplimientoSGR.ConsultarMotivosIncumplimientoParaAuditoria
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim ds As DsMotivoIncumplimientoSgr
        Dim dts As DataSet
        Dim cmd As String
        Dim params() As CmdParameter

        ds = New DsMotivoIncumplimientoSgr
        dts = New DataSet

        cmd = "SELECT * FROM MotivoIncumplimientoSgr WHERE idPlanAuditoria = @idPlanAuditoria AND tipoMotivo = @tipoMotivo"

        ReDim params(1)

        params(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
        params(1) = New CmdParameter("@tipoMotivo", tipoMotivo)
        db.ExecuteQuery(dts, cmd, CommandType.Text, params)
        ds.TblMotivoIncumplimientoSgr.Merge(dts.Tables(0))

        Return ds

    End Function

#End Region

#Region "Oficina Motivo Incumplimiento"

    ''' <summary>
    ''' Verifica si el motivo de incumplimiento está asociado a la oficina del estudio.
    ''' </summary>
    ''' <param name="idEstudioOficinaAuditoria">Identificador único de la oficina en el estudio. Es la llave por la que se filtrará la información.</param>
    ''' <param name="idMotivoIncumplimiento">Identificador único del motivo de incumplimiento. Es la llave por la que se filtrará la información.</param>
    ''' <returns>Un entero que representa el número de veces que el motivo de incumplimiento está asociado a la oficina.</returns>
    Public Function ConsultarNumeroVecesDeMotivoIncControlEnOficina(ByVal idEstudioOficinaAuditoria As Integer, ByVal idMotivoIncumplimiento As Integer) As Integer Implements IDaoMotivoIncumplimientoSGR.ConsultarNumeroVecesDeMotivoIncControlEnOficina
        ' Counts control-audit links for one office and reason across all guides and amenazas. A
        ' reason linked through three guides of the same office gives 3, not 1, so callers testing
        ' for presence should compare with 0.
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim cmd As String
        Dim params As CmdParameter()
        Dim result As Integer = 0

        'Confugurando parámetros del comando
        cmd = "SELECT COUNT(*)" &
            " FROM OficinaMotivoIncumpControlAuditoria" &
            " WHERE idEstudioOficinaAuditoria = @idEstudioOficinaAuditoria" &
            " AND idMotivoIncumplimientoSgr= @idMotivoIncumplimientoSgr"
        ReDim params(1)
        params(0) = New CmdParameter("@idEstudioOficinaAuditoria", idEstudioOficinaAuditoria)
        params(1) = New CmdParameter("@idMotivoIncumplimientoSgr", idMotivoIncumplimiento)

        'Ejecución de comando
        result = db.ExecuteScalar(cmd, CommandType.Text, params)

        Return result

    End Function

    ''' <summary>
    ''' Walks from the finding to its idEstudioAmenazaAuditoria, then to the
    ''' EstudioAmenazaOficinaAuditoria rows that share it, then to links of those offices that carry
    ''' the given idEstudioAmenaza, and finally to their reasons. All tables are inner-joined
    ''' through commas, so a break anywhere in that chain drops the reason. DISTINCT m.* collapses a
    ''' reason reached through several offices or guides into one row.
    ''' </summary>
    Public Function ConsultarCausasDeHallazgoPorAmenazaAndOficina(ByVal idHallazgoCumplimientoControl As Integer, ByVal idEstudioAmenaza As Integer) As DsMotivoIncumplimientoSgr Implements IDaoMotivoIncumplimientoSGR.ConsultarCausasDeHallazgoPorAmenazaAndOficina
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim ds As DsMotivoIncumplimientoSgr
        Dim dts As DataSet
        Dim cmd As String
        Dim params() As CmdParameter

        ds = New DsMotivoIncumplimientoSgr
        dts = New DataSet

        cmd = "SELECT DISTINCT m.* " + _
            "FROM OficinaMotivoIncumpControlAuditoria om, MotivoIncumplimientoSgr m, HallazgoCumplimientoControl h, EstudioAmenazaOficinaAuditoria ea " + _
            "WHERE h.idHallazgoCumplimientoControl = @idHallazgoCumplimientoControl " + _
            "AND om.idEstudioAmenaza = @idEstudioAmenaza " + _
            "AND om.idEstudioOficinaAuditoria = ea.idEstudioOficinaAuditoria " + _
            "AND ea.idEstudioAmenazaAuditoria = h.idEstudioAmenazaAuditoria " + _
            "AND om.idMotivoIncumplimientoSgr = m.idMotivoIncumplimientoSgr"

        ReDim params(1)

        ' The parameters are listed in a different order from their appearance in the SQL; each is
        ' given by name.
        params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
        params(1) = New CmdParameter("@idHallazgoCumplimientoControl", idHallazgoCumplimientoControl)

        db.ExecuteQuery(dts, cmd, CommandType.Text, params)
        ds.TblMotivoIncumplimientoSgr.Merge(dts.Tables(0))

        Return ds


    End Function

    ''' <summary>
    ''' Returns the controls whose guide rows are linked to the given reason, within the finding's
    ''' offices and the given amenaza. The rows are shaped for TblGuiaAutoaseguramientoControl:
    ''' c.idEmpresa is aliased to idEstudio, and two display strings are built. For example, motivo
    ''' "Sin firma" with id 15 gives comentario "15 - Sin firma". CONVERT(VARCHAR) with no length
    ''' defaults to 30 characters, and a null d.texto or m.motivo makes the whole concatenation null
    ''' under default settings.
    ''' </summary>
    Public Function ConsultarControlesAsociadosCausaIncumpliemiento(ByVal idHallazgoCumplimientoControl As Integer, ByVal idMotivoIncumplimientoSgr As Integer, ByVal idEstudioAmenaza As Integer) As DsGuiaAutoaseguramientoControl Implements IDaoMotivoIncumplimientoSGR.ConsultarControlesAsociadosCausaIncumpliemiento
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim ds As DsGuiaAutoaseguramientoControl
        Dim dts As DataSet
        Dim cmd As String
        Dim params() As CmdParameter

        ds = New DsGuiaAutoaseguramientoControl
        dts = New DataSet


        ' The two LEFT OUTER JOINs attach only to eac, the last table in the comma list, which is
        ' why their ON clauses may refer only to eac and Cargo. They keep controls that have no
        ' supervisor or executor cargo; only the executor columns are defaulted, to 0 and an empty
        ' string. Guides without a matching RespuestaEmpresa are still dropped, because that join
        ' is inner.
        cmd = "SELECT c.idEmpresa as idEstudio, " +
            " g.idGuiaCumplControlAud, g.idControl, c.descripcionControl, " +
            "eac.idCargoSupervisor, c1.nombreCargo as nombreCargoSupervisor, " +
            "ISNULL(eac.idCargoEjecutor, 0) AS idCargoEjecutor, ISNULL(c2.nombrecargo, '') as nombreCargoEjecutor, " +
            "(CONVERT(VARCHAR, r.valorRespuesta) + ' - ' + d.texto) as respuesta, " +
            "(CONVERT(VARCHAR, m.idMotivoIncumplimientoSgr) + ' - ' + m.motivo) as comentario " +
            "FROM OficinaMotivoIncumpControlAuditoria om, MotivoIncumplimientoSgr m, HallazgoCumplimientoControl h, EstudioAmenazaOficinaAuditoria ea, Control c, GuiaCumplControlAuditoria g,DescripcionModificada d, RespuestaEmpresa re, Respuesta r, EstudioAreaControl eac " +
            "LEFT OUTER JOIN Cargo c1 ON eac.idCargoSupervisor  = c1.idcargo " +
            "LEFT OUTER JOIN Cargo c2 ON eac.idCargoEjecutor  = c2.idCargo " +
            "WHERE m.idMotivoIncumplimientoSgr = @idMotivoIncumplimientoSgr " +
            "AND h.idHallazgoCumplimientoControl = @idHallazgoCumplimientoControl " +
            "AND om.idEstudioAmenaza = @idEstudioAmenaza " +
            "AND om.idEstudioOficinaAuditoria = ea.idEstudioOficinaAuditoria " +
            "AND ea.idEstudioAmenazaAuditoria = h.idEstudioAmenazaAuditoria " +
            "AND om.idMotivoIncumplimientoSgr = m.idMotivoIncumplimientoSgr " +
            "AND om.idGuiaCumplControlAud = g.idGuiaCumplControlAud " +
            "AND g.idEstudioOficinaAuditoria = om.idEstudioOficinaAuditoria " +
            "AND g.idEstudioArea  = eac.idEstudioArea " +
            "AND g.idControl  = c.idControl " +
            "AND eac.idEstudioControl  = g.idEstudioControl " +
            "AND g.idRespuestaEmpresa = re.idRespuestaEmpresa " +
            "AND re.idDescripcion = d.idDescripcion " +
            "AND re.idRespuesta = r.idRespuesta"


        ReDim params(2)

        params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
        params(1) = New CmdParameter("@idHallazgoCumplimientoControl", idHallazgoCumplimientoControl)
        params(2) = New CmdParameter("@idMotivoIncumplimientoSgr", idMotivoIncumplimientoSgr)

        db.ExecuteQuery(dts, cmd, CommandType.Text, params)
        ' The result goes into a different typed dataset than the other reads, so its aliases must
        ' match the TblGuiaAutoaseguramientoControl column names.
        ds.TblGuiaAutoaseguramientoControl.Merge(dts.Tables(0))

        Return ds


    End Function

    ''' <summary>
    ''' Returns type-1 reasons of the plan that have at least one control-audit link with the given
    ''' amenaza. The parentheses in DISTINCT(mi.idMotivoIncumplimientoSgr) do not restrict DISTINCT
    ''' to that column; it still applies to the whole (id, motivo) row, which removes the duplicates
    ''' that come from multiple links.
    ''' </summary>
    Public Function ConsultarIncumplimientosPorAmenazaAndAuditoriaCumplControles(ByVal idEstudioAmenaza As Integer, ByVal idPlanAuditoria As Integer) As DsMotivoIncumplimientoSgr Implements IDaoMotivoIncumplimientoSGR.ConsultarIncumplimientosPorAmenazaAndAuditoriaCumplControles
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim ds As DsMotivoIncumplimientoSgr
        Dim dts As DataSet
        Dim cmd As String
        Dim params() As CmdParameter

        ds = New DsMotivoIncumplimientoSgr
        dts = New DataSet

        cmd = "SELECT DISTINCT(mi.idMotivoIncumplimientoSgr), mi.motivo FROM OficinaMotivoIncumpControlAuditoria omi, MotivoIncumplimientoSgr mi WHERE omi.idEstudioAmenaza = @idEstudioAmenaza AND mi.idPlanAuditoria = @idPlanAuditoria AND mi.tipoMotivo = 1 AND mi.idMotivoIncumplimientoSgr = omi.idMotivoIncumplimientoSgr"
        ReDim params(1)

        params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
        params(1) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

        db.ExecuteQuery(dts, cmd, CommandType.Text, params)
        ds.TblMotivoIncumplimientoSgr.Merge(dts.Tables(0))

        Return ds


    End Function

#End Region

#Region "Métodos para Auditoria de Cumplimiento de Normas"

    ''' <summary>
    ''' Norm-audit counterpart of ConsultarMotivosPorIdGuiaAndIdPlanAuditoria: tipoMotivo 2, the
    ''' norm link table, and the same LEFT JOIN with the guide test in the ON clause. The norm link
    ''' key is aliased to idOficinaMotIncumpAuditoria, so callers read the norm link id from the
    ''' same typed column. That is the value
    ''' EliminarRelacionOficinaMotivoIncumplParaAuditoriaCumplNormasSGR takes. The other link
    ''' columns keep their norm names.
    ''' </summary>
    Public Function ConsultarMotivosPorIdGuiaAndIdPlanAuditoriaParaCumplNormas(ByVal idGuia As Integer, ByVal idPlanAuditoria As Integer) As DsMotivoIncumplimientoSgr Implements IDaoMotivoIncumplimientoSGR.ConsultarMotivosPorIdGuiaAndIdPlanAuditoriaParaCumplNormas
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim ds As DsMotivoIncumplimientoSgr
        Dim dts As DataSet
        Dim params As CmdParameter()

        'Construcción de Comando
        Dim cmd = "SELECT mi.idMotivoIncumplimientoSgr, mi.motivo, mi.idPlanAuditoria, " & _
                    "ISNULL(omi.idOficinaMotIncumplNorma,0) AS idOficinaMotIncumpAuditoria, " & _
                    "ISNULL(omi.idOficinaAuditoria,0) AS idOficinaAuditoria, ISNULL(omi.idCapitulo,0) AS idCapitulo, ISNULL(omi.idGuiaCumplimientoNorma,0)AS idGuiaCumplimientoNorma, " & _
                    "ISNULL(omi.idArea,0) AS idArea " & _
                    "FROM MotivoIncumplimientoSgr mi " & _
                    "LEFT OUTER JOIN OficinaMotivoIncumplimientoNorma omi ON omi.idGuiaCumplimientoNorma = @idGuiaCumplimientoNorma " & _
                    "AND omi.idMotivoIncumplimientoSgr= mi.idMotivoIncumplimientoSgr " & _
                    "WHERE mi.idPlanAuditoria = @idPlanAuditoria AND mi.tipoMotivo = 2"

        'Inicializar parámetros y variables
        ds = New DsMotivoIncumplimientoSgr
        dts = New DataSet
        ' Two elements, for the guide and the plan parameters.
        ReDim params(1)

        'Asignar valores
        params(0) = New CmdParameter("@idGuiaCumplimientoNorma", idGuia)
        params(1) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

        'Ejecutar
        db.ExecuteQuery(dts, cmd, CommandType.Text, params)
        ds.TblMotivoIncumplimientoSgr.Merge(dts.Tables(0))

        Return ds

    End Function

#End Region

#Region "Métodos para Relación de Oficina con Motivo de Incumplimiento para Auditoria de Cumplimiento de Normas"

    ''' <summary>
    ''' Stores a norm link using the control-audit columns of the typed row.
    ''' idEstudioOficinaAuditoria becomes idOficinaAuditoria, idEstudioAmenaza becomes idCapitulo,
    ''' idGuiaCumplControlAud becomes idGuiaCumplimientoNorma and idEstudioArea becomes idArea.
    ''' Callers must therefore put the norm values into those control-named columns. As with the
    ''' control version, the identity returned by the batch is discarded.
    ''' </summary>
    Public Sub InsertarRelacionOficinaMotivoIncumplParaAuditoriaCumplNormasSGR(fila As DsMotivoIncumplimientoSgr.TblMotivoIncumplimientoSgrRow, db As IDataBase) Implements IDaoMotivoIncumplimientoSGR.InsertarRelacionOficinaMotivoIncumplParaAuditoriaCumplNormasSGR
        Dim cmd As String
        Dim params() As CmdParameter

        cmd = "INSERT INTO OficinaMotivoIncumplimientoNorma " + _
        "(idOficinaAuditoria, idMotivoIncumplimientoSgr, idCapitulo, idGuiaCumplimientoNorma, idArea, idPlanAuditoria) " + _
        "VALUES " + _
        "(@idOficinaAuditoria, @idMotivoIncumplimientoSgr, @idCapitulo, @idGuiaCumplimientoNorma, @idArea, @idPlanAuditoria); " + _
        "SELECT SCOPE_IDENTITY(); "

        ReDim params(5)

        params(0) = New CmdParameter("@idOficinaAuditoria", fila.idEstudioOficinaAuditoria)
        params(1) = New CmdParameter("@idMotivoIncumplimientoSgr", fila.idMotivoIncumplimientoSgr)
        params(2) = New CmdParameter("@idCapitulo", fila.idEstudioAmenaza)
        params(3) = New CmdParameter("@idGuiaCumplimientoNorma", fila.idGuiaCumplControlAud)
        params(4) = New CmdParameter("@idArea", fila.idEstudioArea)
        params(5) = New CmdParameter("@idPlanAuditoria", fila.idPlanAuditoria)

        db.ExecuteScalar(cmd, CommandType.Text, params)

    End Sub

    ''' <summary>
    ''' Despite its parameter name, this method expects the norm link key, idOficinaMotIncumplNorma,
    ''' and deletes exactly that one row.
    ''' </summary>
    Public Sub EliminarRelacionOficinaMotivoIncumplParaAuditoriaCumplNormasSGR(idOficinaMotIncumpAuditoria As Integer, db As IDataBase) Implements IDaoMotivoIncumplimientoSGR.EliminarRelacionOficinaMotivoIncumplParaAuditoriaCumplNormasSGR
        Dim cmd As String
        Dim params() As CmdParameter

        cmd = "DELETE FROM OficinaMotivoIncumplimientoNorma WHERE idOficinaMotIncumplNorma = @idOficinaMotIncumplNorma"
        ReDim params(0)

        params(0) = New CmdParameter("@idOficinaMotIncumplNorma", idOficinaMotIncumpAuditoria)

        db.ExecuteCommand(cmd, CommandType.Text, params)

    End Sub

#End Region

#Region "Oficina Motivo Incumplimiento Para Norma"

    ''' <summary>
    ''' Verifica si el motivo de incumplimiento está asociado a la oficina del estudio.
    ''' </summary>
    ''' <param name="idOficinaAuditoria">Identificador único de la oficina en el estudio. Es la llave por la que se filtrará la información.</param>
    ''' <param name="idMotivoIncumplimientoSgr">Identificador único del motivo de incumplimiento. Es la llave por la que se filtrará la información.</param>
    ''' <returns>Un entero que representa el número de veces que el motivo de incumplimiento está asociado a la oficina.</returns>
    Public Function ConsultarNumeroVecesDeMotivoIncNormaEnOficina(ByVal idOficinaAuditoria As Integer, ByVal idMotivoIncumplimientoSgr As Integer) As Integer Implements IDaoMotivoIncumplimientoSGR.ConsultarNumeroVecesDeMotivoIncNormaEnOficina
        ' Counts norm links for one office and reason across all guides and capítulos. Several
        ' guides give a count above 1, and 0 means the reason is not linked to that office.
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim cmd As String
        Dim params As CmdParameter()
        Dim result As Integer = 0

        'Confugurando parámetros del comando
        cmd = "SELECT COUNT(*)" &
            " FROM OficinaMotivoIncumplimientoNorma" &
            " WHERE idOficinaAuditoria = @idOficinaAuditoria" &
            " AND idMotivoIncumplimientoSgr= @idMotivoIncumplimientoSgr"
        ReDim params(1)
        params(0) = New CmdParameter("@idOficinaAuditoria", idOficinaAuditoria)
        params(1) = New CmdParameter("@idMotivoIncumplimientoSgr", idMotivoIncumplimientoSgr)

        'Ejecución de comando
        result = db.ExecuteScalar(cmd, CommandType.Text, params)

        Return result

    End Function

    ''' <summary>
    ''' Returns the distinct reasons linked to the office under the given capítulo. The join to
    ''' OficinaAuditoria only requires the office row to exist. There is no tipoMotivo filter, so
    ''' the result depends entirely on what is stored in the norm link table.
    ''' </summary>
    Public Function ConsultarCausasDeHallazgoPorCapituloAndOficina(ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As DsMotivoIncumplimientoSgr Implements IDaoMotivoIncumplimientoSGR.ConsultarCausasDeHallazgoPorCapituloAndOficina
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim ds As DsMotivoIncumplimientoSgr
        Dim dts As DataSet
        Dim cmd As String
        Dim params() As CmdParameter

        ds = New DsMotivoIncumplimientoSgr
        dts = New DataSet

        cmd = "SELECT DISTINCT m.* " +
            "FROM OficinaMotivoIncumplimientoNorma om, MotivoIncumplimientoSgr m, OficinaAuditoria oa " +
            "WHERE oa.idOficinaAuditoria = @idOficinaAuditoria " +
            "AND om.idOficinaAuditoria = oa.idOficinaAuditoria " +
            "AND om.idCapitulo = @idCapitulo " +
            "AND om.idMotivoIncumplimientoSgr = m.idMotivoIncumplimientoSgr"

        ReDim params(1)

        params(0) = New CmdParameter("@idOficinaAuditoria", idOficinaAuditoria)
        params(1) = New CmdParameter("@idCapitulo", idCapitulo)


        db.ExecuteQuery(dts, cmd, CommandType.Text, params)
        ds.TblMotivoIncumplimientoSgr.Merge(dts.Tables(0))

        Return ds


    End Function

    ''' <summary>
    ''' Lists the norm guide rows of the office and capítulo that are linked to the reason, ordered
    ''' by idNorma. Each row carries the same "id - motivo" comentario and a "valor - texto"
    ''' respuesta. Guide rows are kept only when a RespuestaEmpresa, Respuesta and
    ''' DescripcionModificada row all exist for them, because every join here is inner.
    ''' </summary>
    Public Function ConsultarNormasAsociadasCausaIncumpliemiento(ByVal idMotivoIncumplimientoSgr As Integer, ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As DsGuiaGuiaCumplimientoNorma Implements IDaoMotivoIncumplimientoSGR.ConsultarNormasAsociadasCausaIncumpliemiento
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim ds As DsGuiaGuiaCumplimientoNorma
        Dim dts As DataSet
        Dim cmd As String
        Dim params() As CmdParameter

        ds = New DsGuiaGuiaCumplimientoNorma
        dts = New DataSet


        cmd = "SELECT n.idEmpresa, (CONVERT(VARCHAR, m.idMotivoIncumplimientoSgr) + ' - ' + m.motivo) as comentario, g.idGuiaCumplimientoNorma, g.idNorma, n.descripcionNorma, ISNULL(g.idRespuestaEmpresa,0) AS idRespuestaEmpresa, (CONVERT(VARCHAR, r.valorRespuesta) + ' - ' + d.texto) as respuesta FROM GuiaCumplimientoNorma g, Norma n, OficinaMotivoIncumplimientoNorma om, DescripcionModificada d, RespuestaEmpresa re, Respuesta r, MotivoIncumplimientoSgr m WHERE g.idOficinaAuditoria = @idOficinaAuditoria AND g.idCapitulo = @idCapitulo AND om.idMotivoIncumplimientoSgr = @idMotivoIncumplimientoSgr AND g.idNorma = n.idNorma AND om.idOficinaAuditoria = g.idOficinaAuditoria AND om.idGuiaCumplimientoNorma = g.idGuiaCumplimientoNorma AND g.idRespuestaEmpresa = re.idRespuestaEmpresa AND re.idDescripcion = d.idDescripcion AND re.idRespuesta = r.idRespuesta AND om.idMotivoIncumplimientoSgr = m.idMotivoIncumplimientoSgr ORDER BY g.idNorma"

        ReDim params(2)

        params(0) = New CmdParameter("@idOficinaAuditoria", idOficinaAuditoria)
        params(1) = New CmdParameter("@idCapitulo", idCapitulo)
        params(2) = New CmdParameter("@idMotivoIncumplimientoSgr", idMotivoIncumplimientoSgr)

        db.ExecuteQuery(dts, cmd, CommandType.Text, params)
        ' The rows are merged by column name into TblGuiaGuiaCumplimientoNorma, so the select
        ' aliases must match that table's columns.
        ds.TblGuiaGuiaCumplimientoNorma.Merge(dts.Tables(0))

        Return ds


    End Function

    ''' <summary>
    ''' Norm-audit counterpart of ConsultarIncumplimientosPorAmenazaAndAuditoriaCumplControles:
    ''' type-2 reasons of the plan with at least one link under the given capítulo. As there,
    ''' DISTINCT covers the whole (id, motivo) row.
    ''' </summary>
    Public Function ConsultarIncumplimientosPorCapituloAndAuditoriaCumplNormas(ByVal idCapitulo As Integer, ByVal idPlanAuditoria As Integer) As DsMotivoIncumplimientoSgr Implements IDaoMotivoIncumplimientoSGR.ConsultarIncumplimientosPorCapituloAndAuditoriaCumplNormas
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim ds As DsMotivoIncumplimientoSgr
        Dim dts As DataSet
        Dim cmd As String
        Dim params() As CmdParameter

        ds = New DsMotivoIncumplimientoSgr
        dts = New DataSet

        cmd = "SELECT DISTINCT(mi.idMotivoIncumplimientoSgr), mi.motivo FROM OficinaMotivoIncumplimientoNorma omi, MotivoIncumplimientoSgr mi WHERE omi.idCapitulo = @idCapitulo AND mi.idPlanAuditoria = @idPlanAuditoria AND mi.tipoMotivo = 2 AND mi.idMotivoIncumplimientoSgr = omi.idMotivoIncumplimientoSgr"
        ReDim params(1)

        params(0) = New CmdParameter("@idCapitulo", idCapitulo)
        params(1) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

        db.ExecuteQuery(dts, cmd, CommandType.Text, params)
        ds.TblMotivoIncumplimientoSgr.Merge(dts.Tables(0))

        Return ds


    End Function

#End Region

End Class
End Namespace
