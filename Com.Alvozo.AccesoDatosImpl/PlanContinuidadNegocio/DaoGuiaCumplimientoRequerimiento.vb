' Reads and writes the compliance-guide rows (GuiaCumplimientoRequerimiento) of a continuity
' monitoring, and the ActividadOficina protection fields tied to them. Query methods fetch their
' own IDataBase from LocalizadorAccesoDatos. They run parameterised SQL into an untyped DataSet
' and merge its first table into a new DsGuiaCumplimientoRequerimiento, so callers get the typed
' table even when nothing matches. Write methods run on an IDataBase the caller passes in, so the
' caller decides which instance several inserts or updates share. Unanswered values are read back
' as 0 through ISNULL, and the evaluation save turns 0 back into NULL, so readers and writers must
' keep that convention.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.LogicaNegocio


Namespace PlanContinuidadNegocio
Public Class DaoGuiaCumplimientoRequerimiento
    Implements IDaoGuiaCumplimientoRequerimiento

    ''' <summary>
    ''' Inserts one guide row linking area, office, critical activity, requirement and monitoring.
    ''' The answer columns are not set here and keep whatever the table gives them until
    ''' GuardarEvaluacionMonitoreoCumplimientoPorRequerimiento updates the row.
    ''' </summary>
    Public Sub GuardarFilaGuiaCumplimientoRequerimiento(filaGuia As DsGuiaCumplimientoRequerimiento.TblGuiaCumplimientoRequerimientoRow, db As IDataBase) Implements IDaoGuiaCumplimientoRequerimiento.GuardarFilaGuiaCumplimientoRequerimiento
        Dim sql = "INSERT INTO GuiaCumplimientoRequerimiento (idArea ,idOficina ,idActividadCritica, idRequerimientoBcp, idMonitoreoBcp " & _
                    ") VALUES(@idArea, @idOficina, @idActividadCritica,@idRequerimientoBcp, @idMonitoreoBcp" & _
                    "); SELECT SCOPE_IDENTITY(); "

        ' The array bound 4 gives five slots, one per placeholder in the INSERT.
        Dim parameters = New CmdParameter(4) {}

        parameters(0) = New CmdParameter("@idArea", filaGuia.idArea)
        parameters(1) = New CmdParameter("@idOficina", filaGuia.idOficina)
        parameters(2) = New CmdParameter("@idActividadCritica", filaGuia.idActividadCritica)
        parameters(3) = New CmdParameter("@idRequerimientoBcp", filaGuia.idRequerimientoBcp)
        parameters(4) = New CmdParameter("@idMonitoreoBcp", filaGuia.idMonitoreoBcp)

        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub


    ''' <summary>
    ''' Builds the blank guide for a company and monitoring. The comma joins act as inner joins, so
    ''' a row appears only for an office flagged seleccionImprimir = 1, for each critical activity
    ''' of its area and each requirement of that activity. Example: one area with two selected
    ''' offices, three activities and two requirements per activity gives 2 × 3 × 2 = 12 rows.
    ''' GuiaCumplimientoRequerimiento is not read, so requirements are listed whether or not a guide
    ''' row already exists.
    ''' </summary>
    Public Function GenerarGuiasCumplimientoRequerimientosSinResponder(idEmpresa As Integer, idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento Implements IDaoGuiaCumplimientoRequerimiento.GenerarGuiasCumplimientoRequerimientosSinResponder
        Dim db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' The ORDER BY nests area, office, activity and requirement, so the rows of one office and
        ' activity are contiguous.
        Dim sql = "SELECT " & _
                                "ao.idArea, ao.nombreArea, " & _
                                "o.idOficina, o.nombreOficina, o.creadaPorUsuario, " & _
                                "ac.idActividadCritica, ac.descripcionActividad, " & _
                                "req.idRequerimientoBcp, req.descripcionRequerimiento " & _
                           "FROM " & _
                                "AreaOrganizacional ao, Oficina o, ActividadCritica ac, RequerimientoBcp req, " & _
                                "ActividadRequerimiento arq, ActividadArea aa, " & _
                                "OficinaMonitoreoBcp ofb " & _
                           "WHERE " & _
                                "ao.idEmpresa = @idEmpresa AND " & _
                                "ofb.idMonitoreoBcp = @idMonitoreoBcp AND " & _
                                "ao.idArea = ofb.idArea AND ofb.idOficina = o.idOficina AND " & _
                                "ao.idArea = aa.idArea AND aa.idActividadCritica = arq.idActividadCritica AND " & _
                                "arq.idActividadCritica = ac.idActividadCritica AND arq.idRequerimientoBcp = req.idRequerimientoBcp AND " & _
                                "ofb.seleccionImprimir=1 " & _
                           "ORDER BY " & _
                                "ao.idArea, o.idOficina, ac.idActividadCritica, req.idRequerimientoBcp"

        Dim dsTem = New DsGuiaCumplimientoRequerimiento()
        Dim ds = New DataSet()
        Dim parameters = New CmdParameter(1) {}
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        ' Merge copies the untyped result rows into the typed table, matching columns by name;
        ' with no matching rows the typed table is simply empty.
        dsTem.TblGuiaCumplimientoRequerimiento.Merge(ds.Tables(0))

        Return dsTem

    End Function

    ''' <summary>
    ''' Lists the critical activities of one office that meet two conditions. Each must be assigned
    ''' to the office's area in the given monitoring, through ActividadArea and OficinaMonitoreoBcp,
    ''' and also be recorded for the office in ActividadOficina. Unlike the guide generators, it
    ''' does not check seleccionImprimir.
    ''' </summary>
    Public Function ConsultarActividadesClaveParaGuiaPorIdOficina(idOficina As Integer, idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento Implements IDaoGuiaCumplimientoRequerimiento.ConsultarActividadesClaveParaGuiaPorIdOficina
        Dim db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' ISNULL yields 0 when the office-activity pair has no protection chosen yet, so the typed
        ' column holds 0 rather than DBNull.
        Dim sql = "SELECT ac.idActividadCritica, ac.descripcionActividad, o.idOficina, ao.idArea, " & _
                  "ISNULL(aof.idProteccionEmpresaMonitoreo, 0) as idProteccionEmpresaMonitoreo " & _
                  "FROM ActividadCritica ac, AreaOrganizacional ao, Oficina o, ActividadArea aa, OficinaMonitoreoBcp om, ActividadOficina aof " & _
                  "WHERE " & _
                  "o.idOficina = @idOficina AND om.idMonitoreoBcp = @idMonitoreoBcp AND " & _
                  "o.idOficina = om.idOficina AND " & _
                  "aa.idArea = ao.idArea AND ao.idArea = om.idArea AND " & _
                  "aa.idActividadCritica = ac.idActividadCritica AND " & _
                  "o.idOficina = aof.idOficina AND aof.idActividadCritica = ac.idActividadCritica " & _
                  "ORDER BY ac.idActividadCritica"

        Dim dsTem = New DsGuiaCumplimientoRequerimiento()
        Dim ds = New DataSet()
        Dim parameters = New CmdParameter(1) {}

        parameters(0) = New CmdParameter("@idOficina", idOficina)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)

        dsTem.TblGuiaCumplimientoRequerimiento.Merge(ds.Tables(0))

        Return dsTem

    End Function


    ''' <summary>
    ''' Returns the saved guide rows for one office, activity and monitoring, one per requirement in
    ''' requirement order, with the descriptions joined in. AreaOrganizacional is joined only to
    ''' require that the row's area exists.
    ''' </summary>
    Public Function ConsultarReqDeGuiaPorOficinaAndActividadAndMonitoreo(idOficina As Integer, idActividadCritica As Integer, idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento Implements IDaoGuiaCumplimientoRequerimiento.ConsultarReqDeGuiaPorOficinaAndActividadAndMonitoreo
        Dim db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Unanswered rows come back with idRespuestaEmpresa and valorRespuesta as 0 and comentario
        ' as a single space instead of NULL. The 0 values are what the save method below maps back
        ' to NULL.
        Dim sql = "SELECT " & _
                    "gcr.idGuiaCumplimientoRequerimiento, " & _
                    "ac.idActividadCritica, ac.descripcionActividad, " & _
                    "o.idOficina, " & _
                    "gcr.idArea, " & _
                    "ISNULL(gcr.idRespuestaEmpresa, 0) as idRespuestaEmpresa, " & _
                    "ISNULL(gcr.valorRespuesta, 0) as valorRespuesta, " & _
                    "req.idRequerimientoBcp, req.descripcionRequerimiento, " & _
                    "ISNULL(gcr.comentario, ' ') as comentario " & _
                    "FROM ActividadCritica ac, GuiaCumplimientoRequerimiento gcr, AreaOrganizacional ao, Oficina o, RequerimientoBcp req " & _
                    "WHERE " & _
                    "o.idOficina = @idOficina AND gcr.idMonitoreoBcp = @idMonitoreoBcp AND " & _
                    "gcr.idActividadCritica = @idActividadCritica AND " & _
                    "gcr.idOficina = o.idOficina AND ao.idArea = gcr.idArea AND " & _
                    "gcr.idRequerimientoBcp = req.idRequerimientoBcp AND " & _
                    "gcr.idActividadCritica = ac.idActividadCritica " & _
                    "ORDER BY req.idRequerimientoBcp"

        Dim dsTem = New DsGuiaCumplimientoRequerimiento()
        Dim ds = New DataSet()
        Dim parameters = New CmdParameter(2) {}

        parameters(0) = New CmdParameter("@idOficina", idOficina)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idActividadCritica", idActividadCritica)

        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTem.TblGuiaCumplimientoRequerimiento.Merge(ds.Tables(0))

        Return dsTem

    End Function


    ''' <summary>
    ''' Saves the answer to one guide row, found by idGuiaCumplimientoRequerimiento, and returns
    ''' that same id rather than an affected-row count. An id with no stored row updates nothing and
    ''' is still returned.
    ''' </summary>
    Public Function GuardarEvaluacionMonitoreoCumplimientoPorRequerimiento(filaGuia As DsGuiaCumplimientoRequerimiento.TblGuiaCumplimientoRequerimientoRow, db As IDataBase) As Integer Implements IDaoGuiaCumplimientoRequerimiento.GuardarEvaluacionMonitoreoCumplimientoPorRequerimiento
        Dim sql = "UPDATE GuiaCumplimientoRequerimiento " & _
                     "SET idRespuestaEmpresa = @idRespuestaEmpresa, " & _
                        "idRespuesta = @idRespuesta, " & _
                        "valorRespuesta = @valorRespuesta, " & _
                        "comentario = @comentario " & _
                      "WHERE idGuiaCumplimientoRequerimiento = @idGuiaCumplimientoRequerimiento"

        Dim parameters = New CmdParameter(4) {}

        parameters(0) = New CmdParameter("@idGuiaCumplimientoRequerimiento", filaGuia.idGuiaCumplimientoRequerimiento)
        ' The comment is passed unchanged, so a row read through
        ' ConsultarReqDeGuiaPorOficinaAndActividadAndMonitoreo without a comment carries ' ', and
        ' saving it back stores a single space rather than NULL.
        parameters(1) = New CmdParameter("@comentario", filaGuia.comentario)
        ' 0 is the no-answer marker produced by the ISNULL reads, so it is stored as NULL instead
        ' of as a key value of 0.
        If filaGuia.idRespuestaEmpresa = 0 Then
            parameters(2) = New CmdParameter("@idRespuestaEmpresa", DBNull.Value)
        Else
            parameters(2) = New CmdParameter("@idRespuestaEmpresa", filaGuia.idRespuestaEmpresa)
        End If
        ' When idRespuesta is 0, both idRespuesta and valorRespuesta become NULL, whatever
        ' valorRespuesta the row holds. For example, idRespuesta 0 with valorRespuesta 5 stores
        ' NULL and NULL.
        If filaGuia.idRespuesta = 0 Then
            parameters(3) = New CmdParameter("@idRespuesta", DBNull.Value)
            parameters(4) = New CmdParameter("@valorRespuesta", DBNull.Value)
        Else
            parameters(3) = New CmdParameter("@idRespuesta", filaGuia.idRespuesta)
            parameters(4) = New CmdParameter("@valorRespuesta", filaGuia.valorRespuesta)
        End If

        db.ExecuteCommand(sql, CommandType.Text, parameters)

        Return filaGuia.idGuiaCumplimientoRequerimiento
    End Function


    ''' <summary>
    ''' Returns every guide row of one office in one monitoring, across all its activities, with the
    ''' requirement text. idRespuestaEmpresa is 0 for unanswered rows, so answered rows are those
    ''' with a non-zero value.
    ''' </summary>
    Public Function ConsultarGuiaBcpPorIdOficina(idOficina As Integer, idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento Implements IDaoGuiaCumplimientoRequerimiento.ConsultarGuiaBcpPorIdOficina
        Dim db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql = "SELECT g.idGuiaCumplimientoRequerimiento, g.idArea, g.idOficina, g.idActividadCritica, g.idRequerimientoBcp," & _
                    " req.descripcionRequerimiento, ISNULL(g.idRespuestaEmpresa,0) AS idRespuestaEmpresa" & _
                      " FROM GuiaCumplimientoRequerimiento g, RequerimientoBcp req" & _
                      " WHERE g.idOficina = @idOficina And g.idMonitoreoBcp = @idMonitoreoBcp AND g.idRequerimientoBcp = req.idRequerimientoBcp" & _
                      " ORDER BY g.idArea, g.idOficina, g.idActividadCritica, g.idRequerimientoBcp"

        Dim dsTem = New DsGuiaCumplimientoRequerimiento()
        Dim ds = New DataSet()
        Dim parameters = New CmdParameter(1) {}

        parameters(0) = New CmdParameter("@idOficina", idOficina)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTem.TblGuiaCumplimientoRequerimiento.Merge(ds.Tables(0))

        Return dsTem

    End Function
    ''' <summary>
    ''' Writes the monitoring protection values for an office-activity pair. The WHERE uses only
    ''' idActividadCritica and idOficina, so every ActividadOficina row of that pair is updated
    ''' regardless of monitoring. Values are passed without the 0-to-NULL mapping used for guide
    ''' answers.
    ''' </summary>
    Public Sub ActualizarProteccionExistentePorActividad(actividadOficina As DsActividadOficina.TblActividadOficinaRow, db As IDataBase) Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoGuiaCumplimientoRequerimiento.ActualizarProteccionExistentePorActividad
        Dim sql = "UPDATE ActividadOficina " & _
                  "SET idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo, " & _
                  "proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo, " & _
                  "riesgoResidualMonitoreo = @riesgoResidualMonitoreo " & _
                  "WHERE idActividadCritica = @idActividadCritica AND idOficina= @idOficina"

        Dim parameters = New CmdParameter(4) {}

        parameters(0) = New CmdParameter("@idActividadCritica", actividadOficina.idActividadCritica)
        parameters(1) = New CmdParameter("@idOficina", actividadOficina.idOficina)
        parameters(2) = New CmdParameter("@idProteccionEmpresaMonitoreo", actividadOficina.idProteccionEmpresaMonitoreo)
        parameters(3) = New CmdParameter("@proteccionExistenteMonitoreo", actividadOficina.proteccionExistenteMonitoreo)
        parameters(4) = New CmdParameter("@riesgoResidualMonitoreo", actividadOficina.riesgoResidualMonitoreo)

        db.ExecuteCommand(sql, CommandType.Text, parameters)

    End Sub

    ''' <summary>
    ''' Fetches one guide row by its id with all stored columns. An unknown id yields an empty typed
    ''' table, and stored NULLs stay DBNull because no ISNULL is applied.
    ''' </summary>
    Public Function ConsultarFilaGuiaCumplimientoReqPoridGuia(idGuia As Integer) As DsGuiaCumplimientoRequerimiento Implements IDaoGuiaCumplimientoRequerimiento.ConsultarFilaGuiaCumplimientoReqPoridGuia
        Dim db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql = "SELECT * FROM GuiaCumplimientoRequerimiento WHERE idGuiaCumplimientoRequerimiento = @idGuiaCumplimientoRequerimiento"

        Dim dsTem = New DsGuiaCumplimientoRequerimiento()
        Dim ds = New DataSet()
        Dim parameters = New CmdParameter(0) {}

        parameters(0) = New CmdParameter("@idGuiaCumplimientoRequerimiento", idGuia)

        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTem.TblGuiaCumplimientoRequerimiento.Merge(ds.Tables(0))

        Return dsTem

    End Function

    ''' <summary>
    ''' Builds the answered guide for a company and monitoring. It repeats the joins of
    ''' GenerarGuiasCumplimientoRequerimientosSinResponder and adds GuiaCumplimientoRequerimiento,
    ''' RespuestaEmpresa, Respuesta and DescripcionModificada as inner joins. A guide row is
    ''' therefore left out if its idRespuestaEmpresa is NULL or its answer lacks a Respuesta or
    ''' DescripcionModificada match.
    ''' </summary>
    Public Function GenerarGuiasCumplimientoReqDiligenciada(idEmpresa As Integer, idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento Implements IDaoGuiaCumplimientoRequerimiento.GenerarGuiasCumplimientoReqDiligenciada
        Dim db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' The answer value comes from Respuesta through RespuestaEmpresa, not from the
        ' valorRespuesta column stored on the guide row, and dm.texto supplies the answer's
        ' description.
        Dim sql = "SELECT ao.idArea, ao.nombreArea, " & _
                    "o.idOficina, o.nombreOficina, o.creadaPorUsuario, ac.idActividadCritica, ac.descripcionActividad, req.idRequerimientoBcp, " & _
                    "req.descripcionRequerimiento, " & _
                    " re.idRespuestaEmpresa, r.valorRespuesta, dm.texto, g.comentario " & _
                    "FROM " & _
                    "AreaOrganizacional ao, Oficina o, ActividadCritica ac, RequerimientoBcp req, " & _
                    "ActividadRequerimiento arq, ActividadArea aa, OficinaMonitoreoBcp ofb, RespuestaEmpresa re, Respuesta r, DescripcionModificada dm, " & _
                    "GuiaCumplimientoRequerimiento g " & _
                    "WHERE " & _
                    "ao.idEmpresa = @idEmpresa AND g.idMonitoreoBcp = @idMonitoreoBcp AND g.idMonitoreoBcp = ofb.idMonitoreoBcp AND ao.idArea = ofb.idArea AND ofb.idOficina = o.idOficina AND " & _
                    "ao.idArea = aa.idArea AND aa.idActividadCritica = arq.idActividadCritica AND " & _
                    "arq.idActividadCritica = ac.idActividadCritica AND arq.idRequerimientoBcp = req.idRequerimientoBcp AND " & _
                    "ofb.seleccionImprimir = 1 AND g.idRespuestaEmpresa = re.idRespuestaEmpresa AND re.idRespuesta = r.idRespuesta AND re.idDescripcion = dm.idDescripcion AND " & _
                    "g.idArea = ao.idArea AND o.idOficina = g.idOficina AND g.idActividadCritica = ac.idActividadCritica AND req.idRequerimientoBcp = g.idRequerimientoBcp AND g.idOficina = o.idOficina " & _
                    "ORDER BY " & _
                    "ao.idArea, o.idOficina, ac.idActividadCritica, req.idRequerimientoBcp"

        Dim dsTem = New DsGuiaCumplimientoRequerimiento()
        Dim ds = New DataSet()
        Dim parameters = New CmdParameter(1) {}

        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTem.TblGuiaCumplimientoRequerimiento.Merge(ds.Tables(0))

        Return dsTem
    End Function
End Class
End Namespace
