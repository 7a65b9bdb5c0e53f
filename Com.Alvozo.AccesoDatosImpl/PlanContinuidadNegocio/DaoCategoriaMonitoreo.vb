Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Namespace PlanContinuidadNegocio
''' <summary>
''' Each method runs a single SQL statement with named parameters. Query results are merged into
''' typed datasets, and scalar reads are converted implicitly to the declared return type. The
''' totals tables ExpoRiesgoCategoriaEnTipoArea, ExpoRiesgoCategoriaEnArea and
''' ExpoRiesgoCategoriaEnActividad are filled by an insert, then a weighting update, then a position
''' update. The ExpoRiesgoReq tables are only read and updated here.
''' </summary>
Public Class DaoCategoriaMonitoreo
    Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo

    ''' <summary>
    ''' Serves as the SQL Server data access for risk categories within a monitoring. It covers
    ''' which categories are selected, their existing-protection and residual-risk values,
    ''' compliance, monitoring history and exposure totals. The class keeps no fields. Every method
    ''' builds one SQL text, runs it through an IDataBase taken from the locator or passed in by the
    ''' caller, and returns a new typed dataset, a scalar or nothing. Rows in CategoriaMonitoreoBcp
    ''' and in the three totals tables are found by category and monitoring, so the Contar methods
    ''' tell a caller whether the insert or the update writer applies to a pair. The descending
    ''' queries and the Obtener readers then return the stored sums, weightings and positions.
    ''' </summary>
    Public Function ConsultarCategoriasSeleccionadasParaMonitoreo(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsCategoriaBcp Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarCategoriasSeleccionadasParaMonitoreo
        ' Methods without a db parameter ask the locator for their IDataBase on every call.
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' A category is reached along one chain. An area of the company is listed in
        ' AreaMonitoreoBcp for the monitoring, an ActividadArea row puts a critical activity in
        ' that area, an ActividadRequerimiento row ties the activity to a requirement, and a
        ' RequerimientoCategoria row ties the requirement to the category. A category of the
        ' selected model whose requirements touch no activity of a monitored area is left out.
        Dim sql As String
        ' DISTINCT is needed because a category is reached once for every monitored area, activity
        ' and requirement that links to it. ModRiesgo is joined through the company and the
        ' category's model, so only categories of a model with seleccionBcp = 1 come back, ordered
        ' by risk category id.
        sql = "SELECT DISTINCT m.nombreModalidad, c.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria " & _
              "FROM RequerimientoCategoria rc, RequerimientoBcp r, AreaMonitoreoBcp am,  AreaOrganizacional ao, " & _
              "ActividadArea aa, ActividadRequerimiento ar, CategoriaBcp c, ActividadCritica ac, CategoriaRiesgo cr, " & _
              "ModRiesgo m " & _
              "WHERE ao.idEmpresa = @idEmpresa " & _
              "AND am.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND am.idArea = ao.idArea " & _
              "AND r.idRequerimientoBcp = rc.idRequerimientoBcp " & _
              "AND rc.idCategoriaBcp = c.idCategoriaBcp " & _
              "AND r.idRequerimientoBcp = ar.idRequerimientoBcp " & _
              "AND ar.idActividadCritica = aa.idActividadCritica " & _
              "AND aa.idArea = ao.idArea " & _
              "AND ac.idActividadCritica = aa.idActividadCritica " & _
              "AND aa.idActividadCritica = ar.idActividadCritica " & _
              "AND c.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
              "AND ao.idEmpresa = m.idEmpresa " & _
              " AND m.seleccionBcp = 1 " & _
              "AND m.idModRiesgo = cr.idModRiesgo " & _
              "ORDER By cr.idCategoriaRiesgo ASC"

        ' A new typed dataset is built on every call, so callers share nothing and an empty result
        ' comes back as an empty table rather than Nothing.
        Dim ds As New DsCategoriaBcp()
        ' The raw rows go into this untyped dataset first. The merge below reads its Tables(0), so
        ' it relies on ExecuteQuery placing the result of this single SELECT as the first table.
        Dim dsCat = New DataSet()
        ' The two CmdParameter names match the @idEmpresa and @idMonitoreoBcp placeholders in the
        ' SQL text exactly. If one side is renamed and not the other, a placeholder stays
        ' undeclared and SQL Server rejects the statement.
        db.ExecuteQuery(dsCat, sql, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))

        ' DataTable.Merge matches columns by name, so the aliases in the SELECT have to equal the
        ' column names of the typed table. With the default MissingSchemaAction.Add, a result
        ' column the typed table lacks is added rather than rejected. A misspelt alias therefore
        ' yields an extra column and leaves the intended one empty. The same holds for every Merge
        ' in this class.
        ds.TblCategoriaBcp.Merge(dsCat.Tables(0))

        ' TblCategoriaBcp holds one row for each distinct combination of modality name, category
        ' ids and description. A category that belongs to two models with the flag set can
        ' therefore appear once under each modality name.
        Return ds


    End Function

    ''' <summary>
    ''' The average runs over the rows the joins produce. An activity-office value reached through
    ''' several requirements of this category therefore counts once per requirement. Example:
    ''' activity A at 80 reached through two requirements and activity B at 50 reached through one
    ''' give (80 + 80 + 50) / 3 = 70. Like the other methods that take db, this runs on the caller's
    ''' IDataBase rather than one from the locator.
    ''' </summary>
    Public Function CalcularValorPromedioDeProteccionExistentePorCategoriaEnMonitoreo(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal db As AccesoDatos.IDataBase) As LogicaNegocio.DsCategoriaMonitoreoBcp Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.CalcularValorPromedioDeProteccionExistentePorCategoriaEnMonitoreo

        ' Rows are selected along this chain. An office is listed in OficinaMonitoreoBcp for the
        ' monitoring, an ActividadOficina row holds that office's value for a critical activity,
        ' and the activity is linked through ActividadRequerimiento to a requirement of the
        ' category. The averaged value is ActividadOficina.proteccionExistenteMonitoreo, which
        ' exists once per office and activity. So an activity carried by two monitored offices
        ' adds two values even when it is reached through a single requirement.
        Dim sqlConsulta As String = ""

        ' CONVERT to FLOAT before AVG keeps the fraction when the column is an integer type,
        ' because SQL Server AVG over integers returns an integer. ROUND to two places then turns
        ' 66.666 into 66.67. With no matching rows, AVG yields NULL, so the single result row
        ' holds NULL rather than zero.
        sqlConsulta = "SELECT ROUND(AVG(CONVERT(FLOAT, ao.proteccionExistenteMonitoreo)),2) as proteccionExistente " & _
                      "FROM ActividadCritica ac, ActividadOficina ao, OficinaMonitoreoBcp om, ActividadRequerimiento ar, " & _
                      "RequerimientoCategoria rc, RequerimientoBcp r, CategoriaBcp cb " & _
                      "WHERE cb.idCategoriaBcp = @idCategoriaBcp " & _
                      "AND om.idMonitoreoBcp = @idMonitoreoBcp " & _
                      "AND om.idOficina = ao.idOficina " & _
                      "AND ao.idActividadCritica = ac.idActividadCritica " & _
                      "AND r.idRequerimientoBcp = rc.idRequerimientoBcp " & _
                      "AND rc.idRequerimientoBcp = ar.idRequerimientoBcp " & _
                      "AND ar.idActividadCritica = ao.idActividadCritica " & _
                      "AND rc.idCategoriaBcp = cb.idCategoriaBcp"

        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsProtExis = New DataSet()
        db.ExecuteQuery(dsProtExis, sqlConsulta, CommandType.Text, _
                         New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                         New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))

        ' An aggregate without GROUP BY always returns exactly one row. The merged table therefore
        ' has one row even when nothing matches, and a caller has to test that row's
        ' proteccionExistente for DBNull; counting rows tells nothing.
        ds.TblCategoriaMonitoreoBcp.Merge(dsProtExis.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Counts the CategoriaMonitoreoBcp rows for the pair using the caller's IDataBase. The insert
    ''' and the update that follow use the caller's IDataBase as well, so the count, the choice of
    ''' writer and the write all run on the one object the caller passes in.
    ''' </summary>
    Public Function ContarCategoriaAndMonitoreoEnCategoriaMonitoreoBcp(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal db As AccesoDatos.IDataBase) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ContarCategoriaAndMonitoreoEnCategoriaMonitoreoBcp

        ' A result of 0 means the updates keyed on this pair would change nothing. A result above
        ' 1 means those updates change every matching row at once.
        Dim sql As String = "SELECT COUNT(*) FROM CategoriaMonitoreoBcp " & _
                            "WHERE idCategoriaBcp = @idCategoriaBcp AND idMonitoreoBcp = @idMonitoreoBcp"
        ' COUNT(*) always returns a number, 0 when no row matches and never NULL, so the implicit
        ' conversion of the returned object to Integer always has a value to convert.
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))
    End Function

    ''' <summary>
    ''' Adds one CategoriaMonitoreoBcp row built from five values of the typed row and returns the
    ''' new identity boxed in the Object result. By default, a generated typed-row property throws
    ''' StrongTypingException when its column holds DBNull. So all five columns normally have to be
    ''' set on the row before this call, or the error occurs before any SQL is sent.
    ''' </summary>
    Public Function InsertarProteccionExistentePorCategoriaEnMonitoreoActual(ByVal categoriaMonitoreo As LogicaNegocio.DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow, db As AccesoDatos.IDataBase) As Object Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.InsertarProteccionExistentePorCategoriaEnMonitoreoActual

        ' The variable is declared Integer while the function returns Object. The caller therefore
        ' receives a boxed Integer, not the numeric type that SCOPE_IDENTITY produces, and casts
        ' or comparisons on the result have to expect Integer.
        Dim idCategoriaMonitoreoBcp As Integer

        ' Nothing checks for an existing row here.
        ' ContarCategoriaAndMonitoreoEnCategoriaMonitoreoBcp tells whether the category already
        ' has a row in this monitoring.
        Dim sqlInsertar As String = "INSERT INTO CategoriaMonitoreoBcp (" & _
                                    "	idCategoriaBcp," & _
                                    "	idMonitoreoBcp," & _
                                    "	idProteccionEmpresaMonitoreo," & _
                                    " proteccionExistenteMonitoreo," & _
                                    " riesgoResidualMonitoreo" & _
                                    ") " & _
                                    "VALUES(" & _
                                    "	@idCategoriaBcp," & _
                                    "	@idMonitoreoBcp," & _
                                    "	@idProteccionEmpresaMonitoreo," & _
                                    " @proteccionExistenteMonitoreo," & _
                                    " @riesgoResidualMonitoreo" & _
                                    "); SELECT SCOPE_IDENTITY();"

        ' SCOPE_IDENTITY runs in the same batch as the INSERT. It returns the identity this insert
        ' generated, not one produced by a trigger or by another session. Its numeric value is
        ' converted implicitly to Integer on assignment.
        idCategoriaMonitoreoBcp = db.ExecuteScalar(sqlInsertar, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", categoriaMonitoreo.idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", categoriaMonitoreo.idMonitoreoBcp), _
                                New CmdParameter("@idProteccionEmpresaMonitoreo", categoriaMonitoreo.idProteccionEmpresaMonitoreo), _
                                New CmdParameter("@proteccionExistenteMonitoreo", categoriaMonitoreo.proteccionExistenteMonitoreo), _
                                New CmdParameter("@riesgoResidualMonitoreo", categoriaMonitoreo.riesgoResidualMonitoreo))

        ' The boxed Integer returned here is the key of the new row. The update below returns
        ' idCategoriaBcp instead, so a caller that stores this result has to know which writer
        ' produced it.
        Return idCategoriaMonitoreoBcp
    End Function

    ''' <summary>
    ''' Rewrites the three protection columns of the pair's existing row from the typed row. The
    ''' row's idCategoriaMonitoreoBcp is never read, so any row with idCategoriaBcp and
    ''' idMonitoreoBcp set will do, including one that was never loaded from the table.
    ''' </summary>
    Public Function ActualizarProteccionExistentePorCategoriaEnMonitoreoActual(ByVal categoriaMonitoreo As LogicaNegocio.DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow, db As AccesoDatos.IDataBase) As Object Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ActualizarProteccionExistentePorCategoriaEnMonitoreoActual

        ' The row is found by category and monitoring, not by idCategoriaMonitoreoBcp. If the pair
        ' has no row, nothing is written; if it has several, all get the same values.
        Dim sqlInsertar As String = "UPDATE CategoriaMonitoreoBcp SET " & _
                                    "idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo, " & _
                                    "proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo, " & _
                                    "riesgoResidualMonitoreo = @riesgoResidualMonitoreo " & _
                                    "WHERE idCategoriaBcp = @idCategoriaBcp " & _
                                    "AND idMonitoreoBcp = @idMonitoreoBcp"

        ' The result of ExecuteCommand is not used, so the number of changed rows never reaches
        ' the caller. A pair with no row looks exactly like a successful update.
        db.ExecuteCommand(sqlInsertar, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", categoriaMonitoreo.idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", categoriaMonitoreo.idMonitoreoBcp), _
                                New CmdParameter("@idProteccionEmpresaMonitoreo", categoriaMonitoreo.idProteccionEmpresaMonitoreo), _
                                New CmdParameter("@proteccionExistenteMonitoreo", categoriaMonitoreo.proteccionExistenteMonitoreo), _
                                New CmdParameter("@riesgoResidualMonitoreo", categoriaMonitoreo.riesgoResidualMonitoreo))

        ' Returns the category id that was passed in, whether or not any row matched. The insert
        ' above returns the new row's identity instead, so the two results are not
        ' interchangeable.
        Return categoriaMonitoreo.idCategoriaBcp
    End Function

    ''' <summary>
    ''' Lists, for one company and monitoring, each category with a stored protection row: its raw
    ''' percentages, the display strings built from the company's protection setting, and its level.
    ''' The company is matched on CategoriaRiesgo.idEmpresa. ModRiesgo is reached only through the
    ''' category's model, so the company filter and the model filter act on different tables,
    ''' ordered by risk category id.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeCategoriasEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarProteccionExtenteDeCategoriasEnMonitoreoActual
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' The display columns come through this chain. The stored idProteccionEmpresaMonitoreo
        ' selects a ProtExistenteRiesgoResidualEmpresa row. That row holds one description id for
        ' the existing-protection label, one for the residual-risk label, and a
        ' ProtExistenteRiesgoResidual value. The value's NivelRiesgo row supplies the color and,
        ' through a third DescripcionModificada alias, the level label. The same
        ' DescripcionModificada table is joined three times, as dpe, drr and dn, one for each
        ' label.
        Dim sql As String
        ' Both display strings start with the same p.valorProteccion and differ only in the label.
        ' protExistente takes dpe.texto and riesResidual takes drr.texto; value 3 with label X
        ' gives "3-X". In SQL Server, + with a NULL operand yields NULL, so a missing label
        ' empties the whole string. All joins are inner, so a category whose
        ' idProteccionEmpresaMonitoreo lacks a matching protection, description or level row is
        ' left out.
        sql = "SELECT cb.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria, cm.proteccionExistenteMonitoreo as porcentajePE, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ dpe.texto) as protExistente, " & _
            "cm.riesgoResidualMonitoreo as porcentajeRR, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ drr.texto) as riesResidual, dn.texto as nivel, n.colorNivel " & _
            "FROM CategoriaRiesgo cr, CategoriaMonitoreoBcp cm, CategoriaBcp cb, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, DescripcionModificada dpe, " & _
            "DescripcionModificada drr, NivelRiesgo n, DescripcionModificada dn, ModRiesgo m WHERE cr.idEmpresa = @idEmpresa AND cm.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND cm.idCategoriaBcp = cb.idCategoriaBcp " & _
            "AND cb.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
            "AND cm.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " & _
            "AND pe.idDescripcionPE = dpe.idDescripcion " & _
            "AND pe.idProteccion = p.idProteccion " & _
            "AND pe.idDescripcionRR = drr.idDescripcion " & _
            "AND p.idNivel = n.idNivel " & _
            "AND n.idDescripcion = dn.idDescripcion " & _
            "AND m.seleccionBcp = 1 " & _
            "AND m.idModRiesgo = cr.idModRiesgo ORDER BY cr.idCategoriaRiesgo"

        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsCategoriaMonitoreo = New DataSet()

        db.ExecuteQuery(dsCategoriaMonitoreo, sql, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))

        ' The merged rows carry porcentajePE, protExistente, porcentajeRR, riesResidual, nivel and
        ' colorNivel under their aliases. Other readers of TblCategoriaMonitoreoBcp fill other
        ' columns of the same typed table, so the columns a caller can read depend on which query
        ' filled it.
        ds.TblCategoriaMonitoreoBcp.Merge(dsCategoriaMonitoreo.Tables(0))

        Return ds

    End Function

    ''' <summary>
    ''' Example: category C has requirements R1 and R2. R1 is linked to activities A and B, and R2
    ''' is linked to B. If A and B both have ActividadMonitoreoBcp rows in monitoring M, and C has
    ''' its CategoriaMonitoreoBcp row in M, the result is the rows A and B. The count is 2, not 3,
    ''' even though B is reached twice.
    ''' </summary>
    Public Function ContarNumeroDeActividadesAsociadasPorCategoria(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ContarNumeroDeActividadesAsociadasPorCategoria
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Returns distinct activity ids, not a number; the count is the number of rows. An
        ' activity is listed only if it has an ActividadMonitoreoBcp row in the same monitoring
        ' where the category has its CategoriaMonitoreoBcp row.
        sql = "SELECT  DISTINCT a.idActividadCritica FROM RequerimientoCategoria rc, RequerimientoBcp r, " & _
              "ActividadRequerimiento ar, ActividadCritica a, CategoriaBcp cb, CategoriaMonitoreoBcp cm, ActividadMonitoreoBcp am " & _
              "WHERE cb.idCategoriaBcp = @idCategoriaBcp " & _
              "AND cm.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND cm.idCategoriaBcp = cb.idCategoriaBcp " & _
              "AND cb.idCategoriaBcp = rc.idCategoriaBcp " & _
              "AND rc.idRequerimientoBcp = r.idRequerimientoBcp " & _
              "AND r.idRequerimientoBcp = ar.idRequerimientoBcp " & _
              "AND ar.idActividadCritica = a.idActividadCritica " & _
              "AND a.idActividadCritica = am.idActividadCritica " & _
              "AND am.idMonitoreoBcp = cm.idMonitoreoBcp"

        Dim ds As New DsActividadMonitoreo()
        Dim dsActividades = New DataSet()

        db.ExecuteQuery(dsActividades, sql, CommandType.Text, New CmdParameter("@idCategoriaBcp", idCategoriaBcp), New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))

        ' Only idActividadCritica is filled in the merged rows. Every other column of
        ' TblActividadMonitoreo keeps its column default, which is DBNull unless the typed column
        ' defines another value.
        ds.TblActividadMonitoreo.Merge(dsActividades.Tables(0))

        Return ds
    End Function
    ''' <summary>
    ''' Example: requirement R of the category is linked to activity A, and ActividadArea places A
    ''' in areas X and Y. If X is in AreaMonitoreoBcp for the monitoring and Y is not, the result is
    ''' the single row X. An area reached through several activities or requirements still appears
    ''' once.
    ''' </summary>
    Public Function ConsultarNumeroDeCategoriasAsociadasPorCategoria(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsAreaMonitoreoBcp Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarNumeroDeCategoriasAsociadasPorCategoria
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Returns distinct area ids, not a number; the count is the number of rows. The result is
        ' empty unless CategoriaMonitoreoBcp has a row for this category and monitoring.
        sql = "SELECT DISTINCT ao.idArea FROM RequerimientoCategoria rc, ActividadArea aa, RequerimientoBcp r, " & _
              "ActividadRequerimiento ar, ActividadCritica a, CategoriaBcp cb, CategoriaMonitoreoBcp cm, AreaOrganizacional ao, AreaMonitoreoBcp am " & _
              "WHERE cb.idCategoriaBcp = @idCategoriaBcp " & _
              "AND cm.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND cm.idCategoriaBcp = cb.idCategoriaBcp " & _
              "AND cb.idCategoriaBcp = rc.idCategoriaBcp " & _
              "AND rc.idRequerimientoBcp = r.idRequerimientoBcp " & _
              "AND r.idRequerimientoBcp = ar.idRequerimientoBcp " & _
              "AND ar.idActividadCritica = a.idActividadCritica " & _
              "AND aa.idActividadCritica = a.idActividadCritica " & _
              "AND aa.idArea = ao.idArea " & _
              "AND ao.idArea = am.idArea " & _
              "AND am.idMonitoreoBcp = cm.idMonitoreoBcp"

        Dim ds As New DsAreaMonitoreoBcp()
        Dim dsAreas = New DataSet()

        db.ExecuteQuery(dsAreas, sql, CommandType.Text, New CmdParameter("@idCategoriaBcp", idCategoriaBcp), New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))

        ' Only idArea is filled in the merged rows. The remaining columns of TblAreaMonitoreoBcp
        ' keep their defaults, so a caller reads the ids and the row count and nothing else.
        ds.TblAreaMonitoreoBcp.Merge(dsAreas.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Lists each critical activity with the values stored for it in ActividadMonitoreoBcp in the
    ''' monitoring where the category has its row, ordered by activity id. The label and level
    ''' columns follow am.idProteccionEmpresaMonitoreo, which is the activity's own protection
    ''' setting, not the category's.
    ''' </summary>
    Public Function ConsultarProteccionExistenteDeActividadesPorCategoriaEnMonitoreoActual(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarProteccionExistenteDeActividadesPorCategoriaEnMonitoreoActual
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' The values come from ActividadMonitoreoBcp for each critical activity. DISTINCT
        ' collapses the repeats an activity yields through several requirements of the category.
        ' The same NULL-label and inner-join rules apply as in the per-category query.
        sql = "SELECT  DISTINCT a.idActividadCritica, a.descripcionActividad, am.proteccionExistenteMonitoreo as porcentajePE, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ dpe.texto) as protExistente, " & _
              "am.riesgoResidualMonitoreo as porcentajeRR, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ drr.texto) as riesResidual, dn.texto as nivel, n.colorNivel " & _
              "FROM RequerimientoCategoria rc, RequerimientoBcp r, ActividadRequerimiento ar, " & _
              "ActividadCritica a, CategoriaBcp cb, CategoriaMonitoreoBcp cm, ActividadMonitoreoBcp am, " & _
              "ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, DescripcionModificada dpe, " & _
              "DescripcionModificada drr, NivelRiesgo n, DescripcionModificada dn WHERE cb.idCategoriaBcp = @idCategoriaBcp " & _
              "AND cm.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND cm.idCategoriaBcp = cb.idCategoriaBcp " & _
              "AND cb.idCategoriaBcp = rc.idCategoriaBcp " & _
              "AND rc.idRequerimientoBcp = r.idRequerimientoBcp " & _
              "AND r.idRequerimientoBcp = ar.idRequerimientoBcp " & _
              "AND ar.idActividadCritica = a.idActividadCritica " & _
              "AND a.idActividadCritica = am.idActividadCritica " & _
              "AND am.idMonitoreoBcp = cm.idMonitoreoBcp " & _
              "AND am.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " & _
              "AND pe.idDescripcionPE = dpe.idDescripcion " & _
              "AND pe.idProteccion = p.idProteccion " & _
              "AND pe.idDescripcionRR = drr.idDescripcion " & _
              "AND p.idNivel = n.idNivel " & _
              "AND n.idDescripcion = dn.idDescripcion ORDER BY a.idActividadCritica"

        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsActividades = New DataSet()

        db.ExecuteQuery(dsActividades, sql, CommandType.Text, New CmdParameter("@idCategoriaBcp", idCategoriaBcp), New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))

        ' These rows go into TblCategoriaMonitoreoBcp, the same typed table the category queries
        ' fill. Here they are keyed by idActividadCritica and descripcionActividad, and
        ' idCategoriaBcp stays empty in every row.
        ds.TblCategoriaMonitoreoBcp.Merge(dsActividades.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Lists the requirements through which one activity belongs to one category, ordered by
    ''' requirement id. Both must be present in the monitoring: the activity through an
    ''' ActividadMonitoreoBcp row and the category through a CategoriaMonitoreoBcp row with the same
    ''' idMonitoreoBcp.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosActividadPorCategoria(ByVal idActividadCritica As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarRequerimientosAsociadosActividadPorCategoria
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' The repeats come from duplicated link rows for the fixed activity, category and
        ' monitoring. If the activity has two ActividadMonitoreoBcp rows in the monitoring, every
        ' requirement is listed twice. A requirement-category pair stored twice in
        ' RequerimientoCategoria likewise doubles that requirement.
        Dim sql As String
        ' There is no DISTINCT, so each requirement appears once per join path that reaches it.
        ' Rows are ordered by requirement id.
        sql = "SELECT  r.idRequerimientoBcp, r.descripcionRequerimiento FROM RequerimientoCategoria rc, RequerimientoBcp r, " & _
              "ActividadRequerimiento ar, ActividadCritica a, CategoriaBcp cb, CategoriaMonitoreoBcp cm, ActividadMonitoreoBcp am " & _
              "WHERE cb.idCategoriaBcp = @idCategoriaBcp " & _
              "AND cm.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND a.idActividadCritica = @idActividadCritica " & _
              "AND cm.idCategoriaBcp = cb.idCategoriaBcp " & _
              "AND cb.idCategoriaBcp = rc.idCategoriaBcp " & _
              "AND rc.idRequerimientoBcp = r.idRequerimientoBcp " & _
              "AND r.idRequerimientoBcp = ar.idRequerimientoBcp " & _
              "AND ar.idActividadCritica = a.idActividadCritica " & _
              "AND a.idActividadCritica = am.idActividadCritica " & _
              "AND am.idMonitoreoBcp = cm.idMonitoreoBcp " & _
              "ORDER BY r.idRequerimientoBcp"

        Dim ds As New DsRequerimientoBcp()
        Dim dsRequerimientos = New DataSet()

        db.ExecuteQuery(dsRequerimientos, sql, CommandType.Text, _
                        New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                        New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                        New CmdParameter("@idActividadCritica", idActividadCritica))

        ' The merge fills only idRequerimientoBcp and descripcionRequerimiento of
        ' TblRequerimientoBcp. The duplicates described above stay as separate rows, because the
        ' typed table gets no key from this query.
        ds.TblRequerimientoBcp.Merge(dsRequerimientos.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Lists each area with the values stored for it in AreaMonitoreoBcp for the monitoring,
    ''' reached from the category through requirement, activity and ActividadArea, ordered by area
    ''' id. The label and level columns follow am.idProteccionEmpresaMonitoreo, the area's own
    ''' protection setting, so an area whose setting has no description or level row is dropped.
    ''' </summary>
    Public Function ConsultarProteccionExistenteDeAreasPorCategoriaEnMonitoreoActual(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarProteccionExistenteDeAreasPorCategoriaEnMonitoreoActual
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' The values come from AreaMonitoreoBcp for each area. The category enters only through
        ' its CategoriaMonitoreoBcp row for this monitoring, so the result is empty when that row
        ' is missing. DISTINCT collapses the repeats an area produces through several activities
        ' and requirements.
        sql = "SELECT DISTINCT ao.idArea, ao.nombreArea, am.proteccionExistenteMonitoreo as porcentajePE, " & _
              "(CONVERT(VARCHAR,p.valorProteccion) + '-'+ dpe.texto) as protExistente, am.riesgoResidualMonitoreo as porcentajeRR, " & _
              "(CONVERT(VARCHAR,p.valorProteccion) + '-'+ drr.texto) as riesResidual, dn.texto as nivel, n.colorNivel " & _
              "FROM RequerimientoCategoria rc, ActividadArea aa, RequerimientoBcp r, ActividadRequerimiento ar, " & _
              "ActividadCritica a, CategoriaBcp cb, CategoriaMonitoreoBcp cm, AreaOrganizacional ao, " & _
              "AreaMonitoreoBcp am, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, DescripcionModificada dpe, " & _
              "DescripcionModificada drr, NivelRiesgo n, DescripcionModificada dn WHERE cb.idCategoriaBcp = @idCategoriaBcp " & _
              "AND cm.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND cm.idCategoriaBcp = cb.idCategoriaBcp " & _
              "AND cb.idCategoriaBcp = rc.idCategoriaBcp " & _
              "AND rc.idRequerimientoBcp = r.idRequerimientoBcp " & _
              "AND r.idRequerimientoBcp = ar.idRequerimientoBcp " & _
              "AND ar.idActividadCritica = a.idActividadCritica " & _
              "AND aa.idActividadCritica = a.idActividadCritica " & _
              "AND aa.idArea = ao.idArea " & _
              "AND ao.idArea = am.idArea " & _
              "AND am.idMonitoreoBcp = cm.idMonitoreoBcp " & _
              "AND am.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " & _
              "AND pe.idDescripcionPE = dpe.idDescripcion " & _
              "AND pe.idProteccion = p.idProteccion " & _
              "AND pe.idDescripcionRR = drr.idDescripcion " & _
              "AND p.idNivel = n.idNivel " & _
              "AND n.idDescripcion = dn.idDescripcion ORDER BY ao.idArea"

        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsActividades = New DataSet()

        db.ExecuteQuery(dsActividades, sql, CommandType.Text, _
                        New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                        New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))

        ' As in the activity list, these rows go into TblCategoriaMonitoreoBcp keyed by idArea and
        ' nombreArea, and the category columns stay empty.
        ds.TblCategoriaMonitoreoBcp.Merge(dsActividades.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Lists the requirements that connect one area to one category in a monitoring, ordered by
    ''' requirement id. The area is fixed through ActividadArea.idArea, so only requirements of
    ''' activities placed in that area appear.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosAreaPorCategoria(ByVal idArea As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarRequerimientosAsociadosAreaPorCategoria
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' The activity-level list requires an ActividadMonitoreoBcp row, but this query does not.
        ' An activity of the area adds its requirements whether or not it has its own monitoring
        ' row. Only the area has to appear in AreaMonitoreoBcp.
        Dim sql As String
        ' There is no DISTINCT, so a requirement linked to several activities of this area appears
        ' once per activity. The result is empty unless the area is in AreaMonitoreoBcp and the
        ' category in CategoriaMonitoreoBcp for this monitoring.
        sql = "SELECT r.idRequerimientoBcp, r.descripcionRequerimiento FROM RequerimientoCategoria rc, ActividadArea aa, RequerimientoBcp r, " & _
              "ActividadRequerimiento ar, ActividadCritica a, CategoriaBcp cb, CategoriaMonitoreoBcp cm, " & _
              "AreaOrganizacional ao, AreaMonitoreoBcp am WHERE cb.idCategoriaBcp = @idCategoriaBcp " & _
              "AND cm.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND aa.idArea = @idArea " & _
              "AND cm.idCategoriaBcp = cb.idCategoriaBcp " & _
              "AND cb.idCategoriaBcp = rc.idCategoriaBcp " & _
              "AND rc.idRequerimientoBcp = r.idRequerimientoBcp " & _
              "AND r.idRequerimientoBcp = ar.idRequerimientoBcp " & _
              "AND ar.idActividadCritica = a.idActividadCritica " & _
              "AND aa.idActividadCritica = a.idActividadCritica " & _
              "AND aa.idArea = ao.idArea " & _
              "AND ao.idArea = am.idArea " & _
              "AND am.idMonitoreoBcp = cm.idMonitoreoBcp " & _
              "ORDER BY r.idRequerimientoBcp"

        Dim ds As New DsRequerimientoBcp()
        Dim dsRequerimientos = New DataSet()

        db.ExecuteQuery(dsRequerimientos, sql, CommandType.Text, _
                        New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                        New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                        New CmdParameter("@idArea", idArea))

        ' The rows keep the requirement-id order from the SQL. Repeats sit next to each other, so
        ' a caller that removes them can compare each row with the one before it.
        ds.TblRequerimientoBcp.Merge(dsRequerimientos.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Lists every category of the company stored in at least one monitoring, ordered by risk
    ''' category id. The company is matched on CategoriaBcp.idEmpresa and no monitoring id is
    ''' passed. A category stored only in an earlier monitoring therefore still appears after later
    ''' monitorings leave it out.
    ''' </summary>
    Public Function ConsultarCategoriasQueHanSidoMonitoreadas(ByVal idEmpresa As Integer) As DsCategoriaMonitoreoBcp Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarCategoriasQueHanSidoMonitoreadas
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' A category counts as monitored when it has a CategoriaMonitoreoBcp row in any
        ' monitoring. DISTINCT collapses the repeats across monitorings. No model filter applies
        ' here.
        sql = "SELECT DISTINCT cb.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria " & _
              "FROM CategoriaRiesgo cr, CategoriaBcp cb, CategoriaMonitoreoBcp cm " & _
              "WHERE cb.idEmpresa = @idEmpresa " & _
              "AND cr.idCategoriaRiesgo = cb.idCategoriaRiesgo " & _
              "AND cb.idCategoriaBcp = cm.idCategoriaBcp " & _
              "ORDER BY cr.idCategoriaRiesgo"

        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsCategorias = New DataSet()

        db.ExecuteQuery(dsCategorias, sql, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa))

        ds.TblCategoriaMonitoreoBcp.Merge(dsCategorias.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Returns up to five stored CategoriaMonitoreoBcp rows for one category, each with its
    ''' monitoring date, newest first. With seven monitorings for the category, the five latest
    ''' dates come back; with three, all three come back. Two rows for the same monitoring each
    ''' count toward the five.
    ''' </summary>
    Public Function ConsultarHistoricoMonitoreosPorCategoria(ByVal idCategoriaBcp As Integer) As DsHistoricoMonitoreo Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarHistoricoMonitoreosPorCategoria
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' TOP 5 with ORDER BY fechaMonitoreo DESC keeps the five most recent monitorings of the
        ' category. Among monitorings sharing the fifth date, which one is kept is undefined.
        sql = "SELECT TOP 5 cm.idCategoriaMonitoreoBcp, cm.idCategoriaBcp, cm.idMonitoreoBcp, cm.idProteccionEmpresaMonitoreo, " & _
              "cm.proteccionExistenteMonitoreo, cm.riesgoResidualMonitoreo, mb.fechaMonitoreo, cb.idCategoriaRiesgo FROM MonitoreoBcp mb, CategoriaMonitoreoBcp cm, CategoriaBcp cb " & _
              "WHERE cb.idCategoriaBcp = @idCategoriaBcp " & _
              "AND cb.idCategoriaBcp = cm.idCategoriaBcp " & _
              "AND cm.idMonitoreoBcp = mb.idMonitoreoBcp ORDER BY  mb.fechaMonitoreo DESC"

        Dim ds As New DsHistoricoMonitoreo()
        Dim dsMonitoreos = New DataSet()

        db.ExecuteQuery(dsMonitoreos, sql, CommandType.Text, New CmdParameter("@idCategoriaBcp", idCategoriaBcp))

        ' TblHistoricoMonitoreo receives idCategoriaMonitoreoBcp along with the pair, so each
        ' history row can be matched to the exact stored row rather than only to the pair.
        ds.TblHistoricoMonitoreo.Merge(dsMonitoreos.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Reads the identity and description of one category. There is no company, monitoring or model
    ''' filter, so any existing category id works, whether or not its model is currently selected.
    ''' </summary>
    Public Function ConsultarDatosCategoriaPorIdParaBcp(ByVal idCategoriaBcp As Integer) As DsCategoriaBcp Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarDatosCategoriaPorIdParaBcp
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Empty when the category id does not exist or has no matching CategoriaRiesgo row.
        sql = "SELECT cr.idCategoriaRiesgo, cr.descripcionCategoria, cb.idCategoriaBcp FROM CategoriaRiesgo cr, CategoriaBcp cb " & _
              "WHERE cb.idCategoriaBcp = @idCategoriaBcp " & _
              "AND cb.idCategoriaRiesgo = cr.idCategoriaRiesgo"

        Dim ds As New DsCategoriaBcp()
        Dim dsCategoria = New DataSet()

        db.ExecuteQuery(dsCategoria, sql, CommandType.Text, New CmdParameter("@idCategoriaBcp", idCategoriaBcp))

        ds.TblCategoriaBcp.Merge(dsCategoria.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Reads the pesoCategoria stored for one requirement within one category. A pair stored more
    ''' than once in RequerimientoCategoria comes back as several rows, in no defined order because
    ''' there is no ORDER BY.
    ''' </summary>
    Public Function ConsultarPesoRequerimientoPorCategoria(ByVal idRequerimientoBcp As Integer, ByVal idCategoriaBcp As Integer) As DsRequerimientoCategoria Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarPesoRequerimientoPorCategoria
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Empty when the requirement is not linked to the category in RequerimientoCategoria.
        sql = "SELECT rc.idRequerimientoBcp, rc.idCategoriaBcp, rc.pesoCategoria " & _
              "FROM RequerimientoCategoria rc " & _
              "WHERE rc.idRequerimientoBcp = @idRequerimientoBcp " & _
              "AND rc.idCategoriaBcp = @idCategoriaBcp"

        Dim ds As New DsRequerimientoCategoria()
        Dim dsPeso = New DataSet()

        db.ExecuteQuery(dsPeso, sql, CommandType.Text, New CmdParameter("@idCategoriaBcp", idCategoriaBcp), New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp))

        ds.TblRequerimientoCategoria.Merge(dsPeso.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Despite the name, the result is not ranked. The query groups by category, sums
    ''' valorExpoRiesgo, and returns the rows with no ORDER BY, so any ranking is up to the caller.
    ''' The company is matched on CategoriaBcp.idEmpresa, while ModRiesgo is reached only through
    ''' the category's model.
    ''' </summary>
    Public Function ConsultarRankingExpoRiesgoPorCategoria(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarRankingExpoRiesgoPorCategoria
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' The sum comes from ExpoRiesgoTipoAreaCategoria, not from ExpoRiesgoCategoriaEnTipoArea,
        ' where this class stores totals, weightings and positions. Example: two rows of 12.5 and
        ' 7.5 for one category give 20.0. A category with no rows in this monitoring is absent
        ' from the result rather than listed with zero. Only categories of a model with
        ' seleccionBcp = 1 are included.
        sql = "SELECT c.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria, SUM(eta.valorExpoRiesgo) as valorExpoRiesgo " & _
              "FROM CategoriaBcp c, CategoriaRiesgo cr, ExpoRiesgoTipoAreaCategoria eta, ModRiesgo m " & _
              "WHERE c.idEmpresa = @idEmpresa " & _
              "AND eta.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND eta.idCategoriaBcp = c.idCategoriaBcp " & _
              "AND c.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
              "AND cr.idModRiesgo = m.idModRiesgo " & _
              "AND m.seleccionBcp = 1 " & _
              "GROUP BY c.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria"

        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsCategoriasValorExpo = New DataSet()

        db.ExecuteQuery(dsCategoriasValorExpo, sql, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))

        ds.TblCategoriaMonitoreoBcp.Merge(dsCategoriasValorExpo.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Uses the same grouping and filters as the area-type query, so for one monitoring the two
    ''' results can be compared category by category. The rows come in no defined order because
    ''' there is no ORDER BY.
    ''' </summary>
    Public Function ConsultarRankingExpoRiesgoPorCategoriaVistaPorArea(ByVal idEmpresa As Integer, ByVal idMonitoreobcp As Integer) As DsCategoriaMonitoreoBcp Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarRankingExpoRiesgoPorCategoriaVistaPorArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Same shape as ConsultarRankingExpoRiesgoPorCategoria but summed from
        ' ExpoRiesgoAreaCategoria. A category with no rows there is absent rather than zero.
        sql = "SELECT c.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria, SUM(eta.valorExpoRiesgo) as valorExpoRiesgo " & _
              "FROM CategoriaBcp c, CategoriaRiesgo cr, ExpoRiesgoAreaCategoria eta, ModRiesgo m " & _
              "WHERE c.idEmpresa = @idEmpresa " & _
              "AND eta.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND eta.idCategoriaBcp = c.idCategoriaBcp " & _
              "AND c.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
              "AND cr.idModRiesgo = m.idModRiesgo " & _
              "AND m.seleccionBcp = 1 " & _
              "GROUP BY c.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria"



        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsCategoriasValorExpo = New DataSet()

        db.ExecuteQuery(dsCategoriasValorExpo, sql, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@idMonitoreoBcp", idMonitoreobcp))

        ds.TblCategoriaMonitoreoBcp.Merge(dsCategoriasValorExpo.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' The company is matched on CategoriaBcp.idEmpresa alone. Example: a category with rows of 4
    ''' and 6 in ExpoRiesgoActividadCategoria for the monitoring gets valorExpoRiesgo 10, even if
    ''' its model is not the selected one.
    ''' </summary>
    Public Function ConsultarRankingExpoRiesgoPorCategoriaVistaPorActividad(ByVal idEmpresa As Integer, ByVal idMonitoreobcp As Integer) As DsCategoriaMonitoreoBcp Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarRankingExpoRiesgoPorCategoriaVistaPorActividad
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Unlike the area-type and area versions, no ModRiesgo join filters this sum. Categories
        ' of any model with rows in ExpoRiesgoActividadCategoria for the monitoring are returned.
        sql = "SELECT c.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria, SUM(eta.valorExpoRiesgo) as valorExpoRiesgo " & _
              "FROM CategoriaBcp c, CategoriaRiesgo cr, ExpoRiesgoActividadCategoria eta " & _
              "WHERE c.idEmpresa = @idEmpresa " & _
              "AND eta.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND eta.idCategoriaBcp = c.idCategoriaBcp " & _
              "AND c.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
              "GROUP BY c.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria"

        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsCategoriasValorExpo = New DataSet()

        db.ExecuteQuery(dsCategoriasValorExpo, sql, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@idMonitoreoBcp", idMonitoreobcp))

        ds.TblCategoriaMonitoreoBcp.Merge(dsCategoriasValorExpo.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Averages, for each requirement of the category, the answers stored in
    ''' GuiaCumplimientoRequerimiento for the monitoring, rounded to two places and ordered by
    ''' requirement id.
    ''' </summary>
    Public Function ConsultarRequerimientosAndPromedioRtaMonitoreoAsociadosACategoria(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoCategoria Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarRequerimientosAndPromedioRtaMonitoreoAsociadosACategoria
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' If RequerimientoCategoria holds the requirement-category pair twice, every answer of
        ' that requirement joins twice. All answers are doubled alike, so the average does not
        ' change: 3, 4, 4 become 3, 3, 4, 4, 4, 4, which still averages 3.67.
        Dim sql As String
        ' Returns one row per requirement of the category that has guide answers in this
        ' monitoring. A requirement without answers is absent rather than averaged as zero. The
        ' FLOAT conversion keeps fractions: answers 3, 4 and 4 give 3.67.
        sql = "SELECT DISTINCT g.idRequerimientoBcp, ROUND(AVG(CONVERT(float, g.valorRespuesta)),2) as promedioValorRta " & _
              "FROM RequerimientoCategoria rc, GuiaCumplimientoRequerimiento g " & _
              "Where rc.idCategoriaBcp = @idCategoriaBcp " & _
              "AND g.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND rc.idRequerimientoBcp = g.idRequerimientoBcp " & _
              "GROUP BY g.idRequerimientoBcp ORDER BY g.idRequerimientoBcp"

        Dim ds As New DsRequerimientoCategoria()
        Dim dsRequerimientoCategoria = New DataSet()

        db.ExecuteQuery(dsRequerimientoCategoria, sql, CommandType.Text, New CmdParameter("@idCategoriaBcp", idCategoriaBcp), New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))

        ds.TblRequerimientoCategoria.Merge(dsRequerimientoCategoria.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Update only. A category with no CategoriaMonitoreoBcp row for the monitoring gets nothing
    ''' written.
    ''' </summary>
    Public Sub GuardarFactorExpoRiesgoDeCategoriaEnMonitoreo(ByVal factoresExposicionRiesgo As LogicaNegocio.DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow) Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.GuardarFactorExpoRiesgoDeCategoriaEnMonitoreo
        ' Writes the exposure value of one category in one monitoring onto its existing row. The
        ' values come from idCategoriaBcp, idMonitoreoBcp and valorExpoRiesgo of the typed row,
        ' and no other column of the row is read.
        Dim sql As String = ""

        ' Unlike the protection writers, this method takes its IDataBase from the locator, so the
        ' write does not run on an IDataBase the caller passes in.
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        sql = "UPDATE CategoriaMonitoreoBcp SET valorExpoRiesgo = @valorExpoRiesgo " & _
              "WHERE idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND idCategoriaBcp = @idCategoriaBcp"
        db.ExecuteCommand(sql, CommandType.Text, _
                                 New CmdParameter("@idCategoriaBcp", factoresExposicionRiesgo.idCategoriaBcp), _
                                 New CmdParameter("@idMonitoreoBcp", factoresExposicionRiesgo.idMonitoreoBcp), _
                                 New CmdParameter("@valorExpoRiesgo", factoresExposicionRiesgo.valorExpoRiesgo))
    End Sub

    ''' <summary>
    ''' Returns up to five stored exposure values of one category with their monitoring dates,
    ''' newest first. The value read is the column GuardarFactorExpoRiesgoDeCategoriaEnMonitoreo
    ''' writes. A monitoring whose value was never written still shows its row, with whatever that
    ''' column holds.
    ''' </summary>
    Public Function ConsultarHistoricoMonitoreosExpoRiesgoPorCategoria(ByVal idCategoriaBcp As Integer) As DsHistoricoMonitoreo Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarHistoricoMonitoreosExpoRiesgoPorCategoria
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Same rows and TOP 5 rule as ConsultarHistoricoMonitoreosPorCategoria, with
        ' valorExpoRiesgo in place of the protection columns.
        sql = "SELECT TOP 5 cm.idCategoriaMonitoreoBcp, cm.idCategoriaBcp, cm.idMonitoreoBcp, cm.valorExpoRiesgo, mb.fechaMonitoreo, cb.idCategoriaRiesgo FROM MonitoreoBcp mb, CategoriaMonitoreoBcp cm, CategoriaBcp cb " & _
              "WHERE cb.idCategoriaBcp = @idCategoriaBcp " & _
              "AND cb.idCategoriaBcp = cm.idCategoriaBcp " & _
              "AND cm.idMonitoreoBcp = mb.idMonitoreoBcp ORDER BY  mb.fechaMonitoreo DESC"

        Dim ds As New DsHistoricoMonitoreo()
        Dim dsMonitoreos = New DataSet()

        db.ExecuteQuery(dsMonitoreos, sql, CommandType.Text, New CmdParameter("@idCategoriaBcp", idCategoriaBcp))

        ds.TblHistoricoMonitoreo.Merge(dsMonitoreos.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Fills the same typed table with the same columns as the plain selection query, so callers
    ''' can handle both results alike. Only the ModRiesgo flag that picks the model is different.
    ''' </summary>
    Public Function ConsultarCategoriasSeleccionadasParaMonitoreoConCambioModelo(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsCategoriaBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarCategoriasSeleccionadasParaMonitoreoConCambioModelo
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Same query as ConsultarCategoriasSeleccionadasParaMonitoreo except for the filter on
        ' seleccionBcpAnterior = 1. It also has no ORDER BY, so rows come in no defined order.
        sql = "SELECT DISTINCT m.nombreModalidad, c.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria " & _
              "FROM RequerimientoCategoria rc, RequerimientoBcp r, AreaMonitoreoBcp am,  AreaOrganizacional ao, " & _
              "ActividadArea aa, ActividadRequerimiento ar, CategoriaBcp c, ActividadCritica ac, CategoriaRiesgo cr, " & _
              "ModRiesgo m " & _
              "WHERE ao.idEmpresa = @idEmpresa " & _
              "AND am.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND am.idArea = ao.idArea " & _
              "AND r.idRequerimientoBcp = rc.idRequerimientoBcp " & _
              "AND rc.idCategoriaBcp = c.idCategoriaBcp " & _
              "AND r.idRequerimientoBcp = ar.idRequerimientoBcp " & _
              "AND ar.idActividadCritica = aa.idActividadCritica " & _
              "AND aa.idArea = ao.idArea " & _
              "AND ac.idActividadCritica = aa.idActividadCritica " & _
              "AND aa.idActividadCritica = ar.idActividadCritica " & _
              "AND c.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
              "AND ao.idEmpresa = m.idEmpresa " & _
              " AND m.seleccionBcpAnterior = 1 " & _
              "AND m.idModRiesgo = cr.idModRiesgo"


        Dim ds As New DsCategoriaBcp()
        Dim dsCat = New DataSet()
        db.ExecuteQuery(dsCat, sql, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))

        ds.TblCategoriaBcp.Merge(dsCat.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' The two flag variants can overlap. A model with both seleccionBcp and seleccionBcpAnterior
    ''' set to 1 returns its categories from this query and from the plain one.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeCategoriasEnMonitoreoActualConCambioModelo(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarProteccionExtenteDeCategoriasEnMonitoreoActualConCambioModelo
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Same as ConsultarProteccionExtenteDeCategoriasEnMonitoreoActual except for the filter on
        ' seleccionBcpAnterior = 1. A change to columns or joins in one belongs in both.
        sql = "SELECT cb.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria, cm.proteccionExistenteMonitoreo as porcentajePE, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ dpe.texto) as protExistente, " & _
            "cm.riesgoResidualMonitoreo as porcentajeRR, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ drr.texto) as riesResidual, dn.texto as nivel, n.colorNivel " & _
            "FROM CategoriaRiesgo cr, CategoriaMonitoreoBcp cm, CategoriaBcp cb, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, DescripcionModificada dpe, " & _
            "DescripcionModificada drr, NivelRiesgo n, DescripcionModificada dn, ModRiesgo m WHERE cr.idEmpresa = @idEmpresa AND cm.idMonitoreoBcp = @idMonitoreoBcp " & _
            "AND cm.idCategoriaBcp = cb.idCategoriaBcp " & _
            "AND cb.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
            "AND cm.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " & _
            "AND pe.idDescripcionPE = dpe.idDescripcion " & _
            "AND pe.idProteccion = p.idProteccion " & _
            "AND pe.idDescripcionRR = drr.idDescripcion " & _
            "AND p.idNivel = n.idNivel " & _
            "AND n.idDescripcion = dn.idDescripcion " & _
            "AND m.seleccionBcpAnterior = 1 " & _
            "AND m.idModRiesgo = cr.idModRiesgo ORDER BY cr.idCategoriaRiesgo"

        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsCategoriaMonitoreo = New DataSet()

        db.ExecuteQuery(dsCategoriaMonitoreo, sql, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))

        ds.TblCategoriaMonitoreoBcp.Merge(dsCategoriaMonitoreo.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Sums ExpoRiesgoAreaCategoria with the same grouping as the unflagged area query. For a model
    ''' with both flags set, the two queries therefore return the same sums.
    ''' </summary>
    Public Function ConsultarRankingExpoRiesgoPorCategoriaVistaPorAreaConCambioCategoria(ByVal idEmpresa As Integer, ByVal idMonitoreobcp As Integer) As DsCategoriaMonitoreoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarRankingExpoRiesgoPorCategoriaVistaPorAreaConCambioCategoria
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Same sum as ConsultarRankingExpoRiesgoPorCategoriaVistaPorArea, but restricted to models
        ' with seleccionBcpAnterior = 1.
        sql = "SELECT c.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria, SUM(eta.valorExpoRiesgo) as valorExpoRiesgo " & _
              "FROM CategoriaBcp c, CategoriaRiesgo cr, ExpoRiesgoAreaCategoria eta, ModRiesgo m " & _
              "WHERE c.idEmpresa = @idEmpresa " & _
              "AND eta.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND eta.idCategoriaBcp = c.idCategoriaBcp " & _
              "AND c.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
              "AND cr.idModRiesgo = m.idModRiesgo " & _
              "AND m.seleccionBcpAnterior = 1 " & _
              "GROUP BY c.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria"


        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsCategoriasValorExpo = New DataSet()

        db.ExecuteQuery(dsCategoriasValorExpo, sql, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@idMonitoreoBcp", idMonitoreobcp))

        ds.TblCategoriaMonitoreoBcp.Merge(dsCategoriasValorExpo.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Reads ExpoRiesgoTipoAreaCategoria like ConsultarRankingExpoRiesgoPorCategoria. A model with
    ''' both flags set gives the same rows from both, and neither query orders its rows.
    ''' </summary>
    Public Function ConsultarRankingExpoRiesgoPorCategoriaConcambioModelo(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarRankingExpoRiesgoPorCategoriaConcambioModelo
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Same sum as ConsultarRankingExpoRiesgoPorCategoria, but restricted to models with
        ' seleccionBcpAnterior = 1.
        sql = "SELECT c.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria, SUM(eta.valorExpoRiesgo) as valorExpoRiesgo " & _
              "FROM CategoriaBcp c, CategoriaRiesgo cr, ExpoRiesgoTipoAreaCategoria eta, ModRiesgo m " & _
              "WHERE c.idEmpresa = @idEmpresa " & _
              "AND eta.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND eta.idCategoriaBcp = c.idCategoriaBcp " & _
              "AND c.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
              "AND cr.idModRiesgo = m.idModRiesgo " & _
              "AND m.seleccionBcpAnterior = 1 " & _
              "GROUP BY c.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria"

        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsCategoriasValorExpo = New DataSet()

        db.ExecuteQuery(dsCategoriasValorExpo, sql, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))

        ds.TblCategoriaMonitoreoBcp.Merge(dsCategoriasValorExpo.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Counts the pair's rows in ExpoRiesgoCategoriaEnTipoArea. The sum update, the weighting
    ''' update and the position update of this table are all keyed on the same pair, so this count
    ''' is also the number of rows each of them will change.
    ''' </summary>
    Public Function ContarCategoriaEnTablaExpoRiesgoCategoriaEnTipoArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ContarCategoriaEnTablaExpoRiesgoCategoriaEnTipoArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT COUNT(*) FROM ExpoRiesgoCategoriaEnTipoArea " & _
                            "WHERE idCategoriaBcp = @idCategoriaBcp " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp"
        ' A result of 0 means the sum has to go through
        ' GuardarExposicionRiesgosDelPlanPorCategoriaRiesgo, since the update would change
        ' nothing.
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))
    End Function

    ''' <summary>
    ''' Replaces the stored area-type sum of one category in one monitoring. Example: a row with sum
    ''' 20.0, weighting 0.25 and position 2 becomes sum 30.0 with weighting 0.25 and position 2,
    ''' until the weighting and ranking writers run again.
    ''' </summary>
    Public Sub ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgo(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgo
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Overwrites only the sum. The stored weighting and position are left untouched, so values
        ' written from the old sum remain until rewritten.
        Dim sql As String = "UPDATE ExpoRiesgoCategoriaEnTipoArea SET sumatoriaExpoRiesgo = @sumatoriaExpoRiesgo " & _
                            "WHERE idCategoriaBcp = @idCategoriaBcp " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp"
        db.ExecuteCommand(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo))
    End Sub

    ''' <summary>
    ''' Creates the area-type totals row for one category in one monitoring, holding its sum.
    ''' Example: sum 20.0 for category 7 in monitoring 3 stores the row (7, 3, 20.0), and that pair
    ''' is what every later update and read of this table looks up.
    ''' </summary>
    Public Sub GuardarExposicionRiesgosDelPlanPorCategoriaRiesgo(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.GuardarExposicionRiesgosDelPlanPorCategoriaRiesgo
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' The insert sets only the category, the monitoring and the sum. ponderacionExpoRiesgo and
        ' posicionCategoria keep their column defaults until the weighting and ranking updates
        ' below write this same row. Reading either one earlier through the Obtener methods
        ' returns those defaults.
        Dim sqlInsertar As String = "INSERT INTO ExpoRiesgoCategoriaEnTipoArea (" & _
                                    "	idCategoriaBcp," & _
                                    "	idMonitoreoBcp," & _
                                    "	sumatoriaExpoRiesgo" & _
                                    ") " & _
                                    "VALUES(" & _
                                    "	@idCategoriaBcp," & _
                                    "	@idMonitoreoBcp," & _
                                    "	@sumatoriaExpoRiesgo" & _
                                    "); SELECT SCOPE_IDENTITY();"

        ' ExecuteScalar only runs the batch here; the identity it selects is dropped. Nothing
        ' checks whether a row for the pair already exists;
        ' ContarCategoriaEnTablaExpoRiesgoCategoriaEnTipoArea reports how many do. If the table
        ' accepts a second row for the same pair, every later update keyed on that pair changes
        ' both rows.
        db.ExecuteScalar(sqlInsertar, CommandType.Text, _
                         New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                         New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                         New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo))

    End Sub

    ''' <summary>
    ''' Writes the weighting onto the pair's area-type row. The value comes from the caller already
    ''' computed; this method only stores it and does not derive it from sumatoriaExpoRiesgo.
    ''' </summary>
    Public Sub GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgo(ByVal ponderacionExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgo
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Changes only ponderacionExpoRiesgo. The row must already exist through the insert above.
        Dim sql As String = "UPDATE ExpoRiesgoCategoriaEnTipoArea SET ponderacionExpoRiesgo = @ponderacionExpoRiesgo " & _
                            "WHERE idCategoriaBcp = @idCategoriaBcp " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp"
        db.ExecuteCommand(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@ponderacionExpoRiesgo", ponderacionExpoRiesgo))
    End Sub

    ''' <summary>
    ''' Lists every category's stored area-type sum for one monitoring, highest first. Example: sums
    ''' 30, 20, 20 and 5 come back as 30, then the two 20s in either order, then 5. There is no
    ''' company filter; the monitoring id alone selects the rows.
    ''' </summary>
    Public Function ConusltarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendente(ByVal idMonitoreoBcp As Integer) As LogicaNegocio.DsCategoriaMonitoreoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConusltarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendente
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Rows come back with the highest sumatoriaExpoRiesgo first. Rows with equal sums have no
        ' defined relative order, so positions taken from this order can swap between runs for
        ' ties.
        sql = "SELECT idCategoriaBcp, idMonitoreoBcp, sumatoriaExpoRiesgo " & _
              "FROM ExpoRiesgoCategoriaEnTipoArea " & _
              "WHERE idMonitoreoBcp = @idMonitoreoBcp ORDER BY sumatoriaExpoRiesgo Desc"

        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsExpo = New DataSet()

        db.ExecuteQuery(dsExpo, sql, CommandType.Text, New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))

        ' Only idCategoriaBcp, idMonitoreoBcp and sumatoriaExpoRiesgo are filled in the merged
        ' rows. The stored weighting and position are not part of this result and have to be read
        ' through their own methods.
        ds.TblCategoriaMonitoreoBcp.Merge(dsExpo.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Writes the position of one category in the area-type ranking of one monitoring. The value is
    ''' stored as given; nothing here checks that it is positive or no greater than the number of
    ''' categories.
    ''' </summary>
    Public Sub GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgo(ByVal posicionCategoria As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgo
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Writes the position of one category. Positions of other categories are not adjusted
        ' here, so nothing prevents two categories from holding the same position.
        Dim sql As String = "UPDATE ExpoRiesgoCategoriaEnTipoArea SET posicionCategoria = @posicionCategoria " & _
                            "WHERE idCategoriaBcp = @idCategoriaBcp " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp"
        db.ExecuteCommand(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@posicionCategoria", posicionCategoria))
    End Sub

    ''' <summary>
    ''' Reads the full area-type totals rows of one monitoring, with sums, weightings and positions
    ''' together. They are ordered by risk category id rather than by sum, so the order matches the
    ''' category lists above, not the descending query.
    ''' </summary>
    Public Function ConsultarDatosExposicionARiesgosDelPlanPorCategoria(ByVal idMonitoreoBcp As Integer) As LogicaNegocio.DsCategoriaMonitoreoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarDatosExposicionARiesgosDelPlanPorCategoria
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' SELECT ec.* returns whatever columns ExpoRiesgoCategoriaEnTipoArea has, so a column
        ' added to that table also appears in the merged table. The joins only supply the ordering
        ' by idCategoriaRiesgo. They drop rows whose category lacks a CategoriaBcp or
        ' CategoriaRiesgo row.
        sql = "SELECT ec.* FROM ExpoRiesgoCategoriaEnTipoArea ec, CategoriaBcp cb, CategoriaRiesgo cr " & _
                "WHERE ec.idMonitoreoBcp = @idMonitoreoBcp " & _
                "AND ec.idCategoriaBcp = cb.idCategoriaBcp " & _
                "AND cb.idCategoriaRiesgo = cr.idCategoriaRiesgo ORDER BY cr.idCategoriaRiesgo asc"


        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsExpo = New DataSet()

        db.ExecuteQuery(dsExpo, sql, CommandType.Text, New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))

        ds.TblCategoriaMonitoreoBcp.Merge(dsExpo.Tables(0))

        Return ds

    End Function

    ''' <summary>
    ''' Returns the stored area-type weighting of one category in one monitoring. If a missing row
    ''' arrives from ExecuteScalar as Nothing, the VB conversion to Decimal gives 0. A DBNull column
    ''' value instead raises InvalidCastException at that conversion.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaATipoArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaATipoArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        sql = "SELECT ponderacionExpoRiesgo FROM ExpoRiesgoCategoriaEnTipoArea eta " & _
              "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND eta.idCategoriaBcp = @idCategoriaBcp"
        ' If no row exists for the pair the query returns no value, and ponderacionExpoRiesgo
        ' holds its default until the weighting update runs. Either result reaches the implicit
        ' Decimal conversion.
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))
    End Function

    ''' <summary>
    ''' The position is converted implicitly to Integer under the same rules as the weighting
    ''' reader. A missing row that arrives as Nothing reads as position 0, so it cannot be told
    ''' apart from a stored 0.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoPorCategoriaAsociadaATipoArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ObtenerRankingExpoRiesgoPorCategoriaAsociadaATipoArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Same lookup as the weighting above, for posicionCategoria. Before the ranking update
        ' runs, it returns the column default.
        sql = "SELECT posicionCategoria FROM ExpoRiesgoCategoriaEnTipoArea eta " & _
              "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND eta.idCategoriaBcp = @idCategoriaBcp"
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))
    End Function

    ''' <summary>
    ''' Counts the pair's rows in ExpoRiesgoCategoriaEnArea. The area table is separate from the
    ''' area-type table, so a pair can have a row in one and none in the other, and each table has
    ''' to be checked with its own count.
    ''' </summary>
    Public Function ContarCategoriaEnTablaExpoRiesgoCategoriaEnArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ContarCategoriaEnTablaExpoRiesgoCategoriaEnArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Area counterpart of the area-type count; a result of 0 means the area sum has to be
        ' inserted, not updated.
        Dim sql As String = "SELECT COUNT(*) FROM ExpoRiesgoCategoriaEnArea " & _
                            "WHERE idCategoriaBcp = @idCategoriaBcp " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp"
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))
    End Function

    ''' <summary>
    ''' Replaces only the area sum, in the same way as the area-type sum update. A row with sum 12
    ''' and position 1 keeps position 1 after its sum becomes 4, until the area ranking writer runs.
    ''' </summary>
    Public Sub ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunAreas(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunAreas
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Leaves the stored area weighting and position untouched when the sum changes.
        Dim sql As String = "UPDATE ExpoRiesgoCategoriaEnArea SET sumatoriaExpoRiesgo = @sumatoriaExpoRiesgo " & _
                            "WHERE idCategoriaBcp = @idCategoriaBcp " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp"
        db.ExecuteCommand(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo))
    End Sub

    ''' <summary>
    ''' Inserts the same three columns, with the same parameter names, as the area-type insert. The
    ''' two writers differ only in the table they write to.
    ''' </summary>
    Public Sub GuardarExposicionRiesgosDelPlanPorCategoriaRiesgosegunAreas(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.GuardarExposicionRiesgosDelPlanPorCategoriaRiesgosegunAreas
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' Sets only category, monitoring and sum. The weighting and position keep their defaults
        ' until the two area updates below run. The selected identity is dropped, and no existence
        ' check is made.
        Dim sqlInsertar As String = "INSERT INTO ExpoRiesgoCategoriaEnArea (" & _
                                    "	idCategoriaBcp," & _
                                    "	idMonitoreoBcp," & _
                                    "	sumatoriaExpoRiesgo" & _
                                    ") " & _
                                    "VALUES(" & _
                                    "	@idCategoriaBcp," & _
                                    "	@idMonitoreoBcp," & _
                                    "	@sumatoriaExpoRiesgo" & _
                                    "); SELECT SCOPE_IDENTITY();"

        db.ExecuteScalar(sqlInsertar, CommandType.Text, _
                         New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                         New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                         New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo))

    End Sub

    ''' <summary>
    ''' Stores the area weighting exactly as the caller gives it; the method neither reads nor
    ''' recomputes the area sum.
    ''' </summary>
    Public Sub GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoVistaPorAreas(ByVal ponderacionExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoVistaPorAreas
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Update only; the area row for the pair must already exist.
        Dim sql As String = "UPDATE ExpoRiesgoCategoriaEnArea SET ponderacionExpoRiesgo = @ponderacionExpoRiesgo " & _
                            "WHERE idCategoriaBcp = @idCategoriaBcp " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp"
        db.ExecuteCommand(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@ponderacionExpoRiesgo", ponderacionExpoRiesgo))
    End Sub

    ''' <summary>
    ''' Returns only the pair and the area sum for each row. The area weighting and position are
    ''' read through ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAArea and
    ''' ObtenerRankingExpoRiesgoPorCategoriaAsociadaAArea.
    ''' </summary>
    Public Function ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteVistaPorAreas(ByVal idMonitoreoBcp As Integer) As LogicaNegocio.DsCategoriaMonitoreoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteVistaPorAreas
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Highest area sum first. Ties have no defined order, so their positions can swap between
        ' runs.
        sql = "SELECT idCategoriaBcp, idMonitoreoBcp, sumatoriaExpoRiesgo " & _
              "FROM ExpoRiesgoCategoriaEnArea " & _
              "WHERE idMonitoreoBcp = @idMonitoreoBcp ORDER BY sumatoriaExpoRiesgo Desc"

        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsExpo = New DataSet()

        db.ExecuteQuery(dsExpo, sql, CommandType.Text, New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))

        ds.TblCategoriaMonitoreoBcp.Merge(dsExpo.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Each call writes one row, so a complete area ranking of n categories takes n calls, one for
    ''' each category.
    ''' </summary>
    Public Sub GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoVistaPorAreas(ByVal posicionCategoria As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoVistaPorAreas
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Writes one category's area position without adjusting the others.
        Dim sql As String = "UPDATE ExpoRiesgoCategoriaEnArea SET posicionCategoria = @posicionCategoria " & _
                            "WHERE idCategoriaBcp = @idCategoriaBcp " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp"
        db.ExecuteCommand(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@posicionCategoria", posicionCategoria))
    End Sub

    ''' <summary>
    ''' Counts the pair's rows in ExpoRiesgoCategoriaEnActividad. As with the other two counts, the
    ''' result equals the number of rows the activity sum, weighting and position updates will each
    ''' change.
    ''' </summary>
    Public Function ContarCategoriaEnTablaExpoRiesgoCategoriaEnActividad(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ContarCategoriaEnTablaExpoRiesgoCategoriaEnActividad
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Activity counterpart of the area-type count; 0 means the activity sum has to be
        ' inserted.
        Dim sql As String = "SELECT COUNT(*) FROM ExpoRiesgoCategoriaEnActividad " & _
                            "WHERE idCategoriaBcp = @idCategoriaBcp " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp"
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))
    End Function

    ''' <summary>
    ''' Replaces only the activity sum of the pair's row. The activity weighting and position
    ''' readers keep returning the previously stored values until their writers run again.
    ''' </summary>
    Public Sub ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunActividades(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunActividades
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Leaves the stored activity weighting and position untouched when the sum changes.
        Dim sql As String = "UPDATE ExpoRiesgoCategoriaEnActividad SET sumatoriaExpoRiesgo = @sumatoriaExpoRiesgo " & _
                            "WHERE idCategoriaBcp = @idCategoriaBcp " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp"
        db.ExecuteCommand(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo))
    End Sub

    ''' <summary>
    ''' Creates the activity totals row with the same three columns as the area-type and area
    ''' inserts. Calling it for a pair that ContarCategoriaEnTablaExpoRiesgoCategoriaEnActividad
    ''' already counts as 1 asks the table for a second row with that pair.
    ''' </summary>
    Public Sub GuardarExposicionRiesgosDelPlanPorCategoriaRiesgosegunActividades(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.GuardarExposicionRiesgosDelPlanPorCategoriaRiesgosegunActividades
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' Sets only category, monitoring and sum. The weighting and position keep their defaults
        ' until the activity updates run. The selected identity is dropped.
        Dim sqlInsertar As String = "INSERT INTO ExpoRiesgoCategoriaEnActividad (" & _
                                    "	idCategoriaBcp," & _
                                    "	idMonitoreoBcp," & _
                                    "	sumatoriaExpoRiesgo" & _
                                    ") " & _
                                    "VALUES(" & _
                                    "	@idCategoriaBcp," & _
                                    "	@idMonitoreoBcp," & _
                                    "	@sumatoriaExpoRiesgo" & _
                                    "); SELECT SCOPE_IDENTITY();"

        db.ExecuteScalar(sqlInsertar, CommandType.Text, _
                         New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                         New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                         New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo))

    End Sub

    ''' <summary>
    ''' Stores the activity weighting as given; nothing here reads or checks the activity sum it
    ''' belongs to.
    ''' </summary>
    Public Sub GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoVistaPorActividades(ByVal ponderacionExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoVistaPorActividades
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Update only; the activity row for the pair must already exist.
        Dim sql As String = "UPDATE ExpoRiesgoCategoriaEnActividad SET ponderacionExpoRiesgo = @ponderacionExpoRiesgo " & _
                            "WHERE idCategoriaBcp = @idCategoriaBcp " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp"
        db.ExecuteCommand(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@ponderacionExpoRiesgo", ponderacionExpoRiesgo))
    End Sub

    ''' <summary>
    ''' Returns the pair and the activity sum for every category of one monitoring. Example: sums 8,
    ''' 15 and 3 come back as 15, 8, 3.
    ''' </summary>
    Public Function ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteVistaPorActividades(ByVal idMonitoreoBcp As Integer) As LogicaNegocio.DsCategoriaMonitoreoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteVistaPorActividades
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Highest activity sum first. Ties have no defined order.
        sql = "SELECT idCategoriaBcp, idMonitoreoBcp, sumatoriaExpoRiesgo " & _
              "FROM ExpoRiesgoCategoriaEnActividad " & _
              "WHERE idMonitoreoBcp = @idMonitoreoBcp ORDER BY sumatoriaExpoRiesgo Desc"

        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsExpo = New DataSet()

        db.ExecuteQuery(dsExpo, sql, CommandType.Text, New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))

        ds.TblCategoriaMonitoreoBcp.Merge(dsExpo.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Each call writes one category's activity position, so a full activity ranking of n
    ''' categories takes n calls.
    ''' </summary>
    Public Sub GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoVistaPorActividades(ByVal posicionCategoria As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoVistaPorActividades
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Writes one category's activity position without adjusting the others.
        Dim sql As String = "UPDATE ExpoRiesgoCategoriaEnActividad SET posicionCategoria = @posicionCategoria " & _
                            "WHERE idCategoriaBcp = @idCategoriaBcp " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp"
        db.ExecuteCommand(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@posicionCategoria", posicionCategoria))
    End Sub


    ''' <summary>
    ''' The scalar is converted implicitly to Decimal. A missing row that arrives as Nothing becomes
    ''' 0, and a DBNull column value raises InvalidCastException at that conversion.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Returns no value when the pair has no row. Before the weighting update, it returns the
        ' column default.
        sql = "SELECT ponderacionExpoRiesgo FROM ExpoRiesgoCategoriaEnArea eta " & _
              "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND eta.idCategoriaBcp = @idCategoriaBcp"
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))
    End Function

    ''' <summary>
    ''' Converted implicitly to Integer, so a missing row that arrives as Nothing reads as position
    ''' 0, the same as a stored 0.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoPorCategoriaAsociadaAArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ObtenerRankingExpoRiesgoPorCategoriaAsociadaAArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Before the area ranking update, it returns the column default of posicionCategoria.
        sql = "SELECT posicionCategoria FROM ExpoRiesgoCategoriaEnArea eta " & _
              "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND eta.idCategoriaBcp = @idCategoriaBcp"
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))
    End Function

    ''' <summary>
    ''' Uses the same implicit Decimal conversion as the area-type and area weighting readers:
    ''' Nothing becomes 0, and DBNull raises InvalidCastException.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAActividad(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAActividad
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Returns no value when the pair has no row. Before the weighting update, it returns the
        ' column default.
        sql = "SELECT ponderacionExpoRiesgo FROM ExpoRiesgoCategoriaEnActividad eta " & _
              "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND eta.idCategoriaBcp = @idCategoriaBcp"
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))
    End Function

    ''' <summary>
    ''' Returns the activity position converted implicitly to Integer. A missing row that arrives as
    ''' Nothing reads as 0.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoPorCategoriaAsociadaAActividad(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ObtenerRankingExpoRiesgoPorCategoriaAsociadaAActividad
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Before the activity ranking update, it returns the column default of posicionCategoria.
        sql = "SELECT posicionCategoria FROM ExpoRiesgoCategoriaEnActividad eta " & _
              "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND eta.idCategoriaBcp = @idCategoriaBcp"
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))
    End Function

    ''' <summary>
    ''' Writes the weighting of one category within one area type for the monitoring. The key has
    ''' three parts, so the same category and monitoring can carry a different weighting for each
    ''' area type.
    ''' </summary>
    Public Sub GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqAsociadosATipoArea(ByVal ponderacionExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer,
                                                                                                      ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) _
                                                                                                      Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqAsociadosATipoArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' This class only updates ExpoRiesgoReqCategoriaEnTipoArea and never inserts into it. The
        ' row for the area type, monitoring and category must already exist; otherwise the UPDATE
        ' touches zero rows, which SQL does not treat as an error.
        Dim sql As String = "UPDATE ExpoRiesgoReqCategoriaEnTipoArea SET ponderacionExpoRiesgo = @ponderacionExpoRiesgo " & _
                            "WHERE idTipoArea = @idTipoArea " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp " & _
                            "AND idCategoriaBcp = @idCategoriaBcp"
        db.ExecuteCommand(sql, CommandType.Text, _
                                New CmdParameter("@idTipoArea", idTipoArea), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@ponderacionExpoRiesgo", ponderacionExpoRiesgo), _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp))
    End Sub

    ''' <summary>
    ''' Lists the stored sums of every category for one area type in one monitoring, highest first.
    ''' Example: sums 9, 14 and 9 come back as 14, then the two 9s in either order.
    ''' </summary>
    Public Function ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteSegunReqAsociadosATipoArea(ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As LogicaNegocio.DsCategoriaMonitoreoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteSegunReqAsociadosATipoArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Restricted to one area type. Highest sum first, with ties in no defined order.
        sql = "SELECT idCategoriaBcp, idMonitoreoBcp, sumatoriaExpoRiesgo " & _
              "FROM ExpoRiesgoReqCategoriaEnTipoArea " & _
              "WHERE idMonitoreoBcp = @idMonitoreoBcp AND idTipoArea = @idTipoArea ORDER BY sumatoriaExpoRiesgo Desc"

        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsExpo = New DataSet()

        db.ExecuteQuery(dsExpo, sql, CommandType.Text, New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), New CmdParameter("@idTipoArea", idTipoArea))

        ds.TblCategoriaMonitoreoBcp.Merge(dsExpo.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Writes one category's position within one area type. Each area type has its own row, so
    ''' category C can hold position 1 in area type T1 and position 4 in area type T2 for the same
    ''' monitoring.
    ''' </summary>
    Public Sub GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeTipoArea(ByVal posicionCategoria As Integer, ByVal idCategoriaBcp As Integer,
                                                                                          ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeTipoArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Keyed by area type as well as monitoring and category; the row must already exist.
        Dim sql As String = "UPDATE ExpoRiesgoReqCategoriaEnTipoArea SET posicionCategoria = @posicionCategoria " & _
                            "WHERE idTipoArea = @idTipoArea " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp " & _
                            "AND idCategoriaBcp = @idCategoriaBcp"
        db.ExecuteCommand(sql, CommandType.Text, _
                                New CmdParameter("@idTipoArea", idTipoArea), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@posicionCategoria", posicionCategoria), _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp))
    End Sub

    ''' <summary>
    ''' The weighting is converted implicitly to Decimal. A missing row that arrives as Nothing
    ''' gives 0, and a DBNull column raises InvalidCastException.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeTipoArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeTipoArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Returns no value when the row for the area type is missing.
        sql = "SELECT ponderacionExpoRiesgo FROM ExpoRiesgoReqCategoriaEnTipoArea  " & _
              "WHERE idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND idCategoriaBcp = @idCategoriaBcp " & _
              "AND idTipoArea = @idTipoArea"
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@idTipoArea", idTipoArea))
    End Function

    ''' <summary>
    ''' Reads the position of one category within one area type. The implicit Integer conversion
    ''' turns a missing row that arrives as Nothing into position 0.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoDeCategoriaPorReqDeTipoArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeTipoArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        sql = "SELECT posicionCategoria FROM ExpoRiesgoReqCategoriaEnTipoArea  " & _
              "WHERE idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND idCategoriaBcp = @idCategoriaBcp " & _
              "AND idTipoArea = @idTipoArea"
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@idTipoArea", idTipoArea))
    End Function

    ''' <summary>
    ''' Reads the area-type requirement sum for one category and converts it implicitly to Decimal.
    ''' A missing row that arrives as Nothing gives 0.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoDeCategoriaPorReqDeTipoArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ObtenerTotalExpoRiesgoDeCategoriaPorReqDeTipoArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Reads the sum from ExpoRiesgoReqCategoriaEnTipoArea, which this class never writes sums
        ' into.
        sql = "SELECT sumatoriaExpoRiesgo FROM ExpoRiesgoReqCategoriaEnTipoArea  " & _
              "WHERE idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND idCategoriaBcp = @idCategoriaBcp " & _
              "AND idTipoArea = @idTipoArea"
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@idTipoArea", idTipoArea))
    End Function

    ''' <summary>
    ''' The rows are keyed by cr.idCategoriaRiesgo and cr.descripcioncategoria, not by
    ''' idCategoriaBcp, and carry the monitoring id and the stored weighting. The totals row's
    ''' category id serves only to reach CategoriaRiesgo.
    ''' </summary>
    Public Function ConsultarFactorExpoDeCategoriasSegunReqDeTipoArea(ByVal IdMonitoreoBcp As Integer, ByVal IdTipoArea As Integer) As DsCategoriaMonitoreoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarFactorExpoDeCategoriasSegunReqDeTipoArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Returns the weighting per category for one area type. There is no ORDER BY, so rows come
        ' in no defined order.
        sql = "SELECT cr.idCategoriaRiesgo, cr.descripcioncategoria, ecm.idMonitoreoBcp, ecm.ponderacionExpoRiesgo " & _
                "FROM ExpoRiesgoReqCategoriaEnTipoArea ecm, CategoriaBcp cb, CategoriaRiesgo cr " & _
                "WHERE ecm.idMonitoreoBcp = @idMonitoreoBcp " & _
                "AND ecm.idTipoArea = @idTipoArea " & _
                "AND ecm.idCategoriaBcp = cb.idCategoriaBcp " & _
                "AND cb.idCategoriaRiesgo = cr.idCategoriaRiesgo"


        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsExpo = New DataSet()

        db.ExecuteQuery(dsExpo, sql, CommandType.Text, New CmdParameter("@idMonitoreoBcp", IdMonitoreoBcp), New CmdParameter("@idTipoArea", IdTipoArea))

        ds.TblCategoriaMonitoreoBcp.Merge(dsExpo.Tables(0))

        Return ds

    End Function

    ''' <summary>
    ''' Writes the weighting of one category within one area for the monitoring. Each area has its
    ''' own row, so one category can carry a different weighting in each area.
    ''' </summary>
    Public Sub GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqAsociadosAArea(ByVal ponderacionExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer,
                                                                                                  ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) _
                                                                                                  Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqAsociadosAArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Update only. The row for the area, monitoring and category must already exist; this
        ' class never inserts into ExpoRiesgoReqCategoriaEnArea.
        Dim sql As String = "UPDATE ExpoRiesgoReqCategoriaEnArea SET ponderacionExpoRiesgo = @ponderacionExpoRiesgo " & _
                            "WHERE idArea = @idArea " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp " & _
                            "AND idCategoriaBcp = @idCategoriaBcp"
        db.ExecuteCommand(sql, CommandType.Text, _
                                New CmdParameter("@idArea", idArea), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@ponderacionExpoRiesgo", ponderacionExpoRiesgo), _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp))
    End Sub

    ''' <summary>
    ''' Lists the stored sums of every category for one area in one monitoring. Example: sums 5, 11
    ''' and 7 come back as 11, 7, 5.
    ''' </summary>
    Public Function ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteSegunReqAsociadosAArea(ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As LogicaNegocio.DsCategoriaMonitoreoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteSegunReqAsociadosAArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Restricted to one area. Highest sum first, with ties in no defined order.
        sql = "SELECT idCategoriaBcp, idMonitoreoBcp, sumatoriaExpoRiesgo " & _
              "FROM ExpoRiesgoReqCategoriaEnArea " & _
              "WHERE idMonitoreoBcp = @idMonitoreoBcp AND idArea = @idArea ORDER BY sumatoriaExpoRiesgo Desc"

        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsExpo = New DataSet()

        db.ExecuteQuery(dsExpo, sql, CommandType.Text, New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), New CmdParameter("@idArea", idArea))

        ds.TblCategoriaMonitoreoBcp.Merge(dsExpo.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Writes one category's position within one area. A complete ranking for an area takes one
    ''' call per category, and each area is ranked independently.
    ''' </summary>
    Public Sub GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeArea(ByVal posicionCategoria As Integer, ByVal idCategoriaBcp As Integer,
                                                                                          ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Keyed by area as well as monitoring and category; nothing changes if the row is missing.
        Dim sql As String = "UPDATE ExpoRiesgoReqCategoriaEnArea SET posicionCategoria = @posicionCategoria " & _
                            "WHERE idArea = @idArea " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp " & _
                            "AND idCategoriaBcp = @idCategoriaBcp"
        db.ExecuteCommand(sql, CommandType.Text, _
                                New CmdParameter("@idArea", idArea), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@posicionCategoria", posicionCategoria), _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp))
    End Sub

    ''' <summary>
    ''' The weighting is converted implicitly to Decimal. A missing row that arrives as Nothing
    ''' gives 0, and a DBNull column raises InvalidCastException.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Returns no value when the row for the area is missing.
        sql = "SELECT ponderacionExpoRiesgo FROM ExpoRiesgoReqCategoriaEnArea  " & _
              "WHERE idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND idCategoriaBcp = @idCategoriaBcp " & _
              "AND idArea = @idArea"
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@idArea", idArea))
    End Function

    ''' <summary>
    ''' Reads the position of one category within one area. A missing row that arrives as Nothing
    ''' converts to position 0.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoDeCategoriaPorReqDeArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        sql = "SELECT posicionCategoria FROM ExpoRiesgoReqCategoriaEnArea  " & _
              "WHERE idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND idCategoriaBcp = @idCategoriaBcp " & _
              "AND idArea = @idArea"
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@idArea", idArea))
    End Function

    ''' <summary>
    ''' Reads the area requirement sum for one category and converts it implicitly to Decimal, with
    ''' Nothing giving 0.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoDeCategoriaPorReqDeArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ObtenerTotalExpoRiesgoDeCategoriaPorReqDeArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Reads the sum from ExpoRiesgoReqCategoriaEnArea, which this class never writes sums
        ' into.
        sql = "SELECT sumatoriaExpoRiesgo FROM ExpoRiesgoReqCategoriaEnArea  " & _
              "WHERE idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND idCategoriaBcp = @idCategoriaBcp " & _
              "AND idArea = @idArea"
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@idArea", idArea))
    End Function

    ''' <summary>
    ''' Like the area-type version, the rows are keyed by risk category id and description rather
    ''' than by idCategoriaBcp, and carry the monitoring id and the stored weighting.
    ''' </summary>
    Public Function ConsultarFactorExpoDeCategoriasSegunReqDeArea(ByVal IdMonitoreoBcp As Integer, ByVal IdArea As Integer) As DsCategoriaMonitoreoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarFactorExpoDeCategoriasSegunReqDeArea
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Weighting per category for one area. There is no ORDER BY.
        sql = "SELECT cr.idCategoriaRiesgo, cr.descripcioncategoria, ecm.idMonitoreoBcp, ecm.ponderacionExpoRiesgo " & _
                "FROM ExpoRiesgoReqCategoriaEnArea ecm, CategoriaBcp cb, CategoriaRiesgo cr " & _
                "WHERE ecm.idMonitoreoBcp = @idMonitoreoBcp " & _
                "AND ecm.idArea = @idArea " & _
                "AND ecm.idCategoriaBcp = cb.idCategoriaBcp " & _
                "AND cb.idCategoriaRiesgo = cr.idCategoriaRiesgo"


        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsExpo = New DataSet()

        db.ExecuteQuery(dsExpo, sql, CommandType.Text, New CmdParameter("@idMonitoreoBcp", IdMonitoreoBcp), New CmdParameter("@idArea", IdArea))

        ds.TblCategoriaMonitoreoBcp.Merge(dsExpo.Tables(0))

        Return ds

    End Function

    ''' <summary>
    ''' Writes the weighting of one category within one critical activity for the monitoring. The
    ''' key is activity, monitoring and category, so each activity has its own weighting for the
    ''' same category.
    ''' </summary>
    Public Sub GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqAsociadosAActividad(ByVal ponderacionExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer,
                                                                                                       ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) _
                                                                                                       Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqAsociadosAActividad
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Update only. The row for the activity, monitoring and category must already exist; this
        ' class never inserts into ExpoRiesgoReqCategoriaEnActividad.
        Dim sql As String = "UPDATE ExpoRiesgoReqCategoriaEnActividad SET ponderacionExpoRiesgo = @ponderacionExpoRiesgo " & _
                            "WHERE idActividadCritica = @idActividadCritica " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp " & _
                            "AND idCategoriaBcp = @idCategoriaBcp"
        db.ExecuteCommand(sql, CommandType.Text, _
                                New CmdParameter("@idActividadCritica", idActividadCritica), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@ponderacionExpoRiesgo", ponderacionExpoRiesgo), _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp))
    End Sub

    ''' <summary>
    ''' Lists the stored sums of every category for one critical activity in one monitoring.
    ''' Example: sums 2, 6 and 4 come back as 6, 4, 2.
    ''' </summary>
    Public Function ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteSegunReqAsociadosAActividad(ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As LogicaNegocio.DsCategoriaMonitoreoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteSegunReqAsociadosAActividad
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Restricted to one critical activity. Highest sum first, with ties in no defined order.
        sql = "SELECT idCategoriaBcp, idMonitoreoBcp, sumatoriaExpoRiesgo " & _
              "FROM ExpoRiesgoReqCategoriaEnActividad " & _
              "WHERE idMonitoreoBcp = @idMonitoreoBcp AND idActividadCritica = @idActividadCritica ORDER BY sumatoriaExpoRiesgo Desc"

        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsExpo = New DataSet()

        db.ExecuteQuery(dsExpo, sql, CommandType.Text, New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), New CmdParameter("@idActividadCritica", idActividadCritica))

        ds.TblCategoriaMonitoreoBcp.Merge(dsExpo.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Writes one category's position within one critical activity. Each activity is ranked
    ''' independently, one call per category.
    ''' </summary>
    Public Sub GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeActividad(ByVal posicionCategoria As Integer, ByVal idCategoriaBcp As Integer,
                                                                                              ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeActividad
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Keyed by critical activity as well as monitoring and category; nothing changes if the
        ' row is missing.
        Dim sql As String = "UPDATE ExpoRiesgoReqCategoriaEnActividad SET posicionCategoria = @posicionCategoria " & _
                            "WHERE idActividadCritica = @idActividadCritica " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp " & _
                            "AND idCategoriaBcp = @idCategoriaBcp"
        db.ExecuteCommand(sql, CommandType.Text, _
                                New CmdParameter("@idActividadCritica", idActividadCritica), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@posicionCategoria", posicionCategoria), _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp))
    End Sub

    ''' <summary>
    ''' The weighting is converted implicitly to Decimal. A missing row that arrives as Nothing
    ''' gives 0, and a DBNull column raises InvalidCastException.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeActividad(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeActividad
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Returns no value when the row for the activity is missing.
        sql = "SELECT ponderacionExpoRiesgo FROM ExpoRiesgoReqCategoriaEnActividad  " & _
              "WHERE idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND idCategoriaBcp = @idCategoriaBcp " & _
              "AND idActividadCritica = @idActividadCritica"
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@idActividadCritica", idActividadCritica))
    End Function

    ''' <summary>
    ''' Reads the position of one category within one critical activity. A missing row that arrives
    ''' as Nothing converts to position 0.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoDeCategoriaPorReqDeActividad(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeActividad
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        sql = "SELECT posicionCategoria FROM ExpoRiesgoReqCategoriaEnActividad  " & _
              "WHERE idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND idCategoriaBcp = @idCategoriaBcp " & _
              "AND idActividadCritica = @idActividadCritica"
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@idActividadCritica", idActividadCritica))
    End Function

    ''' <summary>
    ''' Reads the activity requirement sum for one category and converts it implicitly to Decimal,
    ''' with Nothing giving 0.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoDeCategoriaPorReqDeActividad(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ObtenerTotalExpoRiesgoDeCategoriaPorReqDeActividad
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Reads the sum from ExpoRiesgoReqCategoriaEnActividad, which this class never writes sums
        ' into.
        sql = "SELECT sumatoriaExpoRiesgo FROM ExpoRiesgoReqCategoriaEnActividad  " & _
              "WHERE idMonitoreoBcp = @idMonitoreoBcp " & _
              "AND idCategoriaBcp = @idCategoriaBcp " & _
              "AND idActividadCritica = @idActividadCritica"
        Return db.ExecuteScalar(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@idActividadCritica", idActividadCritica))
    End Function

    ''' <summary>
    ''' The rows are keyed by risk category id and description and carry the monitoring id and the
    ''' stored weighting for the one activity.
    ''' </summary>
    Public Function ConsultarFactorExpoDeCategoriasSegunReqDeActividad(ByVal IdMonitoreoBcp As Integer, ByVal IdActividadCritica As Integer) As DsCategoriaMonitoreoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ConsultarFactorExpoDeCategoriasSegunReqDeActividad
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Weighting per category for one critical activity. There is no ORDER BY.
        sql = "SELECT cr.idCategoriaRiesgo, cr.descripcioncategoria, ecm.idMonitoreoBcp, ecm.ponderacionExpoRiesgo " & _
                "FROM ExpoRiesgoReqCategoriaEnActividad ecm, CategoriaBcp cb, CategoriaRiesgo cr " & _
                "WHERE ecm.idMonitoreoBcp = @idMonitoreoBcp " & _
                "AND ecm.idActividadCritica = @idActividadCritica " & _
                "AND ecm.idCategoriaBcp = cb.idCategoriaBcp " & _
                "AND cb.idCategoriaRiesgo = cr.idCategoriaRiesgo"


        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsExpo = New DataSet()

        db.ExecuteQuery(dsExpo, sql, CommandType.Text, New CmdParameter("@idMonitoreoBcp", IdMonitoreoBcp), New CmdParameter("@idActividadCritica", IdActividadCritica))

        ds.TblCategoriaMonitoreoBcp.Merge(dsExpo.Tables(0))

        Return ds

    End Function


    ''' <summary>
    ''' Uses the caller's IDataBase like the other methods with a db parameter. Only the requirement
    ''' and the monitoring filter the rows; no category column takes part in the query.
    ''' </summary>
    Public Function CalcularValorPromedioDeProteccionExistentePorRequerimientoAndCategoriaEnMonitoreo(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal db As AccesoDatos.IDataBase) As LogicaNegocio.DsCategoriaMonitoreoBcp Implements Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.CalcularValorPromedioDeProteccionExistentePorRequerimientoAndCategoriaEnMonitoreo

        ' The averaged value is the activity's own
        ' ActividadMonitoreoBcp.proteccionExistenteMonitoreo, taken for each activity linked to
        ' the requirement through ActividadRequerimiento. The per-category average above instead
        ' reads the ActividadOficina values of monitored offices, so the two averages draw on
        ' different tables.
        Dim sqlConsulta As String = ""

        ' An activity counts only if one of its areas is in AreaMonitoreoBcp for the same
        ' monitoring. An activity in two monitored areas adds its value twice. Example: one
        ' activity at 60 in two monitored areas and another at 90 in one give (60 + 60 + 90) / 3 =
        ' 70. NULL comes back when nothing matches.
        sqlConsulta = "SELECT ROUND(AVG(CONVERT(FLOAT, am.proteccionExistenteMonitoreo)),2) as proteccionExistente " & _
                      "FROM ActividadCritica ac, ActividadRequerimiento ar, ActividadMonitoreoBcp am, ActividadArea aa, " & _
                      "AreaMonitoreoBcp ma WHERE am.idMonitoreoBcp = @idMonitoreoBcp " & _
                      "AND ar.idRequerimientoBcp = @idRequerimientoBcp " & _
                      "AND am.idActividadCritica = ac.idActividadCritica " & _
                      "AND ac.idActividadCritica = ar.idActividadCritica " & _
                      "AND ac.idActividadCritica = aa.idActividadCritica " & _
                      "AND aa.idArea = ma.idArea " & _
                      "AND am.idMonitoreoBcp = ma.idMonitoreoBcp"

        Dim ds As New DsCategoriaMonitoreoBcp()
        Dim dsProtExis = New DataSet()
        db.ExecuteQuery(dsProtExis, sqlConsulta, CommandType.Text, New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp))

        ' This produces the same one-row result as the per-category average. The aggregate always
        ' yields exactly one row, which holds NULL when no activity qualifies.
        ds.TblCategoriaMonitoreoBcp.Merge(dsProtExis.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Writes a compliance total onto the pair's CategoriaMonitoreoBcp row through a locator
    ''' IDataBase. ObtenerCumplimientoReqPorCategoria computes its average from OficinaCategoriaBcp
    ''' through the caller's IDataBase, so the two methods work on different tables.
    ''' </summary>
    Public Sub GuardarCumplimientoReqDeCategoriaPorMonitoreo(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal totalCumplimiento As Decimal) Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.GuardarCumplimientoReqDeCategoriaPorMonitoreo
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Stores totalCumplimiento in valorCumplimiento. Update only, so the category's
        ' CategoriaMonitoreoBcp row must already exist for the monitoring.
        Dim sql As String = "UPDATE CategoriaMonitoreoBcp SET valorCumplimiento = @valorCumplimiento " & _
                            "WHERE idCategoriaBcp = @idCategoriaBcp " & _
                            "AND idMonitoreoBcp = @idMonitoreoBcp"
        db.ExecuteCommand(sql, CommandType.Text, _
                                New CmdParameter("@idCategoriaBcp", idCategoriaBcp), _
                                New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp), _
                                New CmdParameter("@valorCumplimiento", totalCumplimiento))
    End Sub

    ''' <summary>
    ''' Averages OficinaCategoriaBcp.porcentajeCumplimiento for the category over the office rows
    ''' linked to the monitoring through idOficinaMonitoreoBcp, rounded to two places.
    ''' </summary>
    Public Function ObtenerCumplimientoReqPorCategoria(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal db As AccesoDatos.IDataBase) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo.ObtenerCumplimientoReqPorCategoria
        Dim sqlConsulta As String
        ' Averages the compliance percentage over the offices of the monitoring; 80, 90 and 75
        ' give 81.67. AVG over no offices yields NULL, not zero.
        sqlConsulta = "SELECT ROUND(AVG(CONVERT(FLOAT, oc.porcentajeCumplimiento)),2) as porcentajeCumplimiento " & _
                      "FROM OficinaCategoriaBcp oc, OficinaMonitoreoBcp om " & _
                      "WHERE oc.idCategoriaBcp = @idCategoriaBcp " & _
                      "AND om.idMonitoreoBcp = @idMonitoreoBcp " & _
                      "AND om.idOficinaMonitoreoBcp = oc.idOficinaMonitoreoBcp"
        ' Starts at the Decimal default of 0, which is what the caller gets when the query returns
        ' nothing or NULL.
        Dim cumplimientoReq As Decimal
        ' The NULL from an empty average is returned as zero.
        Dim resultado As Object = db.ExecuteScalar(sqlConsulta, CommandType.Text, New CmdParameter("@idCategoriaBcp", idCategoriaBcp), New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp))
        If resultado IsNot Nothing AndAlso Not IsDBNull(resultado) Then
            ' The FLOAT result arrives as a Double and is converted implicitly to Decimal. That
            ' conversion keeps at most 15 significant digits, so the rounded 81.67 arrives as
            ' 81.67.
            cumplimientoReq = resultado
        End If

        Return cumplimientoReq
    End Function

End Class
End Namespace
