Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos
    ''' <summary>
    ''' Data access for threat-scenario links within a study. Methods without a db parameter get
    ''' their own IDataBase from LocalizadorAccesoDatos; those with one run on the IDataBase the
    ''' caller passes in. Query results are merged from the first result table into a typed table.
    ''' Under DataTable.Merge's default MissingSchemaAction.Add, aliased columns such as
    ''' TotalAmenazas are added if that table lacks them.
    ''' </summary>
    Public Class DaoEstudioAmenazaEscenario
        Implements IDaoEstudioAmenazaEscenario

        ''' <summary>
        ''' Returns every scenario of the study. idEstudioAmenazaEscenario is the link id for the
        ''' given threat, or 0 when that scenario is not linked to it. For example, with study
        ''' scenarios 3 and 5 and the threat linked only to 5 as link 12, the rows are (3, …, 0) and
        ''' (5, …, 12). Callers tell linked from unlinked by the 0.
        ''' </summary>
        Public Function ConsultarEscenariosAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarEscenariosAmenaza
            ' The IDataBase comes from LocalizadorAccesoDatos inside the method rather than from a
            ' parameter, so this read cannot be pointed at an instance the caller is already
            ' using. The methods that take a db argument are the ones to use when reads and writes
            ' must run on one instance.
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' The mixed comma join and LEFT JOIN bind the outer join to ee alone, so its ON clause
            ' may reference ee and eae but not e. The idEstudioAmenaza test sits in ON, not WHERE,
            ' so scenarios the threat is not linked to still come back. Moving it to WHERE would
            ' turn this into an inner join.
            sSQL = "SELECT e.idEscenario, e.descripcionEscenario, ee.idEstudioEscenario, " & _
                        "ISNULL(eae.idEstudioAmenazaEscenario,0) AS idEstudioAmenazaEscenario FROM Escenario e, EstudioEscenario ee " & _
                        "LEFT OUTER JOIN EstudioAmenazaEscenario eae ON eae.idEstudioEscenario = ee.idEstudioEscenario " & _
                            "AND eae.idEstudioAmenaza=@idEstudioAmenaza " & _
                        "WHERE ee.idEstudio = @idEstudio " & _
                            "AND  ee.idEscenario = e.idEscenario " & _
                        " ORDER BY e.idEscenario"

            ' The typed dataset is what the caller receives. The plain DataSet below only catches
            ' the raw result, so that its first table can be merged in by column name.
            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet

            ' prm(1) gives two slots, 0 and 1. The parameter names must match the placeholders in
            ' sSQL exactly, and @idEstudioAmenaza is consumed inside the ON clause, not the WHERE.
            Dim prm(1) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudio", idEstudio)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            ' ExecuteQuery fills ds from the single SELECT, so the result is ds.Tables(0). A study
            ' with no scenarios yields a table with columns but no rows, and the merge below then
            ' adds nothing.
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)

            ' Worked example: the rows (3, 'A', 40, 0) and (5, 'B', 41, 12) are copied into
            ' TblEstudioAmenazaEscenario under the same column names. A caller then reads
            ' idEstudioAmenazaEscenario = 0 for scenario 3 and 12 for scenario 5.
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            ' The dataset is created fresh on each call, so the caller owns it and can change its
            ' rows without touching the result of another call.
            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Removes only the link row. EstudioAmenazaObjetivo and EstudioEscenarioAmenazaControl
        ''' also hold idEstudioAmenazaEscenario and are not touched here. An id that does not exist
        ''' affects no rows.
        ''' </summary>
        Sub EliminarEstudioAmenazaEscenario(ByVal id As Integer, ByVal db As IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.EliminarEstudioAmenazaEscenario
            Dim sSQL As String
            ' The link key alone selects the row, so other links of the same threat or the same
            ' scenario-study are left as they are.
            sSQL = "DELETE FROM EstudioAmenazaEscenario WHERE idEstudioAmenazaEscenario = @idEstudioAmenazaEscenario"

            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenazaEscenario", id)
            ' ExecuteCommand runs on the db the caller passes, so this delete can be ordered with
            ' the caller's other statements on that same instance. Its return value is not read,
            ' so the method does not report whether a row existed.
            db.ExecuteCommand(sSQL, CommandType.Text, prm)
        End Sub

        ''' <summary>
        ''' Creates one threat-scenario link and returns its new identity. Nothing here checks for
        ''' an existing link for the same pair;
        ''' ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenario looks one up.
        ''' </summary>
        Function InsertarEstudioAmenazaEscenario(ByVal estudioAmenazaEscenario As LogicaNegocio.DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow, ByVal db As IDataBase) As Integer Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.InsertarEstudioAmenazaEscenario
            Dim sSQL As String
            ' newId holds the identity the INSERT produced. It is both returned and written onto
            ' the caller's row.
            Dim newId As Integer

            ' The INSERT and SELECT SCOPE_IDENTITY() run as one batch. SCOPE_IDENTITY gives the
            ' identity created in this scope, so an identity made by a trigger on another table is
            ' not the one returned. The INSERT yields no result set, so the scalar read takes the
            ' SELECT's single value. The tab characters inside the string are plain whitespace to
            ' SQL Server.
            sSQL = "INSERT INTO EstudioAmenazaEscenario (	" & _
                    "idEstudioAmenaza,	" & _
                    "idEstudioEscenario) " & _
                    "VALUES(	" & _
                    "@idEstudioAmenaza,	" & _
                    "@idEstudioEscenario); SELECT SCOPE_IDENTITY(); "

            Dim prm(1) As AccesoDatos.CmdParameter
            ' Only idEstudioAmenaza and idEstudioEscenario are read from the row. Criteria,
            ' efficiency and idProteccionEmpresa are not part of the INSERT, so they start with
            ' the table's column defaults.
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenaza", estudioAmenazaEscenario.idEstudioAmenaza)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", estudioAmenazaEscenario.idEstudioEscenario)
            ' The scalar runs on the caller's db, so the new link sits on the same instance as the
            ' caller's other writes. Its value is assigned to the Integer newId.
            newId = db.ExecuteScalar(sSQL, CommandType.Text, prm)

            ' The new key is written back into the caller's row so later steps on that row refer
            ' to the stored link.
            estudioAmenazaEscenario.idEstudioAmenazaEscenario = newId
            Return newId
        End Function

        ''' <summary>
        ''' One row per scenario of the study that has at least one linked threat, with the count of
        ''' distinct threats and their rounded mean inherent risk value.
        ''' </summary>
        Public Function ConsultarRiesgoInherentePorEscenario(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarRiesgoInherentePorEscenario
            ' Same locator pattern as ConsultarEscenariosAmenaza: a separate IDataBase is obtained
            ' on every call.
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' AVG over an integer column returns an integer in SQL Server, so the value is
            ' converted to float first and ROUND then rounds to a whole number. For example,
            ' values 2, 3 and 3 average to 2.667 and round to 3, where integer AVG would give 2.
            ' The average is over joined link rows, and scenarios with no linked threat do not
            ' appear.
            sSQL = "SELECT ee.idEstudio, e.idEscenario, e.descripcionEscenario, " & _
                        "COUNT(DISTINCT eam.idAmenaza) AS TotalAmenazas, " & _
                        "ROUND(AVG(CONVERT(float,ri.valorRiesgoInherente)),0) AS RInherente FROM EstudioAmenazaEscenario eae," & _
                        "Escenario e, EstudioAmenaza eam, EstudioEscenario ee, RiesgoInherente ri " & _
                        "WHERE ee.idEstudio = @idEstudio " & _
                        "AND eam.idRiesgoInherente = ri.idRiesgo " & _
                        "AND e.idEscenario = ee.idEscenario " & _
                        "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                        "AND eam.idEstudioAmenaza = eae.idEstudioAmenaza " & _
                        "GROUP BY  ee.idEstudio, e.idEscenario, e.descripcionEscenario"

            ' Count versus average, worked through: suppose a scenario is linked to two
            ' EstudioAmenaza rows that share one idAmenaza, with risk values 2 and 4, plus a third
            ' threat at 3. TotalAmenazas is 2, but RInherente averages all three joined rows to 3.
            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet

            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            ' ROUND keeps the float type, so RInherente arrives as a whole-valued float such as
            ' 3.0, while TotalAmenazas is the integer COUNT. A study with no linked threats gives
            ' an empty table.
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Lists the threats of one scenario in one study that fall in loss range idRango and
        ''' inherent-risk level idNivel, each with its risk value. The scenario is chosen by
        ''' catalogue idEscenario plus idEstudio, the same pair
        ''' ConsultarTotalAmenazasPorRangoPerdidaAndPorEscenario takes, so these rows are the
        ''' threats behind one of that method's range counts. That method has no Empresa join, so
        ''' its count can include threats this query drops.
        ''' </summary>
        Public Function ConsultarAmenazasPorRangoPerdidaAndEscenario(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idEstudio As Integer, ByVal idEscenario As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarAmenazasPorRangoPerdidaAndEscenario
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' Threats of one scenario of the study whose loss range is idRango and whose
            ' inherent-risk level is idNivel. The GROUP BY works as a DISTINCT over threat,
            ' description and risk value. The inner join to Empresa drops any threat whose
            ' idEmpresa has no Empresa row.
            sSQL = "SELECT eam.idAmenaza, a.descripcionAmenaza, ri.valorRiesgoInherente AS RiesgoInherente" & _
                    " FROM EstudioAmenazaEscenario eae," & _
                    "Escenario e, EstudioAmenaza eam, EstudioEscenario ee, RangoPerdidaEmpresa rpe, RiesgoInherente ri, Amenaza a, NivelRiesgo nr, Empresa emp" & _
                    " WHERE rpe.idRango = @idRango " & _
                    "AND ee.idEscenario = @idEscenario " & _
                    "AND ee.idEstudio = @idEstudio " & _
                    "AND nr.idNivel = @idNivel " & _
                    "AND eam.idRiesgoInherente = ri.idRiesgo " & _
                    "AND e.idEscenario = ee.idEscenario " & _
                    "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                    "AND eam.idEstudioAmenaza = eae.idEstudioAmenaza " & _
                    "AND ri.idNivel = nr.idNivel " & _
                    "AND rpe.idRango = eam.idRango " & _
                    "AND eam.idEmpresa = emp.idEmpresa " & _
                    "AND eam.idAmenaza = a.idAmenaza " & _
                    "GROUP BY eam.idAmenaza, a.descripcionAmenaza, ri.valorRiesgoInherente"

            ' The merged table receives three columns: idAmenaza, descripcionAmenaza and
            ' RiesgoInherente, the last being the alias of ri.valorRiesgoInherente.
            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet

            ' Four parameters, one per filter. nr.idNivel and rpe.idRango are compared to
            ' constants and then joined to the threat. The result is therefore the threats whose
            ' EstudioAmenaza.idRango equals idRango and whose inherent risk has idNivel equal to
            ' idNivel.
            Dim prm(3) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idRango", idRango)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idNivel", idNivel)
            prm(2) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudio", idEstudio)
            prm(3) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEscenario", idEscenario)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            ' Example: suppose threat 8 has two EstudioAmenaza rows in this scenario, in the same
            ' range and level but with risk values 6 and 9. It yields two rows here, one per
            ' value, while ConsultarTotalAmenazasPorRangoPerdidaAndPorEscenario counts it once for
            ' that range.
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Reads the scenario's own risk through ee.idRiesgo, not the threats' risks, with its text
        ''' from RiesgoInherenteEmpresa and DescripcionModificada and the count of distinct linked
        ''' threats. There is one row per idEmpresa among the linked threats and per description
        ''' text of that risk. While ee.idRiesgo is NULL the inner join returns no rows, so
        ''' ActualizarRiesgoInherenteEstudioEscenario has to have set it first.
        ''' </summary>
        Public Function ConsultarDatosEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarDatosEscenario
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' nr is joined but none of its columns are selected, so it only requires the risk's
            ' idNivel to have a NivelRiesgo row. rie is matched on idRiesgo alone, without
            ' eam.idEmpresa, so each description of the risk pairs with each company. Threats of
            ' companies 1 and 2 and a risk with two descriptions give four rows, each carrying the
            ' TotalAmenazas of its own company.
            sSQL = "SELECT e.idEscenario, e.descripcionEscenario, eam.idEmpresa, COUNT(DISTINCT eam.idAmenaza) AS TotalAmenazas, " & _
                    "ri.valorRiesgoInherente AS RiesgoInherente, dm.texto as significadoRiesgo " & _
                    "FROM EstudioAmenazaEscenario eae,Escenario e, EstudioAmenaza eam, EstudioEscenario ee, RiesgoInherente ri, RiesgoInherenteEmpresa rie, NivelRiesgo nr, DescripcionModificada dm " & _
                    "WHERE ee.idEstudio = @idEstudio " & _
                        "AND ee.idEscenario = @idEscenario " & _
                        "AND e.idEscenario = ee.idEscenario " & _
                        "AND eae.idEstudioEscenario = ee.idEstudioEscenario " & _
                        "AND eam.idEstudioAmenaza = eae.idEstudioAmenaza " & _
                        "AND ri.idRiesgo = ee.idRiesgo " & _
                        "AND ri.idNivel = nr.idNivel " & _
                        "AND rie.idRiesgo = ri.idRiesgo " & _
                        "AND rie.idDescripcion = dm.idDescripcion " & _
                    "GROUP BY  e.idEscenario, e.descripcionEscenario, ri.valorRiesgoInherente, dm.texto, eam.idEmpresa"

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            ' ee.idEstudio and ee.idEscenario together pick the scenario-study, so the caller does
            ' not need idEstudioEscenario for this query.
            Dim prm(1) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudio", idEstudio)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEscenario", idEscenario)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Takes a link id and returns the study and catalogue scenario it belongs to. That pair is
        ''' the input of ConsultarDatosEscenario,
        ''' ConsultarNivelRiesgoInherentePorEscenarioAndidEmpresa and
        ''' ConsultarTotalAmenazasPorRangoPerdidaAndPorEscenario. This version opens its own
        ''' IDataBase; ConsultarEstudioAmenazaEscenarioPorIdEstudioAmenazaEscenario runs the same
        ''' join on a passed-in one.
        ''' </summary>
        Public Function ConsultarIdentificadoresDeEstudioAndEscenario(ByVal idEstudioAmenazaEscenario As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarIdentificadoresDeEstudioAndEscenario
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' Maps a link id to its study and scenario. An unknown id gives an empty table.
            sSQL = "SELECT ee.idEstudio, ee.idEscenario FROM EstudioAmenazaEscenario eae, EstudioEscenario ee " & _
                   "WHERE eae.idEstudioAmenazaEscenario = @idEstudioAmenazaEscenario " & _
                   "AND eae.idEstudioEscenario = ee.idEstudioEscenario"

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenazaEscenario", idEstudioAmenazaEscenario)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            ' Only idEstudio and idEscenario are filled in the merged row. The typed table's other
            ' columns are left unset by this query.
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Looks a link up by its natural pair of threat and scenario-study.
        ''' InsertarEstudioAmenazaEscenario does not make this check itself, so a caller that wants
        ''' one link per pair has to run it first. This version uses its own IDataBase, while the
        ''' ConDb variant runs the same SELECT on the caller's instance.
        ''' </summary>
        Public Function ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenario(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenario
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' Zero rows means the pair is not linked. More than one row appears if the same pair
            ' was inserted more than once.
            sSQL = "SELECT eae.idEstudioAmenazaEscenario FROM EstudioAmenazaEscenario eae " & _
                    "WHERE eae.idEstudioAmenaza = @idEstudioAmenaza " & _
                    "AND eae.idEstudioEscenario = @idEstudioEscenario"

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(1) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Picks one scenario of one study by catalogue idEscenario plus idEstudio. eam.idEmpresa
        ''' takes no part in the query, so rows depend only on the levels of the threats' inherent
        ''' risks.
        ''' </summary>
        Public Function ConsultarNivelRiesgoInherentePorEscenarioAndidEmpresa(ByVal idEstudio As Integer, ByVal idEscenario As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarNivelRiesgoInherentePorEscenarioAndidEmpresa
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' One row per risk level present among the scenario's threats. The column nivelRiesgo
            ' holds the count of distinct threats at that level, and MIN gives one representative
            ' link id per level. For example, threats A and B at level 1 and C at level 3 give (1,
            ' colour, min link, 2) and (3, colour, link, 1). Levels with no threat are absent.
            sSQL = "SELECT nr.idNivel, nr.colorNivel, MIN(eae.idEstudioAmenazaEscenario) idEstudioAmenazaEscenario, COUNT(DISTINCT eam.idAmenaza) AS nivelRiesgo FROM " & _
                    " EstudioAmenazaEscenario eae,Escenario e, EstudioAmenaza eam, EstudioEscenario ee, RiesgoInherente ri, " & _
                    " NivelRiesgo nr WHERE ee.idEscenario = @idEscenario " & _
                    "AND ee.idEstudio = @idEstudio " & _
                    "AND eam.idRiesgoInherente = ri.idRiesgo " & _
                    "AND e.idEscenario = ee.idEscenario " & _
                    "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                    "AND eam.idEstudioAmenaza = eae.idEstudioAmenaza " & _
                    "AND ri.idNivel = nr.idNivel " & _
                    "GROUP BY nr.idNivel, nr.colorNivel"

            ' If threat A has EstudioAmenaza rows at levels 1 and 3, it is counted once under each
            ' level. The level counts can therefore add up to more than the scenario's
            ' TotalAmenazas from ConsultarRiesgoInherentePorEscenario.
            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(1) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudio", idEstudio)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEscenario", idEscenario)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' For one risk level, counts the distinct threats of one scenario per loss range and
        ''' returns them as DsRangoPerdidaAmenazas. Example: at level 2, threat A in range 1 and
        ''' threats B and C in range 3 give (1, start, end, 1) and (3, start, end, 2). These add up
        ''' to 3, matching the level-2 nivelRiesgo count, as long as each threat has a single range.
        ''' A threat whose idRango has no RangoPerdidaEmpresa row counts toward the level but not
        ''' here.
        ''' </summary>
        Public Function ConsultarTotalAmenazasPorRangoPerdidaAndPorEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal idNivel As Integer) As LogicaNegocio.DsRangoPerdidaAmenazas Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarTotalAmenazasPorRangoPerdidaAndPorEscenario
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' For one scenario and one risk level, counts distinct threats per loss range. Each
            ' threat falls in the single range its EstudioAmenaza.idRango points at. Ranges with
            ' no threat at that level are absent, not returned with 0.
            sSQL = "SELECT rpe.idRango, rpe.valorInicial, rpe.valorFinal, COUNT(DISTINCT eam.idAmenaza) AS totalAmenazasPorNivel " & _
                    "FROM EstudioAmenazaEscenario eae,Escenario e, EstudioAmenaza eam, EstudioEscenario ee, RiesgoInherente ri, " & _
                        "NivelRiesgo nr, RangoPerdidaEmpresa rpe " & _
                    "WHERE ee.idEscenario = @idEscenario " & _
                        "AND ee.idEstudio = @idEstudio " & _
                        "AND nr.idNivel = @idNivel " & _
                        "AND eam.idRiesgoInherente = ri.idRiesgo " & _
                        "AND e.idEscenario = ee.idEscenario " & _
                        "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                        "AND eam.idEstudioAmenaza = eae.idEstudioAmenaza " & _
                        "AND ri.idNivel = nr.idNivel " & _
                        "AND rpe.idRango = eam.idRango " & _
                    "GROUP BY rpe.idRango, rpe.valorInicial, rpe.valorFinal"

            Dim dsRangoPerdidaAmenazas As New DsRangoPerdidaAmenazas
            Dim ds As New DataSet
            Dim prm(2) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudio", idEstudio)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEscenario", idEscenario)
            prm(2) = New Com.Alvozo.AccesoDatos.CmdParameter("@idNivel", idNivel)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            ' The counts land in TblRangoPerdidaAmenazas, not in the link table, so callers read
            ' totalAmenazasPorNivel from that typed table.
            dsRangoPerdidaAmenazas.TblRangoPerdidaAmenazas.Merge(ds.Tables(0))

            Return dsRangoPerdidaAmenazas
        End Function

        ''' <summary>
        ''' Sets the scenario's inherent risk on EstudioEscenario, matched by idEscenario plus
        ''' idEstudio rather than by idEstudioEscenario. ConsultarDatosEscenario reads this value.
        ''' </summary>
        Public Function ActualizarRiesgoInherenteEstudioEscenario(ByVal escenario As LogicaNegocio.DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow, ByVal db As AccesoDatos.IDataBase) As Integer Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ActualizarRiesgoInherenteEstudioEscenario
            Dim sSQL As String
            Dim newId As Integer

            ' The UPDATE and the SELECT run as one batch on the caller's db. The UPDATE changes
            ' every EstudioEscenario row for the pair, and the SELECT then returns their
            ' idEstudioEscenario, of which the scalar read keeps the first. With no row for the
            ' pair, nothing is updated and the SELECT returns no rows.
            sSQL = "UPDATE EstudioEscenario SET idRiesgo = @idRiesgo " & _
                "WHERE idEscenario = @idEscenario AND idEstudio = @idEstudio; " & _
                "SELECT idEstudioEscenario FROM EstudioEscenario " & _
                "WHERE idEscenario = @idEscenario AND idEstudio = @idEstudio"

            Dim prm(2) As AccesoDatos.CmdParameter
            ' Only idRiesgo, idEscenario and idEstudio are read from the row. Its
            ' idEstudioEscenario is ignored on input and overwritten below.
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idRiesgo", escenario.idRiesgo)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEscenario", escenario.idEscenario)
            prm(2) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudio", escenario.idEstudio)
            newId = db.ExecuteScalar(sSQL, CommandType.Text, prm)

            ' Writing the key back lets a caller that built the row from idEscenario and idEstudio
            ' go on to use idEstudioEscenario. That is the key most other methods here take.
            escenario.idEstudioEscenario = newId
            Return newId
        End Function

        ''' <summary>
        ''' Example: a scenario-study has links 7 and 8, both for selected threats. Link 7 is tied
        ''' to this objective and link 8 to another, so only link 8 is returned. A link whose threat
        ''' has seleccion 0 is left out whatever objectives it has.
        ''' </summary>
        Public Function ConsultarRelacionAmenazasEscenarioYNoRelacionObjetivo(ByVal idEstudioEscenario As Integer, ByVal idEscenarioObjetivoEstudio As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarRelacionAmenazasEscenarioYNoRelacionObjetivo
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' Selected threats linked to the scenario-study that have no EstudioAmenazaObjetivo
            ' row for this particular objective. Links tied to other objectives still appear.
            sSQL = "SELECT eae.idEstudioAmenazaEscenario,eae.idEstudioEscenario, a.idAmenaza, a.descripcionAmenaza, ea.idEstudioAmenaza " & _
                    "FROM Amenaza a, EstudioAmenaza ea, EstudioAmenazaEscenario eae " & _
                    "WHERE(eae.idEstudioEscenario = @idEstudioEscenario) " & _
                    "AND eae.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                    "AND ea.idAmenaza = a.idAmenaza " & _
                    "AND ea.seleccion = 1 " & _
                    "AND NOT EXISTS (SELECT 1 FROM EstudioAmenazaObjetivo eao " & _
                    "WHERE eao.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario " & _
                    "AND eao.idEscenarioObjetivoEstudio = @idEscenarioObjetivoEstudio )"

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(1) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEscenarioObjetivoEstudio", idEscenarioObjetivoEstudio)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Like EscenarioSinAmenaza, this returns the filled DataSet without merging it into a
        ''' typed table, so callers read its first table by column name. Example: objective O1,
        ''' related to a link of a selected threat, is left out. Objective O2, whose only relation
        ''' is to a link of a threat with seleccion 0, is listed, with idProteccionEmpresa 0 if eoe
        ''' has none.
        ''' </summary>
        Public Function AmenazasNoRelacionadasConObjetivo(ByVal idEstudioEscenario As Integer) As System.Data.DataSet Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.AmenazasNoRelacionadasConObjetivo
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' Objectives of the scenario-study that no selected threat covers. An objective
            ' related only to threats with seleccion other than 1 is still listed.
            ' idProteccionEmpresa comes back as 0 when unset.
            sSQL = "SELECT eoe.idEstudioEscenario, o.idObjetivo, o.descripcionObjetivo, eo.idEscenarioObjetivo, eoe.idEscenarioObjetivoEstudio, ISNULL(eoe.idProteccionEmpresa,0) as idProteccionEmpresa" & _
                    " FROM ObjetivoControl o, EscenarioObjetivoEstudio eoe, EscenarioObjetivo eo" & _
                    " WHERE eoe.idEstudioEscenario = @idEstudioEscenario " & _
                    "AND eoe.idEscenarioObjetivo = eo.idEscenarioObjetivo " & _
                    "AND eo.idObjetivo = o.idObjetivo " & _
                    "AND NOT EXISTS (SELECT eao.idEscenarioObjetivoEstudio FROM Amenaza a,EstudioAmenazaObjetivo eao,EstudioAmenazaEscenario eae, EstudioAmenaza ea" & _
                    " WHERE eao.idEscenarioObjetivoEstudio = eoe.idEscenarioObjetivoEstudio" & _
                    " AND eao.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario" & _
                    " AND eae.idEstudioAmenaza = ea.idEstudioAmenaza" & _
                    " AND ea.seleccion = 1 AND ea.idAmenaza = a.idAmenaza)"

            ' The NOT EXISTS subquery is correlated on eoe.idEscenarioObjetivoEstudio. It joins
            ' Amenaza only to require the threat row to exist, and its select list has no effect
            ' on the test.
            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)

            Return ds
        End Function

        ''' <summary>
        ''' Uses the same threat filter as ConsultarRelacionAmenazasEscenarioYNoRelacionObjetivo but
        ''' takes no objective parameter. For links 7 and 8 from that example, both tied to some
        ''' objective, this returns no rows. A new link with no EstudioAmenazaObjetivo row would
        ''' appear.
        ''' </summary>
        Public Function ConsultarAmenazasNoRelacionadasConObjetivo(ByVal idEstudioEscenario As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarAmenazasNoRelacionadasConObjetivo
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' Unlike ConsultarRelacionAmenazasEscenarioYNoRelacionObjetivo, this excludes a link
            ' tied to any objective at all, so only threats with no objective relation remain.
            sSQL = "SELECT eae.idEstudioAmenazaEscenario,eae.idEstudioEscenario, a.idAmenaza, a.descripcionAmenaza, ea.idEstudioAmenaza" & _
                    " FROM Amenaza a, EstudioAmenaza ea, EstudioAmenazaEscenario eae" & _
                    " WHERE(eae.idEstudioEscenario = @idEstudioEscenario)" & _
                    " AND eae.idEstudioAmenaza = ea.idEstudioAmenaza" & _
                    " AND ea.idAmenaza = a.idAmenaza AND ea.seleccion= 1" & _
                    " AND NOT EXISTS (SELECT 1 FROM EstudioAmenazaObjetivo eao" & _
                    " WHERE eao.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario)"

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Number of scenarios linked to the threat. 0 means the threat is linked nowhere.
        ''' </summary>
        Function ContarIdEstudioAmenazaEnEstudioAmenazaEscenario(ByVal idEstudioAmenaza As Integer) As Integer Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ContarIdEstudioAmenazaEnEstudioAmenazaEscenario
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' COUNT(*) returns one row even when nothing matches, so an unknown id gives 0, not an
            ' empty result.
            sSQL = "SELECT COUNT(*) FROM EstudioAmenazaEscenario WHERE idEstudioAmenaza = @idEstudioAmenaza "

            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            Return db.ExecuteScalar(sSQL, CommandType.Text, prm)
        End Function

        ''' <summary>
        ''' Returns the scenarios of a study that have no threat link yet, as the filled DataSet
        ''' with idEscenario and descripcionEscenario. Example: study scenarios 3, 5 and 9, with
        ''' links only on 5, return 3 and 9. There is no ORDER BY, so row order is not fixed.
        ''' </summary>
        Function EscenarioSinAmenaza(ByVal idEstudio As Integer) As System.Data.DataSet Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.EscenarioSinAmenaza
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' The correlated COUNT = 0 keeps scenarios of the study with no link at all. Links to
            ' unselected threats still count as links.
            sSQL = "SELECT Escenario.idEscenario, Escenario.descripcionEscenario" & _
                    " FROM Escenario INNER JOIN EstudioEscenario ON EstudioEscenario.idEscenario = Escenario.idEscenario  " & _
                    "WHERE EstudioEscenario.idEstudio = @idEstudio" & _
                    " AND (SELECT COUNT(1) FROM EstudioAmenazaEscenario WHERE idEstudioEscenario = EstudioEscenario.idEstudioEscenario) = 0"

            ' The raw DataSet is returned without a typed merge.
            Dim ds As New DataSet
            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)

            Return ds
        End Function

        ''' <summary>
        ''' Reads EstudioArea and EstudioAmenazaArea rather than this class's link table. Example:
        ''' areas 1 and 2 in the study, with a threat assigned only to area 2, return area 1 with
        ''' its idEstudio, idArea and nombreArea.
        ''' </summary>
        Function AreaOrganizacionalSinAmenaza(ByVal idEstudio As Integer) As System.Data.DataSet Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.AreaOrganizacionalSinAmenaza
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' Same test as EscenarioSinAmenaza, applied to organisational areas through
            ' EstudioAmenazaArea.
            sSQL = "SELECT idEstudio, AreaOrganizacional.idArea, AreaOrganizacional.nombreArea" & _
                    " FROM AreaOrganizacional INNER JOIN EstudioArea ON EstudioArea.idArea = AreaOrganizacional.idArea" & _
                    " WHERE EstudioArea.idEstudio = @idEstudio" & _
                    " AND (SELECT COUNT(1) FROM EstudioAmenazaArea WHERE idEstudioArea = EstudioArea.idEstudioArea) = 0"

            ' As in EscenarioSinAmenaza, the first table of the returned DataSet is the result,
            ' and no typed merge is done.
            Dim ds As New DataSet
            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)

            Return ds
        End Function

        ''' <summary>
        ''' Counterpart of ContarIdEstudioAmenazaEnEstudioAmenazaEscenario, keyed by scenario-study
        ''' instead of threat. EscenarioSinAmenaza applies the same zero test to all scenarios of a
        ''' study at once.
        ''' </summary>
        Function ContarIdEstudioEscenarioEnEstudioAmenazaEscenario(ByVal idEstudioEscenario As Integer) As Integer Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ContarIdEstudioEscenarioEnEstudioAmenazaEscenario
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' Number of threats linked to the scenario-study, selected or not. 0 means none.
            sSQL = "SELECT COUNT(*) FROM EstudioAmenazaEscenario WHERE idEstudioEscenario = @idEstudioEscenario "

            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            ' COUNT(*) makes an unknown idEstudioEscenario come back as 0, the same as one with no
            ' links.
            Return db.ExecuteScalar(sSQL, CommandType.Text, prm)
        End Function

        ''' <summary>
        ''' An unknown id gives an empty table. The join to EstudioEscenario also drops a link whose
        ''' idEstudioEscenario has no EstudioEscenario row.
        ''' </summary>
        Public Function ConsultarEstudioAmenazaEscenarioPorIdEstudioAmenazaEscenario(ByVal idEstudioAmenazaEscenario As Integer, ByVal db As AccesoDatos.IDataBase) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarEstudioAmenazaEscenarioPorIdEstudioAmenazaEscenario
            Dim sSQL As String
            ' Same mapping as ConsultarIdentificadoresDeEstudioAndEscenario plus both foreign
            ' keys, run on the IDataBase the caller passes in.
            sSQL = "SELECT ee.idEstudio, ee.idEscenario,eae.idEstudioAmenaza, eae.idEstudioEscenario FROM EstudioAmenazaEscenario eae, EstudioEscenario ee " & _
                    "WHERE eae.idEstudioAmenazaEscenario = @idEstudioAmenazaEscenario " & _
                    "AND eae.idEstudioEscenario = ee.idEstudioEscenario"

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenazaEscenario", idEstudioAmenazaEscenario)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Per threat, the highest idProteccionEmpresa value among its links across all scenarios.
        ''' Links with NULL protection drop out of the join, so a threat with no evaluated link
        ''' returns no row. MAX compares id values only.
        ''' </summary>
        Public Function ConsultarProteccionExistenteAndRiesgoResidualPorEstudioAmenaza(ByVal idEstudioAmenaza As Integer, ByVal db As AccesoDatos.IDataBase) As LogicaNegocio.DsEvaluacionProteccionOfrecida Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarProteccionExistenteAndRiesgoResidualPorEstudioAmenaza
            Dim sSQL As String
            ' perr adds no column; it only requires the protection's idProteccion to exist in
            ' ProtExistenteRiesgoResidual. Example: links of the threat with idProteccionEmpresa
            ' 4, 9 and NULL give one row with 9.
            sSQL = "SELECT eae.idEstudioAmenaza, MAX(perrEMP.idProteccionEmpresa) idProteccionEmpresa FROM EstudioAmenazaEscenario eae, ProtExistenteRiesgoResidual perr, ProtExistenteRiesgoResidualEmpresa perrEmp " & _
                    "WHERE eae.idEstudioAmenaza = @idEstudioAmenaza " & _
                    "AND perrEmp.idProteccionEmpresa = eae.idProteccionEmpresa " & _
                    "AND perrEmp.idProteccion = perr.idProteccion " & _
                    "GROUP BY idEstudioAmenaza"

            Dim dsEvaluacionProteccionOfrecida As New DsEvaluacionProteccionOfrecida
            Dim ds As New DataSet
            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            ' The row goes into TblEvaluacionProteccionOfrecida of DsEvaluacionProteccionOfrecida,
            ' so callers read idEstudioAmenaza and idProteccionEmpresa from there.
            dsEvaluacionProteccionOfrecida.TblEvaluacionProteccionOfrecida.Merge(ds.Tables(0))

            Return dsEvaluacionProteccionOfrecida
        End Function

        ''' <summary>
        ''' Counts links for the threat/scenario pair that already have a protection. 0 means either
        ''' no link or a link not yet evaluated.
        ''' </summary>
        Public Function ContarProteccionExistenteEnEstudioAmenazaEscenario(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As Integer Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ContarProteccionExistenteEnEstudioAmenazaEscenario
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' Example: for threat 20 and scenario-study 40, with one link whose
            ' idProteccionEmpresa is 9, the count is 1. Once ActualizarCamposDeEvaluacionPE or
            ' RevaluarAmenaza clears that field, the count is 0.
            sSQL = "SELECT COUNT(*) FROM EstudioAmenazaEscenario WHERE idEstudioAmenaza = @idEstudioAmenaza " & _
                "AND idEstudioEscenario = @idEstudioEscenario " & _
                "AND idProteccionEmpresa IS NOT NULL"

            Dim prm(1) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            Return db.ExecuteScalar(sSQL, CommandType.Text, prm)
        End Function

        ''' <summary>
        ''' Only selected threats (seleccion = 1) whose link already has both idEficiencia and
        ''' idProteccionEmpresa set. A link without either, for example after
        ''' ActualizarCamposDeEvaluacionPE or RevaluarAmenaza, is left out by the inner joins.
        ''' colorNivel is the level of the existing protection, not of the inherent risk.
        ''' </summary>
        Public Function ConsultarPEyRRDeAmenazasPorEscenarioConSeleccion(ByVal idEstudioEscenario As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarPEyRRDeAmenazasPorEscenarioConSeleccion
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' criterio1 is the only criterion selected here, while
            ' ConsultarObservacionesParaPlanMejoramiento reads criterio1 through criterio4.
            ' valorProteccion comes from ProtExistenteRiesgoResidual, proteccionExistente is the
            ' DescripcionModificada text for pe.idDescripcionPE, and eficiencia is
            ' Eficiencia.relacionBeneficioCosto. Example: a selected threat whose link has
            ' idEficiencia 3 but no idProteccionEmpresa gives no row. There is no ORDER BY.
            Dim sSQL As String = "SELECT  eae. idEstudioAmenazaEscenario,a.idAmenaza, a.descripcionAmenaza, eae.idEficiencia," & _
                                "e.relacionBeneficioCosto AS eficiencia,eae.criterio1,eae.idProteccionEmpresa, p.valorProteccion," & _
                                " dm.texto as proteccionExistente, n.colorNivel" & _
                                " FROM Amenaza a, Eficiencia e,EstudioAmenazaEscenario eae," & _
                                " ProtExistenteRiesgoResidualEmpresa pe,ProtExistenteRiesgoResidual p, DescripcionModificada dm," & _
                                "EstudioAmenaza ea, NivelRiesgo n" & _
                                " WHERE(eae.idEstudioEscenario = @idEstudioEscenario)" & _
                                " AND eae.idEstudioAmenaza= ea.idEstudioAmenaza" & _
                                " AND ea.seleccion = 1" & _
                                " AND ea.idAmenaza = a.idAmenaza" & _
                                " AND eae.idEficiencia=e.idEficiencia" & _
                                " AND eae.idProteccionEmpresa = pe.idProteccionEmpresa" & _
                                " AND pe.idProteccion = p.idProteccion" & _
                                " AND pe.idDescripcionPE = dm.idDescripcion" & _
                                " AND pe.idProteccion = p.idProteccion" & _
                                " AND p.idNivel = n.idNivel"

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            ' Columns such as eficiencia, valorProteccion and proteccionExistente come from
            ' aliases and joined tables, not from the link table itself.
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Returns the full evaluation of one link, found by its threat and scenario-study. eae.*
        ''' brings every stored link column, including the fields ActualizarCamposDeEvaluacionPE
        ''' sets to NULL. Costo and Beneficio add no column; idCosto and idBeneficio come from
        ''' Eficiencia. If the pair has more than one link, one row per evaluated link is returned.
        ''' </summary>
        Public Function ConsultarEvaluacionAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarEvaluacionAmenaza
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' Needs the link to have protection and efficiency set, with matching Costo,
            ' Beneficio, description and level rows. Otherwise the result is empty even though the
            ' link exists.
            sSQL = "SELECT eae.*, e.idCosto, e.idBeneficio, dm.texto as proteccionExistente, e.relacionBeneficioCosto as eficiencia, " & _
                    "nr.colorNivel FROM EstudioAmenazaEscenario eae, Eficiencia e, DescripcionModificada dm, " & _
                    "ProtExistenteRiesgoResidual perr, ProtExistenteRiesgoResidualEmpresa perrEmp, Costo c, Beneficio b, NivelRiesgo nr " & _
                    "WHERE eae.idEstudioAmenaza = @idEstudioAmenaza " & _
                    "AND eae.idEstudioEscenario = @idEstudioEscenario " & _
                    "AND eae.idProteccionEmpresa = perrEmp.idProteccionEmpresa " & _
                    "AND eae.idEficiencia = e.idEficiencia " & _
                    "AND e.idCosto = c.idCosto " & _
                    "AND e.idBeneficio = b.idBeneficio " & _
                    "AND perrEmp.idDescripcionPE = dm.idDescripcion " & _
                    "AND perrEmp.idProteccion = perr.idProteccion " & _
                    "AND perr.idNivel = nr.idNivel"

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(1) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Objective relations play no part here, unlike in
        ''' ConsultarAmenazasNoRelacionadasConObjetivo. Each selected threat linked to the
        ''' scenario-study appears, whether or not it has objectives.
        ''' </summary>
        Public Function ConsultarAmenazasPorEscenarioConSeleccionPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarAmenazasPorEscenarioConSeleccionPorIdEstudioEscenario
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' Selected threats of one scenario-study with their link ids, in idAmenaza order.
            sSQL = "SELECT  a.idAmenaza ,a.descripcionAmenaza, ea.idEstudioAmenaza, eae.idEstudioAmenazaEscenario" & _
                    " FROM Amenaza a, EstudioAmenazaEscenario eae, EstudioAmenaza ea" & _
                    " WHERE eae.idEstudioEscenario = @idEstudioEscenario" & _
                    " AND eae.idEstudioAmenaza=ea.idEstudioAmenaza" & _
                    " AND ea.idAmenaza=a.idAmenaza" & _
                    " AND ea.seleccion = 1" & _
                    " ORDER BY a.idAmenaza"

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' The join to EstudioAmenaza ea selects no column; it requires the threat's EstudioAmenaza
        ''' row to exist. Example: a threat linked to scenario-studies 40 and 41 gives two rows,
        ''' each with its own link id and the study of that scenario-study.
        ''' </summary>
        Public Function ConsultarEscenariosAsociadosAmenazaPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarEscenariosAsociadosAmenazaPorIdEstudioAmenaza
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' Every scenario the threat is linked to, whatever its seleccion flag.
            sSQL = "SELECT e.idEscenario, e.descripcionEscenario, eae.idEstudioEscenario, eae.idEstudioAmenazaEscenario, ee.idEstudio" & _
                    " FROM Escenario e, EstudioEscenario ee, EstudioAmenazaEscenario eae, EstudioAmenaza ea" & _
                    " WHERE eae.idEstudioAmenaza = @idEstudioAmenaza" & _
                    " AND ee.idEstudioEscenario = eae.idEstudioEscenario" & _
                    " AND ea.idEstudioAmenaza = eae.idEstudioAmenaza" & _
                    " AND ee.idEscenario = e.idEscenario"

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Returns the same columns with one row per link of the pair. Zero rows means the threat
        ''' is not linked to that scenario-study.
        ''' </summary>
        Public Function ConsultarEscenariosPorAmenazaYEscenario(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarEscenariosPorAmenazaYEscenario
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' Same as ConsultarEscenariosAsociadosAmenazaPorIdEstudioAmenaza, narrowed to one
            ' scenario-study.
            sSQL = "SELECT e.idEscenario, e.descripcionEscenario, eae.idEstudioEscenario, eae.idEstudioAmenazaEscenario, ee.idEstudio" & _
                    " FROM Escenario e, EstudioEscenario ee, EstudioAmenazaEscenario eae, EstudioAmenaza ea" & _
                    " WHERE eae.idEstudioAmenaza = @idEstudioAmenaza" & _
                    " AND ee.idEstudioEscenario = @idEstudioEscenario" & _
                    " AND ee.idEstudioEscenario = eae.idEstudioEscenario" & _
                    " AND ea.idEstudioAmenaza = eae.idEstudioAmenaza" & _
                    " AND ee.idEscenario = e.idEscenario"

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(1) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Because it takes db, this query can be ordered on one instance with
        ''' InsertarEstudioAmenazaEscenario and EliminarEstudioAmenazaEscenario, which also take a
        ''' db.
        ''' </summary>
        Public Function ConsultarEscenariosAsociadosAmenazaPorIdEstudioAmenazaConDB(ByVal idEstudioAmenaza As Integer, ByVal db As AccesoDatos.IDataBase) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarEscenariosAsociadosAmenazaPorIdEstudioAmenazaConDB
            Dim sSQL As String
            ' Same query as ConsultarEscenariosAsociadosAmenazaPorIdEstudioAmenaza, run on the
            ' caller's IDataBase.
            sSQL = "SELECT e.idEscenario, e.descripcionEscenario, eae.idEstudioEscenario, eae.idEstudioAmenazaEscenario, ee.idEstudio" & _
                    " FROM Escenario e, EstudioEscenario ee, EstudioAmenazaEscenario eae, EstudioAmenaza ea" & _
                    " WHERE eae.idEstudioAmenaza = @idEstudioAmenaza" & _
                    " AND ee.idEstudioEscenario = eae.idEstudioEscenario" & _
                    " AND ea.idEstudioAmenaza = eae.idEstudioAmenaza" & _
                    " AND ee.idEscenario = e.idEscenario"

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' ea adds no column, and idEstudioAmenaza is read from eae. perrEmp also adds no column
        ''' but requires an existing idProteccionEmpresa, so a link still under evaluation returns
        ''' nothing. Example: a link with all four criteria filled and idProteccionEmpresa 9 gives
        ''' one row; the same link after RevaluarAmenaza gives none.
        ''' </summary>
        Public Function ConsultarObservacionesParaPlanMejoramiento(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarObservacionesParaPlanMejoramiento
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' Returns criteria only for a link whose idProteccionEmpresa matches a
            ' ProtExistenteRiesgoResidualEmpresa row. An unevaluated link gives an empty table.
            sSQL = "SELECT eae.criterio1, eae.criterio2, eae.criterio3, eae.criterio4, eae.idEstudioAmenaza" & _
                    " FROM EstudioAmenazaEscenario eae, EstudioAmenaza ea, ProtExistenteRiesgoResidualEmpresa perrEmp" & _
                    " WHERE ea.idEstudioAmenaza = @idEstudioAmenaza" & _
                    " AND eae.idEstudioEscenario = @idEstudioEscenario" & _
                    " AND eae.idEstudioAmenaza = ea.idEstudioAmenaza" & _
                    " AND perrEmp.idProteccionEmpresa = eae.idProteccionEmpresa"

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(1) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Returns the other links of the same threat whose protection differs from
        ''' idProteccionEmpresa. The &lt;&gt; test is unknown for NULL, so links with no protection
        ''' are left out as well. Example: links with protection 4, 9 and NULL, called with 4,
        ''' return only the link with 9.
        ''' </summary>
        Public Function ConsultarEscenariosConProteccionDiferenteApropiadaAsociadosAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idProteccionEmpresa As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarEscenariosConProteccionDiferenteApropiadaAsociadosAmenaza
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            sSQL = "SELECT e.idEscenario, e.descripcionEscenario, eae.idEstudioEscenario, eae.idEstudioAmenazaEscenario, ee.idEstudio," & _
                    " eae.idProteccionEmpresa" & _
                    " FROM Escenario e, EstudioEscenario ee, EstudioAmenazaEscenario eae, EstudioAmenaza ea" & _
                    " WHERE eae.idEstudioAmenaza = @idEstudioAmenaza" & _
                    " AND eae.idProteccionEmpresa <> @idProteccionEmpresa" & _
                    " AND ee.idEstudioEscenario = eae.idEstudioEscenario" & _
                    " AND ea.idEstudioAmenaza = eae.idEstudioAmenaza" & _
                    " AND ee.idEscenario = e.idEscenario"

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(1) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idProteccionEmpresa", idProteccionEmpresa)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Returns every stored column of the threat's links, merged by name, without the scenario
        ''' description or study that ConsultarEscenariosAsociadosAmenazaPorIdEstudioAmenaza adds.
        ''' An unknown id gives an empty table.
        ''' </summary>
        Public Function ConsultarEstudioAmenazaEscenarioPoridEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarEstudioAmenazaEscenarioPoridEstudioAmenaza
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            sSQL = "SELECT * FROM EstudioAmenazaEscenario WHERE idEstudioAmenaza = @idEstudioAmenaza "

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)

            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))
            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Resets every evaluation field of one link to NULL, leaving only the link itself. This
        ''' method is not part of IDaoEstudioAmenazaEscenario, so it is reachable only through the
        ''' concrete class. It runs on the caller's IDataBase.
        ''' </summary>
        Public Sub ActualizarCamposDeEvaluacionPE(ByVal idEstudioAmenazaEscenario As Integer, ByVal db As AccesoDatos.IDataBase) Implements IDaoEstudioAmenazaEscenario.ActualizarCamposDeEvaluacionPE
            Dim sSQL As String
            Dim newId As Integer

            sSQL = "UPDATE EstudioAmenazaEscenario SET criterio1 = @criterio1  ," & _
                "criterio2 = @criterio2 ," & _
                "criterio3 = @criterio3 ," & _
                "criterio4 = @criterio4 ," & _
                "idEficiencia = @idEficiencia ," & _
                "promedioClaseControl = @promedioClaseControl ," & _
                "tieneControl = @tieneControl ," & _
                "idProteccionEmpresa = @idProteccionEmpresa " & _
                "WHERE idEstudioAmenazaEscenario = @idEstudioAmenazaEscenario"

            ' Eight of the nine parameters are DBNull.Value, which sends SQL NULL; only
            ' @idEstudioAmenazaEscenario carries a value. Afterward the link drops out of
            ' ConsultarEvaluacionAmenaza and ConsultarObservacionesParaPlanMejoramiento.
            ' ConsultarProteccionExistenteAndRiesgoResidualPorEstudioAmenaza leaves it out of its
            ' MAX, and ContarProteccionExistenteEnEstudioAmenazaEscenario counts it as 0.
            Dim prm(8) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@criterio1", DBNull.Value)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@criterio2", DBNull.Value)
            prm(2) = New Com.Alvozo.AccesoDatos.CmdParameter("@criterio3", DBNull.Value)
            prm(3) = New Com.Alvozo.AccesoDatos.CmdParameter("@criterio4", DBNull.Value)
            prm(4) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEficiencia", DBNull.Value)
            prm(5) = New Com.Alvozo.AccesoDatos.CmdParameter("@promedioClaseControl", DBNull.Value)
            prm(6) = New Com.Alvozo.AccesoDatos.CmdParameter("@tieneControl", DBNull.Value)
            prm(7) = New Com.Alvozo.AccesoDatos.CmdParameter("@idProteccionEmpresa", DBNull.Value)
            ' The key is the only filter, so exactly the one link with this id is reset. An id
            ' with no row changes nothing.
            prm(8) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenazaEscenario", idEstudioAmenazaEscenario)
            newId = db.ExecuteScalar(sSQL, CommandType.Text, prm)

        End Sub

        ''' <summary>
        ''' Returns all stored columns of one scenario-study's links, for selected and unselected
        ''' threats alike. Compare ConsultarAmenazasPorEscenarioConSeleccionPorIdEstudioEscenario,
        ''' which keeps seleccion = 1 and adds threat descriptions.
        ''' </summary>
        Public Function ConsultarEstudioAmenazaEscenarioPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarEstudioAmenazaEscenarioPorIdEstudioEscenario
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            sSQL = "SELECT * FROM EstudioAmenazaEscenario WHERE idEstudioEscenario = @idEstudioEscenario "

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)

            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))
            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Runs the same SELECT * as ConsultarEstudioAmenazaEscenarioPoridEstudioAmenaza, but on
        ''' the caller's IDataBase.
        ''' </summary>
        Public Function ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaConDB(ByVal idEstudioAmenaza As Integer, ByVal db As AccesoDatos.IDataBase) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaConDB
            Dim sSQL As String
            sSQL = "SELECT * FROM EstudioAmenazaEscenario WHERE idEstudioAmenaza = @idEstudioAmenaza "

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)

            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))
            Return dsEstudioAmenazaEscenario
        End Function

        Public Function ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenarioConDb(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer, ByVal db As AccesoDatos.IDataBase) As LogicaNegocio.DsEstudioAmenazaEscenario Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenarioConDb

            Dim sSQL As String
            ' Same lookup as
            ' ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenario, run on the
            ' caller's IDataBase.
            sSQL = "SELECT eae.idEstudioAmenazaEscenario FROM EstudioAmenazaEscenario eae " & _
                    "WHERE eae.idEstudioAmenaza = @idEstudioAmenaza " & _
                    "AND eae.idEstudioEscenario = @idEstudioEscenario"

            Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
            Dim ds As New DataSet
            Dim prm(1) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            ' Zero rows means the pair has no link. More than one row appears only if the pair was
            ' inserted more than once.
            dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Merge(ds.Tables(0))

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Reads the threat's own inherent risk through EstudioAmenaza.idRiesgoInherente, whereas
        ''' ConsultarDatosEscenario reads the scenario's risk through EstudioEscenario.idRiesgo. The
        ''' filled DataSet is returned unmerged, with idAmenaza and valorRiesgoInherente in its
        ''' first table. Example: a threat of company 2 whose risk has RiesgoInherenteEmpresa
        ''' entries for companies 1 and 2 gives one row, for company 2.
        ''' </summary>
        Public Function ConsultarRiesgoInherenteActual(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As System.Data.DataSet Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarRiesgoInherenteActual
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' The RiesgoInherenteEmpresa join is restricted to the threat's own idEmpresa. A risk
            ' with no entry for that company returns no row, and several entries for the same risk
            ' and company repeat the row.
            sSQL = "SELECT " & _
                   "EstudioAmenaza.idAmenaza, " & _
                   "RiesgoInherente.valorRiesgoInherente " & _
                   "FROM " & _
                   "EstudioAmenazaEscenario " & _
                   "INNER JOIN EstudioAmenaza " & _
                   "ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza " & _
                   "INNER JOIN RiesgoInherente " & _
                   "ON RiesgoInherente.idRiesgo = EstudioAmenaza.idRiesgoInherente " & _
                   "INNER JOIN RiesgoInherenteEmpresa " & _
                   "ON RiesgoInherenteEmpresa.idRiesgo = RiesgoInherente.idRiesgo " & _
                   "AND RiesgoInherenteEmpresa.idEmpresa = EstudioAmenaza.idEmpresa " & _
                   "WHERE " & _
                   "EstudioAmenazaEscenario.idEstudioAmenaza = @idEstudioAmenaza" & _
                   " AND " & _
                   "EstudioAmenazaEscenario.idEstudioEscenario = @idEstudioEscenario "

            Dim ds As New DataSet
            Dim prm(1) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)
            ' The raw DataSet goes back as filled; an unlinked pair gives an empty first table.
            Return ds
        End Function

        ''' <summary>
        ''' Clears only idProteccionEmpresa on the links of one scenario-study in one study. A link
        ''' is cleared when the threat has a control selected for the study
        ''' (EstudioAmenazaControl.seleccion = 1) that the catalogue pairs with that threat
        ''' (AmenazaControl), and that control already has an EstudioEscenarioAmenazaControl row for
        ''' the link with idFrecuenciaAplicacion still NULL. Criteria, efficiency and the other
        ''' evaluation fields stay as they are.
        ''' </summary>
        Public Sub RevaluarAmenaza(ByVal idEstudio As Integer, ByVal idEstudioEscenario As Integer) Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.RevaluarAmenaza
            ' The IDataBase is fetched here rather than passed in, so this update runs on its own
            ' instance, apart from any db a caller holds.
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            ' The LEFT JOIN is narrowed by "idEstudioAmenazaEscenario IS NOT NULL" in the WHERE,
            ' so it acts as an inner join. A selected control with no
            ' EstudioEscenarioAmenazaControl row for the link does not clear protection. Only a
            ' row that exists but has no application frequency does. For example, take controls C1
            ' (row present, frequency NULL) and C2 (no row). C1 clears the link; C2 alone would
            ' not.
            sSQL = "UPDATE EstudioAmenazaEscenario SET idProteccionEmpresa = NULL WHERE idEstudioAmenazaEscenario IN (" & _
                    "SELECT DISTINCT EstudioAmenazaEscenario.idEstudioAmenazaEscenario" & _
                    " FROM EstudioAmenazaControl" & _
                    " INNER JOIN EstudioAmenaza" & _
                    " ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza" & _
                    " INNER JOIN AmenazaControl" & _
                    " ON AmenazaControl.idAmenazaControl = EstudioAmenazaControl.idAmenazaControl" & _
                    " INNER JOIN Amenaza" & _
                    " ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza" & _
                    " AND Amenaza.idAmenaza = AmenazaControl.idAmenaza" & _
                    " INNER JOIN Control" & _
                    " ON AmenazaControl.idControl = Control.idControl" & _
                    " INNER JOIN EstudioAmenazaEscenario" & _
                    " ON EstudioAmenazaEscenario.idEstudioAmenaza = EstudioAmenaza.idEstudioAmenaza" & _
                    " INNER JOIN EstudioEscenario" & _
                    " ON EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario" & _
                    " AND EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio" & _
                    " LEFT JOIN EstudioEscenarioAmenazaControl" & _
                    " ON EstudioEscenarioAmenazaControl.idControl = Control.idControl" & _
                    " AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = EstudioAmenazaEscenario.idEstudioAmenazaEscenario" & _
                    " WHERE EstudioAmenaza.idEstudio = @idEstudio" & _
                    " AND EstudioEscenario.idEstudioEscenario = @idEstudioEscenario" & _
                    " AND EstudioAmenazaControl.seleccion = 1" & _
                    " AND EstudioEscenarioAmenazaControl.idFrecuenciaAplicacion IS NULL" & _
                    " AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL" & _
                    ")"

            ' The inner joins also require the scenario-study's study to match the threat's study,
            ' and the catalogue pairing to belong to the same idAmenaza as the study threat.
            ' Example: link 12 of threat 20 in scenario-study 40 of study 1, with control C1
            ' selected for threat 20, paired with its catalogue threat, and a C1 row for link 12
            ' with no frequency. Link 12 is cleared.
            Dim prm(1) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudio", idEstudio)
            prm(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            ' After this, the cleared links drop out of every query here that inner-joins on
            ' idProteccionEmpresa: ConsultarPEyRRDeAmenazasPorEscenarioConSeleccion,
            ' ConsultarEvaluacionAmenaza and ConsultarObservacionesParaPlanMejoramiento.
            ' ContarProteccionExistenteEnEstudioAmenazaEscenario counts them as 0.
            db.ExecuteNonQuery(sSQL, CommandType.Text, prm)
        End Sub

        ''' <summary>
        ''' Returns the scenario behind one scenario-study id as a filled DataSet. An id with no
        ''' EstudioEscenario row, or whose idEscenario has no Escenario row, gives an empty first
        ''' table.
        ''' </summary>
        Public Function ConsultarEstudioEscenario(ByVal idEstudioEscenario As Integer) As System.Data.DataSet Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaEscenario.ConsultarEstudioEscenario
            Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sSQL As String
            sSQL = "SELECT Escenario.idEscenario, Escenario.descripcionEscenario, EstudioEscenario.idEstudioEscenario " & _
                "FROM Escenario " & _
                "INNER JOIN EstudioEscenario ON EstudioEscenario.idEscenario = Escenario.idEscenario " & _
                "WHERE EstudioEscenario.idEstudioEscenario = @idEstudioEscenario " & _
                "ORDER BY Escenario.idEscenario"

            Dim ds As New DataSet
            Dim prm(0) As AccesoDatos.CmdParameter
            prm(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, sSQL, System.Data.CommandType.Text, prm)

            ' Columns are idEscenario, descripcionEscenario and idEstudioEscenario, read by name
            ' from the first table.
            Return ds
        End Function
    End Class
End Namespace
