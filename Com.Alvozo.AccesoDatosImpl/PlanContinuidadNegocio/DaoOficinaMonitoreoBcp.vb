' Stores and reads how offices take part in monitoring rounds: office-area-round rows in
' OficinaMonitoreoBcp, office-activity links in ActividadOficina and office-category compliance in
' OficinaCategoriaBcp. It also builds the protection and residual-risk views shown per office, per
' activity and per category. Every statement is parameterized SQL text run through an IDataBase.
' Methods that take a db argument run on the caller's connection, and the others get their own
' from LocalizadorAccesoDatos. Query results are read into an untyped DataSet and merged into a
' typed one, so the SQL column aliases decide which typed columns get filled. None of the methods
' chooses between insert and update; the existence checks, inserts and updates are separate calls
' that the caller combines.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio


Namespace PlanContinuidadNegocio
    ''' <summary>
    ''' Has no fields. Each call builds its own SQL, parameter array and DataSets, so instances keep
    ''' no state between calls and the order of calls only matters through what is in the database.
    ''' </summary>
    Public Class DaoOficinaMonitoreoBcp
        Implements IDaoOficinaMonitoreoBcp

        ''' <summary>
        ''' Returns the office's rows for the given round. An empty table means there is no relation
        ''' yet in a round whose anterior flag is 0.
        ''' </summary>
        Public Function ConsultarRelacionOficinaMonitoreoActual(ByVal idOficina As Integer, ByVal idMonitoreoBcp As Integer, ByVal db As AccesoDatos.IDataBase) As DsOficinaMonitoreoBcp Implements IDaoOficinaMonitoreoBcp.ConsultarRelacionOficinaMonitoreoActual

            ' Because of the join to MonitoreoBcp with anterior = 0, the result is empty whenever
            ' the given round has any other anterior value, even if the OficinaMonitoreoBcp row
            ' exists. omb.* brings every column of the matched rows, so all typed columns with
            ' matching names get filled.
            Dim sql As String = "SELECT omb.* FROM OficinaMonitoreoBcp omb, MonitoreoBcp mb " & _
            "WHERE omb.idOficina = @idOficina AND omb.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND omb.idMonitoreoBcp = mb.idMonitoreoBcp AND mb.anterior = 0"

            Dim dsOficinaMonitoreo As New DsOficinaMonitoreoBcp
            Dim ds As New DataSet

            ' In VB an array declaration gives the upper index, so paramms(1) holds two
            ' parameters. A placeholder added to the SQL also needs this bound raised and a new
            ' slot filled.
            Dim paramms(1) As CmdParameter
            paramms(0) = New CmdParameter("@idOficina", idOficina)
            paramms(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            db.ExecuteQuery(ds, sql, CommandType.Text, paramms)

            ' Merge copies the rows of the untyped result into the typed table, matching columns
            ' by name. It reads ds.Tables(0), so ExecuteQuery has to leave the query's result set
            ' as the first table.
            dsOficinaMonitoreo.TblOficinaMonitoreoBcp.Merge(ds.Tables(0))

            Return dsOficinaMonitoreo

        End Function


        ''' <summary>
        ''' Inserts one office-area-round row with no existence check, so the same values passed
        ''' twice give two rows unless the database rejects the second.
        ''' ConsultarRelacionOficinaMonitoreoActual is the read that shows whether the office
        ''' already has a row in the round.
        ''' </summary>
        Public Sub GuardarRelacionOficinaMonitoreoActual(ByVal idOficina As Integer, ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer, ByVal db As AccesoDatos.IDataBase) Implements IDaoOficinaMonitoreoBcp.GuardarRelacionOficinaMonitoreoActual
            Dim ssql As String = "INSERT INTO OficinaMonitoreoBcp (" & _
             "     idOficina, " & _
             "     idMonitoreoBcp, " & _
             "	   idArea" & _
             ") VALUES( " & _
             "@idOficina, " & _
             "@idMonitoreoBcp, " & _
             "@idArea); SELECT SCOPE_IDENTITY(); "
            ' Three named parameters match the three placeholders. The order of arguments in the
            ' signature (office, area, round) differs from the column order in the INSERT, so
            ' match each value to its parameter by name, not by position.
            Dim params(2) As CmdParameter
            params(0) = New CmdParameter("@idOficina", idOficina)
            params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            params(2) = New CmdParameter("@idArea", idArea)

            db.ExecuteCommand(ssql, CommandType.Text, params)

        End Sub


        ''' <summary>
        ''' Lists every office-area pair of one round together with the area and office names and
        ''' the print flag. Rows come back only when that round has anterior = 0.
        ''' </summary>
        Public Function ConsultarAreasOficinasSeleccionadasParaMonitoreo(ByVal idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp Implements IDaoOficinaMonitoreoBcp.ConsultarAreasOficinasSeleccionadasParaMonitoreo

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The inner joins drop any pair whose area or office row is missing. ISNULL turns a
            ' print flag that was never set into 0, so the typed column receives false instead of
            ' DBNull. creadaPorUsuario is passed through from Oficina for the caller.
            Dim sql As String = "SELECT om.idOficinaMonitoreoBcp, om.idArea, om.idOficina, om.idMonitoreoBcp, " & _
            "ISNULL(om.seleccionImprimir,0) AS seleccionImprimir, ao.nombreArea, o.nombreOficina, o.creadaPorUsuario " & _
            "FROM OficinaMonitoreoBcp om, AreaOrganizacional ao, Oficina o, MonitoreoBcp mb " & _
            "WHERE mb.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND mb.anterior = 0 AND mb.idMonitoreoBcp = om.idMonitoreoBcp " & _
            "AND om.idArea = ao.idArea AND om.idOficina = o.idOficina"

            Dim dsOficinaMonitoreo As New DsOficinaMonitoreoBcp
            Dim ds As New DataSet

            ' A single parameter still goes in an array, because ExecuteQuery takes the parameter
            ' list as an array.
            Dim paramms(0) As CmdParameter
            paramms(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            db.ExecuteQuery(ds, sql, CommandType.Text, paramms)

            dsOficinaMonitoreo.TblOficinaMonitoreoBcp.Merge(ds.Tables(0))

            Return dsOficinaMonitoreo

        End Function

        ''' <summary>
        ''' Sets or clears the print-selection flag for an office. It resolves its own IDataBase, so
        ''' it runs outside any connection the caller may be holding.
        ''' </summary>
        Public Sub ActualizarSeleccionImprimirOficinaAreaPorMonitoreo(ByVal idOficina As Integer, ByVal seleccionImprimir As Boolean) Implements IDaoOficinaMonitoreoBcp.ActualizarSeleccionImprimirOficinaAreaPorMonitoreo

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The WHERE clause matches on idOficina alone. Every OficinaMonitoreoBcp row carrying
            ' that office id gets the same flag, and an office id with no rows leaves the table
            ' unchanged.
            Dim sql As String = "UPDATE OficinaMonitoreoBcp " & _
                                "SET seleccionImprimir = @seleccionImprimir " & _
                                "WHERE idOficina = @idOficina"

            Dim parametros(1) As CmdParameter
            parametros(0) = New CmdParameter("@seleccionImprimir", seleccionImprimir)
            parametros(1) = New CmdParameter("@idOficina", idOficina)

            db.ExecuteCommand(sql, CommandType.Text, parametros)

        End Sub


        ''' <summary>
        ''' Reads the ActividadOficina link between one critical activity and one office on the
        ''' caller's connection. An empty table means no link exists, which is the case
        ''' GuardarRelacioActividadOficina creates.
        ''' </summary>
        Public Function ConsultarExistenciaRelacionOficinaActividad(ByVal idActividadCritica As Integer, ByVal idOficina As Integer, ByVal db As IDataBase) As DsActividadOficina Implements IDaoOficinaMonitoreoBcp.ConsultarExistenciaRelacionOficinaActividad
            ' The three monitoring columns are wrapped in ISNULL. A link inserted by
            ' GuardarRelacioActividadOficina, which fills only the two ids, is then read with 0
            ' for those columns instead of DBNull.
            Dim sql As String = "SELECT idActividadOficina, idActividadCritica, idOficina, " & _
                                    "ISNULL(idProteccionEmpresaMonitoreo, 0) as idProteccionEmpresaMonitoreo, " & _
                                    "ISNULL(proteccionExistenteMonitoreo, 0) as proteccionExistenteMonitoreo, " & _
                                    "ISNULL(riesgoResidualMonitoreo, 0) as riesgoResidualMonitoreo " & _
                                "FROM ActividadOficina " & _
                                "WHERE idActividadCritica = @idActividadCritica AND idOficina = @idOficina"


            Dim ds As New DsActividadOficina()
            Dim data As New DataSet()

            Dim parameters(1) As CmdParameter

            parameters(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
            parameters(1) = New CmdParameter("@idOficina", idOficina)
            db.ExecuteQuery(data, sql, CommandType.Text, parameters)
            ' Only the first result table is merged into TblActividadOficina. Columns are matched
            ' by their names in the SQL, including the ISNULL aliases.
            ds.TblActividadOficina.Merge(data.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Creates the office-activity link from the two ids of a guide row. Reading a DBNull field
        ''' through a typed-row property throws, so filaGuia needs both idOficina and
        ''' idActividadCritica set. The monitoring columns are left to the table's default or NULL.
        ''' </summary>
        Public Sub GuardarRelacioActividadOficina(filaGuia As DsGuiaCumplimientoRequerimiento.TblGuiaCumplimientoRequerimientoRow, db As IDataBase) Implements IDaoOficinaMonitoreoBcp.GuardarRelacioActividadOficina
            Dim ssql As String = "INSERT INTO ActividadOficina (" &
                                        "     idOficina, " &
                                        "	  idActividadCritica) VALUES( " &
                                        "@idOficina, " &
                                        "@idActividadCritica); SELECT SCOPE_IDENTITY(); "
            ' Two slots, one for each placeholder. The guide row's other fields are not written.
            Dim params(1) As CmdParameter

            params(0) = New CmdParameter("@idOficina", filaGuia.idOficina)
            params(1) = New CmdParameter("@idActividadCritica", filaGuia.idActividadCritica)
            db.ExecuteCommand(ssql, CommandType.Text, params)
        End Sub

        ''' <summary>
        ''' Averages the existing protection of every activity linked to the office and returns one
        ''' row with the office id, name and average. The query takes no round, so all
        ''' ActividadOficina rows of the office count.
        ''' </summary>
        Public Function ObtenerPEdeOficinaMonitoreoBcp(idOficina As Integer) As DsOficinaMonitoreoBcp Implements IDaoOficinaMonitoreoBcp.ObtenerPEdeOficinaMonitoreoBcp

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' CONVERT to float keeps the fractional part before rounding. For example, three links
            ' at 50, 75 and 80 average 68.333…, and ROUND(…, 2) gives 68.33. AVG skips NULL
            ' values. The inner join with GROUP BY yields one row per office, or no row when the
            ' office has no ActividadOficina links.
            Dim sql As String = "SELECT o.idOficina, o.nombreOficina, " &
             "ROUND(AVG(CONVERT (float,ao.proteccionExistenteMonitoreo)),2) as protExistenteMonitoreo " &
             "FROM Oficina o, ActividadOficina ao " &
             "WHERE o.idOficina = @idOficina AND o.idOficina = ao.idOficina " &
             "GROUP BY o.idOficina, o.nombreOficina"

            Dim dsOficinaMonitoreo As New DsOficinaMonitoreoBcp
            Dim ds As New DataSet

            Dim paramms(0) As CmdParameter
            paramms(0) = New CmdParameter("@idOficina", idOficina)
            db.ExecuteQuery(ds, sql, CommandType.Text, paramms)

            ' The average arrives in the typed column named protExistenteMonitoreo. Callers must
            ' read it by that alias.
            dsOficinaMonitoreo.TblOficinaMonitoreoBcp.Merge(ds.Tables(0))

            Return dsOficinaMonitoreo


        End Function

        ''' <summary>
        ''' Writes the office-level protection result for one round. The row's idMonitoreoBcp and
        ''' idOficina select the targets, so every area row of that office in that round receives
        ''' the same three values.
        ''' </summary>
        Public Sub ActualizarProteccionExistentePorOficina(peOficina As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow, db As IDataBase) Implements IDaoOficinaMonitoreoBcp.ActualizarProteccionExistentePorOficina


            Dim sql As String = "UPDATE OficinaMonitoreoBcp " &
                                "SET idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo, " &
                                "proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo, " &
                                "riesgoResidualMonitoreo = @riesgoResidualMonitoreo " &
                                "WHERE idMonitoreoBcp = @idMonitoreoBcp " &
                                "AND idOficina= @idOficina"

            ' All five values are read through typed-row properties, which throw on DBNull.
            ' peOficina must have the two keys and the three results set before the call. The
            ' caller's db is used, so the update can share its connection with related writes.
            Dim parametros(4) As CmdParameter
            parametros(0) = New CmdParameter("@idMonitoreoBcp", peOficina.idMonitoreoBcp)
            parametros(1) = New CmdParameter("@idOficina", peOficina.idOficina)
            parametros(2) = New CmdParameter("@idProteccionEmpresaMonitoreo", peOficina.idProteccionEmpresaMonitoreo)
            parametros(3) = New CmdParameter("@proteccionExistenteMonitoreo", peOficina.proteccionExistenteMonitoreo)
            parametros(4) = New CmdParameter("@riesgoResidualMonitoreo", peOficina.riesgoResidualMonitoreo)

            db.ExecuteCommand(sql, CommandType.Text, parametros)

        End Sub

        ''' <summary>
        ''' Returns the office-area pairs of one area, with the enterprise id of the area and the
        ''' stored protection fields. Pairs are limited to rounds whose anterior flag is 0.
        ''' </summary>
        Public Function ConsultarOficinasSeleccionadasParaMonitoreoPorArea(idArea As Integer) As DsOficinaMonitoreoBcp Implements IDaoOficinaMonitoreoBcp.ConsultarOficinasSeleccionadasParaMonitoreoPorArea

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' ISNULL maps a missing protection id or percentage to 0. Rows not yet evaluated
            ' therefore reach the typed table as 0 rather than DBNull, and a caller can tell them
            ' apart by checking idProteccionEmpresaMonitoreo = 0.
            Dim sql As String = "SELECT om.idOficinaMonitoreoBcp, ao.idEmpresa, " &
                                "om.idArea, om.idOficina, " &
                                "ISNULL(om.idProteccionEmpresaMonitoreo,0) AS idProteccionEmpresaMonitoreo, " &
                                "ISNULL(om.proteccionExistenteMonitoreo,0) AS proteccionExistenteMonitoreo, " &
                                "ao.nombreArea, o.nombreOficina FROM OficinaMonitoreoBcp om, AreaOrganizacional ao, Oficina o, MonitoreoBcp mb " &
                                "WHERE ao.idArea = @idArea " &
                                "AND mb.anterior = 0 AND mb.idMonitoreoBcp = om.idMonitoreoBcp " &
                                "AND om.idArea = ao.idArea AND om.idOficina = o.idOficina"

            Dim dsOficinaMonitoreo As New DsOficinaMonitoreoBcp
            Dim ds As New DataSet

            Dim paramms(0) As CmdParameter
            paramms(0) = New CmdParameter("@idArea", idArea)
            db.ExecuteQuery(ds, sql, CommandType.Text, paramms)

            dsOficinaMonitoreo.TblOficinaMonitoreoBcp.Merge(ds.Tables(0))

            Return dsOficinaMonitoreo

        End Function

        ''' <summary>
        ''' Builds the per-office protection view for one area and one round. It joins each office's
        ''' stored percentages to their protection catalog entry, the description texts and the risk
        ''' level with its color. The round id is used as given, with no anterior filter.
        ''' </summary>
        Public Function ConsultarProteccionExtenteDeOficinasEnMonitoreoActual(idArea As Integer, idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp Implements IDaoOficinaMonitoreoBcp.ConsultarProteccionExtenteDeOficinasEnMonitoreoActual

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            'Se modificó la consulta para añadir el dato de la creadora (Cambio 20160519)
            Dim sql As String = "SELECT o.idOficina, o.nombreOficina, o.creadaPorUsuario, " &
                                "om.proteccionExistenteMonitoreo as porcentajePE, " &
                                "(CONVERT(VARCHAR,p.valorProteccion) + '-'+ dpe.texto) as protExistente, " &
                                "om.riesgoResidualMonitoreo as porcentajeRR, " &
                                "(CONVERT(VARCHAR,p.valorProteccion) + '-'+ drr.texto) as riesResidual, dn.texto as nivel, n.colorNivel " &
                                "FROM Oficina o, OficinaMonitoreoBcp om, " &
                                "MonitoreoBcp m, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, " &
                                "DescripcionModificada dpe, DescripcionModificada drr, NivelRiesgo n, DescripcionModificada dn " &
                                "WHERE om.idArea = @idArea AND m.idMonitoreoBcp = @idMonitoreoBcp " &
                                "AND m.idMonitoreoBcp = om.idMonitoreoBcp AND om.idOficina = o.idOficina " &
                                "AND om.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " &
                                "AND pe.idDescripcionPE = dpe.idDescripcion " &
                                "AND pe.idProteccion = p.idProteccion " &
                                "AND pe.idDescripcionRR = drr.idDescripcion " &
                                "AND p.idNivel = n.idNivel AND n.idDescripcion = dn.idDescripcion " &
                                "ORDER BY o.idOficina"

            ' The inner joins leave out any office whose idProteccionEmpresaMonitoreo is NULL or
            ' has no catalog match. protExistente and riesResidual both start with the same
            ' p.valorProteccion and differ only in their description text: a value of 3 with texts
            ' Alta and Baja gives "3-Alta" and "3-Baja". If either text is NULL, that concatenated
            ' column is NULL under SQL Server's default settings. Rows are ordered by office id.
            Dim dsOficinaMonitoreo As New DsOficinaMonitoreoBcp
            Dim ds As New DataSet

            Dim paramms(1) As CmdParameter
            paramms(0) = New CmdParameter("@idArea", idArea)
            paramms(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            db.ExecuteQuery(ds, sql, CommandType.Text, paramms)

            ' The aliased columns (porcentajePE, protExistente, porcentajeRR, riesResidual, nivel,
            ' colorNivel) fill the typed columns with those names.
            dsOficinaMonitoreo.TblOficinaMonitoreoBcp.Merge(ds.Tables(0))

            Return dsOficinaMonitoreo


        End Function

        ''' <summary>
        ''' Returns a count of rows from the join of the office's area rows in the round, the area's
        ''' activities and their ActividadMonitoreoBcp rows in the same round. For example, one
        ''' office-area row whose area has three activities, each monitored in the round, gives 3.
        ''' </summary>
        Public Function ContarNumeroDeActividadesAsociadasPorOficina(idOficina As Integer, idMonitoreoBcp As Integer) As Integer Implements IDaoOficinaMonitoreoBcp.ContarNumeroDeActividadesAsociadasPorOficina

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT Count(*) FROM " & _
                                "ActividadArea aa, " & _
                                "AreaMonitoreoBcp am, " & _
                                "OficinaMonitoreoBcp om, ActividadMonitoreoBcp ma " & _
                                "WHERE om.idOficina = @idOficina AND om.idMonitoreoBcp = @idMonitoreoBcp AND om.idArea = am.idArea AND aa.idArea = am.idArea " & _
                                "AND am.idMonitoreoBcp = om.idMonitoreoBcp " & _
                                "AND aa.idActividadCritica = ma.idActividadCritica " & _
                                "AND om.idMonitoreoBcp = ma.idMonitoreoBcp"

            Dim parans(1) As CmdParameter
            parans(0) = New CmdParameter("@idOficina", idOficina)
            parans(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            ' Count(*) always yields one numeric value, which is 0 when nothing matches. The CType
            ' to Integer therefore never receives NULL here.
            Dim actividadesAsociadas As Integer = CType(db.ExecuteScalar(sql, CommandType.Text, parans), Integer)
            Return actividadesAsociadas

        End Function

        ''' <summary>
        ''' Returns one row per distinct category reachable from the office's areas through their
        ''' activities and the activities' requirements. The number of categories is the number of
        ''' rows in the returned table.
        ''' </summary>
        Public Function ConsultarNumeroDeCategoriasAsociadasPorOficina(idOficina As Integer, idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp Implements IDaoOficinaMonitoreoBcp.ConsultarNumeroDeCategoriasAsociadasPorOficina

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' DISTINCT collapses the repeats that occur when several requirements or activities
            ' lead to the same category. For example, two requirements of category 7 under two
            ' different activities still produce a single row for 7.
            Dim sql As String = "SELECT DISTINCT rc.idCategoriaBcp FROM " & _
                                "ActividadArea aa, " &
                                "AreaMonitoreoBcp am, " &
                                "ActividadRequerimiento ar, " &
                                "RequerimientoCategoria rc, " & _
                                "OficinaMonitoreoBcp om " &
                                "WHERE om.idOficina = @idOficina AND om.idMonitoreoBcp = @idMonitoreoBcp AND om.idArea = am.idArea AND aa.idArea = am.idArea " & _
                                "AND ar.idActividadCritica = aa.idActividadCritica " & _
                                "AND ar.idRequerimientoBcp = rc.idRequerimientoBcp"


            Dim dsOficinaMonitoreo As New DsOficinaMonitoreoBcp
            Dim ds As New DataSet

            Dim paramms(1) As CmdParameter
            paramms(0) = New CmdParameter("@idOficina", idOficina)
            paramms(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            db.ExecuteQuery(ds, sql, CommandType.Text, paramms)

            ' Only idCategoriaBcp is filled in each typed row. The other typed columns stay unset,
            ' so reading them through typed properties would throw.
            dsOficinaMonitoreo.TblOficinaMonitoreoBcp.Merge(ds.Tables(0))

            Return dsOficinaMonitoreo


        End Function

        ''' <summary>
        ''' Builds the per-activity protection view for one office and round: each activity of the
        ''' office's areas that is monitored in the round, with its percentages, labels, level and
        ''' color. Rows are ordered by activity id.
        ''' </summary>
        Public Function ConsultarProteccionExtenteDeActividadesPorOficinaEnMonitoreoActual(idOficina As Integer, idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp Implements IDaoOficinaMonitoreoBcp.ConsultarProteccionExtenteDeActividadesPorOficinaEnMonitoreoActual

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The percentages come from ActividadMonitoreoBcp, which is keyed by activity and
            ' round, not by office. An activity listed for two offices therefore shows the same
            ' values for both, and the office only decides which areas, and so which activities,
            ' appear. Activities with no matching protection catalog entry drop out of the inner
            ' joins. The labels are built as in the per-office view.
            Dim sql As String = "SELECT am.idArea, a.idActividadCritica, " & _
                                     "a.descripcionActividad, ma.proteccionExistenteMonitoreo as porcentajePE, " & _
                                     "(CONVERT(VARCHAR,p.valorProteccion) + '-'+ dpe.texto) as protExistente, " & _
                                     "ma.riesgoResidualMonitoreo as porcentajeRR, " & _
                                     "(CONVERT(VARCHAR,p.valorProteccion) + '-'+ drr.texto) as riesResidual, " & _
                                    "dn.texto as nivel, n.colorNivel " & _
                                    "FROM " & _
                                    "AreaOrganizacional ao, " & _
                                    "AreaMonitoreoBcp am, " & _
                                    "ActividadCritica a, ActividadMonitoreoBcp ma, " & _
                                    "ActividadArea aa, ProtExistenteRiesgoResidualEmpresa pe, " & _
                                    "OficinaMonitoreoBcp om, " & _
                                    "ProtExistenteRiesgoResidual p, " & _
                                    "DescripcionModificada dpe, " & _
                                    "DescripcionModificada drr, " & _
                                    "NivelRiesgo n, " & _
                                    "DescripcionModificada dn " & _
                                    "WHERE om.idOficina = @idOficina AND om.idMonitoreoBcp = @idMonitoreoBcp " & _
                                    "AND om.idArea = am.idArea AND ao.idArea = am.idArea " & _
                                    "AND am.idArea = aa.idArea AND aa.idActividadCritica = a.idActividadCritica " & _
                                    "AND a.idActividadCritica = ma.idActividadCritica " & _
                                    "AND ma.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " & _
                                    "AND pe.idDescripcionPE = dpe.idDescripcion " & _
                                    "AND pe.idProteccion = p.idProteccion " & _
                                    "AND pe.idDescripcionRR = drr.idDescripcion " & _
                                    "AND p.idNivel = n.idNivel AND n.idDescripcion = dn.idDescripcion " & _
                                    "AND ma.idMonitoreoBcp = am.idMonitoreoBcp " & _
                                    "AND ma.idMonitoreoBcp = om.idMonitoreoBcp ORDER BY a.idActividadCritica"

            Dim dsOficinaMonitoreo As New DsOficinaMonitoreoBcp
            Dim ds As New DataSet

            Dim paramms(1) As CmdParameter
            paramms(0) = New CmdParameter("@idOficina", idOficina)
            paramms(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            db.ExecuteQuery(ds, sql, CommandType.Text, paramms)

            ' The result goes into TblOficinaMonitoreoBcp even though the rows describe
            ' activities. The activity columns match typed columns by name.
            dsOficinaMonitoreo.TblOficinaMonitoreoBcp.Merge(ds.Tables(0))
            Return dsOficinaMonitoreo
        End Function

        ''' <summary>
        ''' Lists the requirements of one critical activity. The activity must be monitored in the
        ''' round and belong to an area that the office has in that round; otherwise the table is
        ''' empty. Rows are ordered by requirement id.
        ''' </summary>
        Public Function ConsultarRequerimientosAsociadosActividadPorOficina(idActividadCritica As Integer, idOficina As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp Implements IDaoOficinaMonitoreoBcp.ConsultarRequerimientosAsociadosActividadPorOficina

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' There is no DISTINCT, so a requirement appears once for each join path that reaches
            ' it. Only the requirement id and description are selected, matching what
            ' TblRequerimientoBcp is filled with.
            Dim sql As String = "SELECT r.idRequerimientoBcp, r.descripcionRequerimiento " & _
                                "FROM " & _
                                "AreaOrganizacional ao, " & _
                                "AreaMonitoreoBcp am, " & _
                                "ActividadCritica a, ActividadMonitoreoBcp ma, " & _
                                "ActividadArea aa, ActividadRequerimiento ar, " & _
                                "RequerimientoBcp r, OficinaMonitoreoBcp om " & _
                                "WHERE om.idOficina = @idOficina AND om.idMonitoreoBcp = @idMonitoreoBcp AND a.idActividadCritica = @idActividadCritica " & _
                                "AND om.idArea = am.idArea AND ao.idArea = am.idArea " & _
                                "AND am.idArea = aa.idArea AND aa.idActividadCritica = a.idActividadCritica " & _
                                "AND a.idActividadCritica = ma.idActividadCritica " & _
                                "AND a.idActividadCritica = ar.idActividadCritica " & _
                                "AND ar.idRequerimientoBcp = r.idRequerimientoBcp " & _
                                "AND om.idMonitoreoBcp = ma.idMonitoreoBcp " & _
                                "AND ma.idMonitoreoBcp = am.idMonitoreoBcp ORDER BY r.idRequerimientoBcp"

            Dim dsRequerimiento As New DsRequerimientoBcp
            Dim ds As New DataSet

            Dim paramms(2) As CmdParameter
            paramms(0) = New CmdParameter("@idOficina", idOficina)
            paramms(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            paramms(2) = New CmdParameter("@idActividadCritica", idActividadCritica)
            db.ExecuteQuery(ds, sql, CommandType.Text, paramms)

            ' This result goes into the requirement DataSet, not the office one, so callers read
            ' TblRequerimientoBcp.
            dsRequerimiento.TblRequerimientoBcp.Merge(ds.Tables(0))
            Return dsRequerimiento

        End Function


        ''' <summary>
        ''' Builds the per-category protection view for one office and round. Categories are reached
        ''' from the office's areas in the round, through monitored activities and their
        ''' requirements, and each is shown with its risk-category description, percentages, labels,
        ''' level and color.
        ''' </summary>
        Public Function ConsultarProteccionExtenteDeCategoriasPorOficinaEnMonitoreoActual(idOficina As Integer, idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp Implements IDaoOficinaMonitoreoBcp.ConsultarProteccionExtenteDeCategoriasPorOficinaEnMonitoreoActual

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The percentages come from CategoriaMonitoreoBcp, which is keyed by round and
            ' category, so offices sharing a category see the same figures. DISTINCT is needed
            ' because each category is usually reached through several activity-requirement paths:
            ' a category reached through three requirements gives one row, as long as all the
            ' selected columns agree. Rows are ordered by risk-category id.
            Dim sql As String = "SELECT DISTINCT cr.idCategoriaRiesgo, cb.idCategoriaBcp, " & _
                                    "cr.descripcionCategoria, cm.proteccionExistenteMonitoreo as porcentajePE, " & _
                                    "(CONVERT(VARCHAR,p.valorProteccion) + '-'+ dpe.texto) as protExistente, " & _
                                    "cm.riesgoResidualMonitoreo as porcentajeRR, " & _
                                    "(CONVERT(VARCHAR,p.valorProteccion) + '-'+ drr.texto) as riesResidual, " & _
                                    "dn.texto as nivel, n.colorNivel " & _
                                    "FROM CategoriaMonitoreoBcp cm, " & _
                                    "ActividadArea aa, AreaMonitoreoBcp am, ActividadMonitoreoBcp ma, " & _
                                    "ActividadRequerimiento ar, RequerimientoCategoria rc, " & _
                                    "ProtExistenteRiesgoResidualEmpresa pe, " & _
                                    "CategoriaBcp cb, CategoriaRiesgo cr, " & _
                                    "ProtExistenteRiesgoResidual p, " & _
                                    "DescripcionModificada dpe, DescripcionModificada drr, NivelRiesgo n, DescripcionModificada dn, OficinaMonitoreoBcp om " & _
                                    "WHERE om.idOficina = @idOficina AND om.idMonitoreoBcp = @idMonitoreoBcp AND am.idMonitoreoBcp = cm.idMonitoreoBcp " & _
                                    "AND am.idArea = aa.idArea AND aa.idActividadCritica = ma.idActividadCritica " & _
                                    "AND am.idMonitoreoBcp = ma.idMonitoreoBcp " & _
                                    "AND ma.idActividadCritica = ar.idActividadCritica " & _
                                    "AND ar.idRequerimientoBcp = rc.idRequerimientoBcp " & _
                                    "AND rc.idCategoriaBcp = cm.idCategoriaBcp " & _
                                    "AND cm.idCategoriaBcp = cb.idCategoriaBcp " & _
                                    "AND cb.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                                    "AND cm.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " & _
                                    "AND pe.idDescripcionPE = dpe.idDescripcion " & _
                                    "AND pe.idProteccion = p.idProteccion " & _
                                    "AND pe.idDescripcionRR = drr.idDescripcion " & _
                                    "AND p.idNivel = n.idNivel AND n.idDescripcion = dn.idDescripcion " & _
                                    "AND am.idMonitoreoBcp = om.idMonitoreoBcp AND ma.idMonitoreoBcp = om.idMonitoreoBcp AND am.idArea = om.idArea " & _
                                    "ORDER BY cr.idCategoriaRiesgo"

            Dim dsOficinaMonitoreo As New DsOficinaMonitoreoBcp
            Dim ds As New DataSet

            Dim paramms(1) As CmdParameter
            paramms(0) = New CmdParameter("@idOficina", idOficina)
            paramms(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            db.ExecuteQuery(ds, sql, CommandType.Text, paramms)

            dsOficinaMonitoreo.TblOficinaMonitoreoBcp.Merge(ds.Tables(0))
            Return dsOficinaMonitoreo

        End Function

        ''' <summary>
        ''' Lists the distinct requirements of one category that are reached through activities of
        ''' the office's areas. Rows are ordered by requirement id.
        ''' </summary>
        Public Function ConsultarRequerimientosAsociadosCategoriaPorOficina(idCategoriaBcp As Integer, idOficina As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp Implements IDaoOficinaMonitoreoBcp.ConsultarRequerimientosAsociadosCategoriaPorOficina

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' CategoriaBcp and CategoriaRiesgo are joined so that the category must exist in both
            ' catalogs. DISTINCT keeps one row per requirement when several activities share it.
            Dim sql As String = "SELECT DISTINCT r.idRequerimientoBcp, r.descripcionRequerimiento " & _
                                "FROM " & _
                                "AreaOrganizacional ao, " &
                                "AreaMonitoreoBcp am, " & _
                                "ActividadArea aa, " & _
                                "ActividadRequerimiento ar, " & _
                                "RequerimientoCategoria rc, " & _
                                "CategoriaRiesgo cr, " & _
                                "CategoriaBcp cb, " & _
                                "CategoriaMonitoreoBcp cm, " & _
                                "RequerimientoBcp r, OficinaMonitoreoBcp om " &
                                "WHERE om.idOficina = @idOficina AND om.idMonitoreoBcp = @idMonitoreoBcp AND rc.idCategoriaBcp = @idCategoriaBcp " & _
                                "AND om.idArea = am.idArea AND ao.idArea = am.idArea " & _
                                "AND am.idArea = aa.idArea " & _
                                "AND aa.idActividadCritica = ar.idActividadCritica " & _
                                "AND ar.idRequerimientoBcp = rc.idRequerimientoBcp " & _
                                "AND rc.idCategoriaBcp = cb.idCategoriaBcp " & _
                                "AND cb.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                                "AND rc.idRequerimientoBcp = r.idRequerimientoBcp ORDER BY r.idRequerimientoBcp"

            Dim dsRequerimiento As New DsRequerimientoBcp
            Dim ds As New DataSet

            Dim paramms(2) As CmdParameter
            paramms(0) = New CmdParameter("@idOficina", idOficina)
            paramms(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            paramms(2) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
            db.ExecuteQuery(ds, sql, CommandType.Text, paramms)

            ' As with activity requirements, the rows go into TblRequerimientoBcp of a requirement
            ' DataSet.
            dsRequerimiento.TblRequerimientoBcp.Merge(ds.Tables(0))
            Return dsRequerimiento


        End Function

        ''' <summary>
        ''' Counts the OficinaCategoriaBcp rows for a category and an office-round row, given by the
        ''' OficinaMonitoreoBcp key rather than by office id. A result of 0 means there is nothing
        ''' for ActualizarRelacionOficinaCategoria to change, and GuardarRelacionOficinaCategoria is
        ''' the call that creates the row.
        ''' </summary>
        Public Function ContarCategoriaAndOficinaEnOficinaCategoriaBcp(idCategoriaBcp As Integer, idOficinaMonitoreoBcp As Integer) As Integer Implements IDaoOficinaMonitoreoBcp.ContarCategoriaAndOficinaEnOficinaCategoriaBcp

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT Count(*) FROM OficinaCategoriaBcp " & _
                                "WHERE idCategoriaBcp = @idCategoriaBcp " & _
                                "AND idOficinaMonitoreoBcp = @idOficinaMonitoreoBcp"

            Dim parans(1) As CmdParameter
            parans(0) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
            parans(1) = New CmdParameter("@idOficinaMonitoreoBcp", idOficinaMonitoreoBcp)

            ' Count(*) always returns a number, so the Integer conversion does not meet NULL.
            Dim resultadoValidacion As Integer = CType(db.ExecuteScalar(sql, CommandType.Text, parans), Integer)
            Return resultadoValidacion

        End Function

        ''' <summary>
        ''' Inserts the compliance of one office-round row for one category on the caller's
        ''' connection. There is no duplicate check; ContarCategoriaAndOficinaEnOficinaCategoriaBcp
        ''' reports whether a row already exists.
        ''' </summary>
        Public Sub GuardarRelacionOficinaCategoria(ByVal categoriaOficina As DsOficinaCategoriaBcp.TblOficinaCategoriaBcpRow, ByVal db As IDataBase) Implements IDaoOficinaMonitoreoBcp.GuardarRelacionOficinaCategoria

            Dim sSql As String = "INSERT INTO OficinaCategoriaBcp (" & _
                "	idCategoriaBcp, " & _
                "	idOficinaMonitoreoBcp, " & _
                "	idArea, " & _
                "	cumplimiento, " & _
                "	porcentajeCumplimiento " & _
                ") VALUES( " & _
                "@idCategoriaBcp, " & _
                "@idOficinaMonitoreoBcp, " & _
                "@idArea, " & _
                "@cumplimiento, " & _
                "@porcentajeCumplimiento); " & _
                "SELECT SCOPE_IDENTITY(); "

            ' Five values, each read through a typed-row property. All five must be non-null on
            ' categoriaOficina, or reading the property throws before the command runs.
            Dim params(4) As CmdParameter

            params(0) = New CmdParameter("@idCategoriaBcp", categoriaOficina.idCategoriaBcp)
            params(1) = New CmdParameter("@idOficinaMonitoreoBcp", categoriaOficina.idOficinaMonitoreoBcp)
            params(2) = New CmdParameter("@idArea", categoriaOficina.idArea)
            params(3) = New CmdParameter("@cumplimiento", categoriaOficina.cumplimiento)
            params(4) = New CmdParameter("@porcentajeCumplimiento", categoriaOficina.porcentajeCumplimiento)

            db.ExecuteCommand(sSql, CommandType.Text, params)

        End Sub

        ''' <summary>
        ''' Changes only cumplimiento and porcentajeCumplimiento, leaving idArea as inserted. The
        ''' row is located by category and office-round key. If no row matches, nothing changes, so
        ''' the row has to be inserted first.
        ''' </summary>
        Public Sub ActualizarRelacionOficinaCategoria(ByVal categoriaOficina As DsOficinaCategoriaBcp.TblOficinaCategoriaBcpRow, ByVal db As IDataBase) Implements IDaoOficinaMonitoreoBcp.ActualizarRelacionOficinaCategoria
            Dim sql As String = "UPDATE OficinaCategoriaBcp " & _
                                "SET cumplimiento = @cumplimiento, " & _
                                "porcentajeCumplimiento = @porcentajeCumplimiento " & _
                                "WHERE idCategoriaBcp = @idCategoriaBcp " & _
                                "AND idOficinaMonitoreoBcp = @idOficinaMonitoreoBcp"

            ' Four parameters: two keys for the WHERE clause and the two values being set.
            Dim parans(3) As CmdParameter

            parans(0) = New CmdParameter("@idCategoriaBcp", categoriaOficina.idCategoriaBcp)
            parans(1) = New CmdParameter("@idOficinaMonitoreoBcp", categoriaOficina.idOficinaMonitoreoBcp)
            parans(2) = New CmdParameter("@cumplimiento", categoriaOficina.cumplimiento)
            parans(3) = New CmdParameter("@porcentajeCumplimiento", categoriaOficina.porcentajeCumplimiento)

            db.ExecuteCommand(sql, CommandType.Text, parans)

        End Sub

        ''' <summary>
        ''' Adds up cumplimiento for one category over every office of one round.
        ''' OficinaCategoriaBcp rows are tied to the round through their OficinaMonitoreoBcp row.
        ''' For example, two offices at 2.5 and 4 give 6.5.
        ''' </summary>
        Public Function ObtenerTotalCumplimientoDeOficinasPorCategoria(idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As Decimal Implements IDaoOficinaMonitoreoBcp.ObtenerTotalCumplimientoDeOficinasPorCategoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Offices in other rounds are excluded by the om.idMonitoreoBcp condition together
            ' with the key join.
            Dim sql As String = "SELECT SUM(oc.cumplimiento) as cumplimiento FROM OficinaCategoriaBcp oc, OficinaMonitoreoBcp om WHERE oc.idCategoriaBcp = @idCategoriaBcp AND om.idMonitoreoBcp = @idMonitoreoBcp AND oc.idOficinaMonitoreoBcp = om.idOficinaMonitoreoBcp"

            Dim parans(1) As CmdParameter
            parans(0) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
            parans(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            ' The scalar is converted to Decimal; a NULL sum from a category with no rows in
            ' the round is returned as 0.
            Dim resultado As Object = db.ExecuteScalar(sql, CommandType.Text, parans)
            Dim totalByMonitoreo As Decimal = If(resultado Is Nothing OrElse IsDBNull(resultado), 0D, CType(resultado, Decimal))
            Return totalByMonitoreo
        End Function

    End Class

End Namespace
