Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Namespace SistemaGestionRiesgos

    Partial Public Class DaoEstudioAmenazaControl
        Implements IDaoEstudioAmenazaControl

        Public Function ReporteResumenPEyRRCategoriasAgrupadosPorAreas(ByVal IdEstudio As Integer) As System.Data.DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteResumenPEyRRCategoriasAgrupadosPorAreas
            ' The data-access service is fetched from LocalizadorAccesoDatos on every call;
            ' nothing in this class keeps it between calls.
            Dim da As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Both descripcionPE and descripcionRR are the same rounded mean of pe.valorProteccion
            ' per area and category. For example, 2, 3 and 3 average 2.67, which rounds to 3.
            ' Protection is read through ea.idProteccionEmpresa, while the per-scenario lookup and
            ' the detail report read eae.idProteccionEmpresa, so this average need not equal the
            ' mean of the detail rows. The drr and dpe joins add no columns, but they drop any row
            ' whose description ids have no match.
            Dim sql1 As String = "SELECT ao.idArea, ao.nombreArea, cr.idCategoriaRiesgo, cr.descripcionCategoria," & vbTab & " " & _
                                 "ROUND(AVG(CONVERT(float,pe.valorProteccion)),0) as descripcionPE, ROUND(AVG(CONVERT(float,pe.valorProteccion)),0) as descripcionRR " & _
                                 "FROM EstudioCategoria ec, CategoriaRiesgo cr, AreaCategoria ac, EstudioArea eao, " & _
                                 "AreaOrganizacional ao, EstudioAmenazaArea eaa, EstudioAmenaza ea, ProtExistenteRiesgoResidual pe, " & _
                                 "ProtExistenteRiesgoResidualEmpresa pee,  DescripcionModificada drr, DescripcionModificada dpe, " & _
                                 "RiesgoAmenazaEstudio rae, RiesgoAmenaza ra " & _
                                 "WHERE ec.idEstudio = @idEstudio AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo AND " & _
                                 "ec.idEstudioCategoria = ac.idEstudioCategoria AND ac.idEstudioArea = eao.idEstudioArea AND " & _
                                 "eao.idArea = ao.idArea AND eaa.idEstudioArea = eao.idEstudioArea AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND " & _
                                 "ea.idProteccionEmpresa = pee.idProteccionEmpresa AND pee.idProteccion = pe.idProteccion AND pee.idEmpresa = ao.idEmpresa AND " & _
                                 "pee.idDescripcionRR = drr.idDescripcion AND pee.idDescripcionPE = dpe.idDescripcion AND " & _
                                 "rae.idEstudioCategoria = ec.idEstudioCategoria AND ac.idEstudioCategoria = rae.idEstudioCategoria AND " & _
                                 "rae.idRiesgoAmenaza = ra.idRiesgoAmenaza AND ra.idAmenaza = ea.idAmenaza " & _
                                 "GROUP BY ao.idArea, ao.nombreArea, cr.idCategoriaRiesgo, cr.descripcionCategoria ORDER BY ao.idArea, cr.idCategoriaRiesgo  "

            Dim ds As New DataSet
            ' In VB, parameters(0) declares an array of one element, and parameters(3) further
            ' down holds four. The bound must match the number of slots filled, or a Nothing entry
            ' is passed along.
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            da.ExecuteQuery(ds, sql1, CommandType.Text, parameters)
            Return ds
        End Function


        ''' <summary>
        ''' All four ids must match together for any row to count toward the average; see the empty
        ''' case below.
        ''' </summary>
        Public Function ObtenerValorProteccionCategoriaRiesgoArea(ByVal idEstudio As Integer, ByVal idArea As Integer, ByVal IdCategoriaRiesgo As Integer, ByVal idEscenario As Integer) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ObtenerValorProteccionCategoriaRiesgoArea
            Dim da As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Converting to float before AVG keeps the fraction that an integer AVG would
            ' truncate. Protections 2 and 3 average 2.5 and round to 3, where AVG on int would
            ' give 2. Protection here comes from eae.idProteccionEmpresa, the value recorded per
            ' threat and scenario.
            Dim sql As String = "SELECT ROUND(AVG(CONVERT(float, pe.valorProteccion)),0) as descripcionPE " & _
                                "FROM EstudioCategoria ec, " & _
                                "AreaCategoria ac, EstudioArea eao, AreaOrganizacional ao, EstudioAmenazaArea eaa, " & _
                                "EstudioAmenaza ea, ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee, " & _
                                "RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, EstudioAmenazaEscenario eae, EstudioEscenario ee " & _
                                "WHERE ec.idEstudio = @idEstudio AND ec.idEstudioCategoria = ac.idEstudioCategoria AND " & _
                                "ac.idEstudioArea = eao.idEstudioArea AND eao.idArea = ao.idArea AND eaa.idEstudioArea = eao.idEstudioArea AND " & _
                                "eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND eae.idProteccionEmpresa = pee.idProteccionEmpresa AND " & _
                                "pee.idProteccion = pe.idProteccion AND pee.idEmpresa = ao.idEmpresa AND rae.idEstudioCategoria = ec.idEstudioCategoria AND " & _
                                "ac.idEstudioCategoria = rae.idEstudioCategoria AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza AND " & _
                                "ra.idAmenaza = ea.idAmenaza AND ea.idEstudioAmenaza = eae.idEstudioAmenaza AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                                "AND ee.idEstudio = ea.idEstudio AND ee.idEscenario = @idEscenario AND ec.idCategoriaRiesgo = @idCategoriaRiesgo AND " & _
                                "eao.idArea = @idArea "

            Dim ds As New DataSet
            Dim parameters(3) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", idEstudio)
            parameters(1) = New CmdParameter("@idArea", idArea)
            parameters(2) = New CmdParameter("@idCategoriaRiesgo", IdCategoriaRiesgo)
            parameters(3) = New CmdParameter("@idEscenario", idEscenario)

            da.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            ' With no matching rows the aggregate still returns one row, but its value is NULL.
            ' CInt on DBNull throws InvalidCastException, so an area, category and scenario
            ' combination with no data raises an exception rather than returning zero.
            Return CInt(ds.Tables(0).Rows(0)(0))
        End Function


        Public Function ReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle(ByVal IdEstudio As Integer) As System.Data.DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle
            Dim da As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' CONVERT to VARCHAR without a length allows up to 30 characters, which is enough for
            ' the number. If dpe.texto or drr.texto is NULL, the whole concatenation is NULL under
            ' SQL Server's default null handling. Each row is one area, category, scenario and
            ' threat. Rows are sorted by area, category and scenario, with no set order inside
            ' that.
            Dim sql As String = "SELECT ao.idArea, ao.nombreArea, e.idEscenario, e.descripcionEscenario, cr.idCategoriaRiesgo, " & _
                                "cr.descripcionCategoria, a.idAmenaza, a.descripcionAmenaza, " & _
                                "(CONVERT(VARCHAR,pe.valorProteccion)+ ' - ' + dpe.texto) as descripcionPE, " & _
                                "(CONVERT(VARCHAR,pe.valorProteccion)+ ' - ' + drr.texto) as descripcionRR " & _
                                "FROM EstudioCategoria ec, CategoriaRiesgo cr, AreaCategoria ac, EstudioArea eao, " & _
                                "AreaOrganizacional ao, EstudioAmenazaArea eaa, EstudioAmenaza ea, ProtExistenteRiesgoResidual pe, " & _
                                "ProtExistenteRiesgoResidualEmpresa pee,  DescripcionModificada drr, DescripcionModificada dpe, " & _
                                "RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, Amenaza a, EstudioAmenazaEscenario eae, EstudioEscenario ee, Escenario e " & _
                                "WHERE ec.idEstudio = @idEstudio AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo AND " & _
                                "ec.idEstudioCategoria = ac.idEstudioCategoria AND ac.idEstudioArea = eao.idEstudioArea AND " & _
                                "eao.idArea = ao.idArea AND eaa.idEstudioArea = eao.idEstudioArea AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND " & _
                                "eae.idProteccionEmpresa = pee.idProteccionEmpresa AND pee.idProteccion = pe.idProteccion AND pee.idEmpresa = ao.idEmpresa AND " & _
                                "pee.idDescripcionRR = drr.idDescripcion AND pee.idDescripcionPE = dpe.idDescripcion AND " & _
                                "rae.idEstudioCategoria = ec.idEstudioCategoria AND ac.idEstudioCategoria = rae.idEstudioCategoria AND " & _
                                "rae.idRiesgoAmenaza = ra.idRiesgoAmenaza AND ra.idAmenaza = ea.idAmenaza AND ra.idAmenaza = a.idAmenaza AND " & _
                                "ra.idCategoriaRiesgo = cr.idCategoriaRiesgo AND ea.idEstudioAmenaza = eae.idEstudioAmenaza AND " & _
                                "ee.idEstudioEscenario = eae.idEstudioEscenario AND e.idEscenario = ee.idEscenario AND " & _
                                "ee.idEstudio = ea.idEstudio " & _
                                "ORDER BY ao.idArea, cr.idCategoriaRiesgo, e.idEscenario "

            Dim ds As New DataSet
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            da.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            Return ds
        End Function


        Public Function ReporteEstadisticaConstrolesPorClaseEstudio(ByVal IdEstudio As Integer) As System.Data.DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteEstadisticaConstrolesPorClaseEstudio
            Dim da As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Porcentaje is the literal 0.1 on every row; nothing here derives it from Cantidad.
            ' Grouping is by dm.texto, so classes that share the same description text collapse
            ' into one row.
            Dim sql As String = "SELECT dm.texto as Clase, COUNT(c.idControl) as Cantidad, 0.1 as Porcentaje  " & _
                                "FROM EstudioControl ec, Control c, ClaseControl cc, DescripcionModificada dm " & _
                                "WHERE ec.idEstudio = @idEstudio AND ec.idControl = c.idControl AND c.idClase = cc.idClase AND " & _
                                "cc.idDescripcion = dm.idDescripcion GROUP BY dm.texto "

            Dim ds As New DataSet
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            da.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            Return ds
        End Function


        Public Function ReporteEstadisticaConstrolesPorTipoEstudio(ByVal IdEstudio As Integer) As System.Data.DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteEstadisticaConstrolesPorTipoEstudio
            Dim da As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Porcentaje is the literal 0.0 on every row. Grouping is on description text, so
            ' types with identical text are counted together.
            Dim sql As String = "SELECT dm.texto as TipoControl, COUNT(c.idControl) as Cantidad, 0.0 as Porcentaje " & _
                                "FROM EstudioControl ec, Control c, TipoControl tc, DescripcionModificada dm  " & _
                                "WHERE ec.idEstudio = @idEstudio AND ec.idControl = c.idControl AND c.idTipo = tc.idTipo AND " & _
                                "tc.idDescripcion = dm.idDescripcion GROUP BY dm.texto "

            Dim ds As New DataSet
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            da.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            Return ds
        End Function


        Public Function ConsultaAmenazasPorEscenarioRiesgoProteccion(ByVal RiesgoAntesControles As Integer, ByVal ProteccionExistente As Integer, ByVal idEscenario As Integer, ByVal IdEstudio As Integer) As System.Data.DataTable Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ConsultaAmenazasPorEscenarioRiesgoProteccion
            Dim da As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Threats are matched on exact values of inherent risk and existing protection, not on
            ' ranges. No ea.seleccion filter applies here, so threats that were not selected in
            ' the study are returned as well.
            Dim sql As String = "SELECT a.idAmenaza FROM " & _
"EstudioEscenario ee, Escenario e, EstudioAmenazaEscenario eae, EstudioAmenaza ea, Amenaza a, RiesgoInherente ri, RiesgoInherenteEmpresa rie, " & _
"ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee " & _
"WHERE ee.idEstudio = @idEstudio AND ee.idEscenario = e.idEscenario AND ee.idEscenario = @idEscenario " & _
"AND ee.idEstudioEscenario = eae.idEstudioEscenario AND eae.idEstudioAmenaza = ea.idEstudioAmenaza " & _
"AND ea.idAmenaza = a.idAmenaza AND ea.idRiesgoInherente = ri.idRiesgo AND ri.idRiesgo = rie.idRiesgo AND " & _
"rie.idEmpresa = ea.idEmpresa AND eae.idProteccionEmpresa = pee.idProteccionEmpresa AND pee.idProteccion = pe.idProteccion AND " & _
"pee.idEmpresa = ea.idEmpresa AND ri.valorRiesgoInherente = @valorRiesgoInherente AND pe.valorProteccion = @ProteccionExistente " & _
"ORDER BY ee.idEscenario, a.idAmenaza "

            Dim ds As New DataSet
            Dim parameters(3) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            parameters(1) = New CmdParameter("@idEscenario", idEscenario)
            parameters(2) = New CmdParameter("@valorRiesgoInherente", RiesgoAntesControles)
            parameters(3) = New CmdParameter("@ProteccionExistente", ProteccionExistente)
            da.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            ' The returned DataTable still belongs to the DataSet created here, and its DataSet
            ' property points to that DataSet.
            Return ds.Tables(0)
        End Function


        Public Function ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario(ByVal IdEstudio As Integer) As System.Data.DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario
            Dim da As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' fn_RiesgoResidual is called twice per row, once with 'V' and once with 'D'. Each
            ' result is left-trimmed, and the two are joined with ' - '. Only threats with
            ' ea.seleccion = 1 appear. Every join is inner, so a missing inherent-risk, protection
            ' or residual description drops the row.
            Dim sql As String = "SELECT ee.idEstudioEscenario, e.idEscenario, e.descripcionEscenario, " & _
                                " a.idAmenaza, a.descripcionAmenaza, ri.valorRiesgoInherente, pe.valorProteccion, " & _
                                "(CONVERT(VARCHAR, ri.valorRiesgoInherente) + ' - ' + dri.texto) AS RiesgoInherente, " & _
                                "(CONVERT(VARCHAR, pe.valorProteccion) + ' - ' + dpe.texto) AS ProteccionExistente, " & _
                                "(CONVERT(VARCHAR, pe.valorProteccion) + ' - ' + drr.texto) AS RiesgoResidual, " & _
                                "LTrim(dbo.fn_RiesgoResidual (pe.valorProteccion, a.idAmenaza, ee.idEstudio, 'V')) + ' - ' + " & _
                                "LTrim(dbo.fn_RiesgoResidual (pe.valorProteccion, a.idAmenaza, ee.idEstudio, 'D')) AS descripcionRR " & _
                                "FROM EstudioEscenario ee, Escenario e, EstudioAmenazaEscenario eae, EstudioAmenaza ea, " & _
                                "Amenaza a, RiesgoInherente ri, " & _
                                "RiesgoInherenteEmpresa rie, ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee, " & _
                                "DescripcionModificada dri, DescripcionModificada dpe, DescripcionModificada drr  " & _
                                "WHERE ee.idEstudio = @idEstudio AND ea.seleccion = 1 " & _
                                "AND ee.idEscenario = e.idEscenario AND ee.idEstudioEscenario = eae.idEstudioEscenario AND eae.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                                "AND ea.idAmenaza = a.idAmenaza AND ea.idRiesgoInherente = ri.idRiesgo AND ri.idRiesgo = rie.idRiesgo AND " & _
                                "rie.idDescripcion = dri.idDescripcion AND " & _
                                "rie.idEmpresa = ea.idEmpresa AND eae.idProteccionEmpresa = pee.idProteccionEmpresa AND pee.idProteccion = pe.idProteccion AND " & _
                                "pee.idDescripcionPE = dpe.idDescripcion AND pee.idDescripcionRR = drr.idDescripcion AND " & _
                                "pee.idEmpresa = ea.idEmpresa ORDER BY ee.idEscenario, a.idAmenaza "

            Dim ds As New DataSet
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            da.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            Return ds
        End Function


        Public Function ConsultaAmenazasPorAreaRiesgoProteccion(ByVal RiesgoAntesControles As Integer, ByVal ProteccionExistente As Integer, ByVal IdEstudioArea As Integer) As System.Data.DataTable Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ConsultaAmenazasPorAreaRiesgoProteccion
            Dim da As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The inherent-risk link runs from ea.idRiesgoInherente to
            ' rie.idRiesgoInherenteEmpresa and then to ri. The scenario lookup instead matches
            ' ea.idRiesgoInherente to ri.idRiesgo directly. The scenario tables only require that
            ' a scenario exists. There is no DISTINCT, so a threat tied to several scenarios comes
            ' back once per scenario.
            Dim sql As String = "SELECT a.idAmenaza FROM Amenaza a, EstudioAmenaza ea, EstudioAmenazaArea eaa, EstudioArea eao, " & _
                                "RiesgoInherenteEmpresa rie,RiesgoInherente ri, ProtExistenteRiesgoResidualEmpresa pe,ProtExistenteRiesgoResidual p, " & _
                                "EstudioAmenazaEscenario eae, EstudioEscenario ee, Escenario e " & _
                                "WHERE eao.idEstudioArea = @idEstudioArea AND eaa.idEstudioArea = eao.idEstudioArea " & _
                                "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.idAmenaza = a.idAmenaza AND ea.seleccion = 1 " & _
                                "AND ea.idRiesgoInherente = rie.idRiesgoInherenteEmpresa AND rie.idRiesgo = ri.idRiesgo AND ri.valorRiesgoInherente = @valorRiesgoInherente " & _
                                "AND eae.idProteccionEmpresa = pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion " & _
                                "AND p.valorProteccion = @ProteccionExistente AND eae.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                                "AND ee.idEstudioEscenario = eae.idEstudioEscenario AND ea.idEstudio = ee.idEstudio AND e.idEscenario = ee.idEscenario"

            Dim ds As New DataSet
            Dim parameters(2) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudioArea", IdEstudioArea)
            parameters(1) = New CmdParameter("@valorRiesgoInherente", RiesgoAntesControles)
            parameters(2) = New CmdParameter("@ProteccionExistente", ProteccionExistente)
            da.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            Return ds.Tables(0)
        End Function


        Public Function ReporteProteccionExistenteYRiesgoResidualSAPEPorArea(ByVal IdEstudio As Integer) As System.Data.DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteProteccionExistenteYRiesgoResidualSAPEPorArea
            Dim da As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The scenario tables are joined, so each area and threat repeats once per scenario it
            ' belongs to. Rows are sorted by area and threat only, so the scenario order within a
            ' threat is not fixed.
            Dim sql As String = "SELECT eao.idEstudioArea, ao.idArea, ao.nombreArea, e.descripcionEscenario, a.idAmenaza, a.descripcionAmenaza," & _
                                "valorRiesgoInherente,valorProteccion, " & _
                                "(CONVERT(VARCHAR, ri.valorRiesgoInherente) + ' - ' + dri.texto) AS RiesgoInherente, " & _
                                "(CONVERT(VARCHAR, pe.valorProteccion) + ' - ' + dpe.texto) AS ProteccionExistente, " & _
                                "(CONVERT(VARCHAR, pe.valorProteccion) + ' - ' + drr.texto) AS RiesgoResidual, " & _
                                "LTrim(dbo.fn_RiesgoResidual (pe.valorProteccion, a.idAmenaza, eao.idEstudio, 'V')) + ' - ' + " & _
                                "LTrim(dbo.fn_RiesgoResidual (pe.valorProteccion, a.idAmenaza, eao.idEstudio, 'D')) AS descripcionRR " & _
                                "FROM EstudioArea eao, AreaOrganizacional ao, " & _
                                "EstudioAmenazaArea eaa, EstudioAmenaza ea, Amenaza a, RiesgoInherente ri, " & _
                                "RiesgoInherenteEmpresa rie, ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee, " & _
                                "DescripcionModificada dri, DescripcionModificada dpe, DescripcionModificada drr, " & _
                                "EstudioAmenazaEscenario eae, EstudioEscenario ee, Escenario e " & _
                                "WHERE eao.idEstudio = @idEstudio AND eao.idArea = ao.idArea AND eao.idEstudioArea = eaa.idEstudioArea " & _
                                "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.idAmenaza = a.idAmenaza AND ea.seleccion = 1 " & _
                                "AND ea.idRiesgoInherente = ri.idRiesgo AND ri.idRiesgo = rie.idRiesgo AND rie.idDescripcion = dri.idDescripcion " & _
                                "AND rie.idEmpresa = ea.idEmpresa AND eae.idProteccionEmpresa = pee.idProteccionEmpresa AND pee.idProteccion = pe.idProteccion " & _
                                "AND pee.idDescripcionPE = dpe.idDescripcion AND pee.idDescripcionRR = drr.idDescripcion " & _
                                "AND pee.idEmpresa = ea.idEmpresa AND eae.idEstudioAmenaza = ea.idEstudioAmenaza AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                                "AND ea.idEstudio = ee.idEstudio AND e.idEscenario = ee.idEscenario " & _
                                "ORDER BY ao.idArea, a.idAmenaza "

            Dim ds As New DataSet
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            da.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            Return ds
        End Function


        Public Function ReporteProteccionExistenteYRiesgoResidualSAPEPorCategoria(ByVal IdEstudio As Integer) As System.Data.DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteProteccionExistenteYRiesgoResidualSAPEPorCategoria
            Dim da As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Threats reach a category through RiesgoAmenazaEstudio and RiesgoAmenaza, and
            ' ea.idEstudio = ec.idEstudio keeps them in the same study. A threat linked to several
            ' categories or scenarios appears once for each.
            Dim sql As String = "SELECT ec.idEstudioCategoria, cr.idCategoriaRiesgo, cr.descripcionCategoria, " & _
                                "a.idAmenaza, a.descripcionAmenaza, e.descripcionEscenario, " & _
                                "(CONVERT(VARCHAR, ri.valorRiesgoInherente) + ' - ' + dri.texto) AS RiesgoInherente, " & _
                                "(CONVERT(VARCHAR, pe.valorProteccion) + ' - ' + dpe.texto) AS ProteccionExistente, " & _
                                "(CONVERT(VARCHAR, pe.valorProteccion) + ' - ' + drr.texto) AS RiesgoResidual, " & _
                                "LTrim(dbo.fn_RiesgoResidual (pe.valorProteccion, a.idAmenaza, ec.idEstudio, 'V')) + ' - ' + " & _
                                "LTrim(dbo.fn_RiesgoResidual (pe.valorProteccion, a.idAmenaza, ec.idEstudio, 'D')) AS descripcionRR " & _
                                "FROM EstudioCategoria ec, CategoriaRiesgo cr, RiesgoAmenazaEstudio rae, " & _
                                "RiesgoAmenaza ra, EstudioAmenaza ea, Amenaza a, RiesgoInherente ri, " & _
                                "RiesgoInherenteEmpresa rie, ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee, " & _
                                "DescripcionModificada dri, DescripcionModificada dpe, DescripcionModificada drr, " & _
                                "EstudioAmenazaEscenario eae, EstudioEscenario ee, Escenario e " & _
                                "WHERE ec.idEstudio = @idEstudio AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                                "AND ec.idEstudioCategoria = rae.idEstudioCategoria AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
                                "AND ra.idAmenaza = ea.idAmenaza AND ea.idAmenaza = a.idAmenaza AND ea.seleccion = 1" & _
                                "AND ea.idRiesgoInherente = ri.idRiesgo AND ri.idRiesgo = rie.idRiesgo AND rie.idDescripcion = dri.idDescripcion " & _
                                "AND rie.idEmpresa = ea.idEmpresa AND eae.idProteccionEmpresa = pee.idProteccionEmpresa AND pee.idProteccion = pe.idProteccion " & _
                                "AND pee.idDescripcionPE = dpe.idDescripcion AND pee.idDescripcionRR = drr.idDescripcion " & _
                                "AND pee.idEmpresa = ea.idEmpresa AND ea.idEstudio=ec.idEstudio AND eae.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                                "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                                "AND ea.idEstudio = ee.idEstudio AND e.idEscenario = ee.idEscenario " & _
                                "ORDER BY cr.idCategoriaRiesgo, a.idAmenaza "

            Dim ds As New DataSet
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            da.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            Return ds
        End Function


        Public Function ObtenerValorProteccionEscenarioObjetivo(ByVal idEstudio As Integer, ByVal idEscenario As Integer) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ObtenerValorProteccionEscenarioObjetivo
            Dim da As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Protection here comes from the control objectives linked to the scenario through
            ' EscenarioObjetivoEstudio, not from threats. The float conversion keeps fractions
            ' before rounding, so 1 and 2 average 1.5 and round to 2.
            Dim sql As String = "SELECT ROUND(AVG(CONVERT(float,pe.valorProteccion)),0) AS proteccionExistente " & _
                                "FROM EstudioEscenario ee, Escenario e,  " & _
                                "ObjetivoControl oc, EscenarioObjetivoEstudio eoe, EscenarioObjetivo eo, ProtExistenteRiesgoResidual pe, " & _
                                "ProtExistenteRiesgoResidualEmpresa pee " & _
                                "WHERE ee.idEstudio = @idEstudio AND ee.idEscenario = @idEscenario AND ee.idEstudioEscenario = eoe.idEstudioEscenario " & _
                                "AND eoe.idEscenarioObjetivo = eo.idEscenarioObjetivo AND eo.idObjetivo = oc.idObjetivo  AND " & _
                                "eo.idEscenario = e.idEscenario AND eoe.idProteccionEmpresa = pee.idProteccionEmpresa AND " & _
                                "pe.idProteccion = pee.idProteccion AND pee.idEmpresa = oc.idEmpresa"

            Dim ds As New DataSet
            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", idEstudio)
            parameters(1) = New CmdParameter("@idEscenario", idEscenario)

            da.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            ' As above, an escenario with no control objectives in this study yields a single NULL
            ' value, and CInt throws instead of returning zero. ROUND has already made the value
            ' whole, so CInt adds no rounding of its own.
            Return CInt(ds.Tables(0).Rows(0)(0))
        End Function


        Public Function ReporteObjetivosControlPorEscenariosDetalle_NeedDataSource(ByVal IdEstudio As Integer) As System.Data.DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteObjetivosControlPorEscenariosDetalle_NeedDataSource
            Dim da As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Each row is one scenario and control objective, sorted by scenario and then
            ' objective. The condition pee.idEmpresa = oc.idEmpresa keeps only the protection
            ' entry belonging to the objective's company.
            Dim sql As String = "SELECT ee.idEstudioEscenario, e.idEscenario,oc.idObjetivo, e.descripcionEscenario, " & _
                                " oc.descripcionObjetivo, (CONVERT(VARCHAR, pe.valorProteccion) + ' - ' + dpe.texto) AS ProteccionExistente, " & _
                                "(CONVERT(VARCHAR, pe.valorProteccion) + ' - ' + drr.texto) AS RiesgoResidual " & _
                                "FROM EstudioEscenario ee, Escenario e,  " & _
                                "ObjetivoControl oc, EscenarioObjetivoEstudio eoe, EscenarioObjetivo eo, ProtExistenteRiesgoResidual pe, " & _
                                "ProtExistenteRiesgoResidualEmpresa pee, DescripcionModificada dpe, DescripcionModificada drr " & _
                                " WHERE ee.idEstudio = @idEstudio AND ee.idEscenario = e.idEscenario" & _
                                " AND ee.idEstudioEscenario = eoe.idEstudioEscenario AND eoe.idEscenarioObjetivo = eo.idEscenarioObjetivo " & _
                                "AND eo.idObjetivo = oc.idObjetivo  AND eo.idEscenario = e.idEscenario AND " & _
                                "eoe.idProteccionEmpresa = pee.idProteccionEmpresa AND pe.idProteccion = pee.idProteccion AND" & _
                                " pee.idDescripcionRR = drr.idDescripcion AND pee.idDescripcionPE = dpe.idDescripcion AND" & _
                                " pee.idEmpresa = oc.idEmpresa ORDER BY e.idEscenario, oc.idObjetivo "

            Dim ds As New DataSet
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            da.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            Return ds
        End Function

    End Class
End Namespace
