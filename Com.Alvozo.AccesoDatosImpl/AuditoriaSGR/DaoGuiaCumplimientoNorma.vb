' Reads and writes compliance-guide rows, where each row links an audit plan, area, office audit,
' office, chapter and norm, and may carry an answer and a comment. Each query method builds
' parameterized SQL, fills an untyped DataSet through IDataBase.ExecuteQuery, then merges its
' first table into a typed dataset before returning it. The two save methods and the first query
' use the IDataBase passed in by the caller; the other methods get one from
' LocalizadorAccesoDatos. Zero answer ids read back through ISNULL are turned into NULL again when
' an evaluation is saved.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
''' <summary>
''' Stateless implementation of IDaoGuiaCumplimientoNorma; no fields are kept between calls.
''' </summary>
Public Class DaoGuiaCumplimientoNorma
    Implements IDaoGuiaCumplimientoNorma

    ''' <summary>
    ''' Returns one row per chapter-norm pair for the company, ordered by chapter and then norm,
    ''' with only the idCapitulo and idNorma columns filled from the query.
    ''' </summary>
    Public Function ConsultarCapitulosAndNormasParaGuiaCumpl(ByVal idEmpresa As Integer, ByVal opcionAuditoria As Integer, ByVal db As IDataBase) As DsGuiaGuiaCumplimientoNorma Implements IDaoGuiaCumplimientoNorma.ConsultarCapitulosAndNormasParaGuiaCumpl
        Dim sql As String
        Dim parameters() As CmdParameter
        Dim dstCapitulos As DataSet
        Dim dsPreguntas As New DsGuiaGuiaCumplimientoNorma

        ' The comma join is an inner join, so a chapter with no norms yields no row. The argument
        ' opcionAuditoria is compared against idTipoCapitulo.
        sql = "SELECT c.idCapitulo, n.idNorma " + _
              "FROM Capitulo c, Norma n " + _
              "WHERE c.idEmpresa = @idEmpresa AND c.idTipoCapitulo = @idTipoCapitulo AND " + _
              "c.idCapitulo = n.idCapitulo " + _
              "ORDER BY c.idCapitulo, n.idNorma"

        dstCapitulos = New DataSet
        ' ReDim sets the upper bound, so (1) makes room for exactly two parameters.
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(1) = New CmdParameter("@idTipoCapitulo", opcionAuditoria)

        db.ExecuteQuery(dstCapitulos, sql, CommandType.Text, parameters)

        ' Merge matches columns by name; with the default schema action, result columns the typed
        ' table lacks are added to it rather than dropped.
        dsPreguntas.TblGuiaGuiaCumplimientoNorma.Merge(dstCapitulos.Tables(0))

        Return dsPreguntas

    End Function

    ''' <summary>
    ''' Inserts one guide row built from the six key columns of the typed row; answer and comment
    ''' columns are left to the table's defaults.
    ''' </summary>
    Public Sub GuardarFilaGuiaCumplimientoNorma(ByVal filaGuia As DsGuiaGuiaCumplimientoNorma.TblGuiaGuiaCumplimientoNormaRow, ByVal db As IDataBase) Implements IDaoGuiaCumplimientoNorma.GuardarFilaGuiaCumplimientoNorma
        Dim sql As String
        Dim parameters() As CmdParameter


        sql = "INSERT INTO GuiaCumplimientoNorma (idPlanAuditoria ,idArea ,idOficinaAuditoria, idOficina, idCapitulo, idNorma ) " +
               "VALUES(@idPlanAuditoria, @idArea, @idOficinaAuditoria, @idOficina, @idCapitulo, @idNorma ) SELECT SCOPE_IDENTITY(); "

        ' Six slots, indexes 0 to 5, one for each placeholder in the VALUES list.
        ReDim parameters(5)

        parameters(0) = New CmdParameter("@idPlanAuditoria", filaGuia.idPlanAuditoria)
        parameters(1) = New CmdParameter("@idArea", filaGuia.idArea)
        parameters(2) = New CmdParameter("@idOficinaAuditoria", filaGuia.idOficinaAuditoria)
        parameters(3) = New CmdParameter("@idOficina", filaGuia.idOficina)

        parameters(4) = New CmdParameter("@idCapitulo", filaGuia.idCapitulo)
        parameters(5) = New CmdParameter("@idNorma", filaGuia.idNorma)

        ' ExecuteScalar is used because the batch ends with SELECT SCOPE_IDENTITY(); the statement
        ' runs on the db handed in, not one from the locator.
        db.ExecuteScalar(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Lists the guide rows of a plan with area, office, chapter and norm names attached, for
    ''' offices of the given audit type that are marked for printing, ordered area, office, chapter,
    ''' norm.
    ''' </summary>
    Public Function GenerarGuiasCumplimientoNormasSinResponder(ByVal idPlanAuditoria As Integer, ByVal tipoAuditoria As Integer) As DsGuiaGuiaCumplimientoNorma Implements IDaoGuiaCumplimientoNorma.GenerarGuiasCumplimientoNormasSinResponder

        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        Dim parameters() As CmdParameter

        ' All joins are inner, so a guide row whose area, office, office audit, chapter or norm
        ' has no match is left out. PlanAuditoria is joined only to require that the plan exists,
        ' and no answer columns are selected.
        sql = "SELECT ao.idArea, ao.nombreArea, o.idOficina, o.nombreOficina, c.idCapitulo, c.descripcionCapitulo, n.idNorma, n.descripcionNorma, o.creadaPorUsuario " +
              "FROM GuiaCumplimientoNorma gac, AreaOrganizacional ao, OficinaAuditoria eo, Oficina o, PlanAuditoria p, Capitulo c, Norma n " +
              "WHERE gac.idPlanAuditoria = @idPlanAuditoria AND eo.tipoAuditoria = @tipoAuditoria AND gac.idPlanAuditoria = p.idPlanAuditoria AND " +
              "gac.idArea = ao.idArea AND ao.idArea = o.idArea AND gac.idOficina = o.idOficina AND " +
              "o.idOficina = eo.idOficina AND eo.idOficinaAuditoria = gac.idOficinaAuditoria AND " +
              "gac.idCapitulo = c.idCapitulo AND gac.idNorma = n.idNorma AND eo.seleccionImprimir = 1 ORDER BY ao.idArea, o.idOficina, c.idCapitulo, n.idNorma"

        Dim dsGuiaCumplNorma As New DsGuiaGuiaCumplimientoNorma
        Dim dstGuiaCumplNorma As New DataSet

        ReDim parameters(1)

        parameters(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
        parameters(1) = New CmdParameter("@tipoAuditoria", tipoAuditoria)

        db.ExecuteQuery(dstGuiaCumplNorma, sql, CommandType.Text, parameters)

        dsGuiaCumplNorma.TblGuiaGuiaCumplimientoNorma.Merge(dstGuiaCumplNorma.Tables(0))

        Return dsGuiaCumplNorma

    End Function

    ''' <summary>
    ''' Returns the chapters linked to one office audit through CapituloOficinaAuditoria, ordered by
    ''' chapter id, in the typed DsCapituloOficinaAuditoria.
    ''' </summary>
    Public Function ConsultarCapitulosDeGuiaPorOficinaParaAuditoriaCumplNormas(ByVal idOficinaAuditoria As Integer) As DsCapituloOficinaAuditoria Implements IDaoGuiaCumplimientoNorma.ConsultarCapitulosDeGuiaPorOficinaParaAuditoriaCumplNormas

        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Dim dsCapitulos As New DsCapituloOficinaAuditoria
        Dim dstCapitulos As New DataSet
        Dim sql As String
        Dim parameters() As CmdParameter

        ' ISNULL turns a missing protection id into 0 so the typed column never receives DBNull.
        sql = "SELECT c.idCapitulo, c.descripcionCapitulo, co.idOficinaAuditoria, " +
               "ISNULL(co.idProteccionEmpresaAuditoria,0) AS idProteccionEmpresaAuditoria " +
               "FROM Capitulo c, CapituloOficinaAuditoria co " +
               "WHERE co.idOficinaAuditoria = @idOficinaAuditoria AND co.idCapitulo = c.idCapitulo " +
               "ORDER BY c.idCapitulo"

        ReDim parameters(0)
        parameters(0) = New CmdParameter("@idOficinaAuditoria", idOficinaAuditoria)

        db.ExecuteQuery(dstCapitulos, sql, CommandType.Text, parameters)

        dsCapitulos.TblCapituloOficinaAuditoria.Merge(dstCapitulos.Tables(0))

        Return dsCapitulos

    End Function

    ''' <summary>
    ''' Returns the norms and current answers of one chapter within one office audit, ordered by
    ''' norm id.
    ''' </summary>
    Public Function ConsultarNormasDeGuiaPorOficinaAndCapituloParaAuditoriaCumplNormas(ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As DsGuiaGuiaCumplimientoNorma Implements IDaoGuiaCumplimientoNorma.ConsultarNormasDeGuiaPorOficinaAndCapituloParaAuditoriaCumplNormas

        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim dsPreguntas As New DsGuiaGuiaCumplimientoNorma
        Dim dstPreguntas As New DataSet
        Dim sql As String
        Dim parameters() As CmdParameter

        ' A NULL answer comes back as 0 and a NULL comment as a single space. For example, an
        ' unanswered norm yields idRespuestaEmpresa = 0 and comentario = ' ', and saving that row
        ' unchanged through GuardarEvaluacionAuditoriaCumplimientoNormaPorCapitulo writes NULL
        ' back for the answer.
        sql = "SELECT g.idGuiaCumplimientoNorma, g.idNorma, n.descripcionNorma, ISNULL(g.idRespuestaEmpresa,0) AS idRespuestaEmpresa, " +
              "ISNULL(g.comentario, ' ') as comentario " +
              "FROM GuiaCumplimientoNorma g, Norma n " +
              "WHERE g.idOficinaAuditoria = @idOficinaAuditoria AND g.idCapitulo = @idCapitulo AND " +
              "g.idNorma = n.idNorma " +
              "ORDER BY g.idNorma"

        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idOficinaAuditoria", idOficinaAuditoria)
        parameters(1) = New CmdParameter("@idCapitulo", idCapitulo)

        db.ExecuteQuery(dstPreguntas, sql, CommandType.Text, parameters)

        dsPreguntas.TblGuiaGuiaCumplimientoNorma.Merge(dstPreguntas.Tables(0))

        Return dsPreguntas


    End Function

    ''' <summary>
    ''' Updates the answer, score and comment of one guide row identified by
    ''' idGuiaCumplimientoNorma, using the caller's db.
    ''' </summary>
    Public Sub GuardarEvaluacionAuditoriaCumplimientoNormaPorCapitulo(ByVal filaGuia As DsGuiaGuiaCumplimientoNorma.TblGuiaGuiaCumplimientoNormaRow, _
                                                         ByVal db As IDataBase) Implements IDaoGuiaCumplimientoNorma.GuardarEvaluacionAuditoriaCumplimientoNormaPorCapitulo
        Dim sql As String
        Dim parameters() As CmdParameter

        sql = "UPDATE GuiaCumplimientoNorma SET idRespuestaEmpresa = @idRespuestaEmpresa, idRespuesta = @idRespuesta, valorRespuesta = @valorRespuesta, comentario = @comentario " +
              "WHERE idGuiaCumplimientoNorma = @idGuiaCumplimientoNorma"

        ReDim parameters(4)
        parameters(0) = New CmdParameter("@idGuiaCumplimientoNorma", filaGuia.idGuiaCumplimientoNorma)

        ' The comment is passed as it stands, so the single space that the chapter query returns
        ' for NULL is stored as a space.
        parameters(1) = New CmdParameter("@comentario", filaGuia.comentario)

        ' Zero means no answer here, so it is written as NULL rather than as the id 0.
        If filaGuia.idRespuestaEmpresa = 0 Then
            parameters(2) = New CmdParameter("@idRespuestaEmpresa", DBNull.Value)
        Else
            parameters(2) = New CmdParameter("@idRespuestaEmpresa", filaGuia.idRespuestaEmpresa)
        End If

        ' Both columns follow idRespuesta: with idRespuesta = 0, valorRespuesta is stored as NULL
        ' even if the row holds a value such as 5.
        If filaGuia.idRespuesta = 0 Then
            parameters(3) = New CmdParameter("@idRespuesta", DBNull.Value)
            parameters(4) = New CmdParameter("@valorRespuesta", DBNull.Value)
        Else
            parameters(3) = New CmdParameter("@idRespuesta", filaGuia.idRespuesta)
            parameters(4) = New CmdParameter("@valorRespuesta", filaGuia.valorRespuesta)
        End If

        ' ExecuteCommand is used since the UPDATE returns no result set; if no row has the given
        ' id, nothing changes.
        db.ExecuteCommand(sql, CommandType.Text, parameters)

    End Sub

    ''' <summary>
    ''' Returns all guide rows of one office audit within one plan, with norm text and the answer
    ''' id, where a NULL answer id comes back as 0.
    ''' </summary>
    Public Function ConsultarGuiaPorIdOficinaParaAuditoriaCumplControles(ByVal idOficinaAuditoria As Integer, ByVal idPlanAuditoria As Integer) As DsGuiaGuiaCumplimientoNorma Implements IDaoGuiaCumplimientoNorma.ConsultarGuiaPorIdOficinaParaAuditoriaCumplControles

        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim dsGuia As New DsGuiaGuiaCumplimientoNorma
        Dim dstGuia As New DataSet
        Dim sql As String
        Dim parameters() As CmdParameter

        ' Ordering by area, office audit, chapter and norm keeps the rows of each chapter
        ' contiguous for the caller.
        sql = "SELECT g.idGuiaCumplimientoNorma, g.idArea, g.idOficinaAuditoria,g.idCapitulo,g.idNorma, n.descripcionNorma, ISNULL(g.idRespuestaEmpresa,0) AS idRespuestaEmpresa " +
              "FROM GuiaCumplimientoNorma g, Norma n " +
              "WHERE g.idOficinaAuditoria = @idOficinaAuditoria AND g.idPlanAuditoria = @idPlanAuditoria AND " +
              "g.idNorma = n.idNorma " +
              "ORDER BY g.idArea, g.idOficinaAuditoria, g.idCapitulo, g.idNorma"


        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idOficinaAuditoria", idOficinaAuditoria)
        parameters(1) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

        db.ExecuteQuery(dstGuia, sql, CommandType.Text, parameters)

        dsGuia.TblGuiaGuiaCumplimientoNorma.Merge(dstGuia.Tables(0))

        Return dsGuia

    End Function


    ''' <summary>
    ''' Loads the guide rows with the given id; SELECT * merges every stored column, including
    ''' answer and comment fields.
    ''' </summary>
    Public Function ConsultarFilaGuiaAuditoriaCumplNormaPoridGuia(ByVal idGuia As Integer) As DsGuiaGuiaCumplimientoNorma Implements IDaoGuiaCumplimientoNorma.ConsultarFilaGuiaAuditoriaCumplNormaPoridGuia

        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim dsGuia As New DsGuiaGuiaCumplimientoNorma
        Dim dstGuia As New DataSet
        Dim sql As String
        Dim parameters() As CmdParameter

        sql = "SELECT * FROM GuiaCumplimientoNorma WHERE idGuiaCumplimientoNorma= @idGuiaCumplimientoNorma"

        ReDim parameters(0)
        parameters(0) = New CmdParameter("@idGuiaCumplimientoNorma", idGuia)

        db.ExecuteQuery(dstGuia, sql, CommandType.Text, parameters)

        dsGuia.TblGuiaGuiaCumplimientoNorma.Merge(dstGuia.Tables(0))

        Return dsGuia

    End Function

    ''' <summary>
    ''' Builds the filled-in guide report of a plan, with the answer text, score and comment for
    ''' each norm.
    ''' </summary>
    Public Function GenerarReporteGuiasCumplNormasDiligenciada(ByVal idPlanAuditoria As Integer) As DsGuiaGuiaCumplimientoNorma Implements IDaoGuiaCumplimientoNorma.GenerarReporteGuiasCumplNormasDiligenciada

        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Dim sql As String
        Dim parameters() As CmdParameter

        ' The plan must have auditoriaActual = 1, otherwise the result is empty. The inner join on
        ' RespuestaEmpresa drops unanswered rows: a row with idRespuestaEmpresa NULL matches no
        ' answer and is left out, as is an answer lacking a DescripcionModificada or Respuesta
        ' match.
        sql = "SELECT ao.idArea, ao.nombreArea, o.idOficina, o.nombreOficina, c.idCapitulo, c.descripcionCapitulo, " +
              "n.idNorma, n.descripcionNorma, o.creadaPorUsuario, re.idRespuestaEmpresa, r.valorRespuesta, " +
              "d.texto, gac.comentario " +
              "FROM GuiaCumplimientoNorma gac, AreaOrganizacional ao, OficinaAuditoria eo, Oficina o, Capitulo c, Norma n, RespuestaEmpresa re, " +
              "DescripcionModificada d,Respuesta r, PlanAuditoria p " +
              "WHERE gac.idPlanAuditoria = @idPlanAuditoria AND gac.idPlanAuditoria = p.idPlanAuditoria AND p.auditoriaActual = 1 AND gac.idArea = ao.idArea AND " +
              "gac.idOficinaAuditoria = eo.idOficinaAuditoria AND eo.seleccionImprimir = 1 AND " +
              "gac.idCapitulo = c.idCapitulo AND gac.idNorma = n.idNorma AND " +
              "gac.idRespuestaEmpresa= re.idRespuestaEmpresa AND re.idDescripcion = d.idDescripcion AND " +
              "re.idRespuesta = r.idRespuesta AND " +
              "gac.idOficina = eo.idOficina AND eo.idOficina = o.idOficina " +
              "ORDER BY ao.idArea,  o.idOficina, c.idCapitulo, n.idNorma"

        Dim dsGuiasCumplNormas As New DsGuiaGuiaCumplimientoNorma
        Dim dstGuiasCumplNormas As New DataSet


        ReDim parameters(0)
        parameters(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

        db.ExecuteQuery(dstGuiasCumplNormas, sql, CommandType.Text, parameters)

        ' As in the other queries, rows are merged into the typed table so the report receives the
        ' typed dataset.
        dsGuiasCumplNormas.TblGuiaGuiaCumplimientoNorma.Merge(dstGuiasCumplNormas.Tables(0))

        Return dsGuiasCumplNormas


    End Function

End Class
End Namespace
