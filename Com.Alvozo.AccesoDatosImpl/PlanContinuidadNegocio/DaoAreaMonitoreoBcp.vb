' Reads and writes the rows that tie organizational areas to a BCP monitoring (table
' AreaMonitoreoBcp), plus the exposure-to-risk tables built around them, through the IDataBase and
' CmdParameter wrappers. Each method builds one parameterized T-SQL text and runs it once. It then
' returns a scalar, runs a command with no result, returns the raw DataSet, or merges the first
' result table into a typed dataset. Four methods use an IDataBase passed in by the caller; every
' other method fetches one from LocalizadorAccesoDatos for that single call. The exposure methods
' come in matching sets over the same key columns: a Count(*) check, an INSERT, an UPDATE, and SUM
' and ranking reads whose results can be written back into summary columns such as
' valorExpoRiesgo, ponderacionExpoRiesgo and posicionArea.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio

Namespace PlanContinuidadNegocio
	''' <summary>
	''' Holds no fields, so no member depends on an earlier call. Any sequence such as count, then
	''' insert or update, then sum, then rank, is up to the caller.
	''' </summary>
	Public Class DaoAreaMonitoreoBcp : Implements IDaoAreaMonitoreoBcp

#Region "Consultas"

        ''' <summary>
        ''' Returns the AreaMonitoreoBcp link rows for one area and one monitoring, but only while
        ''' that monitoring is the current one. The join to MonitoreoBcp keeps a row only when
        ''' mb.anterior = 0, so a monitoring marked as previous gives an empty table rather than an
        ''' error. The query runs on the db the caller supplies, not on one fetched from
        ''' LocalizadorAccesoDatos.
        ''' </summary>
        Public Function ConsultarRelacionAreaMonitoreoActual(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer, ByVal db As IDataBase) As DsAreaMonitoreoBcp Implements IDaoAreaMonitoreoBcp.ConsultarRelacionAreaMonitoreoActual
            Dim strQuery As String = _
            "SELECT amb.* " & _
            "FROM AreaMonitoreoBcp amb, MonitoreoBcp mb " & _
            "WHERE amb.idArea = @idArea " & _
            "AND amb.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND amb.idMonitoreoBcp = mb.idMonitoreoBcp " & _
            "AND mb.anterior = 0"

            ' The typed dataset starts empty and receives the rows through Merge below. By
            ' DataTable.Merge's default missing-schema handling, a column the query returns that
            ' the typed table lacks is added to it rather than dropped.
            Dim ds As New DsAreaMonitoreoBcp
            Dim dsTmp As DataSet = New DataSet

            ' The array is sized to the last index, so cmdParams(1) holds two parameters. Each
            ' name must match a placeholder in the SQL text above.
            Dim cmdParams(1) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            ' ExecuteQuery fills dsTmp; the Tables(0) read below relies on it having added the
            ' result table.
            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblAreaMonitoreoBcp.Merge(dsTmp.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Inserts one AreaMonitoreoBcp row linking the area to the monitoring, leaving every other
        ''' column to its database default. Nothing checks for an existing pair first. Calling this
        ''' twice for the same area and monitoring inserts twice unless a database constraint
        ''' refuses it. Later reads that join on the pair would then see each value twice.
        ''' </summary>
        Public Sub GuardarRelacionAreaMonitoreoBcpActual(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer, ByVal db As IDataBase) Implements IDaoAreaMonitoreoBcp.GuardarRelacionAreaMonitoreoBcpActual

            Dim strCmd As String = _
          "INSERT INTO AreaMonitoreoBcp (" & _
                "	idArea," & _
                "	idMonitoreoBcp" & _
                ") " & _
                "VALUES(" & _
                "	@idArea," & _
                "	@idMonitoreoBcp" & _
                "); " & _
                "SELECT SCOPE_IDENTITY(); "


            Dim cmdParams(1) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            ' The batch ends with SELECT SCOPE_IDENTITY(), but the Sub returns nothing. A caller
            ' that needs the new idAreaMonitoreoBcp has to read it back, for instance through
            ' ConsultarRelacionAreaMonitoreoActual.
            db.ExecuteCommand(strCmd, CommandType.Text, cmdParams)

        End Sub

        ''' <summary>
        ''' Lists every (area, critical activity, requirement) triple reachable from one area. The
        ''' path runs from the area to its activities through ActividadArea, then from each activity
        ''' to its requirements through ActividadRequerimiento. The comma joins are inner joins, so
        ''' an activity with no requirement adds no row. A requirement shared by two activities
        ''' appears once per activity: activities 4 and 9 both tied to requirement 12 give (area, 4,
        ''' 12) and (area, 9, 12).
        ''' </summary>
        Public Function ConsultarActividadesClaveAndRequerimientosParaGuia(ByVal idArea As Integer, ByVal db As IDataBase) As DsGuiaCumplimientoRequerimiento Implements IDaoAreaMonitoreoBcp.ConsultarActividadesClaveAndRequerimientosParaGuia
            Dim strQuery As String = _
          "SELECT ao.idArea, ac.idActividadCritica, rq.idRequerimientoBcp " & _
                "FROM AreaOrganizacional ao, ActividadCritica ac, RequerimientoBcp rq, ActividadRequerimiento atr, ActividadArea aa " & _
                "WHERE ao.idArea = @idArea " & _
                "AND ao.idArea = aa.idArea " & _
                "AND aa.idActividadCritica = ac.idActividadCritica " & _
                "AND ac.idActividadCritica = atr.idActividadCritica " & _
                "AND atr.idRequerimientoBcp = rq.idRequerimientoBcp"


            Dim ds As New DsGuiaCumplimientoRequerimiento
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(0) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ' The rows go into TblGuiaCumplimientoRequerimiento only in memory; nothing here
            ' writes guide rows to the database.
            ds.TblGuiaCumplimientoRequerimiento.Merge(dsTmp.Tables(0))
            Return ds
        End Function
		''' <summary>
		''' Returns a raw DataSet of distinct area/office pairs of one company that appear in at
		''' least one GuiaCumplimientoRequerimiento row. No monitoring id is applied, so a guide row
		''' from any monitoring is enough to list the office. The office must belong to that area
		''' (o.idArea = ao.idArea), and the guide row must carry both the office and the same area.
		''' DISTINCT collapses the many guide rows an office can have into one line, sorted by area
		''' and then office.
		''' </summary>
		Public Function ReporteAreasYOficinasSelEnElMonitoreoBcpActual(ByVal idEmpresa As Integer) As DataSet Implements IDaoAreaMonitoreoBcp.ReporteAreasYOficinasSelEnElMonitoreoBcpActual
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strQuery As String = _
            "SELECT DISTINCT ao.idArea, ao.nombreArea, o.idOficina, o.nombreOficina, o.creadaPorUsuario " & _
            "FROM AreaOrganizacional ao, Oficina o, GuiaCumplimientoRequerimiento gcr " & _
            "WHERE ao.idEmpresa = @idEmpresa " & _
            "AND ao.idArea = o.idArea " & _
            "AND o.idOficina = gcr.idOficina " & _
            "AND ao.idArea = gcr.idArea " & _
            "ORDER BY ao.idArea, o.idOficina"

            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(0) As CmdParameter
            cmdParams(0) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            Return dsTmp
        End Function 'ReporteAreasYOficinasSelEnElMonitoreoBcpActual
        ''' <summary>
        ''' Derives the areas of a monitoring from its office rows in OficinaMonitoreoBcp, not from
        ''' AreaMonitoreoBcp. An area counts as selected as soon as any of its offices is in the
        ''' monitoring, and DISTINCT turns several offices of one area into a single row. The
        ''' monitoring must be current (anterior = 0), and the area must belong to the monitoring's
        ''' company through ao.idEmpresa = mb.idEmpresa; otherwise no rows come back.
        ''' </summary>
        Public Function ConsultarAreasSeleccionadasEnMonitoreo(ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp Implements IDaoAreaMonitoreoBcp.ConsultarAreasSeleccionadasEnMonitoreo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT DISTINCT om.idArea, om.idMonitoreoBcp, ao.nombreArea " & _
            "FROM OficinaMonitoreoBcp om, AreaOrganizacional ao, MonitoreoBcp mb " & _
            "WHERE mb.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND mb.anterior = 0 " & _
            "AND mb.idMonitoreoBcp = om.idMonitoreoBcp " & _
            "AND om.idArea = ao.idArea " & _
            "AND ao.idEmpresa = mb.idEmpresa"

            Dim ds As New DsAreaMonitoreoBcp
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(0) As CmdParameter
            cmdParams(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ' The DISTINCT projection has only idArea, idMonitoreoBcp and nombreArea, so the other
            ' columns of the merged typed rows stay unset.
            ds.TblAreaMonitoreoBcp.Merge(dsTmp.Tables(0))
            Return ds
        End Function 'ConsultarAreasSeleccionadasEnMonitoreo

#End Region

#Region "Guardar o Actualizar"

        ''' <summary>
        ''' Writes one area's protection and residual-risk results onto its existing
        ''' AreaMonitoreoBcp row, matched by idMonitoreoBcp and idArea from the passed typed row. It
        ''' only updates. If the link row was never inserted through
        ''' GuardarRelacionAreaMonitoreoBcpActual, nothing changes and this code raises no error.
        ''' Runs on the caller's db.
        ''' </summary>
        Public Sub ActualizarProteccionExistentePorArea(ByVal promArea As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow, ByVal db As IDataBase) Implements IDaoAreaMonitoreoBcp.ActualizarProteccionExistentePorArea
            Dim strCmd As String = "" & _
            "UPDATE AreaMonitoreoBcp SET " & _
            "idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo, " & _
            "proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo, " & _
            "riesgoResidualMonitoreo = @riesgoResidualMonitoreo " & _
            "WHERE idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND idArea= @idArea"

            Dim cmdParams(4) As CmdParameter
            ' Generated typed-row getters throw StrongTypingException for a DBNull column by
            ' default, so all five columns read here must be set on promArea before the call.
            cmdParams(0) = New CmdParameter("@idMonitoreoBcp", promArea.idMonitoreoBcp)
            cmdParams(1) = New CmdParameter("@idArea", promArea.idArea)
            cmdParams(2) = New CmdParameter("@idProteccionEmpresaMonitoreo", promArea.idProteccionEmpresaMonitoreo)
            cmdParams(3) = New CmdParameter("@proteccionExistenteMonitoreo", promArea.proteccionExistenteMonitoreo)
            cmdParams(4) = New CmdParameter("@riesgoResidualMonitoreo", promArea.riesgoResidualMonitoreo)
            db.ExecuteCommand(strCmd, CommandType.Text, cmdParams)
        End Sub 'ActualizarProteccionExistentePorArea

#End Region

#Region "Generación de Reportes"

        ''' <summary>
        ''' Builds one company's non-compliance summary as a raw DataSet: for each area and office,
        ''' every recorded reason (motivo) against a guide requirement, with the requirement text.
        ''' The path runs from the area to its AreaMonitoreoBcp rows, then to the area's guide rows,
        ''' then to the office on each guide row. The reason link OficinaMotivoIncumplimientoBcp
        ''' must point at both that guide row and a monitoring the area has a link row for.
        ''' </summary>
        Public Function ReporteResumenRepPorMotivosDeIncumplAndArea(ByVal IdEmpresa As Integer) As DataSet Implements IDaoAreaMonitoreoBcp.ReporteResumenRepPorMotivosDeIncumplAndArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The alias renames mi.idMotivoIncBcp to idMotivoIncumplimientoBcp; consumers of the
            ' DataSet see only the alias. DISTINCT removes the repeated rows that the many-table
            ' join produces.
            Dim strQuery As String = _
            "SELECT DISTINCT ao.idArea, ao.nombreArea, o.idOficina, o.nombreOficina, mi.idMotivoIncBcp as idMotivoIncumplimientoBcp, mi.motivo, " & _
            " r.idRequerimientoBcp, r.descripcionRequerimiento " & _
            "FROM GuiaCumplimientoRequerimiento g, AreaMonitoreoBcp am, AreaOrganizacional ao, " & _
            "Oficina o, OficinaMonitoreoBcp om, OficinaMotivoIncumplimientoBcp omi, RequerimientoBcp r, MotivoIncumplimientoBcp mi " & _
            "WHERE ao.idEmpresa = @idEmpresa " & _
            "AND ao.idArea = am.idArea " & _
            "AND am.idArea = g.idArea " & _
            "AND g.idOficina = o.idOficina " & _
            "AND mi.idMotivoIncBcp = omi.idMotivoIncBcp " & _
            "AND omi.idMonitoreoBcp = am.idMonitoreoBcp " & _
            "AND omi.idGuiaCumplimientoRequerimiento = g.idGuiaCumplimientoRequerimiento " & _
            "AND g.idRequerimientoBcp = r.idRequerimientoBcp " & _
            "ORDER BY ao.idArea,  " & _
            "o.idOficina,  " & _
            "mi.idMotivoIncBcp, r.idRequerimientoBcp"

            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(0) As CmdParameter
            cmdParams(0) = New CmdParameter("@idEmpresa", IdEmpresa)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            Return dsTmp
        End Function
		''' <summary>
		''' Returns, for each area of the company in the given monitoring, its stored percentages
		''' plus readable protection, residual-risk and level labels with the level's colour. The
		''' chain starts at AreaMonitoreoBcp.idProteccionEmpresaMonitoreo and runs through the
		''' company-level ProtExistenteRiesgoResidualEmpresa, then the base
		''' ProtExistenteRiesgoResidual, then NivelRiesgo. An area whose protection id is NULL or
		''' matches nothing is dropped by the inner joins.
		''' </summary>
		Public Function ConsultarProteccionExtenteDeAreasEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp Implements IDaoAreaMonitoreoBcp.ConsultarProteccionExtenteDeAreasEnMonitoreoActual
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' DescripcionModificada is joined three times (dpe, drr, dn) to fetch three different
            ' texts. Both labels start from the same p.valorProteccion and differ only in text:
            ' value 3 with texts A and B gives '3-A' for protExistente and '3-B' for riesResidual.
            Dim strQuery As String = _
            "SELECT ao.idArea, ao.nombreArea, am.proteccionExistenteMonitoreo as porcentajePE, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ dpe.texto) as protExistente, " & _
            "am.riesgoResidualMonitoreo as porcentajeRR, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ drr.texto) as riesResidual, dn.texto as nivel, n.colorNivel " & _
            "FROM AreaOrganizacional ao, AreaMonitoreoBcp am, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, DescripcionModificada dpe, " & _
            "DescripcionModificada drr, NivelRiesgo n, DescripcionModificada dn " & _
            "WHERE ao.idEmpresa = @idEmpresa " & _
            "AND am.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND ao.idArea = am.idArea " & _
            "AND am.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " & _
            "AND pe.idDescripcionPE = dpe.idDescripcion " & _
            "AND pe.idProteccion = p.idProteccion " & _
            "AND pe.idDescripcionRR = drr.idDescripcion " & _
            "AND p.idNivel = n.idNivel " & _
            "AND n.idDescripcion = dn.idDescripcion " & _
            "ORDER BY ao.idArea"

            Dim ds As New DsAreaMonitoreoBcp
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(1) As CmdParameter
            cmdParams(0) = New CmdParameter("@idEmpresa", idEmpresa)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblAreaMonitoreoBcp.Merge(dsTmp.Tables(0))
            Return ds
        End Function
		''' <summary>
		''' Counts the area's critical activities that also have an ActividadMonitoreoBcp row in
		''' this monitoring, provided the area itself has an AreaMonitoreoBcp row there. Count(*)
		''' runs over the whole join, so two link rows for the same area and monitoring would count
		''' each activity twice. With no match the count is 0.
		''' </summary>
		Public Function ContarNumeroDeActividadesAsociadasPorArea(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As Integer Implements IDaoAreaMonitoreoBcp.ContarNumeroDeActividadesAsociadasPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strQuery As String = _
            "SELECT Count(*) " & _
            "FROM ActividadArea aa, AreaMonitoreoBcp am, ActividadMonitoreoBcp ma " & _
            "WHERE aa.idArea = @idArea " & _
            "AND am.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND aa.idArea = am.idArea " & _
            "AND am.idMonitoreoBcp = ma.idMonitoreoBcp " & _
            "AND aa.idActividadCritica = ma.idActividadCritica"

            Dim cmdParams(1) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            Return db.ExecuteScalar(strQuery, CommandType.Text, cmdParams)
        End Function


        ''' <summary>
        ''' Returns a dataset rather than a number: one row per distinct idCategoriaBcp, and the
        ''' caller gets the count from the row count. Categories come from every activity linked to
        ''' the area through ActividadArea, via its requirements. The monitoring only gates the
        ''' result: am must exist for the area and monitoring but is not joined to the activities.
        ''' Activities whose requirements fall in categories {1,2} and {2,5} give three rows: 1, 2
        ''' and 5.
        ''' </summary>
        Public Function ConsultarNumeroDeCategoriasAsociadasPorArea(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp Implements IDaoAreaMonitoreoBcp.ConsultarNumeroDeCategoriasAsociadasPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strQuery As String = _
            "SELECT DISTINCT rc.idCategoriaBcp " & _
            "FROM ActividadArea aa, AreaMonitoreoBcp am, ActividadRequerimiento ar, RequerimientoCategoria rc " & _
            "WHERE aa.idArea = @idArea " & _
            "AND am.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND aa.idArea = am.idArea " & _
            "AND ar.idActividadCritica = aa.idActividadCritica " & _
            "AND ar.idRequerimientoBcp = rc.idRequerimientoBcp"

            Dim ds As New DsAreaMonitoreoBcp
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(1) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblAreaMonitoreoBcp.Merge(dsTmp.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Per-activity counterpart of ConsultarProteccionExtenteDeAreasEnMonitoreoActual. It uses
        ''' the same label-building chain, but starts from ActividadMonitoreoBcp, so percentages and
        ''' labels are each activity's own values. An activity with no ActividadMonitoreoBcp row in
        ''' this monitoring, or with an unmatched protection id, is left out. Rows are sorted by
        ''' activity id.
        ''' </summary>
        Public Function ConsultarProteccionExtenteDeActividadesPorAreaEnMonitoreoActual(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp Implements IDaoAreaMonitoreoBcp.ConsultarProteccionExtenteDeActividadesPorAreaEnMonitoreoActual
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT a.idActividadCritica, a.descripcionActividad, ma.proteccionExistenteMonitoreo as porcentajePE, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ dpe.texto) as protExistente, " & _
            "ma.riesgoResidualMonitoreo as porcentajeRR, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ drr.texto) as riesResidual, dn.texto as nivel, n.colorNivel " & _
            "FROM AreaOrganizacional ao, AreaMonitoreoBcp am, ActividadCritica a, ActividadMonitoreoBcp ma, ActividadArea aa, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, DescripcionModificada dpe, " & _
            "DescripcionModificada drr, NivelRiesgo n, DescripcionModificada dn " & _
            "WHERE ao.idArea = @idArea " & _
            "AND am.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND ao.idArea = am.idArea " & _
            "AND am.idArea = aa.idArea " & _
            "AND aa.idActividadCritica = a.idActividadCritica " & _
            "AND a.idActividadCritica = ma.idActividadCritica " & _
            "AND ma.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " & _
            "AND pe.idDescripcionPE = dpe.idDescripcion " & _
            "AND pe.idProteccion = p.idProteccion " & _
            "AND pe.idDescripcionRR = drr.idDescripcion " & _
            "AND p.idNivel = n.idNivel " & _
            "AND n.idDescripcion = dn.idDescripcion " & _
            "AND am.idMonitoreoBcp = ma.idMonitoreoBcp " & _
            "ORDER BY a.idActividadCritica"

            Dim ds As New DsAreaMonitoreoBcp
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(1) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblAreaMonitoreoBcp.Merge(dsTmp.Tables(0))
            Return ds
        End Function
		''' <summary>
		''' Lists the requirements of one critical activity only when that activity belongs to the
		''' area through ActividadArea and has a row in this monitoring, for which the area also has
		''' a link row. Otherwise the result is empty even if the activity has requirements. There
		''' is no DISTINCT, so duplicate rows in the link tables repeat a requirement. Output is
		''' ordered by requirement id.
		''' </summary>
		Public Function ConsultarRequerimientosAsociadosActividadPorArea(ByVal idActividadCritica As Integer, ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp Implements IDaoAreaMonitoreoBcp.ConsultarRequerimientosAsociadosActividadPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT r.idRequerimientoBcp, r.descripcionRequerimiento " & _
            "FROM AreaOrganizacional ao, AreaMonitoreoBcp am, ActividadCritica a, ActividadMonitoreoBcp ma, " & _
            "ActividadArea aa, ActividadRequerimiento ar, RequerimientoBcp r " & _
            "WHERE ao.idArea = @idArea " & _
            "AND am.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND a.idActividadCritica = @idActividadCritica " & _
            "AND ao.idArea = am.idArea " & _
            "AND am.idArea = aa.idArea " & _
            "AND aa.idActividadCritica = a.idActividadCritica " & _
            "AND a.idActividadCritica = ma.idActividadCritica " & _
            "AND a.idActividadCritica = ar.idActividadCritica " & _
            "AND ar.idRequerimientoBcp = r.idRequerimientoBcp " & _
            "AND am.idMonitoreoBcp = ma.idMonitoreoBcp " & _
            "ORDER BY r.idRequerimientoBcp"

            Dim ds As New DsRequerimientoBcp
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(2) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@idActividadCritica", idActividadCritica)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblRequerimientoBcp.Merge(dsTmp.Tables(0))
            Return ds
        End Function
		''' <summary>
		''' Per-category counterpart of the area and activity protection queries. It walks from the
		''' area to its activities, then to their ActividadMonitoreoBcp rows in this monitoring,
		''' then to their requirements and the requirements' categories. It keeps only categories
		''' that have a CategoriaMonitoreoBcp row in the monitoring, and that row's protection id
		''' feeds the labels. Many activity/requirement paths reach the same category, so DISTINCT
		''' reduces them to one row per category, ordered by risk category id.
		''' </summary>
		Public Function ConsultarProteccionExtenteDeCategoriasPorAreaEnMonitoreoActual(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp Implements IDaoAreaMonitoreoBcp.ConsultarProteccionExtenteDeCategoriasPorAreaEnMonitoreoActual
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT DISTINCT cb.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria, cm.proteccionExistenteMonitoreo as porcentajePE, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ dpe.texto) as protExistente, " & _
            "cm.riesgoResidualMonitoreo as porcentajeRR, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ drr.texto) as riesResidual, dn.texto as nivel, n.colorNivel " & _
            "FROM CategoriaMonitoreoBcp cm, ActividadArea aa, AreaMonitoreoBcp am, ActividadMonitoreoBcp ma, " & _
            "ActividadRequerimiento ar, RequerimientoCategoria rc, CategoriaBcp cb, CategoriaRiesgo cr, " & _
            "ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, DescripcionModificada dpe, " & _
            "DescripcionModificada drr, NivelRiesgo n, DescripcionModificada dn " & _
            "WHERE cm.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND am.idArea = @idArea " & _
            "AND am.idMonitoreoBcp = cm.idMonitoreoBcp " & _
            "AND am.idArea = aa.idArea " & _
            "AND aa.idActividadCritica = ma.idActividadCritica " & _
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
            "AND p.idNivel = n.idNivel " & _
            "AND n.idDescripcion = dn.idDescripcion " & _
            "ORDER BY cr.idCategoriaRiesgo"

            Dim ds As New DsAreaMonitoreoBcp
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(1) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblAreaMonitoreoBcp.Merge(dsTmp.Tables(0))
            Return ds
        End Function
		''' <summary>
		''' Lists the distinct requirements of the area's activities that belong to one category,
		''' ordered by requirement id. Unlike the activity version, activities are not checked
		''' against ActividadMonitoreoBcp; the monitoring only requires the area to have an
		''' AreaMonitoreoBcp row in it. DISTINCT removes the repeats that arise when several
		''' activities of the area share a requirement or when the joins multiply rows.
		''' </summary>
		Public Function ConsultarRequerimientosAsociadosCategoriaPorArea(ByVal idCategoriaBcp As Integer, ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp Implements IDaoAreaMonitoreoBcp.ConsultarRequerimientosAsociadosCategoriaPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT DISTINCT r.idRequerimientoBcp, r.descripcionRequerimiento " & _
            "FROM AreaOrganizacional ao, AreaMonitoreoBcp am, ActividadArea aa, " & _
            "ActividadRequerimiento ar, RequerimientoCategoria rc, CategoriaRiesgo cr, CategoriaBcp cb, " & _
            "CategoriaMonitoreoBcp cm, RequerimientoBcp r " & _
            "WHERE ao.idArea = @idArea " & _
            "AND am.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND rc.idCategoriaBcp = @idCategoriaBcp " & _
            "AND ao.idArea = am.idArea " & _
            "AND am.idArea = aa.idArea " & _
            "AND aa.idActividadCritica = ar.idActividadCritica " & _
            "AND ar.idRequerimientoBcp = rc.idRequerimientoBcp " & _
            "AND rc.idCategoriaBcp = cb.idCategoriaBcp " & _
            "AND cb.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
            "AND rc.idRequerimientoBcp = r.idRequerimientoBcp " & _
            "ORDER BY r.idRequerimientoBcp"

            Dim ds As New DsRequerimientoBcp
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(2) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblRequerimientoBcp.Merge(dsTmp.Tables(0))
            Return ds
        End Function
		''' <summary>
		''' Lists the areas of the company that have at least one AreaMonitoreoBcp row in any
		''' monitoring, one row each through DISTINCT, with their tieneOficinas flag and sorted by
		''' area id. Monitorings marked as previous count too, since anterior is not tested here.
		''' </summary>
		Public Function ConsultarAreasQueHanSidoMonitoreadas(ByVal idEmpresa As Integer) As DsAreaMonitoreoBcp Implements IDaoAreaMonitoreoBcp.ConsultarAreasQueHanSidoMonitoreadas
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strQuery As String = _
            "SELECT DISTINCT ao.idArea, ao.nombreArea, ao.tieneOficinas " & _
            "FROM AreaOrganizacional ao, AreaMonitoreoBcp am " & _
            "WHERE ao.idEmpresa = @idEmpresa " & _
            "AND ao.idArea = am.idArea " & _
            "ORDER BY ao.idArea"

            Dim ds As New DsAreaMonitoreoBcp
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(0) As CmdParameter
            cmdParams(0) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblAreaMonitoreoBcp.Merge(dsTmp.Tables(0))

            Return ds
        End Function
		''' <summary>
		''' Returns the area's five AreaMonitoreoBcp rows with the latest fechaMonitoreo, newest
		''' first, carrying each monitoring's protection id and percentages. With fewer than five
		''' monitorings all of them come back. Rows with equal dates have no defined order among
		''' themselves, so TOP 5 may cut between them differently from run to run.
		''' </summary>
		Public Function ConsultarHistoricoMonitoreosPorArea(ByVal idArea As Integer) As DsHistoricoMonitoreo Implements IDaoAreaMonitoreoBcp.ConsultarHistoricoMonitoreosPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strQuery As String = _
            "SELECT TOP 5 am.idAreaMonitoreoBcp, am.idArea, am.idMonitoreoBcp, am.idProteccionEmpresaMonitoreo, " & _
            "am.proteccionExistenteMonitoreo, am.riesgoResidualMonitoreo, mb.fechaMonitoreo " & _
            "FROM MonitoreoBcp mb, AreaMonitoreoBcp am, AreaOrganizacional ao " & _
            "WHERE ao.idArea = @idArea " & _
            "AND ao.idArea = am.idArea " & _
            "AND am.idMonitoreoBcp = mb.idMonitoreoBcp " & _
            "ORDER BY  mb.fechaMonitoreo DESC"

            Dim ds As New DsHistoricoMonitoreo
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(0) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblHistoricoMonitoreo.Merge(dsTmp.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Same shape for a single office, read from OficinaMonitoreoBcp. The row key is
        ''' idOficinaMonitoreoBcp instead of idAreaMonitoreoBcp, and both kinds merge into
        ''' TblHistoricoMonitoreo, with Merge adding any column the typed table lacks. The same TOP
        ''' 5 and tie rules apply.
        ''' </summary>
        Public Function ConsultarHistoricoMonitoreosPorOficina(ByVal idOficina As Integer) As DsHistoricoMonitoreo Implements IDaoAreaMonitoreoBcp.ConsultarHistoricoMonitoreosPorOficina
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strQuery As String = _
            "SELECT TOP 5 om.idOficinaMonitoreoBcp, om.idOficina, om.idMonitoreoBcp, om.idProteccionEmpresaMonitoreo, " & _
            "om.proteccionExistenteMonitoreo, om.riesgoResidualMonitoreo, mb.fechaMonitoreo " & _
            "FROM MonitoreoBcp mb, OficinaMonitoreoBcp om, Oficina o " & _
            "WHERE o.idOficina = @idOficina " & _
            "AND o.idOficina = om.idOficina " & _
            "AND om.idMonitoreoBcp = mb.idMonitoreoBcp " & _
            "ORDER BY  mb.fechaMonitoreo DESC"

            Dim ds As New DsHistoricoMonitoreo
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(0) As CmdParameter
            cmdParams(0) = New CmdParameter("@idOficina", idOficina)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblHistoricoMonitoreo.Merge(dsTmp.Tables(0))

            Return ds
        End Function 'ConsultarHistoricoMonitoreosPorOficina

#End Region

#Region "Entidad Plan Continuidad de Negocio"

        ''' <summary>
        ''' Averages each requirement's answer values over all guide rows of the area in this
        ''' monitoring and returns one row per requirement, ordered by requirement id. Null answers
        ''' are ignored by AVG, and a requirement whose answers are all null gets a NULL average.
        ''' </summary>
        Public Function ConsultarRequerimientosAndValoresRtaAsociadosAArea(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoCategoria Implements IDaoAreaMonitoreoBcp.ConsultarRequerimientosAndValoresRtaAsociadosAArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' CONVERT(float) matters because SQL Server's AVG over an integer column returns an
            ' integer, so answers 1, 2 and 2 would average to 1. As float they give 1.6667, which
            ' ROUND(..., 2) turns into 1.67.
            Dim strQuery As String = _
       "SELECT DISTINCT gc.idRequerimientoBcp, ROUND(AVG(CONVERT(float, gc.valorRespuesta)),2) as promedioValorRta " & _
        "FROM GuiaCumplimientoRequerimiento gc " & _
        "WHERE gc.idArea = @idArea " & _
        "AND gc.idMonitoreoBcp = @idMonitoreoBcp " & _
        "GROUP BY gc.idRequerimientoBcp ORDER BY gc.idRequerimientoBcp"

            Dim ds As New DsRequerimientoCategoria
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(1) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblRequerimientoCategoria.Merge(dsTmp.Tables(0))
            Return ds
        End Function


        ''' <summary>
        ''' Returns how many ExpoRiesgoAreaCategoria rows exist for the (area, monitoring, category)
        ''' key, the same three columns the insert below fills and the update below matches. A
        ''' result of 0 means only the insert will store a value; a higher count means the update
        ''' will reach existing rows. Inserting without this check can create a second row for the
        ''' key, and ObtenerTotalExpoRiesgoPorArea would then add that value twice.
        ''' </summary>
        Public Function ConsultarSiExisteFactorRiesgoDeAreaAndCategoria(ByVal idArea As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Integer Implements IDaoAreaMonitoreoBcp.ConsultarSiExisteFactorRiesgoDeAreaAndCategoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strQuery As String = _
            "SELECT Count(*) " & _
            "FROM ExpoRiesgoAreaCategoria " & _
            "WHERE idArea = @idArea " & _
            "AND idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND idCategoriaBcp = @idCategoriaBcp"

            Dim cmdParams(2) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)

            Return db.ExecuteScalar(strQuery, CommandType.Text, cmdParams)
        End Function

        ''' <summary>
        ''' Inserts one category-level exposure value for an area. Only idArea, idMonitoreoBcp,
        ''' idCategoriaBcp and valorExpoRiesgo are read from the typed row, so its other columns may
        ''' stay unset, but these four must be non-null or the typed getters throw. The
        ''' SCOPE_IDENTITY result is not returned to the caller.
        ''' </summary>
        Public Sub GuardarFactorExpoRiesgoDeAreaAndCategoria(ByVal factoresExposicionRiesgo As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow) Implements IDaoAreaMonitoreoBcp.GuardarFactorExpoRiesgoDeAreaAndCategoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strCmd As String = _
          "INSERT INTO ExpoRiesgoAreaCategoria (" & _
                "	idArea," & _
                "	idMonitoreoBcp, idCategoriaBcp, valorExpoRiesgo" & _
                ") " & _
                "VALUES(" & _
                "	@idArea," & _
                "	@idMonitoreoBcp, @idCategoriaBcp, @valorExpoRiesgo" & _
                "); " & _
                "SELECT SCOPE_IDENTITY(); "


            Dim cmdParams(3) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", factoresExposicionRiesgo.idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", factoresExposicionRiesgo.idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@idCategoriaBcp", factoresExposicionRiesgo.idCategoriaBcp)
            cmdParams(3) = New CmdParameter("@valorExpoRiesgo", factoresExposicionRiesgo.valorExpoRiesgo)

            db.ExecuteCommand(strCmd, CommandType.Text, cmdParams)
        End Sub
        ''' <summary>
        ''' Overwrites valorExpoRiesgo on every ExpoRiesgoAreaCategoria row matching the three-part
        ''' key. If none exists, zero rows change and nothing reports it, which is why the Count
        ''' method above decides between this and the insert.
        ''' </summary>
        Public Sub ActualizarFactorExpoRiesgoDeAreaAndCategoria(ByVal factoresExposicionRiesgo As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow) Implements IDaoAreaMonitoreoBcp.ActualizarFactorExpoRiesgoDeAreaAndCategoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strCmd As String = _
            "UPDATE ExpoRiesgoAreaCategoria SET " & _
            "valorExpoRiesgo = @valorExpoRiesgo " & _
            "WHERE idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND idArea = @idArea " & _
            "AND idCategoriaBcp = @idCategoriaBcp"

            Dim cmdParams(3) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", factoresExposicionRiesgo.idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", factoresExposicionRiesgo.idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@idCategoriaBcp", factoresExposicionRiesgo.idCategoriaBcp)
            cmdParams(3) = New CmdParameter("@valorExpoRiesgo", factoresExposicionRiesgo.valorExpoRiesgo)

            db.ExecuteCommand(strCmd, CommandType.Text, cmdParams)
        End Sub
        ''' <summary>
        ''' Sums the category values of one area in one monitoring: categories at 2.5, 1.0 and 0.75
        ''' give 4.25. The result has the shape GuardarTotalFactorExpoRiesgoPorArea writes onto the
        ''' area's AreaMonitoreoBcp row.
        ''' </summary>
        Public Function ObtenerTotalExpoRiesgoPorArea(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As Decimal Implements IDaoAreaMonitoreoBcp.ObtenerTotalExpoRiesgoPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' When no category row exists for the area in this monitoring, SUM yields NULL, and
            ' ISNULL turns it into 0. A missing set of category values therefore comes back as a
            ' plain zero.
            Dim strQuery As String = _
            "SELECT ISNULL(SUM(ea.valorExpoRiesgo), 0) as valorExpoRiesgo " & _
            "FROM ExpoRiesgoAreaCategoria ea " & _
            "WHERE ea.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND ea.idArea = @idArea"
            Dim cmdParams(1) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            Return db.ExecuteScalar(strQuery, CommandType.Text, cmdParams)
        End Function
        ''' <summary>
        ''' Although named as a save, this is an UPDATE. It sets AreaMonitoreoBcp.valorExpoRiesgo on
        ''' the area's existing link row and changes nothing if that row was never inserted. Its SQL
        ''' effect equals ActualizarExposicionRiesgosDelPlanPorArea; only the argument order of the
        ''' two signatures differs.
        ''' </summary>
        Public Sub GuardarTotalFactorExpoRiesgoPorArea(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer, ByVal valorExpoRiesgo As Decimal) Implements IDaoAreaMonitoreoBcp.GuardarTotalFactorExpoRiesgoPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strCmd As String = _
            "UPDATE AreaMonitoreoBcp SET valorExpoRiesgo = @valorExpoRiesgo WHERE idMonitoreoBcp = @idMonitoreoBcp" & _
            " AND idArea = @idArea"

            Dim cmdParams(2) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@valorExpoRiesgo", valorExpoRiesgo)

            db.ExecuteCommand(strCmd, CommandType.Text, cmdParams)
        End Sub
        ''' <summary>
        ''' Lists every area of the monitoring with its name and stored valorExpoRiesgo, largest
        ''' first, so the first row is the most exposed area. An area whose value was never written
        ''' holds NULL, which SQL Server sorts as the lowest value, so such areas come last in
        ''' descending order.
        ''' </summary>
        Public Function ConsultarRankingExpoRiesgoPorAreaEnMonitoreoActual(ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp Implements IDaoAreaMonitoreoBcp.ConsultarRankingExpoRiesgoPorAreaEnMonitoreoActual
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT ao.idArea, ao.nombreArea, tam.valorExpoRiesgo " & _
            "FROM AreaOrganizacional ao, AreaMonitoreoBcp tam " & _
            "WHERE tam.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND tam.idArea = ao.idArea " & _
            "ORDER BY tam.valorExpoRiesgo DESC"

            Dim ds As New DsAreaMonitoreoBcp
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(0) As CmdParameter
            cmdParams(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblAreaMonitoreoBcp.Merge(dsTmp.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Returns each area's stored ponderacionExpoRiesgo for the monitoring, with the area name.
        ''' There is no ORDER BY, so row order is whatever the database yields.
        ''' </summary>
        Public Function ConsultarFactorExpoARiesgoPorAreas(ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp Implements IDaoAreaMonitoreoBcp.ConsultarFactorExpoARiesgoPorAreas
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT et.idArea, ao.nombreArea, et.idMonitoreoBcp, et.ponderacionExpoRiesgo " & _
            "FROM AreaMonitoreoBcp et, AreaOrganizacional ao " & _
            "WHERE et.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND et.idArea = ao.idArea"

            Dim ds As New DsAreaMonitoreoBcp
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(1) As CmdParameter
            cmdParams(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblAreaMonitoreoBcp.Merge(dsTmp.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Runs the same query text as ConsultarFactorExpoARiesgoPorAreas and returns the same
        ''' rows, with a one-slot parameter array.
        ''' </summary>
        Public Function ConsultarFactorExpoDeAreas(ByVal IdMonitoreoBcp As Integer) As DsAreaMonitoreoBcp Implements IDaoAreaMonitoreoBcp.ConsultarFactorExpoDeAreas
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT et.idArea, ao.nombreArea, et.idMonitoreoBcp, et.ponderacionExpoRiesgo " & _
            "FROM AreaMonitoreoBcp et, AreaOrganizacional ao " & _
            "WHERE et.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND et.idArea = ao.idArea"

            Dim ds As New DsAreaMonitoreoBcp
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(0) As CmdParameter
            cmdParams(0) = New CmdParameter("@idMonitoreoBcp", IdMonitoreoBcp)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblAreaMonitoreoBcp.Merge(dsTmp.Tables(0))
            Return ds
        End Function 'ConsultarFactorExpoDeAreas
        ''' <summary>
        ''' Returns the five most recent area totals (valorExpoRiesgo) by fechaMonitoreo, newest
        ''' first. This is the exposure counterpart of ConsultarHistoricoMonitoreosPorArea, with the
        ''' same rules for ties and for fewer than five monitorings.
        ''' </summary>
        Public Function ConsultarHistoricoMonitoreosExpoRiesgoPorArea(ByVal idArea As Integer) As DsHistoricoMonitoreo Implements IDaoAreaMonitoreoBcp.ConsultarHistoricoMonitoreosExpoRiesgoPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strQuery As String = _
            "SELECT TOP 5 am.idAreaMonitoreoBcp, am.idArea, am.idMonitoreoBcp, am.valorExpoRiesgo, mb.fechaMonitoreo " & _
            "FROM MonitoreoBcp mb, AreaMonitoreoBcp am, AreaOrganizacional ao " & _
            "WHERE ao.idArea = @idArea " & _
            "AND ao.idArea = am.idArea " & _
            "AND am.idMonitoreoBcp = mb.idMonitoreoBcp " & _
            "ORDER BY  mb.fechaMonitoreo DESC"

            Dim ds As New DsHistoricoMonitoreo
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(0) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblHistoricoMonitoreo.Merge(dsTmp.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Reads the stored total of one area in one monitoring as a one-column dataset rather than
        ''' a scalar. It gives zero rows if no link row exists, and one row per link row otherwise.
        ''' A never-written total arrives as DBNull in valorExpoRiesgo.
        ''' </summary>
        Public Function ConsultarTotalExpoRiesgoPorAreaEnMonitoreoActual(ByVal idArea As Integer, ByVal IdMonitoreoBcp As Integer) As DsAreaMonitoreoBcp Implements IDaoAreaMonitoreoBcp.ConsultarTotalExpoRiesgoPorAreaEnMonitoreoActual
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strQuery As String = _
            "SELECT valorExpoRiesgo " & _
            "FROM AreaMonitoreoBcp " & _
            "WHERE idArea = @idArea " & _
            "AND idMonitoreoBcp = @idMonitoreoBcp"

            Dim ds As New DsAreaMonitoreoBcp
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(1) As CmdParameter
            cmdParams(0) = New CmdParameter("@idMonitoreoBcp", IdMonitoreoBcp)
            cmdParams(1) = New CmdParameter("@idArea", idArea)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblAreaMonitoreoBcp.Merge(dsTmp.Tables(0))

            Return ds
        End Function


        ''' <summary>
        ''' Sums valorExpoRiesgo of one category across every area in the monitoring; there is no
        ''' area filter. Areas 1 and 2 holding 2.5 and 1.5 for the category give 4.0. With no
        ''' matching rows, SUM yields NULL rather than 0, since this query has no ISNULL around it.
        ''' </summary>
        Public Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaAArea(ByVal idCategoriaBcp As Integer, ByVal IdMonitoreoBcp As Integer) As Decimal Implements IDaoAreaMonitoreoBcp.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT SUM(eta.valorExpoRiesgo) as valorExpoRiesgo " & _
            "FROM ExpoRiesgoAreaCategoria eta " & _
            "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND eta.idCategoriaBcp = @idCategoriaBcp"

            Dim cmdParams(1) As CmdParameter
            cmdParams(0) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", IdMonitoreoBcp)

            Return db.ExecuteScalar(strQuery, CommandType.Text, cmdParams)
        End Function

        ''' <summary>
        ''' Same sum as ObtenerTotalExpoRiesgoPorArea over the area's category rows in the
        ''' monitoring, but without ISNULL, so an area with no category rows yields NULL instead of
        ''' 0.
        ''' </summary>
        Public Function ObtenerTotalExpoRiesgoPorAreaSegunCategorias(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As Decimal Implements IDaoAreaMonitoreoBcp.ObtenerTotalExpoRiesgoPorAreaSegunCategorias
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT SUM(eta.valorExpoRiesgo) as valorExpoRiesgo " & _
            "FROM ExpoRiesgoAreaCategoria eta " & _
            "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND eta.idArea = @idArea"

            Dim cmdParams(1) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            Return db.ExecuteScalar(strQuery, CommandType.Text, cmdParams)
        End Function
        ''' <summary>
        ''' Writes a computed area total onto AreaMonitoreoBcp.valorExpoRiesgo. That column is
        ''' sorted by ConsultarExposicionRiesgosDelPlanPorAreaDescendente and listed by
        ''' ConsultarRankingExpoRiesgoPorAreaEnMonitoreoActual. This is an update only, so a missing
        ''' link row means no effect.
        ''' </summary>
        Public Sub ActualizarExposicionRiesgosDelPlanPorArea(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) Implements IDaoAreaMonitoreoBcp.ActualizarExposicionRiesgosDelPlanPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strCmd As String = _
          "UPDATE AreaMonitoreoBcp SET " & _
                "valorExpoRiesgo = @valorExpoRiesgo " & _
                "WHERE " & _
                "idArea = @idArea " & _
                "AND idMonitoreoBcp = @idMonitoreoBcp"

            Dim cmdParams(2) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@valorExpoRiesgo", sumatoriaExpoRiesgo)

            db.ExecuteCommand(strCmd, CommandType.Text, cmdParams)
        End Sub

        ''' <summary>
        ''' Stores the area's weighting ponderacionExpoRiesgo exactly as given. It is read back by
        ''' ObtenerPonderacionExpoRiesgoPorAreaSegunCategorias and listed by
        ''' ConsultarFactorExpoDeAreas; this method does no calculation. As with the other updates,
        ''' it has no effect without an existing link row.
        ''' </summary>
        Public Sub GuardarPonderacionExposicionRiesgosDelPlanPorArea(ByVal ponderacionExpoRiesgo As Decimal, ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) Implements IDaoAreaMonitoreoBcp.GuardarPonderacionExposicionRiesgosDelPlanPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strCmd As String = _
          "UPDATE AreaMonitoreoBcp SET " & _
                "ponderacionExpoRiesgo = @ponderacionExpoRiesgo " & _
                "WHERE " & _
                "idArea = @idArea " & _
                "AND idMonitoreoBcp = @idMonitoreoBcp"

            Dim cmdParams(2) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@ponderacionExpoRiesgo", ponderacionExpoRiesgo)

            db.ExecuteCommand(strCmd, CommandType.Text, cmdParams)
        End Sub


        ''' <summary>
        ''' Returns the monitoring's areas ordered by valorExpoRiesgo, highest first, without names.
        ''' The order suits handing out positions to GuardarRankingExposicionRiesgosDelPlanPorArea:
        ''' values 7.2, 5.0 and 3.1 come back in that order, so positions 1, 2 and 3 are the row
        ''' index plus one.
        ''' </summary>
        Public Function ConsultarExposicionRiesgosDelPlanPorAreaDescendente(ByVal idMonitoreoBcp As Integer) As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp Implements IDaoAreaMonitoreoBcp.ConsultarExposicionRiesgosDelPlanPorAreaDescendente
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' There is no second sort key, so two areas with equal values can swap places between
            ' runs, and positions built from row order then swap with them.
            Dim strQuery As String = _
            "SELECT idArea, idMonitoreoBcp, valorExpoRiesgo " & _
            "FROM AreaMonitoreoBcp " & _
            "WHERE idMonitoreoBcp = @idMonitoreoBcp " & _
            "ORDER BY valorExpoRiesgo Desc"

            Dim ds As New DsAreaMonitoreoBcp
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(0) As CmdParameter
            cmdParams(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblAreaMonitoreoBcp.Merge(dsTmp.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Stores a precomputed position for one area. It writes whatever integer it is given and
        ''' checks neither uniqueness nor consecutiveness across the monitoring's areas.
        ''' </summary>
        Public Sub GuardarRankingExposicionRiesgosDelPlanPorArea(ByVal posicionArea As Integer, ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) Implements IDaoAreaMonitoreoBcp.GuardarRankingExposicionRiesgosDelPlanPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strCmd As String = _
          "UPDATE AreaMonitoreoBcp SET " & _
                "posicionArea = @posicionArea " & _
                "WHERE " & _
                "idArea = @idArea " & _
                "AND idMonitoreoBcp = @idMonitoreoBcp"

            Dim cmdParams(2) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@posicionArea", posicionArea)

            db.ExecuteCommand(strCmd, CommandType.Text, cmdParams)
        End Sub
        ''' <summary>
        ''' Scalar read of the area's stored weighting for the monitoring, the value
        ''' GuardarPonderacionExposicionRiesgosDelPlanPorArea writes. ExecuteScalar yields the first
        ''' row's value, so with duplicate link rows only one of them is seen.
        ''' </summary>
        Public Function ObtenerPonderacionExpoRiesgoPorAreaSegunCategorias(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As Decimal Implements IDaoAreaMonitoreoBcp.ObtenerPonderacionExpoRiesgoPorAreaSegunCategorias
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT ponderacionExpoRiesgo " & _
            "FROM AreaMonitoreoBcp eta " & _
            "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND eta.idArea = @idArea"
            Dim cmdParams(1) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            Return db.ExecuteScalar(strQuery, CommandType.Text, cmdParams)
        End Function
        ''' <summary>
        ''' Scalar read of posicionArea as stored by GuardarRankingExposicionRiesgosDelPlanPorArea.
        ''' A position that was never written comes back as the column's NULL or default, not as a
        ''' computed rank.
        ''' </summary>
        Public Function ObtenerRankingExpoRiesgoPorAreaSegunCategorias(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As Integer Implements IDaoAreaMonitoreoBcp.ObtenerRankingExpoRiesgoPorAreaSegunCategorias
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT posicionArea " & _
            "FROM AreaMonitoreoBcp eta " & _
            "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND eta.idArea = @idArea"

            Dim cmdParams(1) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            Return db.ExecuteScalar(strQuery, CommandType.Text, cmdParams)
        End Function
        ''' <summary>
        ''' Counts ExpoRiesgoReqCategoriaArea rows for the four-part key (area, monitoring,
        ''' category, requirement), the same key the requirement-level insert fills and the update
        ''' below matches. The result comes back as Object, so the caller has to convert it before
        ''' comparing with 0.
        ''' </summary>
        Public Function ConsultarSiExisteFactorRiesgoDeRequerimientoPorArea(ByVal factoresExposicionRiesgo As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow) As Object Implements IDaoAreaMonitoreoBcp.ConsultarSiExisteFactorRiesgoDeRequerimientoPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strQuery As String = _
            "SELECT Count(*) " & _
            "FROM ExpoRiesgoReqCategoriaArea " & _
            "WHERE idArea = @idArea " & _
            "AND idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND idCategoriaBcp = @idCategoriaBcp " & _
            "AND idRequerimientoBcp = @idRequerimientoBcp"

            Dim cmdParams(3) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", factoresExposicionRiesgo.idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", factoresExposicionRiesgo.idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@idCategoriaBcp", factoresExposicionRiesgo.idCategoriaBcp)
            cmdParams(3) = New CmdParameter("@idRequerimientoBcp", factoresExposicionRiesgo.idRequerimientoBcp)

            Return db.ExecuteScalar(strQuery, CommandType.Text, cmdParams)
        End Function
        ''' <summary>
        ''' Inserts one requirement-within-category exposure value. The value is read from the typed
        ''' row's valorExpoRiesgo property but stored in the column valorExpoRiesgoRequerimiento;
        ''' idRequerimientoBcp must also be set on the row. The SCOPE_IDENTITY result is discarded.
        ''' </summary>
        Public Sub GuardarFactorExpoRiesgoDeRequerimientoPorArea(ByVal factoresExposicionRiesgo As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow) Implements IDaoAreaMonitoreoBcp.GuardarFactorExpoRiesgoDeRequerimientoPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strCmd As String = _
          "INSERT INTO ExpoRiesgoReqCategoriaArea (" & _
                "	idArea," & _
                "	idMonitoreoBcp, idCategoriaBcp, idRequerimientoBcp,  valorExpoRiesgoRequerimiento" & _
                ") " & _
                "VALUES(" & _
                "	@idArea," & _
                "	@idMonitoreoBcp, @idCategoriaBcp, @idRequerimientoBcp, @valorExpoRiesgoRequerimiento" & _
                "); " & _
                "SELECT SCOPE_IDENTITY(); "


            Dim cmdParams(4) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", factoresExposicionRiesgo.idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", factoresExposicionRiesgo.idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@idCategoriaBcp", factoresExposicionRiesgo.idCategoriaBcp)
            cmdParams(3) = New CmdParameter("@idRequerimientoBcp", factoresExposicionRiesgo.idRequerimientoBcp)
            cmdParams(4) = New CmdParameter("@valorExpoRiesgoRequerimiento", factoresExposicionRiesgo.valorExpoRiesgo)

            db.ExecuteCommand(strCmd, CommandType.Text, cmdParams)
        End Sub
        ''' <summary>
        ''' Overwrites valorExpoRiesgoRequerimiento for the four-part key with the row's
        ''' valorExpoRiesgo. Zero rows change when the key is absent.
        ''' </summary>
        Public Sub ActualizarFactorExpoRiesgoDeRequerimientoPorArea(ByVal factoresExposicionRiesgo As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow) Implements IDaoAreaMonitoreoBcp.ActualizarFactorExpoRiesgoDeRequerimientoPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strCmd As String = _
            "UPDATE ExpoRiesgoReqCategoriaArea SET " & _
            "valorExpoRiesgoRequerimiento = @valorExpoRiesgoRequerimiento " & _
            "WHERE idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND idArea = @idArea " & _
            "AND idCategoriaBcp = @idCategoriaBcp " & _
            "AND idRequerimientoBcp = @idRequerimientoBcp"

            Dim cmdParams(4) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", factoresExposicionRiesgo.idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", factoresExposicionRiesgo.idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@idCategoriaBcp", factoresExposicionRiesgo.idCategoriaBcp)
            cmdParams(3) = New CmdParameter("@valorExpoRiesgoRequerimiento", factoresExposicionRiesgo.valorExpoRiesgo)
            cmdParams(4) = New CmdParameter("@idRequerimientoBcp", factoresExposicionRiesgo.idRequerimientoBcp)

            db.ExecuteCommand(strCmd, CommandType.Text, cmdParams)
        End Sub
        ''' <summary>
        ''' Totals the requirement values of one category inside one area and monitoring:
        ''' requirements at 0.4, 0.6 and 1.0 in category 3 give 2.0. The result is NULL when no row
        ''' matches. The sum fits the category summary written by the two methods further below,
        ''' whose key is this one without the requirement.
        ''' </summary>
        Public Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Decimal Implements IDaoAreaMonitoreoBcp.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT SUM(eta.valorExpoRiesgoRequerimiento) as valorExpoRiesgo " & _
            "FROM ExpoRiesgoReqCategoriaArea eta " & _
            "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND eta.idCategoriaBcp = @idCategoriaBcp " & _
            "AND eta.idArea = @idArea"

            Dim cmdParams(2) As CmdParameter
            cmdParams(0) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@idArea", idArea)

            Return db.ExecuteScalar(strQuery, CommandType.Text, cmdParams)
        End Function
        ''' <summary>
        ''' Counts rows of the category summary table ExpoRiesgoReqCategoriaEnArea, the table the
        ''' insert and update just below write, for (area, monitoring, category). A result of 0
        ''' means the insert is the one that will store the total.
        ''' </summary>
        Public Function ContarCategoriaEnTablaExpoRiesgoReqCategoriaArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Integer Implements IDaoAreaMonitoreoBcp.ContarCategoriaEnTablaExpoRiesgoReqCategoriaArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strQuery As String = _
            "SELECT Count(*) " & _
            "FROM ExpoRiesgoReqCategoriaEnArea " & _
            "WHERE idArea = @idArea " & _
            "AND idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND idCategoriaBcp = @idCategoriaBcp"

            Dim cmdParams(2) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)

            Return db.ExecuteScalar(strQuery, CommandType.Text, cmdParams)
        End Function

        ''' <summary>
        ''' Inserts one category total for an area into ExpoRiesgoReqCategoriaEnArea; the
        ''' SCOPE_IDENTITY value is discarded. Inserting when the count above already returns 1 or
        ''' more creates a second total row for the same key.
        ''' </summary>
        Public Sub GuardarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeArea(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) Implements IDaoAreaMonitoreoBcp.GuardarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strCmd As String = _
          "INSERT INTO ExpoRiesgoReqCategoriaEnArea (" & _
                "	idArea," & _
                "	idMonitoreoBcp, idCategoriaBcp, sumatoriaExpoRiesgo" & _
                ") " & _
                "VALUES(" & _
                "	@idArea," & _
                "	@idMonitoreoBcp, @idCategoriaBcp, @sumatoriaExpoRiesgo" & _
                "); " & _
                "SELECT SCOPE_IDENTITY(); "


            Dim cmdParams(3) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
            cmdParams(3) = New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo)

            db.ExecuteCommand(strCmd, CommandType.Text, cmdParams)
        End Sub
        ''' <summary>
        ''' Replaces the stored category total for the three-part key. No row is created when none
        ''' exists.
        ''' </summary>
        Public Sub ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeArea(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) Implements IDaoAreaMonitoreoBcp.ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strCmd As String = _
          "UPDATE ExpoRiesgoReqCategoriaEnArea SET " & _
                "sumatoriaExpoRiesgo = @sumatoriaExpoRiesgo " & _
                "WHERE " & _
                "idArea = @idArea " & _
                "AND idMonitoreoBcp = @idMonitoreoBcp " & _
                "AND idCategoriaBcp = @idCategoriaBcp"

            Dim cmdParams(3) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo)
            cmdParams(3) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)

            db.ExecuteCommand(strCmd, CommandType.Text, cmdParams)
        End Sub

        ''' <summary>
        ''' Lists the distinct requirements that have guide answers for the area in this monitoring,
        ''' with their descriptions, ordered by requirement id. The several guide rows one
        ''' requirement can have collapse into one line through DISTINCT.
        ''' </summary>
        Public Function ConsultarRequerimientosAsociadosAArea(ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp Implements IDaoAreaMonitoreoBcp.ConsultarRequerimientosAsociadosAArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT DISTINCT gc.idRequerimientoBcp, r.descripcionRequerimiento " & _
            "FROM GuiaCumplimientoRequerimiento gc, RequerimientoBcp r " & _
        "WHERE gc.idArea = @idArea " & _
        "AND gc.idMonitoreoBcp = @idMonitoreoBcp " & _
        "AND gc.idRequerimientoBcp = r.idRequerimientoBcp ORDER BY gc.idRequerimientoBcp"

            Dim ds As New DsRequerimientoBcp
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(1) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblRequerimientoBcp.Merge(dsTmp.Tables(0))
            Return ds
        End Function
        ''' <summary>
        ''' Totals one requirement's values across all categories for the area and monitoring: a
        ''' requirement counted under categories 1 and 4 at 0.3 and 0.5 gives 0.8. The result is
        ''' NULL when no row matches.
        ''' </summary>
        Public Function ObtenerTotalExpoRiesgoPorReqDeAreaSegunCategoria(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Decimal Implements IDaoAreaMonitoreoBcp.ObtenerTotalExpoRiesgoPorReqDeAreaSegunCategoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT SUM(eta.valorExpoRiesgoRequerimiento) as valorExpoRiesgo " & _
            "FROM ExpoRiesgoReqCategoriaArea eta " & _
            "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND eta.idRequerimientoBcp = @idRequerimientoBcp " & _
            "AND eta.idArea = @idArea"

            Dim cmdParams(2) As CmdParameter
            cmdParams(0) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@idArea", idArea)

            Return db.ExecuteScalar(strQuery, CommandType.Text, cmdParams)
        End Function
        ''' <summary>
        ''' Counts ExpoRiesgoReqArea rows for (area, monitoring, requirement). That is the key of
        ''' the requirement summary table written by the insert and update below and by the
        ''' weighting and ranking setters.
        ''' </summary>
        Public Function ContarRequerimientoEnTablaExpoRiesgoReqArea(ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer, ByVal idRequerimientoBcp As Integer) As Integer Implements IDaoAreaMonitoreoBcp.ContarRequerimientoEnTablaExpoRiesgoReqArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strQuery As String = _
            "SELECT Count(*) " & _
            "FROM ExpoRiesgoReqArea " & _
            "WHERE idArea = @idArea " & _
            "AND idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND idRequerimientoBcp = @idRequerimientoBcp"

            Dim cmdParams(2) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)

            Return db.ExecuteScalar(strQuery, CommandType.Text, cmdParams)
        End Function

        ''' <summary>
        ''' Creates the requirement summary row with its total and discards the SCOPE_IDENTITY
        ''' value. ponderacionExpoRiesgo and posicionRequerimiento are not set here. Their own
        ''' UPDATE methods fill them later, and those find nothing to update until this row exists.
        ''' </summary>
        Public Sub GuardarExposicionRiesgosDelPlanPorRequerimientoAsociadoAArea(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) Implements IDaoAreaMonitoreoBcp.GuardarExposicionRiesgosDelPlanPorRequerimientoAsociadoAArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strCmd As String = _
          "INSERT INTO ExpoRiesgoReqArea (" & _
                "	idArea," & _
                "	idMonitoreoBcp, idRequerimientoBcp, sumatoriaExpoRiesgo" & _
                ") " & _
                "VALUES(" & _
                "	@idArea," & _
                "	@idMonitoreoBcp, @idRequerimientoBcp, @sumatoriaExpoRiesgo" & _
                "); " & _
                "SELECT SCOPE_IDENTITY(); "


            Dim cmdParams(3) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
            cmdParams(3) = New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo)

            db.ExecuteCommand(strCmd, CommandType.Text, cmdParams)
        End Sub 'GuardarExposicionRiesgosDelPlanPorRequerimientoAsociadoAArea
        ''' <summary>
        ''' Replaces the stored total of one requirement summary row. Zero rows change when the key
        ''' was never inserted.
        ''' </summary>
        Public Sub ActualizarExposicionRiesgosDelPlanPorRequerimientoAsociadoAArea(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) Implements IDaoAreaMonitoreoBcp.ActualizarExposicionRiesgosDelPlanPorRequerimientoAsociadoAArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strCmd As String = _
          "UPDATE ExpoRiesgoReqArea SET " & _
                "sumatoriaExpoRiesgo = @sumatoriaExpoRiesgo " & _
                "WHERE " & _
                "idArea = @idArea " & _
                "AND idMonitoreoBcp = @idMonitoreoBcp " & _
                "AND idRequerimientoBcp = @idRequerimientoBcp"

            Dim cmdParams(3) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo)
            cmdParams(3) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)

            db.ExecuteCommand(strCmd, CommandType.Text, cmdParams)
        End Sub 'ActualizarExposicionRiesgosDelPlanPorRequerimientoAsociadoAArea
        ''' <summary>
        ''' Runs the same query text as ObtenerTotalExpoRiesgoPorReqDeAreaSegunCategoria and returns
        ''' the same sum, NULL when nothing matches.
        ''' </summary>
        Public Function ObtenerTotalExpoRiesgoPorRequerimientoDeAreaSegunCategorias(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Decimal Implements IDaoAreaMonitoreoBcp.ObtenerTotalExpoRiesgoPorRequerimientoDeAreaSegunCategorias
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT SUM(eta.valorExpoRiesgoRequerimiento) as valorExpoRiesgo " & _
            "FROM ExpoRiesgoReqCategoriaArea eta " & _
            "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND eta.idRequerimientoBcp = @idRequerimientoBcp " & _
            "AND eta.idArea = @idArea"

            Dim cmdParams(2) As CmdParameter
            cmdParams(0) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@idArea", idArea)

            Return db.ExecuteScalar(strQuery, CommandType.Text, cmdParams)
        End Function 'ObtenerTotalExpoRiesgoPorRequerimientoDeAreaSegunCategorias

        ''' <summary>
        ''' Stores the weighting on an existing requirement summary row. The row must already exist
        ''' through GuardarExposicionRiesgosDelPlanPorRequerimientoAsociadoAArea, or the update
        ''' touches nothing.
        ''' </summary>
        Public Sub GuardarPonderacionExposicionRiesgosDelPlanPorAreaAndRequerimiento(ByVal ponderacionExpoRiesgo As Decimal, ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) Implements IDaoAreaMonitoreoBcp.GuardarPonderacionExposicionRiesgosDelPlanPorAreaAndRequerimiento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strCmd As String = _
          "UPDATE ExpoRiesgoReqArea SET " & _
                "ponderacionExpoRiesgo = @ponderacionExpoRiesgo " & _
                "WHERE " & _
                "idArea = @idArea " & _
                "AND idMonitoreoBcp = @idMonitoreoBcp " & _
                "AND idRequerimientoBcp = @idRequerimientoBcp"

            Dim cmdParams(3) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@ponderacionExpoRiesgo", ponderacionExpoRiesgo)
            cmdParams(3) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)


            db.ExecuteCommand(strCmd, CommandType.Text, cmdParams)
        End Sub 'GuardarPonderacionExposicionRiesgosDelPlanPorAreaAndRequerimiento


        ''' <summary>
        ''' Returns the area's requirement totals for the monitoring, largest sumatoriaExpoRiesgo
        ''' first. This is the order to pair with
        ''' GuardarRankingExposicionRiesgosDelPlanPorReqDeArea: totals 3.0, 2.2 and 0.9 take
        ''' positions 1, 2 and 3. Equal totals have no second sort key, and NULL totals sort last.
        ''' </summary>
        Public Function ConsultarExposicionRiesgosDelPlanPorRequerimientoDeAreaDescendente(ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp Implements IDaoAreaMonitoreoBcp.ConsultarExposicionRiesgosDelPlanPorRequerimientoDeAreaDescendente
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT idRequerimientoBcp, idMonitoreoBcp, sumatoriaExpoRiesgo " & _
               "FROM ExpoRiesgoReqArea " & _
               "WHERE idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND idArea = @idArea " & _
               "ORDER BY sumatoriaExpoRiesgo Desc"

            Dim ds As New DsRequerimientoBcp
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(1) As CmdParameter
            cmdParams(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(1) = New CmdParameter("@idArea", idArea)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblRequerimientoBcp.Merge(dsTmp.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Stores a precomputed position for one requirement of the area. Any integer is accepted,
        ''' with no check against the positions of other requirements.
        ''' </summary>
        Public Sub GuardarRankingExposicionRiesgosDelPlanPorReqDeArea(ByVal posicionRequerimiento As Integer, ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) Implements IDaoAreaMonitoreoBcp.GuardarRankingExposicionRiesgosDelPlanPorReqDeArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strCmd As String = _
          "UPDATE ExpoRiesgoReqArea SET " & _
                "posicionRequerimiento = @posicionRequerimiento " & _
                "WHERE " & _
                "idArea = @idArea " & _
                "AND idMonitoreoBcp = @idMonitoreoBcp " & _
                "AND idRequerimientoBcp = @idRequerimientoBcp"

            Dim cmdParams(3) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@posicionRequerimiento", posicionRequerimiento)
            cmdParams(3) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)

            db.ExecuteCommand(strCmd, CommandType.Text, cmdParams)
        End Sub 'GuardarRankingExposicionRiesgosDelPlanPorReqDeArea

        ''' <summary>
        ''' Returns the single stored value for the full four-part key. The value is aliased to
        ''' valorExpoRiesgo so it fills TblAreaMonitoreoBcp's existing column of that name instead
        ''' of being added by Merge as a new column. The table is empty when the key is absent.
        ''' </summary>
        Public Function ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorArea(ByVal idRequerimientoBcp As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp Implements IDaoAreaMonitoreoBcp.ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT valorExpoRiesgoRequerimiento as valorExpoRiesgo " & _
               "FROM ExpoRiesgoReqCategoriaArea " & _
               "WHERE idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND idArea = @idArea " & _
            "AND idRequerimientoBcp = @idRequerimientoBcp " & _
            "AND idCategoriaBcp = @idCategoriaBcp "

            Dim ds As New DsAreaMonitoreoBcp
            Dim dsTmp As DataSet = New DataSet

            Dim cmdParams(3) As CmdParameter
            cmdParams(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(1) = New CmdParameter("@idArea", idArea)
            cmdParams(2) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
            cmdParams(3) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)

            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)

            ds.TblAreaMonitoreoBcp.Merge(dsTmp.Tables(0))
            Return ds
        End Function 'ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorArea

        ''' <summary>
        ''' Scalar read of the weighting stored on the requirement summary row by
        ''' GuardarPonderacionExposicionRiesgosDelPlanPorAreaAndRequerimiento.
        ''' </summary>
        Public Function ObtenerPonderacionExpoRiesgoDeReqAsociadoAreaSegunCategorias(ByVal idRequerimiento As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Decimal Implements IDaoAreaMonitoreoBcp.ObtenerPonderacionExpoRiesgoDeReqAsociadoAreaSegunCategorias
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT ponderacionExpoRiesgo " & _
            "FROM ExpoRiesgoReqArea eta " & _
            "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND eta.idArea = @idArea " & _
            "AND idRequerimientoBcp = @idRequerimientoBcp"
            Dim cmdParams(2) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@idRequerimientoBcp", idRequerimiento)

            Return db.ExecuteScalar(strQuery, CommandType.Text, cmdParams)
        End Function 'ObtenerPonderacionExpoRiesgoDeReqAsociadoAreaSegunCategorias
        ''' <summary>
        ''' Scalar read of posicionRequerimiento as stored by
        ''' GuardarRankingExposicionRiesgosDelPlanPorReqDeArea for the area, monitoring and
        ''' requirement.
        ''' </summary>
        Public Function ObtenerRankingExpoRiesgoDeReqAsociadoAreaSegunCategorias(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Integer Implements IDaoAreaMonitoreoBcp.ObtenerRankingExpoRiesgoDeReqAsociadoAreaSegunCategorias
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
            "SELECT posicionRequerimiento " & _
            "FROM ExpoRiesgoReqArea eta " & _
            "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND eta.idArea = @idArea " & _
            "AND idRequerimientoBcp = @idRequerimientoBcp"

            Dim cmdParams(2) As CmdParameter
            cmdParams(0) = New CmdParameter("@idArea", idArea)
            cmdParams(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
            cmdParams(2) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)

            Return db.ExecuteScalar(strQuery, CommandType.Text, cmdParams)
        End Function 'ObtenerRankingExpoRiesgoDeReqAsociadoAreaSegunCategorias

        ''' <summary>
        ''' Lists category weightings per monitoring from ExpoRiesgoCategoriaEnArea, joined through
        ''' CategoriaBcp to its risk category description. There is no area filter and no area
        ''' column in the output, so every stored row of the monitoring appears with only its
        ''' category and monitoring. Row order is unspecified.
        ''' </summary>
        Public Function ConsultarFactorExpoDeCategoriasPorArea(ByVal IdMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp Implements IDaoAreaMonitoreoBcp.ConsultarFactorExpoDeCategoriasPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim strQuery As String = _
          "SELECT cr.idCategoriaRiesgo, cr.descripcionCategoria, et.idMonitoreoBcp, et.ponderacionExpoRiesgo " & _
                "FROM ExpoRiesgoCategoriaEnArea et, CategoriaBcp cb, CategoriaRiesgo cr " & _
                "WHERE et.idMonitoreoBcp = @idMonitoreoBcp " & _
    "AND et.idCategoriaBcp = cb.idCategoriaBcp " & _
    "AND cb.idCategoriaRiesgo = cr.idCategoriaRiesgo"
            Dim ds As New DsCategoriaMonitoreoBcp
            Dim dsTmp As DataSet = New DataSet
            Dim cmdParams(0) As CmdParameter
            cmdParams(0) = New CmdParameter("@idMonitoreoBcp", IdMonitoreoBcp)
            db.ExecuteQuery(dsTmp, strQuery, CommandType.Text, cmdParams)
            ' The rows go into TblCategoriaMonitoreoBcp, not the area table, because the
            ' projection carries category columns.
            ds.TblCategoriaMonitoreoBcp.Merge(dsTmp.Tables(0))
            Return ds
        End Function 'ConsultarFactorExpoDeCategoriasPorArea

#End Region

    End Class
End Namespace
