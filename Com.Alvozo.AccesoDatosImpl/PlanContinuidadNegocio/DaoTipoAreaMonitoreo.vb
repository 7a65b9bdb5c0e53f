Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace PlanContinuidadNegocio
''' <summary>
''' Data access for type-area figures of a business continuity monitoring: protection and residual
''' risk per type, exposure factors per category and per requirement, and their sums, weights and
''' ranking positions. Most writes come as a count, an insert and an update on the same key, built
''' from idTipoArea and idMonitoreoBcp plus a category or requirement id.
''' </summary>
Public Class DaoTipoAreaMonitoreo
    Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo


    ''' <summary>
    ''' Lists each type of area that has at least one area of the given company registered in the
    ''' given monitoring, as idTipoArea and descripcionTipoArea rows ordered by type id. The rows go
    ''' into TblTipoArea of a DsTipoArea, not into a DsTipoAreaMonitoreo. Unlike
    ''' ConsultarProteccionExtenteDeTiposAreaEnMonitoreoActual, this query does not join
    ''' TipoAreaMonitoreoBcp, so a type appears here before any protection value has been stored for
    ''' it.
    ''' </summary>
    Public Function ConsultarTiposAreaSeleccionadasParaMonitoreo(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoArea Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarTiposAreaSeleccionadasParaMonitoreo
        ' Each call asks the locator for the database service instead of keeping one in a field,
        ' so the class holds no state between calls.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The company filter is on the area, not on the type. DISTINCT folds the many areas of one
        ' type into a single row, and a type with no area registered in this monitoring is left
        ' out.
        Dim sql As String = "SELECT DISTINCT ta.idTipoArea,ta.descripcionTipoArea " &
                            "FROM AreaOrganizacional ao, TipoArea ta, AreaMonitoreoBcp am " &
                            "WHERE ao.idEmpresa = @idEmpresa AND ta.idTipoArea = ao.idTipoArea AND am.idMonitoreoBcp = @idMonitoreoBcp AND ao.idArea = am.idArea " &
                            "ORDER BY ta.idTipoArea"

        ' The typed dataset is what the caller gets back. The plain DataSet below only receives
        ' the raw result and is dropped once its first table has been merged.
        Dim dsTipoArea As New DsTipoArea
        Dim ds As New DataSet

        Dim parameters() As CmdParameter
        ' ReDim takes the upper bound, so ReDim parameters(1) creates two slots. Every slot must
        ' be filled, and the bound must match the number of placeholders the statement uses.
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        ' The merge below reads Tables(0), the first result set of this call. The statement is a
        ' single SELECT, so that is the only table it fills.
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        ' DataTable.Merge copies rows into the typed table by column name, so the SQL column names
        ' and aliases must match the typed table's columns. A column the typed table lacks is
        ' added to it rather than dropped.
        dsTipoArea.TblTipoArea.Merge(ds.Tables(0))
        ' An empty TblTipoArea means that no area of the company is registered in this monitoring.
        Return dsTipoArea
    End Function

    ''' <summary>
    ''' Unlike most methods here, this one and the count, insert and update that follow take the
    ''' IDataBase from the caller instead of the locator. All four therefore run on whatever
    ''' instance the caller supplies.
    ''' </summary>
    Public Function CalcularValorPromedioDeProteccionExistentePorTipoAreaEnMonitoreo(ByVal idTipoArea As Integer, ByVal idMonitoreoBcP As Integer, ByVal db As IDataBase) As DsTipoAreaMonitoreo Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.CalcularValorPromedioDeProteccionExistentePorTipoAreaEnMonitoreo
        ' Converting to FLOAT before AVG keeps the fractional part even when the stored column is
        ' an integer type. For 60, 75 and 80 the result is 71.67, where an integer AVG would give
        ' 71. With no area rows for the type in this monitoring, AVG returns NULL rather than
        ' zero.
        Dim sql As String = "SELECT ROUND(AVG(CONVERT(FLOAT, am.proteccionExistenteMonitoreo)),2) as proteccionExistente " &
                             "FROM AreaMonitoreoBcp am, AreaOrganizacional ao, TipoArea ta " &
                             "WHERE ta.idTipoArea = @idTipoArea AND am.idMonitoreoBcp = @idMonitoreoBcp AND ta.idTipoArea = ao.idTipoArea AND ao.idArea = am.idArea"


        ' The statement always yields exactly one row, because AVG without GROUP BY returns a row
        ' even when no input rows match. proteccionExistente is the only column it carries, and
        ' the merge places it by that alias, so renaming the alias changes what the caller finds
        ' in the typed table.
        Dim dsTipoAreaMonitoreo As New DsTipoAreaMonitoreo
        Dim ds As New DataSet
        Dim parameters() As CmdParameter
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcP)
        ' The statement runs on the db argument, not on an instance from the locator, so the
        ' caller decides which instance evaluates the average.
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTipoAreaMonitoreo.TblTipoAreaMonitoreo.Merge(ds.Tables(0))
        Return dsTipoAreaMonitoreo
    End Function

    ''' <summary>
    ''' Returns how many TipoAreaMonitoreoBcp rows carry the pair. COUNT(*) gives 0 rather than NULL
    ''' when none exist, so the query always yields a number. A value above 1 means the pair was
    ''' inserted more than once, and the update below then rewrites every copy.
    ''' </summary>
    Public Function ContarTipoAreaAndMonitoreoEnTipoAreaMonitoreoBcp(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer, ByVal db As IDataBase) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ContarTipoAreaAndMonitoreoEnTipoAreaMonitoreoBcp
        Dim sql As String = "SELECT COUNT(*) FROM TipoAreaMonitoreoBcp WHERE idTipoArea = @idTipoArea AND idMonitoreoBcp = @idMonitoreoBcp"

        Dim parameters() As CmdParameter
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        ' A count of 0 means no row exists yet for the pair, so the update would change nothing
        ' and the insert is the write to use.
        Return db.ExecuteScalar(sql, CommandType.Text, parameters)
    End Function

    ''' <summary>
    ''' Adds one TipoAreaMonitoreoBcp row from five values of the given row and runs on the caller's
    ''' db. valorExpoRiesgo is not among the inserted columns. In this class, only
    ''' GuardarTotalFactorExpoRiesgoPorTipoArea writes it, through an update on the same pair.
    ''' </summary>
    Public Function InsertarProteccionExistentePorTipoAreaEnMonitoreoActual(ByVal tipoAreaMonitoreo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow, ByVal db As IDataBase) Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.InsertarProteccionExistentePorTipoAreaEnMonitoreoActual

        ' The count from ContarTipoAreaAndMonitoreoEnTipoAreaMonitoreoBcp is what decides between
        ' this insert and the update below. Inserting twice for the same type and monitoring
        ' leaves two rows, and the list, history and ranking queries all read both of them.
        Dim sql As String = "INSERT INTO TipoAreaMonitoreoBcp (" &
                              "	idTipoArea," &
                              "	idMonitoreoBcp," &
                              "	idProteccionEmpresaMonitoreo," &
                              " proteccionExistenteMonitoreo," &
                              " riesgoResidualMonitoreo" &
                              ") VALUES(" &
                              "	@idTipoArea," &
                              "	@idMonitoreoBcp," &
                              "	@idProteccionEmpresaMonitoreo," &
                              " @proteccionExistenteMonitoreo," &
                              " @riesgoResidualMonitoreo" &
                              "); SELECT SCOPE_IDENTITY();"

        Dim parameters() As CmdParameter
        ' Five slots, bound 4, one for each placeholder of the INSERT. The typed row's properties
        ' are read directly, with no IsNull check here, so the row has to carry all five values.
        ReDim parameters(4)
        parameters(0) = New CmdParameter("@idTipoArea", tipoAreaMonitoreo.idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", tipoAreaMonitoreo.idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idProteccionEmpresaMonitoreo", tipoAreaMonitoreo.idProteccionEmpresaMonitoreo)
        parameters(3) = New CmdParameter("@proteccionExistenteMonitoreo", tipoAreaMonitoreo.proteccionExistenteMonitoreo)
        parameters(4) = New CmdParameter("@riesgoResidualMonitoreo", tipoAreaMonitoreo.riesgoResidualMonitoreo)
        ' SCOPE_IDENTITY returns the identity created by this INSERT in the same batch, not one
        ' created by a trigger. The value is narrowed to Integer here.
        Dim idTipoAreaMonitoreoBcp As Integer = db.ExecuteScalar(sql, CommandType.Text, parameters)
        ' The new identity is returned here, while the update path returns the type id. A caller
        ' that handles both results the same way gets different kinds of number depending on which
        ' write ran.
        Return idTipoAreaMonitoreoBcp
    End Function

    ''' <summary>
    ''' Overwrites idProteccionEmpresaMonitoreo and the two percentages of the pair's row on the
    ''' caller's db. valorExpoRiesgo, written by GuardarTotalFactorExpoRiesgoPorTipoArea, is left as
    ''' it was, so a new protection value does not reset the stored exposure total.
    ''' </summary>
    Public Function ActualizarProteccionExistentePorTipoAreaEnMonitoreoActual(ByVal tipoAreaMonitoreo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow, ByVal db As IDataBase) Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ActualizarProteccionExistentePorTipoAreaEnMonitoreoActual
        ' The pair idTipoArea and idMonitoreoBcp selects the row. When no row exists yet for the
        ' pair, the statement changes nothing.
        Dim sql As String = "UPDATE TipoAreaMonitoreoBcp SET " &
                            "idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo, " &
                            "proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo, " &
                            "riesgoResidualMonitoreo = @riesgoResidualMonitoreo " &
                            "WHERE idTipoArea = @idTipoArea AND idMonitoreoBcp = @idMonitoreoBcp"
        ' These are the same five parameters as the insert. The pair appears only in the WHERE
        ' clause, so this statement never changes the key columns themselves.
        Dim parameters() As CmdParameter
        ReDim parameters(4)
        parameters(0) = New CmdParameter("@idTipoArea", tipoAreaMonitoreo.idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", tipoAreaMonitoreo.idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idProteccionEmpresaMonitoreo", tipoAreaMonitoreo.idProteccionEmpresaMonitoreo)
        parameters(3) = New CmdParameter("@proteccionExistenteMonitoreo", tipoAreaMonitoreo.proteccionExistenteMonitoreo)
        parameters(4) = New CmdParameter("@riesgoResidualMonitoreo", tipoAreaMonitoreo.riesgoResidualMonitoreo)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
        ' The return value is the type id taken from the row, not a count of updated rows or a row
        ' identity. It is the same whether or not a row matched.
        Return tipoAreaMonitoreo.idTipoArea
    End Function

    ''' <summary>
    ''' Builds the protection list for the types of the company that have a TipoAreaMonitoreoBcp row
    ''' in the monitoring, ordered by type id. The percentages come straight from
    ''' TipoAreaMonitoreoBcp. The texts and risk level come from the protection record that its
    ''' idProteccionEmpresaMonitoreo points to. The company filter is on ta.idEmpresa, not on the
    ''' areas as in ConsultarTiposAreaSeleccionadasParaMonitoreo.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeTiposAreaEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarProteccionExtenteDeTiposAreaEnMonitoreoActual
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Both text columns begin with the same p.valorProteccion number and differ only in the
        ' description joined through dpe or drr. CONVERT to VARCHAR is needed because otherwise
        ' SQL Server would try to turn the text operand of + into a number and raise a conversion
        ' error. Every join is an inner join, so a type whose protection record, level or any of
        ' the three descriptions is missing drops out of the list.
        Dim sql As String = "SELECT ta.idTipoArea, ta.descripcionTipoArea, tam.proteccionExistenteMonitoreo as porcentajePE, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ dpe.texto) as protExistente, tam.riesgoResidualMonitoreo as porcentajeRR, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ drr.texto) as riesResidual, dn.texto as nivel, n.colorNivel " &
                            "FROM TipoArea ta, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, DescripcionModificada dpe, TipoAreaMonitoreoBcp tam, DescripcionModificada drr, NivelRiesgo n, DescripcionModificada dn " &
                            "WHERE ta.idEmpresa = @idEmpresa AND tam.idMonitoreoBcp = @idMonitoreoBcp AND ta.idTipoArea = tam.idTipoArea AND tam.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa AND pe.idDescripcionPE = dpe.idDescripcion AND pe.idProteccion = p.idProteccion AND pe.idDescripcionRR = drr.idDescripcion AND p.idNivel = n.idNivel AND n.idDescripcion = dn.idDescripcion " &
                            "ORDER BY ta.idTipoArea"

        ' With valorProteccion 3 and the texts X for protection and Y for residual risk,
        ' protExistente is 3-X and riesResidual is 3-Y. nivel and colorNivel describe the level
        ' that the protection record points to through NivelRiesgo.
        Dim dsTipoAreaMonitoreo As New DsTipoAreaMonitoreo
        Dim ds As New DataSet
        Dim parameters() As CmdParameter
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        ' An empty table means no type of the company has a stored protection in this monitoring,
        ' or that none of them has a complete chain of protection record, level and descriptions.
        dsTipoAreaMonitoreo.TblTipoAreaMonitoreo.Merge(ds.Tables(0))
        Return dsTipoAreaMonitoreo
    End Function

    ''' <summary>
    ''' Counts, for one type in one monitoring, the joined paths from an area of the type to a
    ''' critical activity of that area. The type must have a TipoAreaMonitoreoBcp row for the
    ''' monitoring. A type with no stored protection therefore counts 0 even when its areas have
    ''' activities. For example, two registered areas sharing one activity, plus a third registered
    ''' area with another activity, give 3, not 2.
    ''' </summary>
    Public Function ContarNumeroDeActividadesAsociadasPorTipoArea(ByVal idTipoArea As Integer, ByVal idMonitoreoBcP As Integer) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ContarNumeroDeActividadesAsociadasPorTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim parameters() As CmdParameter
        ' The count is of joined rows. An activity reached through several areas of this type is
        ' counted once for each such combination. The area must be in AreaMonitoreoBcp and the
        ' activity in ActividadMonitoreoBcp for the same monitoring, or the activity is not
        ' counted.
        Dim sql As String = "SELECT DISTINCT COUNT(*) " &
                             "FROM ActividadArea aa, ActividadCritica a, ActividadMonitoreoBcp am, TipoAreaMonitoreoBcp tam, TipoArea ta, AreaOrganizacional ao, AreaMonitoreoBcp amb " &
                             "WHERE ta.idTipoArea = @idTipoArea AND tam.idMonitoreoBcp = @idMonitoreoBcp AND ta.idTipoArea = ao.idTipoArea AND ao.idArea = aa.idArea AND aa.idActividadCritica = a.idActividadCritica AND ao.idTipoArea = tam.idTipoArea AND a.idActividadCritica = am.idActividadCritica AND am.idMonitoreoBcp = tam.idMonitoreoBcp AND ao.idArea =  amb.idArea AND amb.idMonitoreoBcp = tam.idMonitoreoBcp"

        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcP)
        ' COUNT(*) yields 0, not NULL, when no path matches, so the value assigned here is always
        ' a number.
        Dim numeroActividades As Integer = db.ExecuteScalar(sql, CommandType.Text, parameters)

        Return numeroActividades
    End Function

    ''' <summary>
    ''' Only TipoAreaMonitoreoBcp ties this query to the monitoring. The areas, activities and
    ''' requirements are not checked against AreaMonitoreoBcp or ActividadMonitoreoBcp. A category
    ''' is therefore listed as soon as any area of the type reaches it through an activity and a
    ''' requirement, provided the type has a row for the monitoring.
    ''' </summary>
    Public Function ConsultarNumeroDeCategoriasAsociadasPorTipoArea(ByVal idTipoArea As Integer, ByVal idMonitoreoBcP As Integer) As DsTipoAreaMonitoreo Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarNumeroDeCategoriasAsociadasPorTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Only distinct category ids come back, so the number of categories is the row count of
        ' the returned table. A category reached through many requirements or activities still
        ' appears once.
        Dim sql As String = "SELECT DISTINCT c.idCategoriaBcp " &
                            "FROM RequerimientoCategoria rc, RequerimientoBcp r,  " &
                            "TipoAreaMonitoreoBcp tam,  AreaOrganizacional ao, ActividadArea aa, ActividadRequerimiento ar, CategoriaBcp c,  ActividadCritica ac " &
                            "WHERE tam.idTipoArea = @idTipoArea AND tam.idMonitoreoBcp = @idMonitoreoBcp AND r.idRequerimientoBcp = rc.idRequerimientoBcp AND rc.idCategoriaBcp = c.idCategoriaBcp AND r.idRequerimientoBcp = ar.idRequerimientoBcp AND ar.idActividadCritica = aa.idActividadCritica AND aa.idArea = ao.idArea AND ao.idTipoArea = tam.idTipoArea AND ac.idActividadCritica = aa.idActividadCritica AND aa.idActividadCritica = ar.idActividadCritica"

        ' Each merged row carries only idCategoriaBcp. The other columns of TblTipoAreaMonitoreo
        ' are left unset in these rows.
        Dim dsTipoAreaMonitoreo As New DsTipoAreaMonitoreo
        Dim ds As New DataSet
        Dim parameters() As CmdParameter
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcP)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTipoAreaMonitoreo.TblTipoAreaMonitoreo.Merge(ds.Tables(0))
        ' An empty table means no category is reached. That is also the result when the type has
        ' no TipoAreaMonitoreoBcp row for the monitoring.
        Return dsTipoAreaMonitoreo
    End Function

    ''' <summary>
    ''' Returns the protection of each critical activity of the type's areas for one monitoring,
    ''' with the same six value columns as the per-type list, so both merge into
    ''' TblTipoAreaMonitoreo the same way. Here the percentages and the protection record come from
    ''' ActividadMonitoreoBcp, not from TipoAreaMonitoreoBcp. The type's TipoAreaMonitoreoBcp row
    ''' only has to exist for the monitoring.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeActividadesPorTipoAreaEnMonitoreoActual(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarProteccionExtenteDeActividadesPorTipoAreaEnMonitoreoActual
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' An activity appears only if its area of this type is registered in AreaMonitoreoBcp and
        ' it has a protection row in ActividadMonitoreoBcp for the same monitoring. There is no
        ' DISTINCT, so an activity shared by several areas of the type comes back once per area.
        Dim sql As String = "SELECT a.idActividadCritica, a.descripcionActividad, am.proteccionExistenteMonitoreo as porcentajePE, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ dpe.texto) as protExistente, am.riesgoResidualMonitoreo as porcentajeRR, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ drr.texto) as riesResidual, dn.texto as nivel, n.colorNivel " &
                            "FROM ActividadArea aa, ActividadCritica a, TipoAreaMonitoreoBcp tam, TipoArea ta, AreaOrganizacional ao, ActividadMonitoreoBcp am, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, DescripcionModificada dpe, DescripcionModificada drr, NivelRiesgo n, DescripcionModificada dn, AreaMonitoreoBcp amb " &
                            "WHERE ta.idTipoArea = @idTipoArea AND am.idMonitoreoBcp = @idMonitoreoBcp AND ta.idTipoArea = ao.idTipoArea AND ao.idArea = aa.idArea AND aa.idActividadCritica = a.idActividadCritica AND ao.idTipoArea = tam.idTipoArea AND a.idActividadCritica = am.idActividadCritica AND am.idMonitoreoBcp = tam.idMonitoreoBcp AND am.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa AND pe.idDescripcionPE = dpe.idDescripcion AND pe.idProteccion = p.idProteccion AND pe.idDescripcionRR = drr.idDescripcion AND p.idNivel = n.idNivel AND n.idDescripcion = dn.idDescripcion AND ao.idArea =  amb.idArea AND amb.idMonitoreoBcp = tam.idMonitoreoBcp " &
                            "ORDER BY a.idActividadCritica"

        ' For example, activity 4 carried by two registered areas of the type appears as two
        ' identical rows, next to each other under the ORDER BY on idActividadCritica.
        Dim dsTipoAreaMonitoreo As New DsTipoAreaMonitoreo
        Dim ds As New DataSet
        Dim parameters() As CmdParameter
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTipoAreaMonitoreo.TblTipoAreaMonitoreo.Merge(ds.Tables(0))
        Return dsTipoAreaMonitoreo
    End Function

    ''' <summary>
    ''' Lists the requirements linked to one activity through areas of the given type registered in
    ''' the monitoring. The activity must have an ActividadMonitoreoBcp row and the type a
    ''' TipoAreaMonitoreoBcp row for that monitoring. With no such path the table is empty.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosActividadPorTipoArea(ByVal idActividadCritica As Integer, ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarRequerimientosAsociadosActividadPorTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' There is no DISTINCT here, so a requirement repeats once for each area of this type that
        ' carries the activity and is registered in the monitoring.
        Dim sql As String = "SELECT r.idRequerimientoBcp, r.descripcionRequerimiento " &
                            "FROM ActividadArea aa, ActividadCritica a, ActividadMonitoreoBcp am, TipoAreaMonitoreoBcp tam, TipoArea ta, AreaOrganizacional ao, AreaMonitoreoBcp aom, ActividadRequerimiento ar, RequerimientoBcp r " &
                            "WHERE ta.idTipoArea = @idTipoArea AND tam.idMonitoreoBcp = @idMonitoreoBcp AND a.idActividadCritica = @idActividadCritica AND ta.idTipoArea = ao.idTipoArea AND ao.idArea = aa.idArea AND aa.idActividadCritica = a.idActividadCritica AND ao.idTipoArea = tam.idTipoArea AND a.idActividadCritica = ar.idActividadCritica AND ar.idRequerimientoBcp = r.idRequerimientoBcp AND aa.idActividadCritica = am.idActividadCritica AND am.idMonitoreoBcp = tam.idMonitoreoBcp AND ao.idArea = aom.idArea AND aom.idMonitoreoBcp = am.idMonitoreoBcp " &
                            "ORDER BY r.idRequerimientoBcp"

        Dim dsRequerimientoBcp As New DsRequerimientoBcp
        Dim ds As New DataSet
        Dim parameters() As CmdParameter
        ' Three slots for three placeholders. The activity id is bound last, although it comes
        ' first in the signature.
        ReDim parameters(2)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idActividadCritica", idActividadCritica)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        ' The rows go into TblRequerimientoBcp of a DsRequerimientoBcp, not into the
        ' TblTipoAreaMonitoreo used by the protection lists.
        dsRequerimientoBcp.TblRequerimientoBcp.Merge(ds.Tables(0))
        Return dsRequerimientoBcp
    End Function

    ''' <summary>
    ''' Returns the stored protection of each risk category that the type reaches in the monitoring.
    ''' The path runs from a registered area of the type, through a registered activity, its
    ''' requirements and their categories, to the category's CategoriaMonitoreoBcp row, whose
    ''' percentages and protection record fill the row. TipoAreaMonitoreoBcp is matched on the type
    ''' alone, not on the monitoring, so the type only needs such a row in some monitoring. DISTINCT
    ''' also removes the extra rows that this join brings.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeCategoriasPorTipoAreaEnMonitoreoActual(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarProteccionExtenteDeCategoriasPorTipoAreaEnMonitoreoActual
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' DISTINCT collapses the many activity and requirement paths that lead to the same
        ' category. Rows are ordered by risk category id, not by idCategoriaBcp.
        Dim sql As String = "SELECT DISTINCT cb.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria, cm.proteccionExistenteMonitoreo as porcentajePE, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ dpe.texto) as protExistente, cm.riesgoResidualMonitoreo as porcentajeRR, (CONVERT(VARCHAR,p.valorProteccion) + '-'+ drr.texto) as riesResidual, dn.texto as nivel, n.colorNivel " &
                            "FROM CategoriaMonitoreoBcp cm, ActividadArea aa, AreaMonitoreoBcp am, ActividadMonitoreoBcp ma, ActividadRequerimiento ar, RequerimientoCategoria rc, CategoriaBcp cb, CategoriaRiesgo cr, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, DescripcionModificada dpe, TipoAreaMonitoreoBcp tam, DescripcionModificada drr, NivelRiesgo n, DescripcionModificada dn, TipoArea ta, AreaOrganizacional ao " &
                            "WHERE cm.idMonitoreoBcp = @idMonitoreoBcp AND tam.idTipoArea = @idTipoArea AND am.idMonitoreoBcp = cm.idMonitoreoBcp AND am.idArea = aa.idArea AND aa.idActividadCritica = ma.idActividadCritica AND am.idMonitoreoBcp = ma.idMonitoreoBcp AND ma.idActividadCritica = ar.idActividadCritica AND ar.idRequerimientoBcp = rc.idRequerimientoBcp AND rc.idCategoriaBcp = cm.idCategoriaBcp AND cm.idCategoriaBcp = cb.idCategoriaBcp AND cb.idCategoriaRiesgo = cr.idCategoriaRiesgo AND cm.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa AND pe.idDescripcionPE = dpe.idDescripcion AND pe.idProteccion = p.idProteccion AND pe.idDescripcionRR = drr.idDescripcion AND p.idNivel = n.idNivel AND n.idDescripcion = dn.idDescripcion AND tam.idTipoArea = ta.idTipoArea AND ta.idTipoArea = ao.idTipoArea AND ao.idArea = am.idArea " &
                            "ORDER BY cr.idCategoriaRiesgo"

        ' Each row carries both idCategoriaBcp and idCategoriaRiesgo. The idCategoriaBcp value is
        ' the id that ConsultarRequerimientosAsociadosACategoriaPorTipoArea takes as its first
        ' argument.
        Dim dsTipoAreaMonitoreo As New DsTipoAreaMonitoreo
        Dim ds As New DataSet
        Dim parameters() As CmdParameter
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTipoAreaMonitoreo.TblTipoAreaMonitoreo.Merge(ds.Tables(0))
        Return dsTipoAreaMonitoreo
    End Function

    ''' <summary>
    ''' Lists the requirements of one category that reach the type through an area and its
    ''' activities. The category filter applies to c. CategoriaMonitoreoBcp is joined on the
    ''' monitoring only, so it just requires that the monitoring has some CategoriaMonitoreoBcp row.
    ''' Areas and activities are not checked against the monitoring's registrations. Because cr is
    ''' an inner join, a category without a CategoriaRiesgo row yields nothing.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosACategoriaPorTipoArea(ByVal idCategoriaBcp As Integer, ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarRequerimientosAsociadosACategoriaPorTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' DISTINCT is needed because the same requirement is reached through every activity and
        ' area of the type that uses it.
        Dim sql As String = "SELECT DISTINCT r.idRequerimientoBcp, r.descripcionRequerimiento " &
                            "FROM RequerimientoCategoria rc, RequerimientoBcp r, TipoAreaMonitoreoBcp tam,  AreaOrganizacional ao, ActividadArea aa, ActividadRequerimiento ar, CategoriaBcp c, ActividadCritica ac, CategoriaMonitoreoBcp cm, CategoriaRiesgo cr " &
                            "WHERE tam.idTipoArea = @idTipoArea AND cm.idMonitoreoBcp = @idMonitoreoBcp AND c.idCategoriaBcp = @idCategoriaBcp AND r.idRequerimientoBcp = rc.idRequerimientoBcp AND rc.idCategoriaBcp = c.idCategoriaBcp AND r.idRequerimientoBcp = ar.idRequerimientoBcp AND ar.idActividadCritica = aa.idActividadCritica AND aa.idArea = ao.idArea AND ao.idTipoArea = tam.idTipoArea AND ac.idActividadCritica = aa.idActividadCritica AND aa.idActividadCritica = ar.idActividadCritica AND c.idCategoriaRiesgo = cr.idCategoriaRiesgo AND tam.idMonitoreoBcp = cm.idMonitoreoBcp " &
                            "ORDER BY r.idRequerimientoBcp"

        Dim dsRequerimientoBcp As New DsRequerimientoBcp
        Dim ds As New DataSet
        Dim parameters() As CmdParameter
        ' Three slots. The category id is bound last, although it comes first in the signature.
        ReDim parameters(2)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsRequerimientoBcp.TblRequerimientoBcp.Merge(ds.Tables(0))
        Return dsRequerimientoBcp

    End Function

    ''' <summary>
    ''' Lists every type of the company that has been stored in at least one monitoring, with no
    ''' monitoring filter, ordered by type id. A type selected through its areas but never given a
    ''' TipoAreaMonitoreoBcp row does not appear.
    ''' </summary>
    Public Function ConsultarTipoAreasQueHanSidoMonitoreadas(ByVal idEmpresa As Integer) As DsTipoAreaMonitoreo Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarTipoAreasQueHanSidoMonitoreadas
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' A TipoAreaMonitoreoBcp row from any monitoring qualifies a type. DISTINCT folds the
        ' several monitorings of one type into one row.
        Dim sql As String = "SELECT DISTINCT ta.idTipoArea, ta.descripcionTipoArea " &
                            "FROM TipoArea ta, TipoAreaMonitoreoBcp tam " &
                            "WHERE ta.idEmpresa = @idEmpresa AND ta.idTipoArea = tam.idTipoArea " &
                            "ORDER BY ta.idTipoArea"

        Dim dsTipoAreaMonitoreo As New DsTipoAreaMonitoreo
        Dim ds As New DataSet
        Dim parameters() As CmdParameter
        ReDim parameters(0)
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTipoAreaMonitoreo.TblTipoAreaMonitoreo.Merge(ds.Tables(0))
        ' An empty table means the company has no type with a stored protection in any monitoring.
        Return dsTipoAreaMonitoreo
    End Function

    ''' <summary>
    ''' Returns the protection history of one type, one row per TipoAreaMonitoreoBcp row of the
    ''' type, each with the date of its monitoring. A pair inserted twice gives two rows with the
    ''' same date, and both take places among the five.
    ''' </summary>
    Public Function ConsultarHistoricoMonitoreosPorTipoArea(ByVal idTipoArea As Integer) As DsHistoricoMonitoreo Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarHistoricoMonitoreosPorTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Returns at most the five most recent monitorings by fechaMonitoreo, and fewer when the
        ' type has fewer. Rows with equal dates have no defined order, so which of them falls
        ' outside the five is not fixed.
        Dim sql As String = "SELECT TOP 5 tam.idTipoAreaHistoricoBcp, tam.idTipoArea, tam.idMonitoreoBcp, tam.idProteccionEmpresaMonitoreo, tam.proteccionExistenteMonitoreo, tam.riesgoResidualMonitoreo, mb.fechaMonitoreo " &
                            "FROM MonitoreoBcp mb, TipoAreaMonitoreoBcp tam, TipoArea ta " &
                            "WHERE ta.idTipoArea = @idTipoArea AND ta.idTipoArea = tam.idTipoArea AND tam.idMonitoreoBcp = mb.idMonitoreoBcp ORDER BY  mb.fechaMonitoreo DESC"

        Dim dsHistoricoMonitoreo As New DsHistoricoMonitoreo
        Dim ds As New DataSet
        Dim parameters() As CmdParameter
        ReDim parameters(0)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        ' The newest monitoring comes first in TblHistoricoMonitoreo. A type never stored in any
        ' monitoring gives an empty table.
        dsHistoricoMonitoreo.TblHistoricoMonitoreo.Merge(ds.Tables(0))
        Return dsHistoricoMonitoreo
    End Function

    ''' <summary>
    ''' The average runs over answer rows, not over areas. If area A answers 1 and area B has two
    ''' answers of 3 for the same requirement, the result is (1+3+3)/3 = 2.33, while an average of
    ''' the per-area values would give 2. The result column is promedioValorRta, merged into
    ''' TblRequerimientoCategoria.
    ''' </summary>
    Public Function ConsultarRequerimientosAndValoresRtaAsociadosATipoArea(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoCategoria Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarRequerimientosAndValoresRtaAsociadosATipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' For each requirement, this averages the answers of every area of this type in the
        ' monitoring as FLOAT and rounds to two places. Answers 1, 2 and 2 give 1.67. A
        ' requirement with no answer rows in this monitoring does not appear at all.
        Dim sql As String = "SELECT DISTINCT gc.idRequerimientoBcp, ROUND(AVG(CONVERT(float, gc.valorRespuesta)),2) as promedioValorRta " &
                             "FROM GuiaCumplimientoRequerimiento gc, AreaOrganizacional ao, TipoArea ta " &
                             "WHERE ta.idTipoArea = @idTipoArea AND gc.idMonitoreoBcp = @idMonitoreoBcp AND gc.idArea = ao.idArea AND ao.idTipoArea = ta.idTipoArea " &
                            "GROUP BY gc.idRequerimientoBcp ORDER BY gc.idRequerimientoBcp"

        Dim dsRequerimientoCategoria As New DsRequerimientoCategoria
        Dim ds As New DataSet
        Dim parameters() As CmdParameter
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        ' Rows land in TblRequerimientoCategoria in requirement id order, one per requirement that
        ' has answers from this type in the monitoring.
        dsRequerimientoCategoria.TblRequerimientoCategoria.Merge(ds.Tables(0))
        Return dsRequerimientoCategoria
    End Function

    ''' <summary>
    ''' Returns the number of ExpoRiesgoTipoAreaCategoria rows for the type, the monitoring and the
    ''' category, and 0 when there are none. The three ids arrive as separate arguments here, while
    ''' the requirement-level count reads its ids from a row.
    ''' </summary>
    Public Function ConsultarSiExisteFactorRiesgoDeTipoAreaAndCategoria(ByVal idTipoArea As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarSiExisteFactorRiesgoDeTipoAreaAndCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The count on type, monitoring and category decides between
        ' GuardarFactorExpoRiesgoDeTipoAreaAndCategoria and
        ' ActualizarFactorExpoRiesgoDeTipoAreaAndCategoria. A result above 1 means the triple is
        ' already stored more than once.
        Dim sql As String = "SELECT Count(*) FROM ExpoRiesgoTipoAreaCategoria WHERE idTipoArea = @idTipoArea AND idMonitoreoBcp = @idMonitoreoBcp AND idCategoriaBcp = @idCategoriaBcp"
        Dim parameters() As CmdParameter
        ReDim parameters(2)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
        Return db.ExecuteScalar(sql, CommandType.Text, parameters)
    End Function

    ''' <summary>
    ''' Stores one category factor for a type in a monitoring. The three ids and valorExpoRiesgo are
    ''' read from the given row, so the row has to carry idCategoriaBcp as well as the type and
    ''' monitoring ids.
    ''' </summary>
    Public Sub GuardarFactorExpoRiesgoDeTipoAreaAndCategoria(factoresExposicionRiesgo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow) Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.GuardarFactorExpoRiesgoDeTipoAreaAndCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Inserting a triple that already exists leaves two rows, and every SUM over
        ' ExpoRiesgoTipoAreaCategoria then counts that factor twice.
        Dim sql As String = "INSERT INTO ExpoRiesgoTipoAreaCategoria (" &
                                "	idTipoArea," &
                                "	idMonitoreoBcp, " &
                                "idCategoriaBcp," &
                                " valorExpoRiesgo" &
                                ") VALUES(" &
                                "	@idTipoArea," &
                                "	@idMonitoreoBcp, " &
                                "@idCategoriaBcp," &
                                " @valorExpoRiesgo); " &
                                "SELECT SCOPE_IDENTITY(); "
        Dim parameters() As CmdParameter
        ReDim parameters(3)
        parameters(0) = New CmdParameter("@idTipoArea", factoresExposicionRiesgo.idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", factoresExposicionRiesgo.idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idCategoriaBcp", factoresExposicionRiesgo.idCategoriaBcp)
        parameters(3) = New CmdParameter("@valorExpoRiesgo", factoresExposicionRiesgo.valorExpoRiesgo)
        ' The batch ends with SELECT SCOPE_IDENTITY(), but it runs through ExecuteCommand and the
        ' Sub returns nothing, so the new identity is not used here.
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Replaces valorExpoRiesgo for the triple with the row's value. The row supplies the same
    ''' fields as for the insert, so one row can be handed to whichever of the two writes the count
    ''' selects.
    ''' </summary>
    Public Sub ActualizarFactorExpoRiesgoDeTipoAreaAndCategoria(factoresExposicionRiesgo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow) Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ActualizarFactorExpoRiesgoDeTipoAreaAndCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' This changes every row of the triple. If none exists, the value is not stored anywhere.
        Dim sql As String = "UPDATE ExpoRiesgoTipoAreaCategoria SET valorExpoRiesgo = @valorExpoRiesgo WHERE idMonitoreoBcp = @idMonitoreoBcp AND idTipoArea = @idTipoArea AND idCategoriaBcp = @idCategoriaBcp"
        Dim parameters() As CmdParameter
        ReDim parameters(3)
        parameters(0) = New CmdParameter("@idTipoArea", factoresExposicionRiesgo.idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", factoresExposicionRiesgo.idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idCategoriaBcp", factoresExposicionRiesgo.idCategoriaBcp)
        parameters(3) = New CmdParameter("@valorExpoRiesgo", factoresExposicionRiesgo.valorExpoRiesgo)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Adds up the category factors of one type in one monitoring, and ISNULL turns the empty case
    ''' into 0. Factors 0.4, 1.2 and 0.9 give 2.5. With no factors saved the result is 0, which
    ''' cannot be told apart from factors that sum to zero.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoPorTipoArea(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Totals the per-category factors of one type in one monitoring. When no rows match, SQL
        ' Server's SUM yields NULL rather than 0.
        Dim sql As String = "SELECT ISNULL(SUM(eta.valorExpoRiesgo), 0) as valorExpoRiesgo " &
                            "FROM ExpoRiesgoTipoAreaCategoria eta " &
                            "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp AND eta.idTipoArea = @idTipoArea"

        Dim parameters() As CmdParameter
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        Dim totalExpoRiesgoTipoArea As Decimal = db.ExecuteScalar(sql, CommandType.Text, parameters)
        Return totalExpoRiesgoTipoArea
    End Function

    ''' <summary>
    ''' Stores the total in the valorExpoRiesgo column of the pair's TipoAreaMonitoreoBcp row.
    ''' ConsultarTotalExpoRiesgoPorTipoAreaEnMonitoreoActual and
    ''' ConsultarHistoricoMonitoreosExpoRiesgoPorTipoArea read that column as well. The value is
    ''' stored as given and is not recomputed from the category factors here.
    ''' </summary>
    Public Sub GuardarTotalFactorExpoRiesgoPorTipoArea(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer, ByVal valorExpoRiesgo As Decimal) Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.GuardarTotalFactorExpoRiesgoPorTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Writes the total into an existing TipoAreaMonitoreoBcp row. For a pair that was never
        ' inserted, nothing is stored, and the ranking query below will not list the type.
        Dim sql As String = "UPDATE TipoAreaMonitoreoBcp SET valorExpoRiesgo = @valorExpoRiesgo WHERE idMonitoreoBcp = @idMonitoreoBcp AND idTipoArea = @idTipoArea"
        Dim parameters() As CmdParameter
        ReDim parameters(2)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@valorExpoRiesgo", valorExpoRiesgo)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Returns the weight rows of the monitoring together with the risk category id and text of
    ''' each category. The statement filters on the monitoring only and has no ORDER BY, so the row
    ''' order is not fixed.
    ''' </summary>
    Public Function ConsultarFactorExpoDelPlanPorCategorias(ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarFactorExpoDelPlanPorCategorias
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Reads the weights from ExpoRiesgoCategoriaEnTipoArea, a table that no method in this
        ' class writes.
        Dim sql As String = "SELECT cr.idCategoriaRiesgo, cr.descripcionCategoria, et.idMonitoreoBcp, et.ponderacionExpoRiesgo " &
                             "FROM ExpoRiesgoCategoriaEnTipoArea et, CategoriaBcp cb, CategoriaRiesgo cr " &
                             "WHERE et.idMonitoreoBcp = @idMonitoreoBcp AND et.idCategoriaBcp = cb.idCategoriaBcp AND cb.idCategoriaRiesgo = cr.idCategoriaRiesgo"

        Dim dsCategoriaMonitoreoBcp As New DsCategoriaMonitoreoBcp
        Dim ds As New DataSet
        Dim parameters() As CmdParameter
        ReDim parameters(0)
        parameters(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcp.Merge(ds.Tables(0))
        Return dsCategoriaMonitoreoBcp
    End Function

    ''' <summary>
    ''' Lists the weight of each type in the monitoring from ExpoRiesgoTipoArea, together with the
    ''' type description. ponderacionExpoRiesgo is not set by this class until
    ''' GuardarPonderacionExposicionRiesgosDelPlanPorTipoArea has run for the pair. There is no
    ''' ORDER BY, so the row order is not fixed.
    ''' </summary>
    Public Function ConsultarExposicionARiesgoDelPlanPorTipoArea(ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarExposicionARiesgoDelPlanPorTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "SELECT et.idTipoArea, ta.descripcionTipoArea, et.idMonitoreoBcp, et.ponderacionExpoRiesgo " &
                            "FROM ExpoRiesgoTipoArea et, TipoArea ta " &
                            "WHERE et.idMonitoreoBcp = @idMonitoreoBcp AND et.idTipoArea = ta.idTipoArea"

        Dim dsTipoAreaMonitoreo As New DsTipoAreaMonitoreo
        Dim ds As New DataSet
        Dim parameters() As CmdParameter
        ReDim parameters(0)
        parameters(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTipoAreaMonitoreo.TblTipoAreaMonitoreo.Merge(ds.Tables(0))
        Return dsTipoAreaMonitoreo
    End Function

    ''' <summary>
    ''' Every type with a TipoAreaMonitoreoBcp row in the monitoring is listed, highest stored total
    ''' first. A pair inserted twice shows twice, and equal totals have no defined order.
    ''' </summary>
    Public Function ConsultarRankingExpoRiesgoPorTipoAreaEnMonitoreoActual(ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarRankingExpoRiesgoPorTipoAreaEnMonitoreoActual
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Ranks on the total stored by GuardarTotalFactorExpoRiesgoPorTipoArea. SQL Server sorts
        ' NULL lowest, so a type whose total was never written comes last in this descending
        ' order.
        Dim sql As String = "SELECT ta.idTipoArea, ta.descripcionTipoArea, tam.valorExpoRiesgo " &
                            "FROM TipoArea ta, TipoAreaMonitoreoBcp tam " &
                            "WHERE tam.idMonitoreoBcp = @idMonitoreoBcp AND tam.idTipoArea = ta.idTipoArea ORDER BY tam.valorExpoRiesgo DESC"

        Dim dsTipoAreaMonitoreo As New DsTipoAreaMonitoreo
        Dim ds As New DataSet
        Dim parameters() As CmdParameter
        ReDim parameters(0)
        parameters(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTipoAreaMonitoreo.TblTipoAreaMonitoreo.Merge(ds.Tables(0))
        Return dsTipoAreaMonitoreo
    End Function

    ''' <summary>
    ''' valorExpoRiesgo in each row is the value last written for that pair by
    ''' GuardarTotalFactorExpoRiesgoPorTipoArea. A monitoring where it was never written still takes
    ''' one of the five places, but without a total.
    ''' </summary>
    Public Function ConsultarHistoricoMonitoreosExpoRiesgoPorTipoArea(ByVal idTipoArea As Integer) As DsHistoricoMonitoreo Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarHistoricoMonitoreosExpoRiesgoPorTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' This uses the same five-newest selection as ConsultarHistoricoMonitoreosPorTipoArea, but
        ' returns the stored exposure total instead of the protection values.
        Dim sql As String = "SELECT TOP 5 tam.idTipoAreaHistoricoBcp, tam.idTipoArea, tam.idMonitoreoBcp, tam.valorExpoRiesgo, mb.fechaMonitoreo " &
                            "FROM MonitoreoBcp mb, TipoAreaMonitoreoBcp tam, TipoArea ta " &
                            "WHERE ta.idTipoArea = @idTipoArea AND ta.idTipoArea = tam.idTipoArea AND tam.idMonitoreoBcp = mb.idMonitoreoBcp ORDER BY  mb.fechaMonitoreo DESC"

        Dim dsHistoricoMonitoreo As New DsHistoricoMonitoreo
        Dim ds As New DataSet
        Dim parameters() As CmdParameter
        ReDim parameters(0)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsHistoricoMonitoreo.TblHistoricoMonitoreo.Merge(ds.Tables(0))
        Return dsHistoricoMonitoreo
    End Function

    ''' <summary>
    ''' Returns the stored total of one type in one monitoring as a one-column table rather than a
    ''' scalar. ObtenerTotalExpoRiesgoPorTipoArea sums the category factors, while this method reads
    ''' the value saved in TipoAreaMonitoreoBcp, so the two differ if the factors changed after the
    ''' total was saved.
    ''' </summary>
    Public Function ConsultarTotalExpoRiesgoPorTipoAreaEnMonitoreoActual(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarTotalExpoRiesgoPorTipoAreaEnMonitoreoActual
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Zero rows come back when the type has no TipoAreaMonitoreoBcp row in this monitoring,
        ' and more than one if the pair was inserted twice.
        Dim sql As String = "SELECT valorExpoRiesgo " &
                            "FROM TipoAreaMonitoreoBcp " &
                            "WHERE idTipoArea = @idTipoArea AND idMonitoreoBcp = @idMonitoreoBcp"

        Dim dsTipoAreaMonitoreo As New DsTipoAreaMonitoreo
        Dim ds As New DataSet
        Dim parameters() As CmdParameter
        ReDim parameters(1)
        ' SQL Server binds @-named placeholders by name, so the order of this array need not
        ' follow the order in the statement.
        parameters(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(1) = New CmdParameter("@idTipoArea", idTipoArea)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTipoAreaMonitoreo.TblTipoAreaMonitoreo.Merge(ds.Tables(0))
        Return dsTipoAreaMonitoreo
    End Function

    ''' <summary>
    ''' Unlike the per-type total, the SUM here is not wrapped in ISNULL, so a category with no
    ''' factors in the monitoring yields NULL, not 0. Factors of 0.5 in one type and 0.3 in another
    ''' for the same category give 0.8.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaATipoArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorCategoriaAsociadaATipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Sums one category across every type area of the monitoring, whereas the per-type totals
        ' sum across categories.
        Dim sql As String = "SELECT SUM(eta.valorExpoRiesgo) as valorExpoRiesgo " &
                            "FROM ExpoRiesgoTipoAreaCategoria eta " &
                            "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp AND eta.idCategoriaBcp = @idCategoriaBcp"

        Dim parameters() As CmdParameter
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        Dim totalExpoRiesgoTipoArea As Decimal = db.ExecuteScalar(sql, CommandType.Text, parameters)
        Return totalExpoRiesgoTipoArea
    End Function

    ''' <summary>
    ''' Returns the raw factor rows of one type, category and monitoring. The count in
    ''' ConsultarSiExisteFactorRiesgoDeTipoAreaAndCategoria, with the same ids, equals the number of
    ''' rows returned here.
    ''' </summary>
    Public Function ConsultarExposicionRiesgoDeUnacategoriaAndUnTipoArea(ByVal idTipoArea As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarExposicionRiesgoDeUnacategoriaAndUnTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' SELECT * returns every column of the table. Through Merge, any column the typed table
        ' lacks is added to it.
        Dim sql As String = "SELECT * " &
                            "FROM ExpoRiesgoTipoAreaCategoria " &
                            "WHERE idTipoArea = @idTipoArea AND idMonitoreoBcp = @idMonitoreoBcp AND idCategoriaBcp = @idCategoriaBcp"

        Dim dsTipoAreaMonitoreo As New DsTipoAreaMonitoreo
        Dim ds As New DataSet
        Dim parameters() As CmdParameter
        ReDim parameters(2)
        parameters(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(1) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(2) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTipoAreaMonitoreo.TblTipoAreaMonitoreo.Merge(ds.Tables(0))
        Return dsTipoAreaMonitoreo
    End Function

    ''' <summary>
    ''' Same statement as ObtenerTotalExpoRiesgoPorTipoArea: the sum over categories of one type in
    ''' one monitoring.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoPorTipoAreaSegunCategorias(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorTipoAreaSegunCategorias
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Unlike ObtenerTotalExpoRiesgoPorTipoArea, this SUM is not wrapped in ISNULL, so a type
        ' with no category factors in the monitoring yields NULL here instead of 0.
        Dim sql As String = "SELECT SUM(eta.valorExpoRiesgo) as valorExpoRiesgo " &
                            "FROM ExpoRiesgoTipoAreaCategoria eta " &
                            "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp AND eta.idTipoArea = @idTipoArea"

        Dim parameters() As CmdParameter
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        Dim totalExpoRiesgoTipoArea As Decimal = db.ExecuteScalar(sql, CommandType.Text, parameters)
        Return totalExpoRiesgoTipoArea
    End Function

    ''' <summary>
    ''' This count on ExpoRiesgoTipoArea decides between the insert
    ''' (GuardarExposicionRiesgosDelPlanPorTipoArea) and the update
    ''' (ActualizarExposicionRiesgosDelPlanPorTipoArea) of the summed exposure.
    ''' </summary>
    Public Function ContarTipoAreaEnTablaExpoRiesgoTipoArea(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ContarTipoAreaEnTablaExpoRiesgoTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "SELECT COUNT(*) FROM ExpoRiesgoTipoArea " &
                            "WHERE idTipoArea = @idTipoArea AND idMonitoreoBcp = @idMonitoreoBcp"

        Dim parameters() As CmdParameter
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        ' COUNT(*) gives 0 when no row exists. A result above 1 means the pair was inserted more
        ' than once, and each update on the pair then changes every copy.
        Dim totalExpoRiesgoTipoArea As Integer = db.ExecuteScalar(sql, CommandType.Text, parameters)
        Return totalExpoRiesgoTipoArea
    End Function

    ''' <summary>
    ''' Only sumatoriaExpoRiesgo changes. ponderacionExpoRiesgo and posicionTipoArea keep their
    ''' earlier values until they are written again.
    ''' </summary>
    Public Sub ActualizarExposicionRiesgosDelPlanPorTipoArea(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ActualizarExposicionRiesgosDelPlanPorTipoArea
        ' Only a row already created by GuardarExposicionRiesgosDelPlanPorTipoArea is changed.
        ' When no row exists for the pair, the sum is not stored anywhere.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "UPDATE ExpoRiesgoTipoArea SET sumatoriaExpoRiesgo = @sumatoriaExpoRiesgo WHERE idTipoArea = @idTipoArea AND idMonitoreoBcp = @idMonitoreoBcp"
        Dim parameters() As CmdParameter
        ReDim parameters(2)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    Public Sub GuardarExposicionRiesgosDelPlanPorTipoArea(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.GuardarExposicionRiesgosDelPlanPorTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Creates the row with only the sum. ponderacionExpoRiesgo and posicionTipoArea are filled
        ' later by updates on the same key, and those updates change nothing if this row is
        ' absent.
        Dim sql As String = "INSERT INTO ExpoRiesgoTipoArea (" &
                                "	idTipoArea," &
                                "	idMonitoreoBcp," &
                                "	sumatoriaExpoRiesgo" &
                                ") VALUES(" &
                                "	@idTipoArea," &
                                "	@idMonitoreoBcp," &
                                "	@sumatoriaExpoRiesgo); " &
                                "SELECT SCOPE_IDENTITY();"
        Dim parameters() As CmdParameter
        ReDim parameters(2)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo)
        ' The batch ends with SELECT SCOPE_IDENTITY() and runs through ExecuteScalar, but the
        ' returned identity is discarded. The Sub gives the caller nothing to refer to the new row
        ' by, other than the pair itself.
        db.ExecuteScalar(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Sets the weight on the pair's ExpoRiesgoTipoArea row. The sum in that row is neither read
    ''' nor checked here, and the weight is stored exactly as passed. With no row for the pair,
    ''' nothing is stored.
    ''' </summary>
    Public Sub GuardarPonderacionExposicionRiesgosDelPlanPorTipoArea(ByVal ponderacionExpoRiesgo As Decimal, ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.GuardarPonderacionExposicionRiesgosDelPlanPorTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "UPDATE ExpoRiesgoTipoArea SET ponderacionExpoRiesgo = @ponderacionExpoRiesgo WHERE idTipoArea = @idTipoArea AND idMonitoreoBcp = @idMonitoreoBcp"
        Dim parameters() As CmdParameter
        ReDim parameters(2)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@ponderacionExpoRiesgo", ponderacionExpoRiesgo)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Returns idTipoArea, idMonitoreoBcp and sumatoriaExpoRiesgo for every type of the monitoring,
    ''' highest sum first. Sums of 5.1, 3.0 and 4.2 come back as 5.1, 4.2 and 3.0, so positions
    ''' assigned by list index would be 1 for the first, 2 for the third and 3 for the second type.
    ''' </summary>
    Public Function ConsultarExposicionRiesgosDelPlanPorTipoAreaDescendente(ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarExposicionRiesgosDelPlanPorTipoAreaDescendente
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The order reflects the sums stored at the time of the call, so every type of the
        ' monitoring needs its sum saved before positions are assigned from this list. Equal sums
        ' have no defined order, so tied types can swap places between calls.
        Dim sql As String = "SELECT idTipoArea, idMonitoreoBcp, sumatoriaExpoRiesgo FROM ExpoRiesgoTipoArea WHERE idMonitoreoBcp = @idMonitoreoBcp ORDER BY sumatoriaExpoRiesgo Desc"

        Dim dsTipoAreaMonitoreo As New DsTipoAreaMonitoreo
        Dim ds As New DataSet

        Dim parameters() As CmdParameter
        ReDim parameters(0)
        parameters(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTipoAreaMonitoreo.TblTipoAreaMonitoreo.Merge(ds.Tables(0))
        Return dsTipoAreaMonitoreo
    End Function

    ''' <summary>
    ''' Writes the position into the pair's ExpoRiesgoTipoArea row. With no row for the pair, the
    ''' position is not stored.
    ''' </summary>
    Public Sub GuardarRankingExposicionRiesgosDelPlanPorTipoArea(ByVal posicionTipoArea As Integer, ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.GuardarRankingExposicionRiesgosDelPlanPorTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The position is stored as given. Nothing here checks that positions are unique or
        ' consecutive.
        Dim sql As String = "UPDATE ExpoRiesgoTipoArea SET posicionTipoArea = @posicionTipoArea WHERE idTipoArea = @idTipoArea AND idMonitoreoBcp = @idMonitoreoBcp"

        Dim parameters() As CmdParameter
        ReDim parameters(2)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@posicionTipoArea", posicionTipoArea)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Reads the stored weight of one type in one monitoring as a scalar from the row keyed by the
    ''' pair in ExpoRiesgoTipoArea.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoPorTipoSegunCategorias(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ObtenerPonderacionExpoRiesgoPorTipoSegunCategorias
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The weight stays NULL in the row until
        ' GuardarPonderacionExposicionRiesgosDelPlanPorTipoArea has run for this key.
        Dim sql As String = "SELECT ponderacionExpoRiesgo " &
                            "FROM ExpoRiesgoTipoArea eta " &
                            "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp AND eta.idTipoArea = @idTipoArea"

        Dim parameters() As CmdParameter
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        Dim ponderacionExpoRiesgo As Decimal = db.ExecuteScalar(sql, CommandType.Text, parameters)
        Return ponderacionExpoRiesgo
    End Function

    ''' <summary>
    ''' Reads the position stored for the pair. The local that receives it is named
    ''' ponderacionExpoRiesgo, but it holds the position as an Integer.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoPorTipoSegunCategorias(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ObtenerRankingExpoRiesgoPorTipoSegunCategorias
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The position stays NULL in the row until
        ' GuardarRankingExposicionRiesgosDelPlanPorTipoArea has written it.
        Dim sql As String = "SELECT posicionTipoArea " &
                           "FROM ExpoRiesgoTipoArea eta " &
                           "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp AND eta.idTipoArea = @idTipoArea"

        Dim parameters() As CmdParameter
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        Dim ponderacionExpoRiesgo As Integer = db.ExecuteScalar(sql, CommandType.Text, parameters)
        Return ponderacionExpoRiesgo
    End Function

    '------REQUERIMIENTO

    Public Function ConsultarSiExisteFactorRiesgoDeRequerimientoPorTipoArea(factoresExposicionRiesgo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarSiExisteFactorRiesgoDeRequerimientoPorTipoArea
        ' Takes its four ids from a TblTipoAreaMonitoreoRow, so that row has to carry
        ' idCategoriaBcp and idRequerimientoBcp besides the type and monitoring. The same row can
        ' then be passed to the insert or the update below.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Requirement-level factors are keyed by four ids: type, monitoring, category and
        ' requirement. This count decides between the insert and the update for that key.
        Dim sql As String = "SELECT Count(*) FROM ExpoRiesgoReqTipoArea WHERE idTipoArea = @idTipoArea AND idMonitoreoBcp = @idMonitoreoBcp AND idCategoriaBcp = @idCategoriaBcp AND idRequerimientoBcp = @idRequerimientoBcp"
        Dim parameters() As CmdParameter
        ReDim parameters(3)
        parameters(0) = New CmdParameter("@idTipoArea", factoresExposicionRiesgo.idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", factoresExposicionRiesgo.idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idCategoriaBcp", factoresExposicionRiesgo.idCategoriaBcp)
        parameters(3) = New CmdParameter("@idRequerimientoBcp", factoresExposicionRiesgo.idRequerimientoBcp)
        Return db.ExecuteScalar(sql, CommandType.Text, parameters)
    End Function

    ''' <summary>
    ''' Stores one requirement factor under its four ids. The same requirement under two categories
    ''' gives two rows, and ObtenerTotalExpoRiesgoPorReqDeTipoAreaSegunCategoria adds those rows up
    ''' across categories.
    ''' </summary>
    Public Sub GuardarFactorExpoRiesgoDeRequerimientoPorTipoArea(factoresExposicionRiesgo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow) Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.GuardarFactorExpoRiesgoDeRequerimientoPorTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "INSERT INTO ExpoRiesgoReqTipoArea (" &
                                "	idTipoArea," &
                                "	idMonitoreoBcp, " &
                                "idCategoriaBcp," &
                                " idRequerimientoBcp, " &
                                " valorExpoRiesgoRequerimiento" &
                                ") VALUES(" &
                                "	@idTipoArea," &
                                "	@idMonitoreoBcp, " &
                                "@idCategoriaBcp," &
                                " @idRequerimientoBcp," &
                                " @valorExpoRiesgoRequerimiento); " &
                                "SELECT SCOPE_IDENTITY(); "
        Dim parameters() As CmdParameter
        ReDim parameters(4)
        parameters(0) = New CmdParameter("@idTipoArea", factoresExposicionRiesgo.idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", factoresExposicionRiesgo.idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idCategoriaBcp", factoresExposicionRiesgo.idCategoriaBcp)
        parameters(3) = New CmdParameter("@idRequerimientoBcp", factoresExposicionRiesgo.idRequerimientoBcp)
        ' The factor is read from the row's valorExpoRiesgo and stored in the
        ' valorExpoRiesgoRequerimiento column.
        parameters(4) = New CmdParameter("@valorExpoRiesgoRequerimiento", factoresExposicionRiesgo.valorExpoRiesgo)
        ' The SCOPE_IDENTITY value the batch selects is not used. ExecuteCommand runs the batch,
        ' and the Sub returns nothing.
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Replaces the factor for the four ids with the row's valorExpoRiesgo, the same row field the
    ''' insert reads.
    ''' </summary>
    Public Sub ActualizarFactorExpoRiesgoDeRequerimientoPorTipoArea(factoresExposicionRiesgo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow) Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ActualizarFactorExpoRiesgoDeRequerimientoPorTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' If no row has the four ids, the value is not stored. An existing duplicate of the key is
        ' updated along with it.
        Dim sql As String = "UPDATE ExpoRiesgoReqTipoArea SET valorExpoRiesgoRequerimiento = @valorExpoRiesgoRequerimiento WHERE idMonitoreoBcp = @idMonitoreoBcp AND idTipoArea = @idTipoArea AND idCategoriaBcp = @idCategoriaBcp AND idRequerimientoBcp = @idRequerimientoBcp"
        Dim parameters() As CmdParameter
        ReDim parameters(4)
        parameters(0) = New CmdParameter("@idTipoArea", factoresExposicionRiesgo.idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", factoresExposicionRiesgo.idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idCategoriaBcp", factoresExposicionRiesgo.idCategoriaBcp)
        parameters(3) = New CmdParameter("@valorExpoRiesgoRequerimiento", factoresExposicionRiesgo.valorExpoRiesgo)
        parameters(4) = New CmdParameter("@idRequerimientoBcp", factoresExposicionRiesgo.idRequerimientoBcp)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' For example, requirements with factors 0.2, 0.3 and 0.1 in one category of the type sum to
    ''' 0.6. Only factors of this type count here.
    ''' ObtenerTotalExpoRiesgoPorCategoriaAsociadaATipoArea instead sums one category across all
    ''' types, from the category-level table.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeTipoArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Sums the requirement factors of one category within one type. The result is NULL when no
        ' factor was saved.
        Dim sql As String = "SELECT SUM(eta.valorExpoRiesgoRequerimiento) as valorExpoRiesgo " &
                            "FROM ExpoRiesgoReqTipoArea eta " &
                            "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp AND eta.idCategoriaBcp = @idCategoriaBcp AND eta.idTipoArea = @idTipoArea"

        Dim parameters() As CmdParameter
        ReDim parameters(2)
        parameters(0) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idTipoArea", idTipoArea)
        Dim totalExpoRiesgoTipoArea As Decimal = db.ExecuteScalar(sql, CommandType.Text, parameters)
        Return totalExpoRiesgoTipoArea
    End Function

    ''' <summary>
    ''' The key here is type, monitoring and category without a requirement, one level above
    ''' ExpoRiesgoReqTipoArea. COUNT(*) yields 0 when the key has no row yet.
    ''' </summary>
    Public Function ContarCategoriaEnTablaExpoRiesgoReqCategoriaEnTipoArea(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ContarCategoriaEnTablaExpoRiesgoReqCategoriaEnTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' This count decides between
        ' GuardarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeTipoArea and
        ' ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeTipoArea for the same key.
        Dim sql As String = "SELECT Count(*) FROM ExpoRiesgoReqCategoriaEnTipoArea WHERE idTipoArea = @idTipoArea AND idMonitoreoBcp = @idMonitoreoBcp AND idCategoriaBcp = @idCategoriaBcp"
        Dim parameters() As CmdParameter
        ReDim parameters(2)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
        Return db.ExecuteScalar(sql, CommandType.Text, parameters)
    End Function

    ''' <summary>
    ''' Creates the row holding the per-category sum of requirement factors for one type. The
    ''' arguments come in the order sum, category, monitoring, type, which differs from the column
    ''' order of the INSERT, so positional calls must follow the signature.
    ''' </summary>
    Public Sub GuardarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeTipoArea(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.GuardarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "INSERT INTO ExpoRiesgoReqCategoriaEnTipoArea (" &
                                "	idTipoArea," &
                                "	idMonitoreoBcp, " &
                                "idCategoriaBcp," &
                                " sumatoriaExpoRiesgo" &
                                ") VALUES(" &
                                "	@idTipoArea," &
                                "	@idMonitoreoBcp, " &
                                "@idCategoriaBcp," &
                                " @sumatoriaExpoRiesgo); " &
                                "SELECT SCOPE_IDENTITY(); "
        Dim parameters() As CmdParameter
        ReDim parameters(3)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
        parameters(3) = New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Changes only the sum for the triple. When no row exists for it, nothing is stored.
    ''' </summary>
    Public Sub ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeTipoArea(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "UPDATE ExpoRiesgoReqCategoriaEnTipoArea SET sumatoriaExpoRiesgo = @sumatoriaExpoRiesgo WHERE idTipoArea = @idTipoArea AND idMonitoreoBcp = @idMonitoreoBcp AND idCategoriaBcp = @idCategoriaBcp"
        Dim parameters() As CmdParameter
        ReDim parameters(3)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo)
        parameters(3) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Each row has idRequerimientoBcp and descripcionRequerimiento, ordered by requirement id, and
    ''' the requirement must also exist in RequerimientoBcp.
    ''' ConsultarRequerimientosAndValoresRtaAsociadosATipoArea reads the same answer rows with the
    ''' same filters, so both list the same requirements whenever each answered requirement exists
    ''' in RequerimientoBcp.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosATipoArea(ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As DsRequerimientoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarRequerimientosAsociadosATipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Requirements are taken from the answers in GuiaCumplimientoRequerimiento. A requirement
        ' with no answer from any area of this type in the monitoring is not listed. DISTINCT
        ' folds the answers of several areas into one row.
        Dim sql As String = "SELECT DISTINCT gc.idRequerimientoBcp, r.descripcionRequerimiento " &
                            "FROM GuiaCumplimientoRequerimiento gc, AreaOrganizacional ao, TipoArea ta, RequerimientoBcp r " &
                            "WHERE ta.idTipoArea = @idTipoArea AND gc.idMonitoreoBcp = @idMonitoreoBcp AND gc.idArea = ao.idArea AND ao.idTipoArea = ta.idTipoArea AND gc.idRequerimientoBcp = r.idRequerimientoBcp " &
                            "ORDER BY gc.idRequerimientoBcp"

        Dim dsRequerimientoBcp As New DsRequerimientoBcp
        Dim ds As New DataSet
        Dim parameters() As CmdParameter
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(1) = New CmdParameter("@idTipoArea", idTipoArea)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsRequerimientoBcp.TblRequerimientoBcp.Merge(ds.Tables(0))
        Return dsRequerimientoBcp
    End Function

    ''' <summary>
    ''' For example, a requirement with factor 0.2 under one category and 0.5 under another, both in
    ''' this type and monitoring, totals 0.7. There is no ISNULL, so a requirement without factors
    ''' gives NULL.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoPorReqDeTipoAreaSegunCategoria(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorReqDeTipoAreaSegunCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Sums one requirement across its categories within the type.
        Dim sql As String = "SELECT SUM(eta.valorExpoRiesgoRequerimiento) as valorExpoRiesgo " &
                            "FROM ExpoRiesgoReqTipoArea eta " &
                            "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp AND eta.idRequerimientoBcp = @idRequerimientoBcp AND eta.idTipoArea = @idTipoArea"

        Dim parameters() As CmdParameter
        ReDim parameters(2)
        parameters(0) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idTipoArea", idTipoArea)
        Dim totalExpoRiesgoTipoArea As Decimal = db.ExecuteScalar(sql, CommandType.Text, parameters)
        Return totalExpoRiesgoTipoArea
    End Function

    ''' <summary>
    ''' Counts the ExpoRiesgoRequerimientoEnTipoArea rows for the type, monitoring and requirement.
    ''' A count of 0 means the per-requirement sum has not been stored yet, so
    ''' GuardarExposicionRiesgosDelPlanPorRequerimientoAsociadoATipoArea is the write to use.
    ''' Otherwise ActualizarExposicionRiesgosDelPlanPorRequerimientoAsociadoATipoArea is the write
    ''' to use.
    ''' </summary>
    Public Function ContarRequerimientoEnTablaExpoRiesgoRequerimientoEnTipoArea(ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer, ByVal idRequerimientoBcp As Integer) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ContarRequerimientoEnTablaExpoRiesgoRequerimientoEnTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "SELECT Count(*) FROM ExpoRiesgoRequerimientoEnTipoArea WHERE idTipoArea = @idTipoArea AND idMonitoreoBcp = @idMonitoreoBcp AND idRequerimientoBcp = @idRequerimientoBcp"
        Dim parameters() As CmdParameter
        ReDim parameters(2)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
        Return db.ExecuteScalar(sql, CommandType.Text, parameters)
    End Function

    ''' <summary>
    ''' Creates the per-requirement row holding only the sum. ponderacionExpoRiesgo and
    ''' posicionRequerimiento are set later by updates on the same three ids, and those updates
    ''' change nothing until this row exists.
    ''' </summary>
    Public Sub GuardarExposicionRiesgosDelPlanPorRequerimientoAsociadoATipoArea(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.GuardarExposicionRiesgosDelPlanPorRequerimientoAsociadoATipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "INSERT INTO ExpoRiesgoRequerimientoEnTipoArea (" &
                                "	idTipoArea," &
                                "	idMonitoreoBcp, " &
                                "idRequerimientoBcp," &
                                " sumatoriaExpoRiesgo" &
                                ") VALUES(" &
                                "	@idTipoArea," &
                                "	@idMonitoreoBcp, " &
                                "@idRequerimientoBcp," &
                                " @sumatoriaExpoRiesgo); " &
                                "SELECT SCOPE_IDENTITY(); "
        Dim parameters() As CmdParameter
        ReDim parameters(3)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
        parameters(3) = New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Changes only sumatoriaExpoRiesgo. The weight and position of the row keep their earlier
    ''' values until they are written again, so a new sum can leave a position that no longer
    ''' matches the descending order.
    ''' </summary>
    Public Sub ActualizarExposicionRiesgosDelPlanPorRequerimientoAsociadoATipoArea(ByVal sumatoriaExpoRiesgo As Decimal, ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ActualizarExposicionRiesgosDelPlanPorRequerimientoAsociadoATipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "UPDATE ExpoRiesgoRequerimientoEnTipoArea SET sumatoriaExpoRiesgo = @sumatoriaExpoRiesgo WHERE idTipoArea = @idTipoArea AND idMonitoreoBcp = @idMonitoreoBcp AND idRequerimientoBcp = @idRequerimientoBcp"
        Dim parameters() As CmdParameter
        ReDim parameters(3)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@sumatoriaExpoRiesgo", sumatoriaExpoRiesgo)
        parameters(3) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Arguments follow the order requirement, monitoring, type, the same as in
    ''' ObtenerTotalExpoRiesgoPorReqDeTipoAreaSegunCategoria, so both accept the same values in the
    ''' same positions.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoPorRequerimientoDeTipoAreaSegunCategorias(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorRequerimientoDeTipoAreaSegunCategorias
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Same statement as ObtenerTotalExpoRiesgoPorReqDeTipoAreaSegunCategoria.
        Dim sql As String = "SELECT SUM(eta.valorExpoRiesgoRequerimiento) as valorExpoRiesgo " &
                            "FROM ExpoRiesgoReqTipoArea eta " &
                            "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp AND eta.idRequerimientoBcp = @idRequerimientoBcp AND eta.idTipoArea = @idTipoArea"

        Dim parameters() As CmdParameter
        ReDim parameters(2)
        parameters(0) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idTipoArea", idTipoArea)
        Dim totalExpoRiesgoTipoArea As Decimal = db.ExecuteScalar(sql, CommandType.Text, parameters)
        Return totalExpoRiesgoTipoArea
    End Function

    ''' <summary>
    ''' The value is written as passed, without reference to the row's sum. If
    ''' GuardarExposicionRiesgosDelPlanPorRequerimientoAsociadoATipoArea has not created the row
    ''' first, nothing is stored.
    ''' </summary>
    Public Sub GuardarPonderacionExposicionRiesgosDelPlanPorArea(ByVal ponderacionExpoRiesgo As Decimal, ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.GuardarPonderacionExposicionRiesgosDelPlanPorArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Writes the weight onto the requirement row keyed by type, monitoring and requirement in
        ' ExpoRiesgoRequerimientoEnTipoArea.
        Dim sql As String = "UPDATE ExpoRiesgoRequerimientoEnTipoArea SET ponderacionExpoRiesgo = @ponderacionExpoRiesgo WHERE idTipoArea = @idTipoArea AND idMonitoreoBcp = @idMonitoreoBcp AND idRequerimientoBcp = @idRequerimientoBcp"
        Dim parameters() As CmdParameter
        ReDim parameters(3)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@ponderacionExpoRiesgo", ponderacionExpoRiesgo)
        parameters(3) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Returns the requirements of one type in the monitoring, highest stored sum first, as
    ''' idRequerimientoBcp, idMonitoreoBcp and sumatoriaExpoRiesgo in TblRequerimientoBcp. Sums of
    ''' 0.9, 0.4 and 0.7 come back as 0.9, 0.7 and 0.4.
    ''' </summary>
    Public Function ConsultarExposicionRiesgosDelPlanPorRequerimientoDeTipoAreaDescendente(ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As DsRequerimientoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarExposicionRiesgosDelPlanPorRequerimientoDeTipoAreaDescendente
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Sorted by the stored sums, which are the basis for the positions saved through
        ' GuardarRankingExposicionRiesgosDelPlanPorReqDeTipoArea. Tied sums have no defined order.
        Dim sql As String = "SELECT idRequerimientoBcp, idMonitoreoBcp, sumatoriaExpoRiesgo FROM ExpoRiesgoRequerimientoEnTipoArea WHERE idMonitoreoBcp = @idMonitoreoBcp AND idTipoArea = @idTipoArea ORDER BY sumatoriaExpoRiesgo Desc"

        Dim dsRequerimientoBcp As New DsRequerimientoBcp
        Dim ds As New DataSet

        Dim parameters() As CmdParameter
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(1) = New CmdParameter("@idTipoArea", idTipoArea)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsRequerimientoBcp.TblRequerimientoBcp.Merge(ds.Tables(0))
        Return dsRequerimientoBcp
    End Function

    ''' <summary>
    ''' With no row for the three ids, the position is not stored anywhere.
    ''' </summary>
    Public Sub GuardarRankingExposicionRiesgosDelPlanPorReqDeTipoArea(ByVal posicionRequerimiento As Integer, ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.GuardarRankingExposicionRiesgosDelPlanPorReqDeTipoArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The position is stored as given, and nothing here checks it against the other
        ' requirements of the type.
        Dim sql As String = "UPDATE ExpoRiesgoRequerimientoEnTipoArea SET posicionRequerimiento = @posicionRequerimiento WHERE idTipoArea = @idTipoArea AND idMonitoreoBcp = @idMonitoreoBcp AND idRequerimientoBcp = @idRequerimientoBcp"

        Dim parameters() As CmdParameter
        ReDim parameters(3)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@posicionRequerimiento", posicionRequerimiento)
        parameters(3) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Reads the factor stored under all four ids. If the key was inserted twice, both copies come
    ''' back as separate rows.
    ''' </summary>
    Public Function ConsultarExpoRiesgoDeRequerimientoPorCategoria(ByVal idRequerimientoBcp As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As DsTipoAreaMonitoreo Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ConsultarExpoRiesgoDeRequerimientoPorCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The alias puts the stored factor in the typed valorExpoRiesgo column. An empty table
        ' means no factor was saved for this key.
        Dim sql As String = "SELECT valorExpoRiesgoRequerimiento as valorExpoRiesgo FROM ExpoRiesgoReqTipoArea WHERE idMonitoreoBcp = @idMonitoreoBcp AND idTipoArea = @idTipoArea AND idRequerimientoBcp = @idRequerimientoBcp AND idCategoriaBcp = @idCategoriaBcp "
        Dim dsTipoAreaMonitoreo As New DsTipoAreaMonitoreo
        Dim ds As New DataSet

        Dim parameters() As CmdParameter
        ReDim parameters(3)
        parameters(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(1) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(2) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
        parameters(3) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTipoAreaMonitoreo.TblTipoAreaMonitoreo.Merge(ds.Tables(0))
        Return dsTipoAreaMonitoreo
    End Function

    ''' <summary>
    ''' Reads the position of one requirement within the type and monitoring into an Integer local.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ObtenerRankingExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' With no row for the key, no position is read. A stored NULL means
        ' GuardarRankingExposicionRiesgosDelPlanPorReqDeTipoArea has not run yet.
        Dim sql As String = "SELECT posicionRequerimiento " &
                           "FROM ExpoRiesgoRequerimientoEnTipoArea eta " &
                           "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp AND eta.idTipoArea = @idTipoArea AND idRequerimientoBcp = @idRequerimientoBcp"

        Dim parameters() As CmdParameter
        ReDim parameters(2)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
        Dim posicionRequerimientoRanking As Integer = db.ExecuteScalar(sql, CommandType.Text, parameters)
        Return posicionRequerimientoRanking
    End Function

    Public Function ObtenerPonderacionExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(ByVal idRequerimiento As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As Decimal Implements AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo.ObtenerPonderacionExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The weight stays NULL until GuardarPonderacionExposicionRiesgosDelPlanPorArea has
        ' written it for this requirement.
        Dim sql As String = "SELECT ponderacionExpoRiesgo " &
                           "FROM ExpoRiesgoRequerimientoEnTipoArea eta " &
                           "WHERE eta.idMonitoreoBcp = @idMonitoreoBcp AND eta.idTipoArea = @idTipoArea AND eta.idRequerimientoBcp = @idRequerimientoBcp"

        Dim parameters() As CmdParameter
        ReDim parameters(2)
        parameters(0) = New CmdParameter("@idTipoArea", idTipoArea)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idRequerimientoBcp", idRequerimiento)
        Dim ponderacionExpoRiesgo As Decimal = db.ExecuteScalar(sql, CommandType.Text, parameters)
        Return ponderacionExpoRiesgo
    End Function
End Class
End Namespace
