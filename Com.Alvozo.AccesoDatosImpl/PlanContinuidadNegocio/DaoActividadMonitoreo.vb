Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio

Namespace PlanContinuidadNegocio
''' <summary>
''' Data access for the monitoring rounds of a business continuity plan. Each method builds one
''' parameterised SQL statement and runs it through IDataBase. Queries are merged into a typed
''' dataset table, so each column alias has to match a column of that table by name. DataTable.Merge
''' adds any column it does not find, so a renamed alias shows up as an extra column and the typed
''' column stays empty.
''' </summary>
Public Class DaoActividadMonitoreo
    Implements IDaoActividadMonitoreo


#Region "Diligenciar inventario de actividades"

    Public Function ConsultarActividadesSeleccionadasParaMonitoreo(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadCritica Implements IDaoActividadMonitoreo.ConsultarActividadesSeleccionadasParaMonitoreo

        ' The connection comes from the service locator on each call. The class has no fields, so
        ' no state is shared between calls and any method can be called on its own.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' DISTINCT is needed because an activity is joined once per office it has in the round.
        ' Without it, an activity with three offices in the round would be listed three times.
        Dim sql As String = _
            "SELECT DISTINCT ac.idActividadCritica, ac.descripcionActividad " & _
            "FROM ActividadCritica ac, ActividadOficina ao, OficinaMonitoreoBcp om " & _
            "WHERE ac.idEmpresa = @idEmpresa " & _
            "AND om.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND ac.idActividadCritica = ao.idActividadCritica " & _
            "AND ao.idOficina = om.idOficina " & _
            "ORDER BY ac.idActividadCritica"


        ' A new typed dataset is built and returned on each call. The untyped DataSet d only holds
        ' the raw result that ExecuteQuery fills, so its table's columns are named after the
        ' SELECT list and its aliases.
        Dim ds As New DsActividadCritica
        Dim d As New DataSet

        ' VB arrays are declared by upper bound, so params(1) has two slots, 0 and 1. Each
        ' CmdParameter name has to match a placeholder in the statement text. SQL Server rejects a
        ' statement that uses a variable with no declared value.
        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idEmpresa", idEmpresa)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        ' The two ids are the only inputs. An unknown company or round is not an error; the joins
        ' simply find nothing and the result table is empty.
        db.ExecuteQuery(d, sql, CommandType.Text, params)

        ' Merge copies the rows of the first result table into the typed table. It relies on
        ' ExecuteQuery having put at least one table in d, because Tables(0) throws on an empty
        ' collection. An empty result leaves the typed table with no rows.
        ds.TblActividadCritica.Merge(d.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' This gives the activity's average protection across the offices it has in the round. The
    ''' join to ActividadCritica only requires the activity to exist. The db connection comes from
    ''' the argument, not from LocalizadorAccesoDatos, so it runs on whatever the argument carries.
    ''' </summary>
    Public Function CalcularValorPromedioDeProteccionExistentePorActividadClaveEnMonitoreo(ByVal idActividadCritica As Integer, _
                                  ByVal idMonitoreoBcp As Integer, ByVal db As IDataBase) As DsActividadMonitoreo _
                                Implements IDaoActividadMonitoreo.CalcularValorPromedioDeProteccionExistentePorActividadClaveEnMonitoreo


        ' The value is cast to FLOAT before averaging so the average is not truncated to an
        ' integer. For example, offices at 70, 85 and 90 give 245 / 3 = 81.666…, stored as 81.67.
        ' With no matching office, AVG returns NULL and the row still comes back with an empty
        ' proteccionExistente.
        Dim sql As String = "SELECT ROUND(AVG(CONVERT(FLOAT, ao.proteccionExistenteMonitoreo)),2) as proteccionExistente " & _
                            "FROM ActividadCritica ac, ActividadOficina ao, OficinaMonitoreoBcp om " & _
                            "WHERE ao.idActividadCritica = @idActividadCritica " & _
                            "AND om.idMonitoreoBcp = @idMonitoreoBcp " & _
                            "AND om.idOficina = ao.idOficina " & _
                            "AND ao.idActividadCritica = ac.idActividadCritica"


        ' AVG without GROUP BY yields exactly one row, so this result has one row even when
        ' nothing matches. Callers can read row 0 without first checking the row count.
        Dim ds As New DsActividadMonitoreo
        Dim d As New DataSet

        ' The ids go in as parameters and are not spliced into the text, so the statement text is
        ' the same on every call whatever values are passed.
        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        db.ExecuteQuery(d, sql, CommandType.Text, params)

        ' Only proteccionExistente is filled in the merged row. The ids and every other typed
        ' column stay unset, so a caller that needs the activity or round must keep them from its
        ' own arguments.
        ds.TblActividadMonitoreo.Merge(d.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' This counts under the same key that
    ''' ActualizarProteccionExistentePorActividadEnMonitoreoActual uses in its WHERE clause. A count
    ''' of 0 means that update would change nothing.
    ''' </summary>
    Public Function ContarActividadAndMonitoreoEnActividadMonitoreoBcp(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer, _
                                ByVal db As IDataBase) As Integer Implements IDaoActividadMonitoreo.ContarActividadAndMonitoreoEnActividadMonitoreoBcp
        ' COUNT(*) also counts duplicates. The insert below does not check for an existing row, so
        ' a count of 2 means the pair was inserted twice, and the update would then write the same
        ' values into both rows.
        Dim sql As String = "SELECT COUNT(*) " & _
                                "FROM ActividadMonitoreoBcp " & _
                                "WHERE idActividadCritica = @idActividadCritica " & _
                                "AND idMonitoreoBcp = @idMonitoreoBcp"

        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        ' ExecuteScalar returns Object, and it is converted implicitly to the Integer return type.
        ' COUNT(*) yields a single non-null value even when nothing matches, so 0 is the empty
        ' case.
        Return db.ExecuteScalar(sql, CommandType.Text, params)
    End Function

    ''' <summary>
    ''' This inserts the activity's row for the round; the later exposure total, weighting and
    ''' position updates on ActividadMonitoreoBcp all target this row. The statement does not check
    ''' for an existing row for the pair. ContarActividadAndMonitoreoEnActividadMonitoreoBcp counts
    ''' them under the same key.
    ''' </summary>
    Public Function InsertarProteccionExistentePorActividadEnMonitoreoActual(ByVal actividadMonitoreo As DsActividadMonitoreo.TblActividadMonitoreoRow, ByVal db As IDataBase) As Object Implements IDaoActividadMonitoreo.InsertarProteccionExistentePorActividadEnMonitoreoActual
        ' SCOPE_IDENTITY returns the identity created by this INSERT in this batch, so identities
        ' produced by triggers on other tables do not leak in. It arrives as a numeric value and
        ' is narrowed to Integer.
        Dim sql As String = _
            "INSERT INTO ActividadMonitoreoBcp (" & _
            "idActividadCritica, " & _
            "idMonitoreoBcp, " & _
            "idProteccionEmpresaMonitoreo, " & _
            "proteccionExistenteMonitoreo, " & _
            "riesgoResidualMonitoreo) " & _
            "VALUES(" & _
            "@idActividadCritica, " & _
            "@idMonitoreoBcp, " & _
            "@idProteccionEmpresaMonitoreo, " & _
            "@proteccionExistenteMonitoreo, " & _
            "@riesgoResidualMonitoreo); " & _
            "SELECT SCOPE_IDENTITY();"

        ' params(4) has five slots, one per inserted column. On a generated typed row, reading a
        ' property whose column holds DBNull throws, so all five fields must be set on
        ' actividadMonitoreo before the call.
        Dim params(4) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", actividadMonitoreo.idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", actividadMonitoreo.idMonitoreoBcp)
        params(2) = New CmdParameter("@idProteccionEmpresaMonitoreo", actividadMonitoreo.idProteccionEmpresaMonitoreo)
        params(3) = New CmdParameter("@proteccionExistenteMonitoreo", actividadMonitoreo.proteccionExistenteMonitoreo)
        params(4) = New CmdParameter("@riesgoResidualMonitoreo", actividadMonitoreo.riesgoResidualMonitoreo)

        Dim result As Integer = db.ExecuteScalar(sql, CommandType.Text, params)

        ' The Integer is boxed into the Object return type. The caller gets the value
        ' SCOPE_IDENTITY produced for this insert, not the activity id that the update method
        ' returns.
        Return result
    End Function

    ''' <summary>
    ''' This changes only the protection fields of an existing row for the pair. If no row matches,
    ''' nothing is written.
    ''' </summary>
    Public Function ActualizarProteccionExistentePorActividadEnMonitoreoActual(ByVal actividadMonitoreo As DsActividadMonitoreo.TblActividadMonitoreoRow, ByVal db As IDataBase) As Object Implements IDaoActividadMonitoreo.ActualizarProteccionExistentePorActividadEnMonitoreoActual
        ' The WHERE clause uses the activity and round ids, not the row identity returned by the
        ' insert. A caller therefore needs only those two ids on the row, and if several rows
        ' share the pair, each of them gets the same three values.
        Dim sql As String = _
            "UPDATE ActividadMonitoreoBcp " & _
            "SET idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo, " & _
                "proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo, " & _
                "riesgoResidualMonitoreo = @riesgoResidualMonitoreo " & _
            "WHERE idActividadCritica = @idActividadCritica " & _
            "AND idMonitoreoBcp = @idMonitoreoBcp"

        ' These are the same five fields the insert reads, so the same rule holds: each must be
        ' non-null on the typed row, or reading it throws before the statement is sent.
        Dim params(4) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", actividadMonitoreo.idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", actividadMonitoreo.idMonitoreoBcp)
        params(2) = New CmdParameter("@idProteccionEmpresaMonitoreo", actividadMonitoreo.idProteccionEmpresaMonitoreo)
        params(3) = New CmdParameter("@proteccionExistenteMonitoreo", actividadMonitoreo.proteccionExistenteMonitoreo)
        params(4) = New CmdParameter("@riesgoResidualMonitoreo", actividadMonitoreo.riesgoResidualMonitoreo)


        ' Whether a row changed is not reported back. A caller that needs to know must count
        ' first, and choose between this method and the insert from that count.
        db.ExecuteCommand(sql, CommandType.Text, params)
        ' This returns the activity id, not a row identity, whereas
        ' InsertarProteccionExistentePorActividadEnMonitoreoActual returns the new identity. The
        ' two results do not mean the same thing.
        Return actividadMonitoreo.idActividadCritica() 'actualizacion
    End Function

#End Region

#Region "Diligenciar inventario de areas"

    ''' <summary>
    ''' This lists, for the company's activities that already have a row in the round, the stored
    ''' percentages with readable labels and the risk level. Every table is inner-joined, so an
    ''' activity whose idProteccionEmpresaMonitoreo finds no protection entry, description or level
    ''' is left out, not returned with blanks.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeActividadesClaveEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo Implements IDaoActividadMonitoreo.ConsultarProteccionExtenteDeActividadesClaveEnMonitoreoActual
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)


        ' Both labels take their number from p.valorProteccion; only the text differs, coming from
        ' dpe for protExistente and from drr for riesResidual. A protection value 3 with text T
        ' reads "3-T". CONVERT to VARCHAR without a length allows up to 30 characters. If the
        ' description text is NULL, the whole label becomes NULL.
        Dim Sql As String = "SELECT a.idActividadCritica, " & _
                                "a.descripcionActividad, " & _
                                "am.proteccionExistenteMonitoreo as porcentajePE, " & _
                                "(CONVERT(VARCHAR,p.valorProteccion) + '-'+ dpe.texto) as protExistente, " & _
                                "am.riesgoResidualMonitoreo as porcentajeRR, " & _
                                "(CONVERT(VARCHAR,p.valorProteccion) + '-'+ drr.texto) as riesResidual, " & _
                                "dn.texto as nivel, " & _
                                "n.colorNivel " & _
                            "FROM ActividadCritica a, " & _
                                "ActividadMonitoreoBcp am, " & _
                                "ProtExistenteRiesgoResidualEmpresa pe, " & _
                                "ProtExistenteRiesgoResidual p, " & _
                                "DescripcionModificada dpe, " & _
                                "DescripcionModificada drr, " & _
                                "NivelRiesgo n, " & _
                                "DescripcionModificada dn " & _
                            "WHERE a.idEmpresa = @idEmpresa " & _
                                "AND am.idMonitoreoBcp = @idMonitoreoBcp " & _
                                "AND a.idActividadCritica = am.idActividadCritica " & _
                                "AND am.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " & _
                                "AND pe.idDescripcionPE = dpe.idDescripcion " & _
                                "AND pe.idProteccion = p.idProteccion " & _
                                "AND pe.idDescripcionRR = drr.idDescripcion " & _
                                "AND p.idNivel = n.idNivel " & _
                                "AND n.idDescripcion = dn.idDescripcion " & _
                            "ORDER BY a.idActividadCritica"

        ' The level name and colorNivel are reached through p.idNivel. They follow the protection
        ' scale entry chosen for the row, not the porcentajePE and porcentajeRR values stored
        ' beside it. Two rows with different percentages but the same entry get the same level and
        ' colour.
        Dim ds As New DsActividadMonitoreo
        Dim d As New DataSet

        ' DescripcionModificada appears three times, as dpe, drr and dn, each joined through its
        ' own foreign key. That is how one statement can pick up three different texts for the
        ' same row.
        Dim params(1) As CmdParameter


        params(0) = New CmdParameter("@idEmpresa", idEmpresa)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        ' The statement string here is named Sql, not sql. VB identifiers are case-insensitive, so
        ' both spellings refer to the same local variable.
        db.ExecuteQuery(d, Sql, CommandType.Text, params)

        ' The columns merged here are the aliases porcentajePE, protExistente, porcentajeRR,
        ' riesResidual, nivel and colorNivel, plus the two activity columns. The typed table is
        ' expected to have them all under those names.
        ds.TblActividadMonitoreo.Merge(d.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' This counts the areas linked to the activity that are also registered in AreaMonitoreoBcp
    ''' for the same round. It only counts them when the activity itself has a row for that round,
    ''' so an activity without one gives 0.
    ''' </summary>
    Public Function ContarNumeroDeAreasAsociadasPorActividad(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As Integer Implements IDaoActividadMonitoreo.ContarNumeroDeAreasAsociadasPorActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' rta is an Integer, so the scalar's Object value is converted when it is assigned below.
        Dim rta As Integer

        ' The join to AreaOrganizacional adds no filter beyond requiring the area to exist there.
        ' For example, an activity linked to areas 4, 7 and 9, in a round that registers areas 4
        ' and 9, gives 2. If ActividadMonitoreoBcp holds the pair twice, each area matches twice
        ' and the count becomes 4.
        Dim Sql As String = "SELECT Count(*) " & _
                            "FROM ActividadMonitoreoBcp am, " & _
                                    "ActividadArea aa, " & _
                                    "AreaOrganizacional ao, " & _
                                    "AreaMonitoreoBcp aom " & _
                            "WHERE am.idActividadCritica = @idActividadCritica " & _
                            "AND am.idMonitoreoBcp = @idMonitoreoBcp " & _
                            "AND am.idActividadCritica = aa.idActividadCritica " & _
                            "AND aa.idArea = aom.idArea " & _
                            "AND aom.idArea = ao.idArea " & _
                            "AND am.idMonitoreoBcp = aom.idMonitoreoBcp"


        Dim params(1) As CmdParameter


        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        ' The count is per join row, not per distinct area, so an area registered twice in
        ' AreaMonitoreoBcp for the same round also adds 2.
        rta = db.ExecuteScalar(Sql, CommandType.Text, params)

        Return rta
    End Function


    ''' <summary>
    ''' This returns the distinct category ids, not a count; the number of rows in the result is the
    ''' count. DISTINCT keeps a category reached through several requirements or areas from being
    ''' repeated.
    ''' </summary>
    Public Function ConsultarNumeroDeCategoriasAsociadasPorActividad(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp Implements IDaoActividadMonitoreo.ConsultarNumeroDeCategoriasAsociadasPorActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The requirements come from ActividadRequerimiento and are not tied to the round. The
        ' round only enters through am, and the areas only through aa and ao. An activity with no
        ' linked area, or with no row for the round, therefore gets no categories. For example, 2
        ' areas and requirements 10 and 11, both in category 3, give 4 join rows that DISTINCT
        ' reduces to 1.
        Dim Sql As String = "SELECT DISTINCT cb.idCategoriaBcp " & _
                            "FROM ActividadCritica a, " & _
                                        "ActividadMonitoreoBcp am, " & _
                                        "ActividadArea aa, " & _
                                        "AreaOrganizacional ao, " & _
                                        "ActividadRequerimiento ar, " & _
                                        "RequerimientoBcp r, " & _
                                        "RequerimientoCategoria rc, " & _
                                        "CategoriaBcp cb " & _
                            "WHERE a.idActividadCritica = @idActividadCritica " & _
                                "AND am.idMonitoreoBcp = @idMonitoreoBcp " & _
                                "AND a.idActividadCritica = am.idActividadCritica " & _
                                "AND am.idActividadCritica = aa.idActividadCritica " & _
                                        "AND aa.idArea = ao.idArea " & _
                                "AND a.idActividadCritica = ar.idActividadCritica " & _
                                        "AND ar.idRequerimientoBcp = r.idRequerimientoBcp " & _
                                        "AND r.idRequerimientoBcp = rc.idRequerimientoBcp " & _
                                        "AND rc.idCategoriaBcp = cb.idCategoriaBcp"

        ' Only idCategoriaBcp is selected, so only that column is filled in
        ' TblCategoriaMonitoreoBcp. Callers use the row count, one row per category.
        Dim ds As New DsCategoriaMonitoreoBcp
        Dim d As New DataSet

        Dim params(1) As CmdParameter


        ' Two slots, one per placeholder. No company id is needed, because the activity id already
        ' fixes the company.
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        db.ExecuteQuery(d, Sql, CommandType.Text, params)

        ds.TblCategoriaMonitoreoBcp.Merge(d.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' This returns one row per area linked to the activity and registered in the round, with that
    ''' area's own protection and residual-risk values from AreaMonitoreoBcp. The same inner-join
    ''' rule applies: an area with no matching protection, level or description row is dropped.
    ''' </summary>
    Public Function ConsultarProteccionExistenteDeAreasPorActividadClaveEnMonitoreoActual(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo Implements IDaoActividadMonitoreo.ConsultarProteccionExistenteDeAreasPorActividadClaveEnMonitoreoActual
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The protection columns here come from aom, the area's own record for the round. am acts
        ' only as a gate: without the activity's row for the round no area is returned, even if
        ' the areas have records. Rows are ordered by area id.
        Dim sql As String = _
                            "SELECT ao.idArea, " & _
                                "ao.nombreArea, " & _
                                "aom.proteccionExistenteMonitoreo as porcentajePE, " & _
                                "(CONVERT(VARCHAR,p.valorProteccion) + '-'+ dpe.texto) as protExistente, " & _
                                "aom.riesgoResidualMonitoreo as porcentajeRR, " & _
                                "(CONVERT(VARCHAR,p.valorProteccion) + '-'+ drr.texto) as riesResidual, " & _
                                "dn.texto as nivel, " & _
                                "n.colorNivel " & _
                            "FROM ActividadMonitoreoBcp am, " & _
                                        "ActividadArea aa, " & _
                                        "AreaOrganizacional ao, " & _
                                        "AreaMonitoreoBcp aom, " & _
                                        "ProtExistenteRiesgoResidualEmpresa pe, " & _
                                        "ProtExistenteRiesgoResidual p, " & _
                                        "DescripcionModificada dpe, " & _
                                        "DescripcionModificada drr, " & _
                                        "NivelRiesgo n, " & _
                                        "DescripcionModificada dn " & _
                            "WHERE am.idActividadCritica = @idActividadCritica " & _
                                        "AND am.idMonitoreoBcp = @idMonitoreoBcp " & _
                                "AND am.idActividadCritica = aa.idActividadCritica " & _
                                        "AND aa.idArea = aom.idArea " & _
                                        "AND aom.idArea = ao.idArea " & _
                                        "AND am.idMonitoreoBcp = aom.idMonitoreoBcp " & _
                                "AND aom.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " & _
                                    "AND pe.idDescripcionPE = dpe.idDescripcion " & _
                                    "AND pe.idProteccion = p.idProteccion " & _
                                    "AND pe.idDescripcionRR = drr.idDescripcion " & _
                                    "AND p.idNivel = n.idNivel " & _
                                    "AND n.idDescripcion = dn.idDescripcion " & _
                            "ORDER BY ao.idArea"

        ' idArea and nombreArea merge into TblActividadMonitoreo, the same typed table that
        ' carries the activity rows. One table type thus serves both the activity view and the
        ' area view.
        Dim ds As New DsActividadMonitoreo
        Dim d As New DataSet

        Dim params(1) As CmdParameter


        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        ' The same @idMonitoreoBcp is compared against both am and aom. An area record from
        ' another round does not match, even when the activity has a row in both rounds.
        db.ExecuteQuery(d, sql, CommandType.Text, params)

        ds.TblActividadMonitoreo.Merge(d.Tables(0))
        Return ds
    End Function

    Public Function ConsultarRequerimientosAsociadosAreaPorActividad(ByVal idActividadCritica As Integer, ByVal idArea As Integer, _
                                                ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp _
                                        Implements IDaoActividadMonitoreo.ConsultarRequerimientosAsociadosAreaPorActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The requirements come from ActividadRequerimiento joined to the activity only. The area
        ' just has to be linked to the activity and registered in AreaMonitoreoBcp for the same
        ' round. Every area that passes that test therefore gets the same requirement list.
        Dim Sql As String = "SELECT r.idRequerimientoBcp, " & _
                                        "r.descripcionRequerimiento " & _
                            "FROM AreaOrganizacional ao, " & _
                                        "AreaMonitoreoBcp am, " & _
                                        "ActividadCritica a, " & _
                                        "ActividadMonitoreoBcp ma, " & _
                                        "ActividadArea aa, " & _
                                        "ActividadRequerimiento ar, " & _
                                        "RequerimientoBcp r " & _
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

        ' There is no DISTINCT, so duplicate join rows reach the caller. For example, if the area
        ' is registered twice in AreaMonitoreoBcp for the round, each requirement comes back
        ' twice. With no row for the activity in the round, the list is empty.
        Dim ds As New DsRequerimientoBcp
        Dim d As New DataSet

        ' params(2) has three slots, for the activity, the round and the area.
        Dim params(2) As CmdParameter


        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@idArea", idArea)

        db.ExecuteQuery(d, Sql, CommandType.Text, params)

        ' Only idRequerimientoBcp and descripcionRequerimiento are filled in TblRequerimientoBcp.
        ds.TblRequerimientoBcp.Merge(d.Tables(0))
        Return ds
    End Function

#End Region

#Region "Diligenciar inventario de categorias de riesgo"

    ''' <summary>
    ''' The rows are ordered by the risk category id, not the BCP category id. Each row carries both
    ''' ids so the two can be matched up later.
    ''' </summary>
    Public Function ConsultarProteccionExistenteDeCategoriasPorActividadClaveEnMonitoreoActual(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo Implements IDaoActividadMonitoreo.ConsultarProteccionExistenteDeCategoriasPorActividadClaveEnMonitoreoActual
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The ActividadCritica row a is filtered by @idActividadCritica but is not joined to any
        ' category table. The rows are therefore every category registered in
        ' CategoriaMonitoreoBcp for the round, and the activity id only has to exist. For example,
        ' a round with categories 2 and 5 gives the same two rows for any existing activity, and
        ' an unknown activity id gives none.
        Dim sql As String = "SELECT cb.idCategoriaBcp, " & _
                            "cr.idCategoriaRiesgo, " & _
                            "cr.descripcionCategoria, " & _
                            "cm.proteccionExistenteMonitoreo as porcentajePE, " & _
                            "(CONVERT(VARCHAR,p.valorProteccion) + '-'+ dpe.texto) as protExistente, " & _
                            "cm.riesgoResidualMonitoreo as porcentajeRR, " & _
                            "(CONVERT(VARCHAR,p.valorProteccion) + '-'+ drr.texto) as riesResidual, " & _
                            "dn.texto as nivel, " & _
                            "n.colorNivel " & _
                            "FROM ActividadCritica a, " & _
                            "CategoriaBcp cb, " & _
                                        "CategoriaMonitoreoBcp cm, " & _
                                        "CategoriaRiesgo cr, " & _
                                        "ProtExistenteRiesgoResidualEmpresa pe, " & _
                                        "ProtExistenteRiesgoResidual p, " & _
                                        "DescripcionModificada dpe, " & _
                                        "DescripcionModificada drr, " & _
                                        "NivelRiesgo n, " & _
                                        "DescripcionModificada dn " & _
                            "WHERE a.idActividadCritica = @idActividadCritica " & _
                                "AND cm.idMonitoreoBcp = @idMonitoreoBcp " & _
                                    "AND cb.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                                    "AND cb.idCategoriaBcp = cm.idCategoriaBcp " & _
                                    "AND cm.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " & _
                                    "AND pe.idDescripcionPE = dpe.idDescripcion " & _
                                    "AND pe.idProteccion = p.idProteccion " & _
                                    "AND pe.idDescripcionRR = drr.idDescripcion " & _
                                    "AND p.idNivel = n.idNivel " & _
                                    "AND n.idDescripcion = dn.idDescripcion " & _
                            "ORDER BY cr.idCategoriaRiesgo"


        ' The merged rows carry idCategoriaBcp, idCategoriaRiesgo and descripcionCategoria next to
        ' the same protection and level aliases that the activity and area queries use. One typed
        ' table holds all three views.
        Dim ds As New DsActividadMonitoreo
        Dim d As New DataSet

        Dim params(1) As CmdParameter


        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        db.ExecuteQuery(d, sql, CommandType.Text, params)

        ds.TblActividadMonitoreo.Merge(d.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' This returns the requirements of the activity that belong to the given BCP category, in
    ''' requirement id order.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosCategoriaPorActividad(ByVal idActividadCritica As Integer, ByVal idCategoriaBcp As Integer, _
                                                        ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp _
                                                Implements IDaoActividadMonitoreo.ConsultarRequerimientosAsociadosCategoriaPorActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' There is no DISTINCT, and the area joins multiply rows. An activity with 3 linked areas
        ' returns each requirement 3 times. An activity with no area, or with no row for the
        ' round, returns nothing even when its requirements belong to the category.
        Dim Sql As String = "SELECT r.idRequerimientoBcp, " & _
                                            "r.descripcionRequerimiento " & _
                            "FROM ActividadCritica a, " & _
                                        "ActividadMonitoreoBcp am, " & _
                                        "ActividadArea aa, " & _
                                        "AreaOrganizacional ao, " & _
                                        "ActividadRequerimiento ar, " & _
                                        "RequerimientoBcp r, " & _
                                        "RequerimientoCategoria rc, " & _
                                        "CategoriaBcp cb " & _
                            "WHERE a.idActividadCritica = @idActividadCritica " & _
                                "AND am.idMonitoreoBcp = @idMonitoreoBcp " & _
                                "AND cb.idCategoriaBcp = @idCategoriaBcp " & _
                                "AND a.idActividadCritica = am.idActividadCritica " & _
                                    "AND am.idActividadCritica = aa.idActividadCritica " & _
                                    "AND aa.idArea = ao.idArea " & _
                                "AND a.idActividadCritica = ar.idActividadCritica " & _
                                    "AND ar.idRequerimientoBcp = r.idRequerimientoBcp " & _
                                    "AND r.idRequerimientoBcp = rc.idRequerimientoBcp " & _
                                    "AND rc.idCategoriaBcp = cb.idCategoriaBcp " & _
                            "ORDER BY r.idRequerimientoBcp"

        Dim ds As New DsRequerimientoBcp
        Dim d As New DataSet

        Dim params(2) As CmdParameter


        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        ' @idCategoriaBcp is matched against cb.idCategoriaBcp, the BCP category id. Passing a
        ' risk category id from the category query would match the wrong category, or none.
        params(2) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)

        db.ExecuteQuery(d, Sql, CommandType.Text, params)

        ds.TblRequerimientoBcp.Merge(d.Tables(0))
        Return ds
    End Function

#End Region

#Region "Historial de exposicion al riesgo"

    ''' <summary>
    ''' DISTINCT collapses the one row per round that ActividadMonitoreoBcp holds for each activity.
    ''' Each activity with at least one monitoring round is listed once.
    ''' </summary>
    Public Function ConsultarActividadesQueHanSidoMonitoreadas(ByVal idEmpresa As Integer) As DsActividadMonitoreo Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo.ConsultarActividadesQueHanSidoMonitoreadas
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' There is no round filter, so a row in any round is enough. An activity monitored in five
        ' rounds joins five times before DISTINCT reduces it to one row.
        Dim sql As String = "SELECT DISTINCT ac.idActividadCritica, " & _
                                 "ac.descripcionActividad " & _
                            "FROM ActividadCritica ac, " & _
                                    "ActividadMonitoreoBcp am " & _
                            "WHERE ac.idEmpresa = @idEmpresa " & _
                                "AND ac.idActividadCritica = am.idActividadCritica " & _
                            "ORDER BY ac.idActividadCritica"

        Dim ds As New DsActividadMonitoreo
        Dim d As New DataSet

        ' params(0) is a one-slot array, since the query takes only the company id.
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(d, sql, CommandType.Text, params)

        ds.TblActividadMonitoreo.Merge(d.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' This returns up to five rows, one per round, with the protection values stored for the
    ''' activity in each. An activity with fewer rounds gives fewer rows, and one never monitored
    ''' gives an empty table. The join to ActividadCritica only requires the activity to exist.
    ''' </summary>
    Public Function ConsultarHistoricoMonitoreosPorActividadClave(ByVal idActividadCritica As Integer) As DsHistoricoMonitoreo Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo.ConsultarHistoricoMonitoreosPorActividadClave
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' TOP 5 with the newest date first gives the five most recent rounds. Rounds sharing a
        ' date come back in no fixed order, so which one is kept at the cut-off can vary.
        Dim sql As String = "SELECT TOP 5 am.idActividadMonitoreoBcp, " & _
                                            "am.idActividadCritica, " & _
                                            "am.idMonitoreoBcp, " & _
                                            "am.idProteccionEmpresaMonitoreo, " & _
                                            "am.proteccionExistenteMonitoreo, " & _
                                            "am.riesgoResidualMonitoreo, " & _
                                            "mb.fechaMonitoreo " & _
                            "FROM MonitoreoBcp mb, " & _
                                        "ActividadMonitoreoBcp am, " & _
                                        "ActividadCritica ac " & _
                            "WHERE ac.idActividadCritica = @idActividadCritica " & _
                                "AND ac.idActividadCritica = am.idActividadCritica" & _
                                    " AND am.idMonitoreoBcp = mb.idMonitoreoBcp" & _
                            " ORDER BY  mb.fechaMonitoreo DESC"


        ' fechaMonitoreo comes from MonitoreoBcp, so the history can be shown by date without a
        ' second query. The result goes into the TblHistoricoMonitoreo typed table.
        Dim ds As New DsHistoricoMonitoreo
        Dim d As New DataSet

        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)

        db.ExecuteQuery(d, sql, CommandType.Text, params)

        ds.TblHistoricoMonitoreo.Merge(d.Tables(0))

        Return ds
    End Function

#End Region

#Region "Factores de exposicion al riesgo"

    ''' <summary>
    ''' This returns one row per requirement with at least one answer for the activity and round. A
    ''' requirement with no answers in GuiaCumplimientoRequerimiento is absent, not 0. AVG skips
    ''' NULL answers, so a requirement whose answers are all NULL comes back with a NULL average.
    ''' </summary>
    Public Function ConsultarRequerimientosAndValoresRtaAsociadosAActividad(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoCategoria Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo.ConsultarRequerimientosAndValoresRtaAsociadosAActividad

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' This gives the average answer value per requirement for one activity and round, rounded
        ' to 2 places. For example, answers 2, 3 and 3 give 8 / 3 = 2.666…, stored as 2.67. The
        ' FLOAT cast keeps the average from being truncated to an integer.
        Dim sql As String = "SELECT DISTINCT gc.idRequerimientoBcp, " & _
                            "ROUND(AVG(CONVERT(float, gc.valorRespuesta)),2) as promedioValorRta " & _
                            "FROM GuiaCumplimientoRequerimiento gc " & _
                            "WHERE gc.idActividadCritica = @idActividadCritica" & _
                                " AND gc.idMonitoreoBcp = @idMonitoreoBcp" & _
                            " GROUP BY gc.idRequerimientoBcp" & _
                            " ORDER BY gc.idRequerimientoBcp"


        ' promedioValorRta and idRequerimientoBcp are merged into TblRequerimientoCategoria. Each
        ' requirement id appears at most once, because the rows are grouped by it.
        Dim ds As New DsRequerimientoCategoria
        Dim d As New DataSet

        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        db.ExecuteQuery(d, sql, CommandType.Text, params)

        ds.TblRequerimientoCategoria.Merge(d.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' This counts under the same three-part key used by
    ''' ActualizarFactorExpoRiesgoDeActividadAndCategoria. A count of 0 means that update would
    ''' match no row.
    ''' </summary>
    Public Function ConsultarSiExisteFactorRiesgoDeActividadAndCategoria(ByVal idActividadCritica As Integer, _
                                    ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Integer Implements IDaoActividadMonitoreo.ConsultarSiExisteFactorRiesgoDeActividadAndCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' rta is an Integer, so the scalar is converted on assignment. Duplicate rows for the key
        ' make it greater than 1.
        Dim rta As Integer

        ' The key is activity, round and BCP category. It is the same three ids that the insert
        ' and update below read from the typed row.
        Dim Sql As String = "SELECT Count(*) " & _
                            "FROM ExpoRiesgoActividadCategoria " & _
                            "WHERE idActividadCritica = @idActividadCritica" & _
                                " AND idMonitoreoBcp = @idMonitoreoBcp" & _
                                " AND idCategoriaBcp = @idCategoriaBcp"

        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)

        rta = db.ExecuteScalar(Sql, CommandType.Text, params)

        Return rta
    End Function

    ''' <summary>
    ''' The statement does not check for an existing row, so running it twice for the same activity,
    ''' round and category gives two rows. Both then count in ObtenerTotalExpoRiesgoPorActividad.
    ''' </summary>
    Public Sub GuardarFactorExpoRiesgoDeActividadAndCategoria(ByVal factoresExposicionRiesgo As DsActividadMonitoreo.TblActividadMonitoreoRow) Implements IDaoActividadMonitoreo.GuardarFactorExpoRiesgoDeActividadAndCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String = "INSERT INTO ExpoRiesgoActividadCategoria (" & _
                            "idActividadCritica, " & _
                            "idMonitoreoBcp, " & _
                            "idCategoriaBcp, " & _
                            "valorExpoRiesgo) " & _
                            "VALUES(" & _
                            "@idActividadCritica, " & _
                            "@idMonitoreoBcp, " & _
                            "@idCategoriaBcp, " & _
                            "@valorExpoRiesgo); " & _
                            "SELECT SCOPE_IDENTITY(); "

        ' The typed TblActividadMonitoreoRow carries idCategoriaBcp and valorExpoRiesgo here. All
        ' four fields must be set, because a generated typed row throws when a DBNull column is
        ' read.
        Dim params(3) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", factoresExposicionRiesgo.idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", factoresExposicionRiesgo.idMonitoreoBcp)
        params(2) = New CmdParameter("@idCategoriaBcp", factoresExposicionRiesgo.idCategoriaBcp)
        params(3) = New CmdParameter("@valorExpoRiesgo", factoresExposicionRiesgo.valorExpoRiesgo)


        ' Nothing comes back to the caller. To decide between this insert and
        ' ActualizarFactorExpoRiesgoDeActividadAndCategoria, count first with
        ' ConsultarSiExisteFactorRiesgoDeActividadAndCategoria.
        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' This sets valorExpoRiesgo on every row with the three ids. If the insert ran twice for the
    ''' key, both rows get the new value, and the activity total still counts each of them.
    ''' </summary>
    Public Sub ActualizarFactorExpoRiesgoDeActividadAndCategoria(ByVal factoresExposicionRiesgo As DsActividadMonitoreo.TblActividadMonitoreoRow) Implements IDaoActividadMonitoreo.ActualizarFactorExpoRiesgoDeActividadAndCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String = "UPDATE ExpoRiesgoActividadCategoria " & _
                            "SET valorExpoRiesgo = @valorExpoRiesgo " & _
                            "WHERE idMonitoreoBcp = @idMonitoreoBcp AND idActividadCritica = @idActividadCritica AND idCategoriaBcp = @idCategoriaBcp"

        ' The same four fields as the insert are read from the row. Only valorExpoRiesgo is
        ' written; the other three select the row.
        Dim params(3) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", factoresExposicionRiesgo.idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", factoresExposicionRiesgo.idMonitoreoBcp)
        params(2) = New CmdParameter("@idCategoriaBcp", factoresExposicionRiesgo.idCategoriaBcp)
        params(3) = New CmdParameter("@valorExpoRiesgo", factoresExposicionRiesgo.valorExpoRiesgo)

        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' The rows summed here are the ones GuardarFactorExpoRiesgoDeActividadAndCategoria and
    ''' ActualizarFactorExpoRiesgoDeActividadAndCategoria write. The total reflects whatever
    ''' category values are stored when it is called, so those writes have to come first.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoPorActividad(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As Decimal Implements IDaoActividadMonitoreo.ObtenerTotalExpoRiesgoPorActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' This sums the per-category values of one activity in one round. For example, categories
        ' at 12.5 and 7.25 give 19.75. With no category rows, SUM returns NULL and ISNULL turns it
        ' into 0.
        Dim sql As String = "SELECT ISNULL(SUM(ea.valorExpoRiesgo),0) as valorExpoRiesgo FROM ExpoRiesgoActividadCategoria ea" & _
                            " WHERE ea.idMonitoreoBcp = @idMonitoreoBcp " & _
                            " AND ea.idActividadCritica = @idActividadCritica"


        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        ' SUM without GROUP BY yields one row, and ISNULL keeps its value non-null. The Object
        ' from ExecuteScalar is converted implicitly to Decimal.
        Return db.ExecuteScalar(sql, CommandType.Text, params)
    End Function

    ''' <summary>
    ''' This writes the same column and key as ActualizarExposicionRiesgosDelPlanPorActividad.
    ''' </summary>
    Public Sub GuardarTotalFactorExpoRiesgoPorActividad(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer, ByVal valorExpoRiesgo As Decimal) Implements IDaoActividadMonitoreo.GuardarTotalFactorExpoRiesgoPorActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The statement writes one value under the activity and round key, so running it twice
        ' with the same value leaves the same result. With no row for the pair, nothing is
        ' written.
        Dim sql As String = "UPDATE ActividadMonitoreoBcp" & _
                            " SET valorExpoRiesgo = @valorExpoRiesgo" & _
                            " WHERE idMonitoreoBcp = @idMonitoreoBcp" & _
                            " AND idActividadCritica = @idActividadCritica"

        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@valorExpoRiesgo", valorExpoRiesgo)

        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' There is no company filter; the round id alone decides which activities appear. The highest
    ''' exposure comes first, and equal values come back in no fixed order.
    ''' </summary>
    Public Function ConsultarRankingExpoRiesgoPorActividadEnMonitoreoActual(ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo.ConsultarRankingExpoRiesgoPorActividadEnMonitoreoActual
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' In SQL Server, NULLs sort as the lowest values. With DESC, activities with no stored
        ' total come last. For example, totals 40, 25 and NULL are returned in that order.
        Dim sql As String = "SELECT ac.idActividadCritica, ac.descripcionActividad, am.valorExpoRiesgo FROM ActividadCritica ac, ActividadMonitoreoBcp am " & _
                            " WHERE am.idMonitoreoBcp = @idMonitoreoBcp" & _
                            " AND am.idActividadCritica = ac.idActividadCritica" & _
                            " ORDER BY am.valorExpoRiesgo DESC"

        Dim ds As New DsActividadMonitoreo
        Dim d As New DataSet

        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        db.ExecuteQuery(d, sql, CommandType.Text, params)

        ds.TblActividadMonitoreo.Merge(d.Tables(0))

        Return ds
    End Function

#End Region

#Region "Exposicion al riesgo del plan"

    ''' <summary>
    ''' This reads the stored weighting of every activity in the round. There is no ORDER BY, so the
    ''' row order is not guaranteed.
    ''' </summary>
    Public Function ConsultarFactorExpoDeActividades(ByVal IdMonitoreoBcp As Integer) As DsActividadMonitoreo _
                     Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo.ConsultarFactorExpoDeActividades
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Each row carries idMonitoreoBcp next to the weighting. An activity whose
        ' ponderacionExpoRiesgo has not been stored yet still appears, with a NULL weighting.
        Dim sql As String = "SELECT et.idActividadCritica, " & _
                            "a.descripcionActividad, " & _
                            "et.idMonitoreoBcp, " & _
                            "et.ponderacionExpoRiesgo FROM ActividadMonitoreoBcp et, " & _
                            "ActividadCritica a" & _
                            " WHERE et.idMonitoreoBcp = @idMonitoreoBcp" & _
                            " AND et.idActividadCritica = a.idActividadCritica"


        Dim ds As New DsActividadMonitoreo
        Dim d As New DataSet

        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idMonitoreoBcp", IdMonitoreoBcp)

        db.ExecuteQuery(d, sql, CommandType.Text, params)

        ds.TblActividadMonitoreo.Merge(d.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' The category's name comes through CategoriaBcp into CategoriaRiesgo. A BCP category without
    ''' a risk category is dropped by the inner join.
    ''' </summary>
    Public Function ConsultarFactorExpoDeCategoriasVistaPorActividad(ByVal IdMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp _
                         Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo.ConsultarFactorExpoDeCategoriasVistaPorActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The table read is ExpoRiesgoCategoriaEnActividad, which is not
        ' ExpoRiesgoActividadCategoria. It is filtered by round only, and no activity column is
        ' selected, so rows for the same category from different activities cannot be told apart
        ' in the result.
        Dim sql As String = "SELECT cr.idCategoriaRiesgo, " & _
                            "cr.descripcionCategoria, " & _
                            "et.idMonitoreoBcp, " & _
                            "et.ponderacionExpoRiesgo " & _
                            "FROM ExpoRiesgoCategoriaEnActividad et, " & _
                                        "CategoriaBcp cb, " & _
                                        "CategoriaRiesgo cr" & _
                            " WHERE et.idMonitoreoBcp = @idMonitoreoBcp" & _
                                " AND et.idCategoriaBcp = cb.idCategoriaBcp" & _
                                " AND cb.idCategoriaRiesgo = cr.idCategoriaRiesgo"

        ' The rows merge into TblCategoriaMonitoreoBcp, which carries idCategoriaRiesgo, not
        ' idCategoriaBcp.
        Dim ds As New DsCategoriaMonitoreoBcp
        Dim d As New DataSet

        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idMonitoreoBcp", IdMonitoreoBcp)

        db.ExecuteQuery(d, sql, CommandType.Text, params)

        ds.TblCategoriaMonitoreoBcp.Merge(d.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' This returns up to five rounds for the activity, newest first, each with the exposure total
    ''' stored by the total or plan update. A round where no total was written yet comes back with a
    ''' NULL valorExpoRiesgo.
    ''' </summary>
    Public Function ConsultarHistoricoMonitoreosExpoRiesgoPorActividadClave(ByVal idActividadCritica As Integer) As DsHistoricoMonitoreo Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo.ConsultarHistoricoMonitoreosExpoRiesgoPorActividadClave
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' This uses the same five-most-recent rule as
        ' ConsultarHistoricoMonitoreosPorActividadClave, but reads valorExpoRiesgo instead of the
        ' protection fields.
        Dim sql As String = "SELECT TOP 5 am.idActividadMonitoreoBcp, " & _
                                            "am.idActividadCritica, " & _
                                            "am.idMonitoreoBcp, " & _
                                            "am.valorExpoRiesgo, " & _
                                            "mb.fechaMonitoreo " & _
                            "FROM MonitoreoBcp mb, " & _
                                        "ActividadMonitoreoBcp am, " & _
                                        "ActividadCritica ac " & _
                            "WHERE ac.idActividadCritica = @idActividadCritica " & _
                                "AND ac.idActividadCritica = am.idActividadCritica" & _
                                    " AND am.idMonitoreoBcp = mb.idMonitoreoBcp" & _
                            " ORDER BY  mb.fechaMonitoreo DESC"


        ' The same DsHistoricoMonitoreo type is used as in the protection history. Only
        ' idActividadMonitoreoBcp, the two ids, valorExpoRiesgo and fechaMonitoreo are filled.
        Dim ds As New DsHistoricoMonitoreo
        Dim d As New DataSet

        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)

        db.ExecuteQuery(d, sql, CommandType.Text, params)

        ds.TblHistoricoMonitoreo.Merge(d.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' This returns the stored total as a one-row dataset. The same value is written by
    ''' GuardarTotalFactorExpoRiesgoPorActividad and ActualizarExposicionRiesgosDelPlanPorActividad.
    ''' </summary>
    Public Function ConsultarTotalExpoRiesgoPorActividadEnMonitoreoActual(ByVal idActividadCritica As Integer, ByVal IdMonitoreoBcp As Integer) As DsActividadMonitoreo Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo.ConsultarTotalExpoRiesgoPorActividadEnMonitoreoActual
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' With no row for the pair, the table comes back empty, not with a 0. If the pair was
        ' inserted twice, there is one row for each.
        Dim sql As String = "SELECT valorExpoRiesgo FROM ActividadMonitoreoBcp" & _
                            " WHERE idActividadCritica = @idActividadCritica" & _
                            " AND idMonitoreoBcp = @idMonitoreoBcp"

        Dim ds As New DsActividadMonitoreo
        Dim d As New DataSet

        Dim params(1) As CmdParameter
        ' Two slots. The parameters are listed round first, while the placeholders appear activity
        ' first; each CmdParameter carries its own name.
        params(0) = New CmdParameter("@idMonitoreoBcp", IdMonitoreoBcp)
        params(1) = New CmdParameter("@idActividadCritica", idActividadCritica)

        db.ExecuteQuery(d, sql, CommandType.Text, params)

        ds.TblActividadMonitoreo.Merge(d.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeActividad adds an activity filter and reads
    ''' ExpoRiesgoReqCategoriaActividad instead. The two category totals therefore come from
    ''' different tables and scopes.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaAActividad(ByVal idCategoriaBcp As Integer, ByVal IdMonitoreoBcp As Integer) As Decimal Implements IDaoActividadMonitoreo.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' There is no activity filter here, so the sum runs over every activity in the round for
        ' this category, despite the method name. For example, two activities contributing 4 and 6
        ' to the category give 10. With no rows, the result is 0.
        Dim sql As String = "SELECT ISNULL(SUM(eta.valorExpoRiesgo),0) as valorExpoRiesgo FROM ExpoRiesgoActividadCategoria eta" & _
                            " WHERE eta.idMonitoreoBcp = @idMonitoreoBcp" & _
                            " AND eta.idCategoriaBcp = @idCategoriaBcp"


        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
        params(1) = New CmdParameter("@idMonitoreoBcp", IdMonitoreoBcp)

        ' As with the other totals, the one-row aggregate and ISNULL give a single non-null value,
        ' which is converted implicitly to Decimal.
        Return db.ExecuteScalar(sql, CommandType.Text, params)
    End Function

#End Region

#Region "Diligenciar inventario de actividades segun el BCP actual"

    ''' <summary>
    ''' The company filter is on the protection scale (pe.idEmpresa), not on the activity.
    ''' Activities appear if their protection row belongs to the company.
    ''' </summary>
    Public Function ConsultarPEActividadesSeleccionadasEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo.ConsultarPEActividadesSeleccionadasEnMonitoreoActual
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' There is no ORDER BY, so the row order is not guaranteed. Only the activity id and
        ' p.valorProteccion are selected. For example, an activity whose protection entry has
        ' valorProteccion 3 gives the row (id, 3). An activity with no row in the round is absent.
        Dim sql As String = "SELECT am.idActividadCritica, " & _
                                            "p.valorProteccion " & _
                                "FROM ActividadMonitoreoBcp am, " & _
                                            "ProtExistenteRiesgoResidualEmpresa pe, " & _
                                            "ProtExistenteRiesgoResidual p " & _
                                "WHERE pe.idEmpresa = @idEmpresa " & _
                                    "AND am.idMonitoreoBcp = @idMonitoreoBcp " & _
                                        "AND am.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " & _
                                        "AND pe.idProteccion = p.idProteccion "


        Dim ds As New DsActividadMonitoreo
        Dim d As New DataSet

        Dim params(1) As CmdParameter
        ' The round parameter is listed first here, although @idEmpresa comes first in the WHERE
        ' clause.
        params(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(1) = New CmdParameter("@idEmpresa", idEmpresa)


        db.ExecuteQuery(d, sql, CommandType.Text, params)

        ds.TblActividadMonitoreo.Merge(d.Tables(0))

        Return ds
    End Function

#End Region

#Region "Exposicion al riesgo del plan por actividad"

    ''' <summary>
    ''' This runs the same statement as GuardarTotalFactorExpoRiesgoPorActividad, with the value
    ''' named sumatoriaExpoRiesgo. Whichever of the two runs last decides the stored valorExpoRiesgo
    ''' that the ranking and history queries read.
    ''' </summary>
    Public Sub ActualizarExposicionRiesgosDelPlanPorActividad(ByVal sumatoriaExpoRiesgo As Decimal, _
                                    ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) _
                            Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo.ActualizarExposicionRiesgosDelPlanPorActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String = "UPDATE ActividadMonitoreoBcp" & _
                            " SET valorExpoRiesgo = @valorExpoRiesgo" & _
                            " WHERE idActividadCritica = @idActividadCritica" & _
                            " AND idMonitoreoBcp = @idMonitoreoBcp"

        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        ' @valorExpoRiesgo takes the sumatoriaExpoRiesgo argument, so the caller's sum is stored
        ' as is, with no rounding in this method.
        params(2) = New CmdParameter("@valorExpoRiesgo", sumatoriaExpoRiesgo)

        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' This updates the row created by InsertarProteccionExistentePorActividadEnMonitoreoActual. If
    ''' that row does not exist yet, the weighting is not stored.
    ''' </summary>
    Public Sub GuardarPonderacionExposicionRiesgosDelPlanPorActividad(ByVal ponderacionExpoRiesgo As Decimal, _
                                            ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) _
                            Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo.GuardarPonderacionExposicionRiesgosDelPlanPorActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Only ponderacionExpoRiesgo is set. valorExpoRiesgo and posicionActividad on the same row
        ' are left as they are.
        Dim sql As String = "UPDATE ActividadMonitoreoBcp" & _
                            " SET ponderacionExpoRiesgo = @ponderacionExpoRiesgo" & _
                            " WHERE idActividadCritica = @idActividadCritica" & _
                            " AND idMonitoreoBcp = @idMonitoreoBcp"

        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@ponderacionExpoRiesgo", ponderacionExpoRiesgo)

        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' The row order is the ranking order. Equal valorExpoRiesgo values come back in no fixed
    ''' order, so positions derived from this order can swap between runs.
    ''' </summary>
    Public Function ConsultarExposicionRiesgosDelPlanPorActividadDescendente(ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo _
                    Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo.ConsultarExposicionRiesgosDelPlanPorActividadDescendente
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' No activity description is joined, so each row holds only the ids and the value, and an
        ' activity missing from ActividadCritica still appears. In SQL Server, NULL totals sort
        ' last under DESC.
        Dim sql As String = "SELECT idActividadCritica, " & _
                            "idMonitoreoBcp, " & _
                            "valorExpoRiesgo " & _
                            "FROM ActividadMonitoreoBcp" & _
                            " WHERE idMonitoreoBcp = @idMonitoreoBcp" & _
                            " ORDER BY valorExpoRiesgo Desc"


        Dim ds As New DsActividadMonitoreo
        Dim d As New DataSet

        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        db.ExecuteQuery(d, sql, CommandType.Text, params)

        ' The merged rows carry idActividadCritica and valorExpoRiesgo in ranking order. Callers
        ' that number positions must keep that order and not re-sort the typed table by key.
        ds.TblActividadMonitoreo.Merge(d.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' The value passed as posicionArea is stored in posicionActividad. Like the other updates on
    ''' ActividadMonitoreoBcp, it writes nothing unless the activity's row for the round already
    ''' exists.
    ''' </summary>
    Public Sub GuardarRankingExposicionRiesgosDelPlanPorActividad(ByVal posicionArea As Integer, _
                         ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) _
                 Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo.GuardarRankingExposicionRiesgosDelPlanPorActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' posicionActividad takes whatever integer is passed. Nothing here checks that positions
        ' are unique or consecutive within the round.
        Dim sql As String = "UPDATE ActividadMonitoreoBcp" & _
                            " SET posicionActividad = @posicionActividad" & _
                            " WHERE idActividadCritica = @idActividadCritica" & _
                            " AND idMonitoreoBcp = @idMonitoreoBcp"

        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@posicionActividad", posicionArea)

        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' This returns the first column of the first matching row. It is NULL while no weighting has
    ''' been stored, and there is no row at all when the activity has no entry for the round.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoPorActividadSegunCategorias(ByVal idActividadCritica As Integer, _
                                   ByVal idMonitoreoBcp As Integer) As Decimal Implements IDaoActividadMonitoreo.ObtenerPonderacionExpoRiesgoPorActividadSegunCategorias
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' If the pair was inserted more than once, there are several matching rows, and which
        ' one's weighting is returned is not fixed. The Object result is converted implicitly to
        ' Decimal.
        Dim sql As String = "SELECT ponderacionExpoRiesgo FROM ActividadMonitoreoBcp eta" & _
                            " WHERE eta.idMonitoreoBcp = @idMonitoreoBcp" & _
                            " AND eta.idActividadCritica = @idActividadCritica"
        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        Return db.ExecuteScalar(sql, CommandType.Text, params)
    End Function

    ''' <summary>
    ''' This reads the position stored by GuardarRankingExposicionRiesgosDelPlanPorActividad. It is
    ''' NULL until a position has been written, and the result is converted implicitly to Integer.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoPorActividadSegunCategorias(ByVal idActividadCritica As Integer, _
                                                ByVal idMonitoreoBcp As Integer) As Integer Implements IDaoActividadMonitoreo.ObtenerRankingExpoRiesgoPorActividadSegunCategorias
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' This reads the same row key as the position update, so it returns the position written
        ' there for that activity and round.
        Dim sql As String = "SELECT posicionActividad FROM ActividadMonitoreoBcp eta" & _
                            " WHERE eta.idMonitoreoBcp = @idMonitoreoBcp" & _
                            " AND eta.idActividadCritica = @idActividadCritica"
        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        Return db.ExecuteScalar(sql, CommandType.Text, params)
    End Function

#End Region

#Region "Exposicion al riesgo del plan por requerimiento"

    ''' <summary>
    ''' This counts under the same four-part key used by
    ''' ActualizarFactorExpoRiesgoDeRequerimientoPorActividad.
    ''' </summary>
    Public Function ConsultarSiExisteFactorRiesgoDeRequerimientoPorActividad(ByVal factoresExposicionRiesgo As DsActividadMonitoreo.TblActividadMonitoreoRow) As Integer Implements IDaoActividadMonitoreo.ConsultarSiExisteFactorRiesgoDeRequerimientoPorActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim rta As Integer

        ' The key is four ids: activity, round, BCP category and requirement. A count above 1
        ' means the insert ran more than once for the same four ids.
        Dim Sql As String = "SELECT Count(*) " & _
                            "FROM ExpoRiesgoReqCategoriaActividad " & _
                            "WHERE idActividadCritica = @idActividadCritica" & _
                                " AND idMonitoreoBcp = @idMonitoreoBcp" & _
                                " AND idCategoriaBcp = @idCategoriaBcp" & _
                                " AND idRequerimientoBcp = @idRequerimientoBcp"

        ' All four ids are read from the typed row, so idCategoriaBcp and idRequerimientoBcp must
        ' be set on it, or the generated property throws.
        Dim params(3) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", factoresExposicionRiesgo.idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", factoresExposicionRiesgo.idMonitoreoBcp)
        params(2) = New CmdParameter("@idCategoriaBcp", factoresExposicionRiesgo.idCategoriaBcp)
        params(3) = New CmdParameter("@idRequerimientoBcp", factoresExposicionRiesgo.idRequerimientoBcp)

        rta = db.ExecuteScalar(Sql, CommandType.Text, params)

        Return rta
    End Function

    ''' <summary>
    ''' The row's valorExpoRiesgo field is stored in the valorExpoRiesgoRequerimiento column. The
    ''' statement does not check for duplicates, and a second row for the same key is counted twice
    ''' by the sums over this table.
    ''' </summary>
    Public Sub GuardarFactorExpoRiesgoDeRequerimientoPorActividad(ByVal factoresExposicionRiesgo As DsActividadMonitoreo.TblActividadMonitoreoRow) Implements IDaoActividadMonitoreo.GuardarFactorExpoRiesgoDeRequerimientoPorActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The column list includes valorExpoRiesgoRequerimiento. That name differs from the field
        ' on the typed row, so the mapping is set by the parameter name below.
        Dim sql As String = "INSERT INTO ExpoRiesgoReqCategoriaActividad (" & _
                            "idActividadCritica, " & _
                            "idMonitoreoBcp, " & _
                            "idCategoriaBcp, " & _
                            "idRequerimientoBcp, " & _
                            " valorExpoRiesgoRequerimiento) " & _
                            "VALUES(" & _
                            "@idActividadCritica, " & _
                            "@idMonitoreoBcp, " & _
                            "@idCategoriaBcp, " & _
                            "@idRequerimientoBcp, " & _
                            "@valorExpoRiesgoRequerimiento); " & _
                            "SELECT SCOPE_IDENTITY(); "

        ' Five slots. The last one carries the row's valorExpoRiesgo under the
        ' @valorExpoRiesgoRequerimiento name.
        Dim params(4) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", factoresExposicionRiesgo.idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", factoresExposicionRiesgo.idMonitoreoBcp)
        params(2) = New CmdParameter("@idCategoriaBcp", factoresExposicionRiesgo.idCategoriaBcp)
        params(3) = New CmdParameter("@idRequerimientoBcp", factoresExposicionRiesgo.idRequerimientoBcp)
        params(4) = New CmdParameter("@valorExpoRiesgoRequerimiento", factoresExposicionRiesgo.valorExpoRiesgo)

        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' This writes the row's valorExpoRiesgo into valorExpoRiesgoRequerimiento for every row with
    ''' the four ids. That is the same mapping as the insert, so one typed-row field feeds both.
    ''' </summary>
    Public Sub ActualizarFactorExpoRiesgoDeRequerimientoPorActividad(ByVal factoresExposicionRiesgo As DsActividadMonitoreo.TblActividadMonitoreoRow) Implements IDaoActividadMonitoreo.ActualizarFactorExpoRiesgoDeRequerimientoPorActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String = "UPDATE ExpoRiesgoReqCategoriaActividad " & _
                            "SET valorExpoRiesgoRequerimiento = @valorExpoRiesgoRequerimiento " & _
                            "WHERE idMonitoreoBcp = @idMonitoreoBcp AND idActividadCritica = @idActividadCritica AND idCategoriaBcp = @idCategoriaBcp AND idRequerimientoBcp = @idRequerimientoBcp"

        ' The parameters are listed in a different order from the placeholders in the statement.
        ' Each one is named, and the names match the SET and WHERE placeholders.
        Dim params(4) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", factoresExposicionRiesgo.idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", factoresExposicionRiesgo.idMonitoreoBcp)
        params(2) = New CmdParameter("@idCategoriaBcp", factoresExposicionRiesgo.idCategoriaBcp)
        params(3) = New CmdParameter("@valorExpoRiesgoRequerimiento", factoresExposicionRiesgo.valorExpoRiesgo)
        params(4) = New CmdParameter("@idRequerimientoBcp", factoresExposicionRiesgo.idRequerimientoBcp)

        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' This reads ExpoRiesgoReqCategoriaActividad, the per-requirement rows written by the
    ''' requirement insert and update. Its sum for one category and activity is the kind of value
    ''' the category-level methods below take as sumatoriaExpoRiesgo.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeActividad(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, _
                                ByVal idActividadCritica As Integer) As Decimal Implements IDaoActividadMonitoreo.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' This sums across the requirements of one category for one activity and round. A category
        ' with no requirement rows gives 0.
        Dim sql As String = "SELECT ISNULL(SUM(eta.valorExpoRiesgoRequerimiento),0) as valorExpoRiesgo FROM ExpoRiesgoReqCategoriaActividad eta" & _
                            " WHERE eta.idMonitoreoBcp = @idMonitoreoBcp" & _
                            " AND eta.idCategoriaBcp = @idCategoriaBcp" & _
                            " AND eta.idActividadCritica = @idActividadCritica"


        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@idActividadCritica", idActividadCritica)

        ' The one-row aggregate with ISNULL gives a non-null value, converted implicitly to
        ' Decimal.
        Return db.ExecuteScalar(sql, CommandType.Text, params)
    End Function

    Public Function ContarCategoriaEnTablaExpoRiesgoReqCategoriaActividad(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, _
                              ByVal idActividadCritica As Integer) As Integer Implements IDaoActividadMonitoreo.ContarCategoriaEnTablaExpoRiesgoReqCategoriaActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' This counts rows in ExpoRiesgoReqCategoriaEnActividad, not
        ' ExpoRiesgoReqCategoriaActividad. It checks the same three-part key that
        ' GuardarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeActividad inserts and
        ' ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeActividad updates.
        Dim sql As String = "SELECT Count(*) " & _
                                "FROM ExpoRiesgoReqCategoriaEnActividad " & _
                                "WHERE idActividadCritica = @idActividadCritica" & _
                                " AND idMonitoreoBcp = @idMonitoreoBcp" & _
                                " AND idCategoriaBcp = @idCategoriaBcp"

        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)

        ' The COUNT(*) result is returned directly through the Integer return type. A value above
        ' 1 means the category insert ran more than once for the key.
        Return db.ExecuteScalar(sql, CommandType.Text, params)
    End Function

    ''' <summary>
    ''' This inserts the category total for the activity and round into
    ''' ExpoRiesgoReqCategoriaEnActividad. ContarCategoriaEnTablaExpoRiesgoReqCategoriaActividad
    ''' counts under the same key.
    ''' </summary>
    Public Sub GuardarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeActividad(ByVal sumatoriaExpoRiesgo As Decimal, _
                    ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) _
                   Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo.GuardarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)


        ' There is no check for an existing row. A second call with the same three ids adds a
        ' second row, and ContarCategoriaEnTablaExpoRiesgoReqCategoriaActividad then returns 2.
        Dim sql As String = "INSERT INTO ExpoRiesgoReqCategoriaEnActividad (" & _
                            "idActividadCritica, " & _
                            "idMonitoreoBcp, " & _
                            "idCategoriaBcp, " & _
                            "sumatoriaExpoRiesgo) " & _
                            "VALUES(" & _
                            "@idActividadCritica, " & _
                            "@idMonitoreoBcp, " & _
                            "@idCategoriaBcp, " & _
                            "@sumatoriaExpoRiesgo); " & _
                            "SELECT SCOPE_IDENTITY(); "

        Dim params(3) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
        params(3) = New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo)

        'Guarda la sumatoria 
        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' This changes sumatoriaExpoRiesgo on every ExpoRiesgoReqCategoriaEnActividad row with the
    ''' three ids. With no such row, nothing is written, so the insert has to come first for a new
    ''' key.
    ''' </summary>
    Public Sub ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeActividad(ByVal sumatoriaExpoRiesgo As Decimal, _
                                        ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) _
                            Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo.ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String = "UPDATE ExpoRiesgoReqCategoriaEnActividad" & _
                              " SET sumatoriaExpoRiesgo = @sumatoriaExpoRiesgo" & _
                              " WHERE idActividadCritica = @idActividadCritica" & _
                              " AND idMonitoreoBcp = @idMonitoreoBcp" & _
                              " AND idCategoriaBcp = @idCategoriaBcp"

        ' Four slots. The sum is listed before the category id, but each parameter is tied to its
        ' placeholder by name.
        Dim params(3) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo)
        params(3) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)

        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' DISTINCT is needed because the compliance guide holds several answers per requirement. Each
    ''' requirement answered for the activity and round is listed once.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosAActividad(ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As DsRequerimientoBcp Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo.ConsultarRequerimientosAsociadosAActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String = "SELECT DISTINCT gc.idRequerimientoBcp, " & _
                                "r.descripcionRequerimiento " & _
                            "FROM GuiaCumplimientoRequerimiento gc, " & _
                                        "RequerimientoBcp r " & _
                            "WHERE gc.idActividadCritica = @idActividadCritica" & _
                                " AND gc.idMonitoreoBcp = @idMonitoreoBcp" & _
                                " AND gc.idRequerimientoBcp = r.idRequerimientoBcp" & _
                            " ORDER BY gc.idRequerimientoBcp"


        ' Only idRequerimientoBcp and descripcionRequerimiento are filled in TblRequerimientoBcp.
        ' A requirement whose id has no RequerimientoBcp row is dropped by the join.
        Dim ds As New DsRequerimientoBcp
        Dim d As New DataSet

        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        db.ExecuteQuery(d, sql, CommandType.Text, params)

        ds.TblRequerimientoBcp.Merge(d.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' This sums over all categories of one requirement, while
    ''' ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeActividad sums over all requirements of one
    ''' category. Both read the same ExpoRiesgoReqCategoriaActividad rows, cut along different keys.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoPorReqDeActividadSegunCategoria(ByVal idRequerimientoBcp As Integer, _
                     ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Decimal Implements IDaoActividadMonitoreo.ObtenerTotalExpoRiesgoPorReqDeActividadSegunCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' This sums one requirement's values across all its categories for the activity and round.
        ' For example, 3.5 under one category and 2 under another give 5.5. No rows gives 0.
        Dim sql As String = "SELECT ISNULL(SUM(eta.valorExpoRiesgoRequerimiento),0) as valorExpoRiesgo FROM ExpoRiesgoReqCategoriaActividad eta" & _
                            " WHERE eta.idMonitoreoBcp = @idMonitoreoBcp" & _
                            " AND eta.idRequerimientoBcp = @idRequerimientoBcp" & _
                            " AND eta.idActividadCritica = @idActividadCritica"


        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@idActividadCritica", idActividadCritica)

        Return db.ExecuteScalar(sql, CommandType.Text, params)
    End Function

    ''' <summary>
    ''' This counts under the key shared by the insert, update, weighting and position methods on
    ''' ExpoRiesgoReqActividad.
    ''' </summary>
    Public Function ContarRequerimientoEnTablaExpoRiesgoReqActividad(ByVal idMonitoreoBcp As Integer, _
                        ByVal idActividadCritica As Integer, ByVal idRequerimientoBcp As Integer) As Integer _
                        Implements IDaoActividadMonitoreo.ContarRequerimientoEnTablaExpoRiesgoReqActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The key is activity, round and requirement, with no category. That is because
        ' ExpoRiesgoReqActividad holds one total per requirement, across all its categories.
        Dim sql As String = "SELECT Count(*) FROM ExpoRiesgoReqActividad" & _
                            " WHERE idActividadCritica = @idActividadCritica" & _
                            " AND idMonitoreoBcp = @idMonitoreoBcp" & _
                            " AND idRequerimientoBcp = @idRequerimientoBcp"


        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)

        Return db.ExecuteScalar(sql, CommandType.Text, params)
    End Function


    ''' <summary>
    ''' The weighting and position for the requirement are stored later by updates on this row. If
    ''' this insert has not happened, they are not stored.
    ''' </summary>
    Public Sub GuardarExposicionRiesgosDelPlanPorRequerimientoAsociadoAActividad(ByVal sumatoriaExpoRiesgo As Decimal, _
                             ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) _
                        Implements IDaoActividadMonitoreo.GuardarExposicionRiesgosDelPlanPorRequerimientoAsociadoAActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' There is no duplicate check. A second call for the same key adds another row, which then
        ' appears twice in the descending list and takes two positions.
        Dim sql As String = "INSERT INTO ExpoRiesgoReqActividad (" & _
                            "idActividadCritica, " & _
                            "idMonitoreoBcp, " & _
                            "idRequerimientoBcp, " & _
                            "sumatoriaExpoRiesgo) " & _
                            "VALUES(" & _
                            "@idActividadCritica, " & _
                            "@idMonitoreoBcp, " & _
                            "@idRequerimientoBcp, " & _
                            "@sumatoriaExpoRiesgo); " & _
                            "SELECT SCOPE_IDENTITY(); "

        Dim params(3) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
        params(3) = New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo)

        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    Public Sub ActualizarExposicionRiesgosDelPlanPorRequerimientoAsociadoAActividad(ByVal sumatoriaExpoRiesgo As Decimal, _
                            ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, _
                            ByVal idActividadCritica As Integer) _
                            Implements IDaoActividadMonitoreo.ActualizarExposicionRiesgosDelPlanPorRequerimientoAsociadoAActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Only sumatoriaExpoRiesgo changes. Any weighting or position already stored on the row is
        ' kept, so they may no longer match the new sum until they are written again.
        Dim sql As String = "UPDATE ExpoRiesgoReqActividad" & _
                            " SET sumatoriaExpoRiesgo = @sumatoriaExpoRiesgo" & _
                            " WHERE idActividadCritica = @idActividadCritica" & _
                            " AND idMonitoreoBcp = @idMonitoreoBcp" & _
                            " AND idRequerimientoBcp = @idRequerimientoBcp"

        Dim params(3) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo)
        params(3) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)

        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' The same three ids give the same number as
    ''' ObtenerTotalExpoRiesgoPorReqDeActividadSegunCategoria, because both read the same rows with
    ''' the same filters.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoPorRequerimientoDeActividadSegunCategorias(ByVal idRequerimientoBcp As Integer, _
                                    ByVal idMonitoreoBcp As Integer, _
                                    ByVal idActividadCritica As Integer) As Decimal _
                        Implements IDaoActividadMonitoreo.ObtenerTotalExpoRiesgoPorRequerimientoDeActividadSegunCategorias
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' This uses the same statement and filters as
        ' ObtenerTotalExpoRiesgoPorReqDeActividadSegunCategoria: the requirement's total across
        ' categories. Changing one without the other makes the two disagree.
        Dim sql As String = "SELECT ISNULL(SUM(eta.valorExpoRiesgoRequerimiento),0) as valorExpoRiesgo FROM ExpoRiesgoReqCategoriaActividad eta" & _
                                " WHERE eta.idMonitoreoBcp = @idMonitoreoBcp" & _
                                " AND eta.idRequerimientoBcp = @idRequerimientoBcp" & _
                                " AND eta.idActividadCritica = @idActividadCritica"


        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@idActividadCritica", idActividadCritica)

        Return db.ExecuteScalar(sql, CommandType.Text, params)
    End Function

    ''' <summary>
    ''' This only changes an existing ExpoRiesgoReqActividad row; nothing is written if
    ''' GuardarExposicionRiesgosDelPlanPorRequerimientoAsociadoAActividad has not run for this key.
    ''' </summary>
    Public Sub GuardarPonderacionExposicionRiesgosDelPlanPorActividadAndRequerimiento(ByVal ponderacionExpoRiesgo As Decimal, _
                                ByVal idRequerimientoBcp As Integer, _
                                ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) _
                        Implements IDaoActividadMonitoreo.GuardarPonderacionExposicionRiesgosDelPlanPorActividadAndRequerimiento
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' ponderacionExpoRiesgo is set on every row with the three ids, and the sum and position
        ' columns are left unchanged.
        Dim sql As String = "UPDATE ExpoRiesgoReqActividad" & _
                            " SET ponderacionExpoRiesgo = @ponderacionExpoRiesgo" & _
                            " WHERE idActividadCritica = @idActividadCritica" & _
                            " AND idMonitoreoBcp = @idMonitoreoBcp" & _
                            " AND idRequerimientoBcp = @idRequerimientoBcp"

        Dim params(3) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@ponderacionExpoRiesgo", ponderacionExpoRiesgo)
        params(3) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)

        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' The row order is the ranking order for the activity's requirements. Ties in
    ''' sumatoriaExpoRiesgo come back in no fixed order.
    ''' </summary>
    Public Function ConsultarExposicionRiesgosDelPlanPorRequerimientoDeActividadDescendente(ByVal idMonitoreoBcp As Integer, _
                                ByVal idActividadCritica As Integer) As DsRequerimientoBcp _
                    Implements IDaoActividadMonitoreo.ConsultarExposicionRiesgosDelPlanPorRequerimientoDeActividadDescendente
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Each row holds the requirement id, the round and the total, without a description. In
        ' SQL Server, NULL totals sort last under DESC. For example, sums 9, 4 and NULL come back
        ' in that order.
        Dim sql As String = "SELECT idRequerimientoBcp, " & _
                            "idMonitoreoBcp, " & _
                            "sumatoriaExpoRiesgo " & _
                            "FROM ExpoRiesgoReqActividad" & _
                            " WHERE idMonitoreoBcp = @idMonitoreoBcp" & _
                            " AND idActividadCritica = @idActividadCritica" & _
                            " ORDER BY sumatoriaExpoRiesgo Desc"

        Dim ds As New DsRequerimientoBcp
        Dim d As New DataSet

        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(1) = New CmdParameter("@idActividadCritica", idActividadCritica)

        db.ExecuteQuery(d, sql, CommandType.Text, params)

        ' The rows merge into TblRequerimientoBcp in ranking order. The caller reads positions
        ' from the row index, so the typed table must not be re-sorted first.
        ds.TblRequerimientoBcp.Merge(d.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Like the weighting update, this writes nothing unless the requirement's row for the activity
    ''' and round already exists.
    ''' </summary>
    Public Sub GuardarRankingExposicionRiesgosDelPlanPorReqDeActividad(ByVal posicionRequerimiento As Integer, _
                         ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) _
                                        Implements IDaoActividadMonitoreo.GuardarRankingExposicionRiesgosDelPlanPorReqDeActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)


        ' posicionRequerimiento takes the integer as given. Nothing here keeps positions unique
        ' among the activity's requirements in the round.
        Dim sql As String = "UPDATE ExpoRiesgoReqActividad" & _
                            " SET posicionRequerimiento = @posicionRequerimiento" & _
                            " WHERE idActividadCritica = @idActividadCritica" & _
                            " AND idMonitoreoBcp = @idMonitoreoBcp" & _
                            " AND idRequerimientoBcp = @idRequerimientoBcp"

        Dim params(3) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@posicionRequerimiento", posicionRequerimiento)
        params(3) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)

        db.ExecuteCommand(sql, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' This returns the stored value for one requirement in one category, for the activity and
    ''' round. No matching row gives an empty table, and a duplicated insert gives one row for each
    ''' copy.
    ''' </summary>
    Public Function ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorActividad(ByVal idRequerimientoBcp As Integer, _
                                          ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, _
                                          ByVal idActividadCritica As Integer) As DsActividadMonitoreo _
                  Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo.ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorActividad
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The alias valorExpoRiesgo lets the value merge into the matching column of
        ' TblActividadMonitoreo.
        Dim sql As String = "SELECT valorExpoRiesgoRequerimiento as valorExpoRiesgo FROM ExpoRiesgoReqCategoriaActividad" & _
                            " WHERE idMonitoreoBcp = @idMonitoreoBcp" & _
                            " AND idActividadCritica = @idActividadCritica" & _
                            " AND idRequerimientoBcp = @idRequerimientoBcp" & _
                            " AND idCategoriaBcp = @idCategoriaBcp "

        ' The merged row fills only valorExpoRiesgo in TblActividadMonitoreo; the four ids are not
        ' selected and stay unset.
        Dim ds As New DsActividadMonitoreo
        Dim d As New DataSet

        Dim params(3) As CmdParameter
        params(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(1) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(2) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
        params(3) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)

        db.ExecuteQuery(d, sql, CommandType.Text, params)

        ds.TblActividadMonitoreo.Merge(d.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' This is NULL until GuardarPonderacionExposicionRiesgosDelPlanPorActividadAndRequerimiento
    ''' has run for the key.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoDeReqAsociadoActividadSegunCategorias(ByVal idRequerimiento As Integer, _
                                                       ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Decimal _
                                                Implements IDaoActividadMonitoreo.ObtenerPonderacionExpoRiesgoDeReqAsociadoActividadSegunCategorias
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' There can be several matching rows if the requirement insert ran more than once. Which
        ' row's weighting comes back is then not fixed. The Object is converted implicitly to
        ' Decimal.
        Dim sql As String = "SELECT ponderacionExpoRiesgo FROM ExpoRiesgoReqActividad eta" & _
                            " WHERE eta.idMonitoreoBcp = @idMonitoreoBcp" & _
                            " AND eta.idActividadCritica = @idActividadCritica" & _
                            " AND idRequerimientoBcp = @idRequerimientoBcp"
        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@idRequerimientoBcp", idRequerimiento)

        Return db.ExecuteScalar(sql, CommandType.Text, params)
    End Function

    ''' <summary>
    ''' This is NULL until GuardarRankingExposicionRiesgosDelPlanPorReqDeActividad has run for the
    ''' key. The result is converted implicitly to Integer.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoDeReqAsociadoActividadSegunCategorias(ByVal idRequerimientoBcp As Integer, _
                                                        ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Integer _
                                                 Implements IDaoActividadMonitoreo.ObtenerRankingExpoRiesgoDeReqAsociadoActividadSegunCategorias
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The key is the same three ids that the position update uses. The value read is exactly
        ' the integer that GuardarRankingExposicionRiesgosDelPlanPorReqDeActividad stored.
        Dim sql As String = "SELECT posicionRequerimiento FROM ExpoRiesgoReqActividad eta" & _
                            " WHERE eta.idMonitoreoBcp = @idMonitoreoBcp" & _
                            " AND eta.idActividadCritica = @idActividadCritica" & _
                            " AND idRequerimientoBcp = @idRequerimientoBcp"
        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        params(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        params(2) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)

        Return db.ExecuteScalar(sql, CommandType.Text, params)
    End Function

#End Region

End Class
End Namespace
