' Data access for the offices included in an audit plan, their per-chapter results and their
' findings. Each method runs one parameterized SQL statement. Most methods get their own IDataBase
' from LocalizadorAccesoDatos. GuardarOficinaParaAuditoriaCumplNormas instead uses the db the
' caller passes in, so the insert runs on whatever connection the caller has open. Queries fill an
' untyped DataSet, and its first table is merged into a new typed dataset that is returned. Writes
' read their values from row 0 of the typed table they are given, so that table must hold at least
' one row.
Imports Com.Alvozo.AccesoDatos
Imports System.Data
Imports System.Data.SqlClient
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
    Public Class DaoOficinaAuditoria
        Implements Com.Alvozo.AccesoDatos.AuditoriaSGR.IDaoOficinaAuditoria

        ''' <summary>
        ''' Lists the offices registered for one plan and audit type, with their area and office
        ''' names. Rows come back only while the plan has auditoriaActual = 1, so a plan that is not
        ''' current gives an empty table rather than an error.
        ''' </summary>
        Public Function ConsultarAreasOficinasParaAuditoriaCumplNormas(ByVal idPlanAuditoria As Integer, ByVal tipoAuditoria As Integer) As DsOficinaAuditoria Implements AccesoDatos.AuditoriaSGR.IDaoOficinaAuditoria.ConsultarAreasOficinasParaAuditoriaCumplNormas
            Dim db As Com.Alvozo.AccesoDatos.IDataBase = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As New Com.Alvozo.LogicaNegocio.DsOficinaAuditoria
            Dim dsTemp As New DataSet
            Dim params() As CmdParameter

            ' The joins are written in the WHERE clause, so they act as inner joins: an audit row
            ' whose area or office is missing is dropped. A NULL seleccionImprimir comes back as
            ' 0. Rows are sorted by area and then by office.
            sql = "SELECT eo.idOficinaAuditoria, eo.idArea, a.nombreArea, eo.idOficina, o.nombreOficina, o.creadaPorUsuario, eo.idPlanAuditoria, ISNULL(eo.seleccionImprimir,0) AS seleccionImprimir " & _
                  "FROM OficinaAuditoria eo,Oficina o, Areaorganizacional a, PlanAuditoria p " & _
                  "WHERE eo.idPlanAuditoria = @idPlanAuditoria " & _
                  "AND eo.tipoAuditoria = @tipoAuditoria " & _
                  "AND eo.idArea  = a.idArea " & _
                  "AND eo.idOficina = o.idOficina " & _
                  "AND p.idPlanAuditoria  = eo.idPlanAuditoria " & _
                  "AND p.auditoriaActual = 1 " & _
                  "ORDER BY  a.idArea, o.idOficina"

            ' ReDim sets the upper bound, so params(1) gives two slots (0 and 1), one for each SQL
            ' parameter.
            ReDim params(1)
            params(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            params(1) = New CmdParameter("@tipoAuditoria", tipoAuditoria)

            db.ExecuteQuery(dsTemp, sql, CommandType.Text, params)

            ' Only the first result table is used. Merge copies its rows into the typed table and
            ' matches columns by name.
            ds.TblOficinaAuditoria.Merge(dsTemp.Tables(0))

            Return ds
        End Function


        ''' <summary>
        ''' Looks up whether the office in row 0 is already registered for the same plan and audit
        ''' type. An empty table means it is not registered. No return type is declared, so callers
        ''' receive the typed dataset as Object.
        ''' </summary>
        Public Function ConsultarExistenciaOficinaEnAuditoriaActualSegunTipoAuditoria(ByVal areaOficina As LogicaNegocio.DsOficinaAuditoria) Implements AccesoDatos.AuditoriaSGR.IDaoOficinaAuditoria.ConsultarExistenciaOficinaEnAuditoriaActualSegunTipoAuditoria
            Dim db As Com.Alvozo.AccesoDatos.IDataBase = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As New Com.Alvozo.LogicaNegocio.DsOficinaAuditoria
            Dim dsTemp As New DataSet
            Dim params() As CmdParameter

            sql = "SELECT eo.idOficinaAuditoria, eo.idOficina, eo.idArea, eo.idPlanAuditoria " & _
                  "FROM OficinaAuditoria eo " & _
                  "WHERE eo.idOficina = @idOficina " & _
                  "AND eo.tipoAuditoria  = @tipoAuditoria " & _
                  "AND eo.idPlanAuditoria = @idPlanAuditoria"

            ' Three slots are created here, one for each of the three parameters in the WHERE
            ' clause.
            ReDim params(2)
            params(0) = New CmdParameter("@tipoAuditoria", areaOficina.TblOficinaAuditoria(0).tipoAuditoria)
            params(1) = New CmdParameter("@idOficina", areaOficina.TblOficinaAuditoria(0).idOficina)
            params(2) = New CmdParameter("@idPlanAuditoria", areaOficina.TblOficinaAuditoria(0).idPlanAuditoria)

            db.ExecuteQuery(dsTemp, sql, CommandType.Text, params)

            ds.TblOficinaAuditoria.Merge(dsTemp.Tables(0))

            Return ds
        End Function


        ''' <summary>
        ''' Inserts one office into an audit plan from row 0 of areaOficina and returns the new
        ''' identity. The same id is also written back into that row, so the caller's dataset
        ''' carries the key for later updates.
        ''' </summary>
        Public Function GuardarOficinaParaAuditoriaCumplNormas(ByVal areaOficina As LogicaNegocio.DsOficinaAuditoria, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer Implements AccesoDatos.AuditoriaSGR.IDaoOficinaAuditoria.GuardarOficinaParaAuditoriaCumplNormas
            Dim sql As String
            Dim ds As New Com.Alvozo.LogicaNegocio.DsEstudioOficina
            Dim dsTemp As New DataSet
            Dim params() As CmdParameter
            Dim idOficinaAuditoria As Integer

            ' SCOPE_IDENTITY runs in the same batch, so it returns the identity created by this
            ' INSERT and not one created by a trigger. ExecuteScalar then yields that value.
            sql = "INSERT INTO OficinaAuditoria " & _
                  "(idOficina, idArea, idPlanAuditoria, tipoAuditoria) " & _
                  " VALUES (@idOficina, @idArea, @idPlanAuditoria, @tipoAuditoria) SELECT SCOPE_IDENTITY(); "

            ReDim params(3)
            params(0) = New CmdParameter("@tipoAuditoria", areaOficina.TblOficinaAuditoria(0).tipoAuditoria)
            params(1) = New CmdParameter("@idOficina", areaOficina.TblOficinaAuditoria(0).idOficina)
            params(2) = New CmdParameter("@idPlanAuditoria", areaOficina.TblOficinaAuditoria(0).idPlanAuditoria)
            params(3) = New CmdParameter("@idArea", areaOficina.TblOficinaAuditoria(0).idArea)

            idOficinaAuditoria = db.ExecuteScalar(sql, CommandType.Text, params)
            ' Writing the id back lets later code in the same flow use this row's
            ' idOficinaAuditoria without querying again.
            areaOficina.TblOficinaAuditoria(0).idOficinaAuditoria = idOficinaAuditoria

            Return idOficinaAuditoria
        End Function


        ''' <summary>
        ''' Sets the print-selection flag on one audit office by its key. If no row has that id,
        ''' nothing changes. Rows never updated stay NULL and are read as 0 by the first query.
        ''' </summary>
        Public Sub ActualizarSeleccionImprimirDeOficinaAudiotiraParaCumplimientoNormas(ByVal idOficinaAuditoria As Integer, ByVal seleccionImprimir As Boolean) Implements AccesoDatos.AuditoriaSGR.IDaoOficinaAuditoria.ActualizarSeleccionImprimirDeOficinaAudiotiraParaCumplimientoNormas
            Dim db As Com.Alvozo.AccesoDatos.IDataBase = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sql As String

            sql = "UPDATE OficinaAuditoria " & _
                  "SET seleccionImprimir = @seleccionImprimir " & _
                  "WHERE idOficinaAuditoria = @idOficinaAuditoria"

            Dim params() As CmdParameter
            ReDim params(1)
            params(0) = New CmdParameter("@idOficinaAuditoria", idOficinaAuditoria)
            params(1) = New CmdParameter("@seleccionImprimir", seleccionImprimir)

            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub


        ''' <summary>
        ''' Returns the company, area and office names for one audit office. The area here comes
        ''' from the office's own idArea, whereas ConsultarAreasOficinasParaAuditoriaCumplNormas
        ''' uses the idArea stored on the audit row. The two can differ if those values differ.
        ''' </summary>
        Public Function ConsultarNombresAreaYOficinaParaAudCumplNormas(ByVal idOficinaAuditoria As Integer) As LogicaNegocio.DsOficinaAuditoria Implements AccesoDatos.AuditoriaSGR.IDaoOficinaAuditoria.ConsultarNombresAreaYOficinaParaAudCumplNormas
            Dim db As Com.Alvozo.AccesoDatos.IDataBase = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As New Com.Alvozo.LogicaNegocio.DsOficinaAuditoria
            Dim dsTemp As New DataSet
            Dim params() As CmdParameter

            sql = "SELECT ao.idEmpresa, ao.idArea, ao.nombreArea, o.idOficina, o.nombreOficina, o.creadaPorUsuario " & _
                  "FROM AreaOrganizacional ao, Oficina o, OficinaAuditoria oa " & _
                  "WHERE oa.idOficinaAuditoria = @idOficinaAuditoria " & _
                  "AND oa.idOficina = o.idOficina " & _
                  "AND o.idArea = ao.idArea"

            ReDim params(0)
            params(0) = New CmdParameter("@idOficinaAuditoria", idOficinaAuditoria)

            db.ExecuteQuery(dsTemp, sql, CommandType.Text, params)

            ds.TblOficinaAuditoria.Merge(dsTemp.Tables(0))

            Return ds
        End Function


        ''' <summary>
        ''' Saves the existing-protection, residual-risk and company-protection values for one
        ''' chapter of one audit office. The row is matched on both idOficinaAuditoria and
        ''' idCapitulo, and all values come from row 0.
        ''' </summary>
        Public Sub GuardarPEyRRDeAuditoriaCumplNormaDeCapituloPorOficina(ByVal capituloOficina As LogicaNegocio.DsCapituloOficinaAuditoria) Implements AccesoDatos.AuditoriaSGR.IDaoOficinaAuditoria.GuardarPEyRRDeAuditoriaCumplNormaDeCapituloPorOficina
            Dim db As Com.Alvozo.AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim params() As CmdParameter

            sql = "UPDATE CapituloOficinaAuditoria " & _
                  "SET proteccionExsistenteAuditoria = @proteccionExsistenteAuditoria, " & _
                  "riesgoResidualAuditoria = @riesgoResidualAuditoria, " & _
                  "idProteccionEmpresaAuditoria = @idProteccionEmpresaAuditoria " & _
                  "WHERE idOficinaAuditoria = @idOficinaAuditoria " & _
                  "AND idCapitulo = @idCapitulo"

            ReDim params(4)
            params(0) = New CmdParameter("@proteccionExsistenteAuditoria", capituloOficina.TblCapituloOficinaAuditoria(0).proteccionExsistenteAuditoria)
            params(1) = New CmdParameter("@riesgoResidualAuditoria", capituloOficina.TblCapituloOficinaAuditoria(0).riesgoResidualAuditoria)
            params(2) = New CmdParameter("@idProteccionEmpresaAuditoria", capituloOficina.TblCapituloOficinaAuditoria(0).idProteccionEmpresaAuditoria)
            params(3) = New CmdParameter("@idOficinaAuditoria", capituloOficina.TblCapituloOficinaAuditoria(0).idOficinaAuditoria)
            params(4) = New CmdParameter("@idCapitulo", capituloOficina.TblCapituloOficinaAuditoria(0).idCapitulo)

            db.ExecuteCommand(sql, Data.CommandType.Text, params)
        End Sub


        ''' <summary>
        ''' Loads one chapter-office row together with the chapter description, office name and a
        ''' combined area label.
        ''' </summary>
        Public Function ConsultarIdentificadoresOficinaAndCapitulo(ByVal idCapituloOficinaAuditoria As Integer) As LogicaNegocio.DsCapituloOficinaAuditoria Implements AccesoDatos.AuditoriaSGR.IDaoOficinaAuditoria.ConsultarIdentificadoresOficinaAndCapitulo
            Dim db As Com.Alvozo.AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As New Com.Alvozo.LogicaNegocio.DsCapituloOficinaAuditoria
            Dim dsTemp As New DataSet
            Dim params() As CmdParameter

            ' nombreArea is built as the area id, a dash and the area name; for example, area 3
            ' named Norte becomes "3 - Norte". All columns of CapituloOficinaAuditoria are
            ' included through coa.*.
            sql = "SELECT coa.*, c.idCapitulo, c.descripcionCapitulo, o.idOficina, o.nombreOficina, o.creadaPorUsuario, (CONVERT(VARCHAR, ao.idArea) + ' - ' + ao.nombreArea) as nombreArea " & _
                  "FROM CapituloOficinaAuditoria coa, OficinaAuditoria oa, Oficina o, Capitulo c, AreaOrganizacional ao " & _
                  "WHERE coa.idCapituloOficinaAuditoria = @idCapituloOficinaAuditoria " & _
                  "AND coa.idOficinaAuditoria = oa.idOficinaAuditoria " & _
                  "AND oa.idOficina = o.idOficina " & _
                  "AND coa.idCapitulo = c.idCapitulo " & _
                  "AND o.idArea = ao.idArea"

            ReDim params(0)
            params(0) = New CmdParameter("@idCapituloOficinaAuditoria", idCapituloOficinaAuditoria)

            db.ExecuteQuery(dsTemp, sql, CommandType.Text, params)

            ds.TblCapituloOficinaAuditoria.Merge(dsTemp.Tables(0))

            Return ds
        End Function


        ''' <summary>
        ''' Returns per-area results for one plan. The company protection is resolved to its
        ''' protection value and to two description texts: dp for existing protection and dr for
        ''' residual risk.
        ''' </summary>
        Public Function ConsultarPorcentajeCumplimientoNormasPorAreas(ByVal idPlanAuditoria As Integer) As LogicaNegocio.DsAreaAuditoria Implements AccesoDatos.AuditoriaSGR.IDaoOficinaAuditoria.ConsultarPorcentajeCumplimientoNormasPorAreas
            Dim db As Com.Alvozo.AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As New Com.Alvozo.LogicaNegocio.DsAreaAuditoria
            Dim dsTemp As New DataSet
            Dim params() As CmdParameter

            ' Both labels start with the same p.valorProteccion. For example, value 2 with the
            ' texts Media and Baja gives "2-Media" and "2-Baja".
            sql = "SELECT ao.tieneOficinas, ao.idArea, ao.nombreArea, aa.proteccionExistenteAuditoria, " & _
                  "(CONVERT(Varchar, p.valorProteccion) + '-' + CONVERT(varchar,dp.texto)) as proteccionExistente, " & _
                  "(CONVERT(Varchar, p.valorProteccion) + '-' + CONVERT(varchar,dr.texto)) as riesgoResidual " & _
                  "FROM AreaAuditoria aa, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, DescripcionModificada dr, DescripcionModificada dp, AreaOrganizacional ao " & _
                  "WHERE aa.idPlanAuditoria = @idPlanAuditoria " & _
                  "AND aa.idProteccionEmpresaAuditoria = pe.idProteccionEmpresa " & _
                  "AND pe.idProteccion = p.idProteccion " & _
                  "AND pe.idDescripcionRR = dr.idDescripcion " & _
                  "AND pe.idDescripcionPE = dp.idDescripcion " & _
                  "AND aa.idArea = ao.idArea " & _
                  "ORDER BY ao.idArea"

            ReDim params(0)
            params(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

            db.ExecuteQuery(dsTemp, sql, CommandType.Text, params)

            ds.TblAreaAuditoria.Merge(dsTemp.Tables(0))

            Return ds
        End Function


        ''' <summary>
        ''' Lists the findings recorded for one office in one plan. There is no filter on
        ''' tipoAuditoria, so findings from every audit type for that office and plan are returned
        ''' together.
        ''' </summary>
        Public Function ConsultarHallazgosCumplNormasPorOficina(ByVal idOficina As Integer, ByVal idPlanAuditoria As Integer) As LogicaNegocio.DsHallazgoCumplimientoNorma Implements AccesoDatos.AuditoriaSGR.IDaoOficinaAuditoria.ConsultarHallazgosCumplNormasPorOficina
            Dim db As Com.Alvozo.AccesoDatos.IDataBase = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As New Com.Alvozo.LogicaNegocio.DsHallazgoCumplimientoNorma
            Dim dsTemp As New DataSet
            Dim params() As CmdParameter

            sql = "SELECT h.idHallazgoCumplimientoNorma, h.descripcionHallazgo " & _
                  "FROM HallazgoCumplimientoNorma h, OficinaAuditoria oa " & _
                  "WHERE oa.idOficina = @idOficina " & _
                  "AND oa.idPlanAuditoria = @idPlanAuditoria " & _
                  "AND oa.idOficinaAuditoria = h.idOficinaAuditoria"

            ' Parameters are listed in a different order than they appear in the SQL; each one is
            ' named to match its placeholder.
            ReDim params(1)
            params(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            params(1) = New CmdParameter("@idOficina", idOficina)

            db.ExecuteQuery(dsTemp, sql, CommandType.Text, params)

            ds.TblHallazgoCumplimientoNorma.Merge(dsTemp.Tables(0))

            Return ds
        End Function

    End Class
End Namespace
