' Reads monitoring compliance figures for one risk study and shapes them into report rows by area,
' office, scenario and risk category. Each public function follows the same sequence. It fetches
' an IDataBase from LocalizadorAccesoDatos and builds one parameterised SQL text. It binds the
' company, study and monitoring ids plus one filter id, then runs ExecuteQuery into a plain
' DataSet. Finally it returns that DataSet or merges its first table into a typed dataset. Every
' query shares one join chain from EstudioAmenazaControl to GuiaAutoaseguramientoControl, which
' turns answers into a protection percentage that outer levels average and pass to the database
' functions fn_RiesgoInherente and fn_ProteccionMonitoreo. The class holds no fields, so calls are
' independent and may run in any order.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports System.Data

Namespace SistemaGestionRiesgos
    Public Class DaoEvaluacionCumplimiento

        ''' <summary>
        ''' Cumplimiento Por Area Vs Escenario Reporte1 Matriz con porcentaje de proteccion y riesgo residual
        ''' </summary>
        ''' <returns>DsEstudioAmenaza</returns>
        ''' <remarks>Sprint17Analisis -> Reporte1</remarks>
        Public Function CumplimientoXAreaEscenario(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioArea As Integer) As DsEstudioAmenaza
            ' The service is looked up inside each call rather than kept in a field, so the class
            ' carries no connection state between calls. Everything that follows depends on this
            ' lookup returning a usable IDataBase.
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Produces one row per threat and scenario answered in one study area for one
            ' monitoring. porcentajePE divides the summed answers by five times the answer count.
            ' Answers 3, 4 and 5 give 12 / 15.0 * 100 = 80.00, and porcentajeRR is 20.00. The 5.0
            ' literal forces decimal division, whereas integer division would turn 12/15 into 0.
            ' Count(1) is at least 1 inside a group, so the denominator is never zero. The same
            ' expression is repeated inside every fn_ProteccionMonitoreo call, so each
            ' classification sees exactly the percentage that is displayed.
            Dim sSQL As String = "" & _
            "SELECT Amenaza.idAmenaza, Amenaza.descripcionAmenaza, " & _
                "Cast(Escenario.idEscenario AS VarChar) + ' - ' + Escenario.descripcionEscenario AS descripcion, " & _
                "dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, 0, 0, 'RI') " & _
                "AS descripcionRiesgoInherente, " & _
                "dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, 0, 0, 'RR') " & _
                "AS descripcionRiesgoDespuesControles, " & _
                "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajePE, " & _
                "dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, RiesgoInherente.valorRiesgoInherente, " & _
                "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) " & _
                "AS Decimal (5,2)), 'PE') AS proteccionExistente, Cast(100 - (SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajeRR, " & _
                "dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, " & _
                "RiesgoInherente.valorRiesgoInherente, Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) " & _
                "* 100) AS Decimal (5,2)), 'RR') AS riesgoResidual, " & _
                "dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, " & _
                "RiesgoInherente.valorRiesgoInherente, " & _
                "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * " & _
                "100) AS Decimal (5,2)), 'CR') AS colorRR, dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, " & _
                "RiesgoInherente.valorRiesgoInherente, Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) " & _
                "* 5.0) * 100) AS Decimal " & _
                "(5,2)), 'CP') AS colorNivel, GuiaAutoaseguramientoControl.idMonitoreo, " & _
                "GuiaAutoaseguramientoControl.idEstudioArea, " & _
                "GuiaAutoaseguramientoControl.idArea, EstudioAmenaza.idEstudioAmenaza, EstudioEscenario.idEstudioEscenario " & _
            "FROM EstudioAmenazaControl " & _
                "INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = " & _
                "EstudioAmenazaControl.idEstudioAmenaza " & _
                "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl " & _
                " INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
                "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = " & _
                "EstudioAmenazaControl.idEstudioEscenario " & _
                "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = " & _
                "EstudioAmenazaEscenario.idEstudioAmenaza AND EstudioEscenario.idEstudioEscenario = " & _
                "EstudioAmenazaEscenario.idEstudioEscenario " & _
                "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
                "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
                "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = " & _
                "EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND Control.idControl = " & _
                "EstudioEscenarioAmenazaControl.idControl " & _
                "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = " & _
                "GuiaAutoaseguramientoControl.idEstudioAmenaza AND Control.idControl = " & _
                "GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "INNER JOIN RiesgoInherente ON RiesgoInherente.idRiesgo = EstudioAmenaza.idRiesgoInherente " & _
                "INNER JOIN Empresa ON Empresa.idEmpresa = EstudioAmenaza.idEmpresa AND RiesgoInherente.idMetodo = Empresa.idMetodo " & _
            "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo " & _
                "AND EstudioAmenaza.tieneControl = 1 AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL " & _
                "AND GuiaAutoaseguramientoControl.idEstudioArea = @idEstudioArea " & _
            "GROUP BY GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, EstudioAmenaza.idEstudioAmenaza, Amenaza.idAmenaza, " & _
                "Amenaza.descripcionAmenaza, GuiaAutoaseguramientoControl.idMonitoreo, EstudioEscenario.idEstudioEscenario, Escenario.idEscenario, " & _
                "Escenario.descripcionEscenario, RiesgoInherente.valorRiesgoInherente " & _
            "ORDER BY Amenaza.idAmenaza, Escenario.idEscenario"

            ' The typed dataset whose TblEstudioAmenaza receives the rows. The query's aliases,
            ' such as descripcion, porcentajePE, riesgoResidual and colorRR, are what match the
            ' result columns to that table's columns by name during the merge.
            Dim ds As New DsEstudioAmenaza
            ' Despite the name, this is an untyped DataSet that ExecuteQuery fills; the single
            ' result set lands in its first table.
            Dim dt As New DataSet
            ' In VB the number in parentheses is the upper index, so CmdParameter(3) {} has four
            ' slots, 0 through 3. That is one slot for each distinct @ name in the SQL; a slot
            ' left unfilled would stay Nothing.
            Dim param() As CmdParameter = New CmdParameter(3) {}

            ' Parameter names must match the placeholders exactly. @idEmpresa and @idEstudio
            ' appear many times in the text, including as arguments to both database functions,
            ' yet each is bound once. The company id also reaches Escenario through the join
            ' condition Escenario.idEmpresa = EstudioAmenaza.idEmpresa, so only the company's own
            ' scenarios take part.
            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            ' The study id filters EstudioAmenaza directly and, through the EstudioEscenario join
            ' on idEstudio, limits the scenarios to the same study.
            param(1) = New CmdParameter("@idEstudio", idEstudio)
            ' Selects which round of answers in GuiaAutoaseguramientoControl counts. Answers from
            ' other monitorings are removed before any percentage is taken.
            param(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            ' Sent as is and compared with =, so passing 0 does not widen this matrix to all
            ' areas.
            param(3) = New CmdParameter("@idEstudioArea", idEstudioArea)

            ' Runs the text as an ad hoc command (CommandType.Text), not a stored procedure. Only
            ' after this call does dt hold the result table that the next step reads.
            dataBase.ExecuteQuery(dt, sSQL, CommandType.Text, param)
            ' Copies the rows of the first result table into the typed table. If ExecuteQuery left
            ' dt without any table, Tables(0) throws IndexOutOfRangeException instead of returning
            ' an empty report.
            ds.TblEstudioAmenaza.Merge(dt.Tables(0))

            ' Each call builds and returns a fresh dataset; nothing is cached, so two calls with
            ' the same ids query the database twice.
            Return ds
        End Function

        ''' <summary>
        ''' Cumplimiento Por Area Vs Escenario Reporte3 Promedio de porcentaje de proteccion y promedio de riesgo residual por area
        ''' </summary>
        ''' <returns>DataSet</returns>
        ''' <remarks>Sprint17Analisis -> Reporte3</remarks>
        Public Function CumplimientoXAreaEscenarioPromedio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioArea As Integer) As DataSet
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Works in two levels. The derived table PromedioArea yields one row per study area,
            ' threat study entry, threat and scenario, each with its own percentage and an Int
            ' valorRI from the 'VI' mode. The outer query averages those rows per area,
            ' unweighted. A scenario with one answer of 5 (100.00) and another with three answers
            ' of 0 (0.00) average to 50.00, whereas pooling all four answers would give 25.00. AVG
            ' over an Int returns an Int in SQL Server, so valorRI values 3 and 4 reach the
            ' functions as 3.
            Dim sSQL As String = "" & _
            "SELECT PromedioArea.idEstudioArea, PromedioArea.idArea, AreaOrganizacional.nombreArea, AreaOrganizacional.tieneOficinas, " & _
                "Cast(AVG(PromedioArea.porcentajePE) AS Decimal(5,2)) AS promedioPE, " & _
                "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), " & _
                "AVG(PromedioArea.porcentajePE), " & _
                "'PE') AS textoPE, dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), " & _
                "AVG(PromedioArea.porcentajePE), " & _
                "'CP') AS promedioColorPE, Cast(AVG(PromedioArea.porcentajeRR) AS Decimal(5,2)) AS promedioRR, " & _
                "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), AVG(PromedioArea.porcentajePE), 'RR') AS textoRR, " & _
                "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), AVG(PromedioArea.porcentajePE), 'CR') AS promedioColorRR " & _
            "FROM (SELECT Cast(dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, " & _
                "EstudioEscenario.idEstudioEscenario, 0, 0, 'VI') AS Int) AS valorRI, Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajePE, Cast(100 - (SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajeRR, " & _
                "GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, EstudioAmenaza.idEstudioAmenaza " & _
            "FROM EstudioAmenazaControl INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl " & _
                "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
                "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = " & _
                "EstudioAmenazaControl.idEstudioEscenario " & _
                "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza " & _
                "AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario " & _
                "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
                "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
                "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = " & _
                "EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
                "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND Control.idControl = GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo " & _
                "AND EstudioAmenaza.tieneControl = 1 AND " & _
                "EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL AND GuiaAutoaseguramientoControl.idEstudioArea = " & _
                "IsNull(@idEstudioArea, GuiaAutoaseguramientoControl.idEstudioArea) " & _
            "GROUP BY GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, EstudioAmenaza.idEstudioAmenaza, " & _
                "Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario ) AS PromedioArea " & _
                "INNER JOIN AreaOrganizacional ON AreaOrganizacional.idArea = PromedioArea.idArea " & _
            "GROUP BY PromedioArea.idEstudioArea, PromedioArea.idArea, " & _
                "AreaOrganizacional.nombreArea, AreaOrganizacional.tieneOficinas"

            ' A plain DataSet that is returned directly with no typed merge. Callers read the
            ' columns by the outer aliases: promedioPE, textoPE, promedioColorPE, promedioRR,
            ' textoRR and promedioColorRR, plus the area name and tieneOficinas.
            Dim dt As New DataSet
            Dim param() As CmdParameter = New CmdParameter(3) {}

            ' The company and study ids here feed both the inner filter and every
            ' fn_ProteccionMonitoreo call of the outer level, so they must be the same pair used
            ' to build the study.
            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@idEstudio", idEstudio)
            param(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            ' Zero becomes DBNull. IsNull(@idEstudioArea,
            ' GuiaAutoaseguramientoControl.idEstudioArea) then compares the column with itself, so
            ' every area of the study is averaged, giving one output row per area. Any other value
            ' keeps a single area. IIf evaluates both branches and returns Object, which is
            ' harmless here because both branches are plain values.
            param(3) = New CmdParameter("@idEstudioArea", IIf(idEstudioArea = 0, DBNull.Value, idEstudioArea))

            ' ExecuteQuery fills the DataSet in place; no separate result variable is involved.
            dataBase.ExecuteQuery(dt, sSQL, CommandType.Text, param)
            ' tieneOficinas is included in the outer GROUP BY precisely so that it can be
            ' selected, which lets a caller tell areas with offices apart.
            Return dt
        End Function

        ''' <summary>
        ''' Cumplimiento Por Area Reporte5 Top 10 de Amenazas con mayor NR vs Protección 
        ''' </summary>
        ''' <returns>DsEstudioAmenaza</returns>
        ''' <remarks>Sprint17Analisis -> Reporte5</remarks>
        Public Function CumplimientoXAreaSemaforo(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioArea As Integer, _
                ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Returns only threat ids, one per group of area, stored inherent risk value, threat,
            ' monitoring and scenario, for groups whose two classifications equal the requested
            ' levels. HAVING reuses the same 'VI' call and the same rounded percentage expression
            ' as the display queries. As a result, a cell picked on a matrix built from those
            ' queries maps back to exactly these groups. The same idAmenaza comes back more than
            ' once when it matches in several scenarios, so a caller that needs distinct threats
            ' must remove the repeats.
            Dim sSQL As String = "" & _
            "SELECT Amenaza.idAmenaza " & _
            "FROM EstudioAmenazaControl " & _
                "INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl  " & _
                "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
                "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = " & _
                "EstudioAmenazaControl.idEstudioEscenario " & _
                "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND " & _
                "EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario " & _
                "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
                "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
                "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = " & _
                "EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
                "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND " & _
                "Control.idControl = GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "INNER JOIN RiesgoInherente ON RiesgoInherente.idRiesgo = EstudioAmenaza.idRiesgoInherente " & _
                "INNER JOIN Empresa ON Empresa.idEmpresa = EstudioAmenaza.idEmpresa AND RiesgoInherente.idMetodo = Empresa.idMetodo " & _
            "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo " & _
                "AND EstudioAmenaza.tieneControl = 1 AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL " & _
                "AND GuiaAutoaseguramientoControl.idEstudioArea = @idEstudioArea " & _
            "GROUP BY GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, RiesgoInherente.valorRiesgoInherente, " & _
                "Amenaza.idAmenaza, GuiaAutoaseguramientoControl.idMonitoreo, EstudioEscenario.idEstudioEscenario " & _
            "HAVING dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, 0, 0, 'VI') = @valorRI AND " & _
                "dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, RiesgoInherente.valorRiesgoInherente, " & _
                "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)), 'VP') = @valorPE "

            ' The typed dataset is reused although only idAmenaza is selected. The other
            ' TblEstudioAmenaza columns are left unset in the merged rows.
            Dim ds As New DsEstudioAmenaza
            Dim dt As New DataSet
            ' Six slots, 0 through 5: the four ids plus the two levels compared in HAVING.
            Dim param() As CmdParameter = New CmdParameter(5) {}

            ' The company and study ids are also the first two arguments of both functions in
            ' HAVING, so they select which classification scale those functions apply.
            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@idEstudio", idEstudio)
            param(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            param(3) = New CmdParameter("@idEstudioArea", idEstudioArea)
            ' Compared for equality with the 'VI' result of fn_RiesgoInherente, so it must be on
            ' the scale that function returns. A value that never occurs simply yields an empty
            ' table, not an error.
            param(4) = New CmdParameter("@valorRI", valorRiesgoInherente)
            ' Compared for equality with the 'VP' result of fn_ProteccionMonitoreo for the group's
            ' percentage, which is rounded to two decimals before classification, just as in the
            ' matrix query.
            param(5) = New CmdParameter("@valorPE", valorProteccion)

            dataBase.ExecuteQuery(dt, sSQL, CommandType.Text, param)
            ' An empty match still merges an empty table, so the caller receives an empty
            ' TblEstudioAmenaza rather than Nothing.
            ds.TblEstudioAmenaza.Merge(dt.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Cumplimiento Por Area Reporte6 Promedio de porcentaje de proteccion y promedio de riesgo residual por oficina
        ''' </summary>
        ''' <returns>DataSet</returns>
        ''' <remarks>Sprint17Analisis -> Reporte6</remarks>
        Public Function CumplimientoXAreaOficinaPromedio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioArea As Integer) As DataSet
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Averages per office inside one study area. Unlike the area average, the derived
            ' table groups by area, office and threat study entry but not by scenario. Each inner
            ' percentage therefore pools all answers of a threat across its scenarios, and valorRI
            ' is the Int average of the per-answer 'VI' values. The outer level averages those
            ' per-threat rows for each office. Oficina is joined on both its area and its id, so
            ' answers recorded under an office of a different area are dropped.
            Dim sSQL As String = "" & _
            "SELECT PromedioArea.idEstudioArea, PromedioArea.idArea, AreaOrganizacional.nombreArea, Oficina.idOficina, Oficina.nombreOficina, " & _
            "Cast(AVG(porcentajePE) AS Decimal(5,2)) AS promedioPE, dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), " & _
            "AVG(porcentajePE), 'PE') AS textoPE, dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), AVG(porcentajePE), " & _
            "'CP') AS promedioColorPE, Cast(AVG(porcentajeRR) AS Decimal(5,2)) AS promedioRR, dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), " & _
                "AVG(porcentajePE), 'RR') AS textoRR, dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), AVG(porcentajePE), 'CR') " & _
                "AS promedioColorRR " & _
            "FROM (SELECT GuiaAutoaseguramientoControl.idEstudioOficina, GuiaAutoaseguramientoControl.idOficina, " & _
                "AVG(Cast(dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, 0, 0, 'VI') AS Int)) AS valorRI, " & _
                "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS " & _
                "Decimal (5,2)) AS porcentajePE, " & _
                "Cast(100 - (SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) " & _
                "* 100) AS Decimal (5,2)) AS " & _
                "porcentajeRR, GuiaAutoaseguramientoControl.idEstudioArea, " & _
                "GuiaAutoaseguramientoControl.idArea, EstudioAmenaza.idEstudioAmenaza " & _
            "FROM EstudioAmenazaControl INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl " & _
                "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
                "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = " & _
                "EstudioAmenazaControl.idEstudioEscenario " & _
                "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND " & _
                "EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario " & _
                "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
                "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
                "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = " & _
                "EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
                "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND " & _
                "Control.idControl = GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
            "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = " & _
                "@idMonitoreo AND EstudioAmenaza.tieneControl = 1 AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL " & _
                "AND GuiaAutoaseguramientoControl.idEstudioArea = @idEstudioArea " & _
            "GROUP BY GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, GuiaAutoaseguramientoControl.idEstudioOficina, " & _
                "GuiaAutoaseguramientoControl.idOficina, EstudioAmenaza.idEstudioAmenaza ) AS PromedioArea " & _
                "INNER JOIN AreaOrganizacional ON AreaOrganizacional.idArea = PromedioArea.idArea " & _
                "INNER JOIN Oficina ON AreaOrganizacional.idArea = Oficina.idArea AND Oficina.idOficina = PromedioArea.idOficina " & _
            "GROUP BY PromedioArea.idEstudioArea, PromedioArea.idArea, AreaOrganizacional.nombreArea, PromedioArea.idEstudioOficina, " & _
                "Oficina.idOficina, Oficina.nombreOficina"

            ' Filled directly and returned untyped. There is no intermediate DataSet and no merge,
            ' unlike the functions that return DsEstudioAmenaza.
            Dim ds As New DataSet
            ' Four slots for the four placeholders; this query has no optional filter.
            Dim param() As CmdParameter = New CmdParameter(3) {}

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@idEstudio", idEstudio)
            param(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            ' Sent as is because the SQL compares idEstudioArea with =, so 0 gives no offices
            ' rather than all of them.
            param(3) = New CmdParameter("@idEstudioArea", idEstudioArea)
            ' The result table carries one row per study office entry of the chosen area, with the
            ' office name from Oficina.
            dataBase.ExecuteQuery(ds, sSQL, CommandType.Text, param)

            Return ds
        End Function

        ''' <summary>
        ''' Cumplimiento Por Oficina Reporte7 Perfil de Amenazas Por Oficina
        ''' </summary>
        ''' <returns>DsEstudioAmenaza</returns>
        ''' <remarks>Sprint17Analisis -> Reporte7</remarks>
        Public Function CumplimientoXOficina(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioOficina As Integer) As DsEstudioAmenaza
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' A profile per office: the same per-threat-and-scenario figures as the area matrix,
            ' filtered by idEstudioOficina and joined to Oficina through the answer's idOficina to
            ' add its name. idEstudioArea and idArea are also in the GROUP BY, so one office
            ' answered under two study areas yields separate rows for the same threat and
            ' scenario. Rounding happens per column. Answers summing to 10 over 3 rows give
            ' 66.666… stored as 66.67, and porcentajeRR 33.33. A NULL answer is skipped by SUM but
            ' still counted by Count(1), so answers 5 and NULL give 50.00.
            Dim sSQL As String = "" & _
            "SELECT Amenaza.idAmenaza, Amenaza.descripcionAmenaza, Cast(Escenario.idEscenario AS VarChar) + ' - ' + Escenario.descripcionEscenario AS descripcion, " & _
                "dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, 0, 0, 'RI') AS descripcionRiesgoInherente, " & _
                "dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, 0, 0, 'RR') AS descripcionRiesgoDespuesControles, " & _
                "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajePE, " & _
                "dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, RiesgoInherente.valorRiesgoInherente, Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) AS Decimal (5,2)), 'PE') AS proteccionExistente, " & _
                "dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, RiesgoInherente.valorRiesgoInherente, Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) AS Decimal (5,2)), 'CP') AS colorNivel, " & _
                "Cast(100 - (SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajeRR, " & _
                "dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, RiesgoInherente.valorRiesgoInherente, Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) AS Decimal (5,2)), 'RR') AS riesgoResidual, " & _
                "dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, RiesgoInherente.valorRiesgoInherente, Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) AS Decimal (5,2)), 'CR') AS colorRR, " & _
                "GuiaAutoaseguramientoControl.idMonitoreo, GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idEstudioOficina, " & _
                "GuiaAutoaseguramientoControl.idArea, " & _
                "EstudioAmenaza.idEstudioAmenaza, EstudioEscenario.idEstudioEscenario, Oficina.idOficina, Oficina.nombreOficina " & _
            "FROM EstudioAmenazaControl " & _
                "INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl " & _
                "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
                "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = " & _
                "EstudioAmenazaControl.idEstudioEscenario " & _
                "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza " & _
                "AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario " & _
                "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
                "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
                "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = EstudioAmenazaEscenario.idEstudioAmenazaEscenario " & _
                "AND Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
                "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND Control.idControl = " & _
                "GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "INNER JOIN Oficina ON Oficina.idOficina = GuiaAutoaseguramientoControl.idOficina " & _
                "INNER JOIN RiesgoInherente ON RiesgoInherente.idRiesgo = EstudioAmenaza.idRiesgoInherente " & _
                "INNER JOIN Empresa ON Empresa.idEmpresa = EstudioAmenaza.idEmpresa AND RiesgoInherente.idMetodo = Empresa.idMetodo " & _
            "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo " & _
                "AND EstudioAmenaza.tieneControl = 1 AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL " & _
                "AND GuiaAutoaseguramientoControl.idEstudioOficina = @idEstudioOficina " & _
            "GROUP BY GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, EstudioAmenaza.idEstudioAmenaza, Amenaza.idAmenaza, " & _
                "Amenaza.descripcionAmenaza, RiesgoInherente.valorRiesgoInherente, " & _
            "GuiaAutoaseguramientoControl.idMonitoreo, EstudioEscenario.idEstudioEscenario, GuiaAutoaseguramientoControl.idEstudioOficina, Escenario.idEscenario, " & _
                "Escenario.descripcionEscenario, Oficina.idOficina, Oficina.nombreOficina " & _
            "ORDER BY Amenaza.idAmenaza, Escenario.idEscenario"

            ' Rows carry idOficina and nombreOficina in addition to the threat columns, and the
            ' typed table receives them by name.
            Dim ds As New DsEstudioAmenaza
            Dim dt As New DataSet
            Dim param() As CmdParameter = New CmdParameter(3) {}

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@idEstudio", idEstudio)
            param(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            ' Compared with =, so 0 selects no office instead of every office.
            param(3) = New CmdParameter("@idEstudioOficina", idEstudioOficina)

            dataBase.ExecuteQuery(dt, sSQL, CommandType.Text, param)
            ' The ORDER BY on threat and scenario is kept in the merged rows' insertion order, but
            ' the typed table applies no sort of its own.
            ds.TblEstudioAmenaza.Merge(dt.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Cumplimiento Por Oficina Reporte9 Promedio de porcentaje de proteccion y promedio de riesgo residual por oficina
        ''' </summary>
        ''' <returns>DataSet</returns>
        ''' <remarks>Sprint17Analisis -> Reporte9</remarks>
        Public Function CumplimientoXOficinaPromedio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioOficina As Integer) As DataSet
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Averages per office across the study. The derived table PromedioOficina keeps threat
            ' and scenario granularity, as the area average does, and the outer level averages per
            ' study office. The final WHERE keeps only offices whose area has tieneOficinas = 1,
            ' so offices under other areas vanish even when they have answers. idEstudioOficina is
            ' in the outer GROUP BY, so an office that appears under two study office entries
            ' gives two rows with the same idOficina and name.
            Dim sSQL As String = "" & _
            "SELECT Oficina.idOficina, Oficina.nombreOficina, " & _
            "Cast(AVG(PromedioOficina.porcentajePE) AS Decimal(5,2)) AS promedioPE, " & _
            "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioOficina.valorRI), AVG(PromedioOficina.porcentajePE), 'PE') AS textoPE, " & _
            "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioOficina.valorRI), AVG(PromedioOficina.porcentajePE), 'CP') AS promedioColorPE, " & _
            "Cast(AVG(PromedioOficina.porcentajeRR) AS Decimal(5,2)) AS promedioRR, " & _
            "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioOficina.valorRI), AVG(PromedioOficina.porcentajePE), 'RR') AS textoRR, " & _
            "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioOficina.valorRI), AVG(PromedioOficina.porcentajePE), 'CR') AS promedioColorRR " & _
            "FROM (SELECT Cast(dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, 0, 0, 'VI') AS Int) " & _
                "AS valorRI, GuiaAutoaseguramientoControl.idEstudioOficina, GuiaAutoaseguramientoControl.idOficina, " & _
                "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajePE, " & _
                "Cast(100 - (SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajeRR, " & _
                "GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, EstudioAmenaza.idEstudioAmenaza " & _
            "FROM EstudioAmenazaControl INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl " & _
                "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
                "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = " & _
                "EstudioAmenazaControl.idEstudioEscenario " & _
                "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND EstudioEscenario.idEstudioEscenario = " & _
                "EstudioAmenazaEscenario.idEstudioEscenario " & _
                "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
                "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
                "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND " & _
                "Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
                "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND Control.idControl = " & _
                "GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
            "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo " & _
                "AND EstudioAmenaza.tieneControl = 1 AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS " & _
                "NOT NULL AND GuiaAutoaseguramientoControl.idEstudioOficina = IsNull(@idEstudioOficina, " & _
                "GuiaAutoaseguramientoControl.idEstudioOficina) GROUP BY GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, " & _
                "GuiaAutoaseguramientoControl.idEstudioOficina, GuiaAutoaseguramientoControl.idOficina, EstudioAmenaza.idEstudioAmenaza, " & _
                "EstudioEscenario.idEstudioEscenario, Amenaza.idAmenaza" & _
            ") AS PromedioOficina " & _
            "INNER JOIN Oficina ON Oficina.idOficina = PromedioOficina.idOficina " & _
            "INNER JOIN AreaOrganizacional ON AreaOrganizacional.idArea = Oficina.idArea " & _
            "WHERE AreaOrganizacional.tieneOficinas = 1 " & _
            "GROUP BY PromedioOficina.idEstudioOficina, Oficina.idOficina, Oficina.nombreOficina"

            ' Returned untyped; the columns are exactly those named in the outer SELECT.
            Dim ds As New DataSet
            Dim param() As CmdParameter = New CmdParameter(3) {}

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@idEstudio", idEstudio)
            param(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            ' Zero becomes DBNull, so IsNull(@idEstudioOficina, column) matches every office of
            ' the study and yields one row per study office. A non-zero value limits the result to
            ' that office entry.
            param(3) = New CmdParameter("@idEstudioOficina", IIf(idEstudioOficina = 0, DBNull.Value, idEstudioOficina))
            ' No merge follows, so the caller reads the rows from the DataSet's first table.
            dataBase.ExecuteQuery(ds, sSQL, CommandType.Text, param)

            Return ds
        End Function

        ''' <summary>
        ''' Cumplimiento Por Oficina Reporte10 Top 10 de Amenazas con mayor NR vs Protección 
        ''' </summary>
        ''' <returns>DsEstudioAmenaza</returns>
        ''' <remarks>Sprint17Analisis -> Reporte9</remarks>
        Public Function CumplimientoXOficinaSemaforo(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioOficina As Integer, _
                                            ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Shows the join chain that every query in this class uses. An answer row in
            ' GuiaAutoaseguramientoControl must match the threat study entry and the control. That
            ' control must be linked to the threat through AmenazaControl and to the threat and
            ' scenario pair through EstudioAmenazaEscenario and EstudioEscenarioAmenazaControl.
            ' All joins are inner, so an answer for a control not assigned to the scenario is not
            ' counted. The RiesgoInherente join keeps only the risk row of the company's method
            ' (Empresa.idMetodo), and tieneControl = 1 drops threat entries without that flag.
            Dim sSQL As String = "" & _
            "SELECT Amenaza.idAmenaza " & _
            "FROM EstudioAmenazaControl " & _
                "INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl  " & _
                "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
                "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = " & _
                "EstudioAmenazaControl.idEstudioEscenario " & _
                "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND " & _
                "EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario " & _
                "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
                "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
                "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = " & _
                "EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
                "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND Control.idControl = GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "INNER JOIN RiesgoInherente ON RiesgoInherente.idRiesgo = EstudioAmenaza.idRiesgoInherente " & _
                "INNER JOIN Empresa ON Empresa.idEmpresa = EstudioAmenaza.idEmpresa AND RiesgoInherente.idMetodo = Empresa.idMetodo " & _
            "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo AND " & _
                "EstudioAmenaza.tieneControl = 1 AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL " & _
                "AND GuiaAutoaseguramientoControl.idEstudioOficina = @idEstudioOficina " & _
            "GROUP BY GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, RiesgoInherente.valorRiesgoInherente, " & _
                "Amenaza.idAmenaza, GuiaAutoaseguramientoControl.idMonitoreo, EstudioEscenario.idEstudioEscenario " & _
            "HAVING dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, 0, 0, 'VI') = @valorRI AND " & _
                "dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, RiesgoInherente.valorRiesgoInherente, " & _
                "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)), 'VP') = @valorPE "

            ' As in the area variant, only idAmenaza is filled in the typed rows.
            Dim ds As New DsEstudioAmenaza
            Dim dt As New DataSet
            Dim param() As CmdParameter = New CmdParameter(5) {}

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@idEstudio", idEstudio)
            param(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            ' Filters GuiaAutoaseguramientoControl.idEstudioOficina with =. The office acts only
            ' as a filter, since neither idOficina nor idEstudioOficina is in this GROUP BY, so
            ' matches are still split by area and scenario.
            param(3) = New CmdParameter("@idEstudioOficina", idEstudioOficina)
            ' Both levels follow the same equality rules as in the area variant: 'VI' for the
            ' inherent value and 'VP' for the group's rounded percentage.
            param(4) = New CmdParameter("@valorRI", valorRiesgoInherente)
            param(5) = New CmdParameter("@valorPE", valorProteccion)

            dataBase.ExecuteQuery(dt, sSQL, CommandType.Text, param)
            ds.TblEstudioAmenaza.Merge(dt.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Cumplimiento Por Escenario Reporte7 Perfil de Amenazas Por Escenario
        ''' </summary>
        ''' <returns>DsEstudioAmenaza</returns>
        ''' <remarks>Sprint17Analisis -> Reporte7</remarks>
        Public Function CumplimientoXEscenario(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The scenario view turns the matrix around. Rows are threats by organisational area,
            ' descripcion combines the area id and name (12 with Finance gives '12 - Finance'),
            ' and ORDER BY sorts by threat and then area id. IsNull(@idEstudioEscenario, ...)
            ' would cover every scenario only when the parameter is null. This function always
            ' binds the integer, so results stay limited to the given scenario, and 0 returns only
            ' scenario id 0.
            Dim sSQL As String = "" & _
            "SELECT Amenaza.idAmenaza, Amenaza.descripcionAmenaza, Cast(AreaOrganizacional.idArea AS VarChar) + ' - ' + AreaOrganizacional.nombreArea AS descripcion, " & _
            "dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, 0, 0, 'RI') AS descripcionRiesgoInherente, " & _
            "dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, 0, 0, 'RR') AS descripcionRiesgoDespuesControles, " & _
            "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajePE, " & _
            "dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, RiesgoInherente.valorRiesgoInherente, Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) AS Decimal (5,2)), 'PE') AS proteccionExistente, " & _
            "dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, RiesgoInherente.valorRiesgoInherente, Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) AS Decimal (5,2)), 'CP') AS colorNivel, " & _
            "Cast(100 - (SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajeRR, " & _
            "dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, RiesgoInherente.valorRiesgoInherente, Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) AS Decimal (5,2)), 'RR') AS riesgoResidual, " & _
            "dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, RiesgoInherente.valorRiesgoInherente, Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) AS Decimal (5,2)), 'CR') AS colorRR, " & _
            "GuiaAutoaseguramientoControl.idEstudioArea, EstudioAmenaza.idEstudioAmenaza, EstudioEscenario.idEstudioEscenario, Escenario.idEscenario, Escenario.descripcionEscenario " & _
            "FROM EstudioAmenazaControl " & _
            "INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
            "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl " & _
            "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
            "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaControl.idEstudioEscenario " & _
            "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario " & _
            "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
            "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
            "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
            "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND Control.idControl = GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
            "INNER JOIN AreaOrganizacional ON AreaOrganizacional.idArea = GuiaAutoaseguramientoControl.idArea " & _
            "INNER JOIN RiesgoInherente ON RiesgoInherente.idRiesgo = EstudioAmenaza.idRiesgoInherente " & _
            "INNER JOIN Empresa ON Empresa.idEmpresa = EstudioAmenaza.idEmpresa AND RiesgoInherente.idMetodo = Empresa.idMetodo " & _
            "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo " & _
            "AND EstudioAmenaza.tieneControl = 1 AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL " & _
            "AND EstudioEscenario.idEstudioEscenario = IsNull(@idEstudioEscenario, EstudioEscenario.idEstudioEscenario) " & _
            "GROUP BY GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, EstudioAmenaza.idEstudioAmenaza, Amenaza.idAmenaza, Amenaza.descripcionAmenaza, " & _
            "RiesgoInherente.valorRiesgoInherente, GuiaAutoaseguramientoControl.idMonitoreo, EstudioEscenario.idEstudioEscenario, Escenario.idEscenario, Escenario.descripcionEscenario, " & _
            "AreaOrganizacional.idArea, AreaOrganizacional.nombreArea " & _
            "ORDER BY Amenaza.idAmenaza, AreaOrganizacional.idArea"

            ' The area-based rows merge into the same typed table that the area and office
            ' profiles use, with descripcion holding the area text here instead of the scenario
            ' text.
            Dim ds As New DsEstudioAmenaza
            Dim dt As New DataSet
            Dim param() As CmdParameter = New CmdParameter(3) {}

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@idEstudio", idEstudio)
            param(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            ' Bound as a plain integer, never DBNull, unlike CumplimientoXEscenarioPromedio, which
            ' turns 0 into DBNull.
            param(3) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)

            dataBase.ExecuteQuery(dt, sSQL, CommandType.Text, param)
            ds.TblEstudioAmenaza.Merge(dt.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Cumplimiento Por Escenario Reporte9 Promedio de porcentaje de proteccion y promedio de riesgo residual por Escenario
        ''' </summary>
        ''' <returns>DsEstudioAmenaza</returns>
        ''' <remarks>Sprint17Analisis -> Reporte9</remarks>
        Public Function CumplimientoXEscenarioPromedio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The derived table PromedioEscenario computes the same per threat, scenario and area
            ' row as CumplimientoXEscenario, including descriptive and classified columns. The
            ' outer query reads only valorRI, porcentajePE, porcentajeRR and the scenario columns
            ' from it. The outer level then averages those rows per study scenario, so each area
            ' that answered a threat in that scenario weighs equally, whatever its number of
            ' answers. valorRI is Int and its AVG truncates; 2, 3 and 3 average to 2 before the
            ' functions classify it.
            Dim sSQL As String = "" & _
            "SELECT PromedioEscenario.idEscenario, PromedioEscenario.descripcionEscenario, " & _
                "Cast(AVG(PromedioEscenario.porcentajePE) AS Decimal(5,2)) AS promedioPE, " & _
                "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioEscenario.valorRI), AVG(PromedioEscenario.porcentajePE), 'PE') AS textoPE, " & _
                "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioEscenario.valorRI), AVG(PromedioEscenario.porcentajePE), 'CP') AS promedioColorPE, " & _
                "Cast(AVG(porcentajeRR) AS Decimal(5,2)) AS promedioRR, " & _
                "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioEscenario.valorRI), AVG(PromedioEscenario.porcentajePE), 'RR') AS textoRR, " & _
                "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioEscenario.valorRI), AVG(PromedioEscenario.porcentajePE), 'CR') AS promedioColorRR " & _
            "FROM (SELECT Amenaza.idAmenaza, Amenaza.descripcionAmenaza, Cast(AreaOrganizacional.idArea AS VarChar) + ' - ' + AreaOrganizacional.nombreArea AS descripcionArea, " & _
                "Cast(dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, 0, 0, 'VI') " & _
                "AS Int) AS valorRI, dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, " & _
                "EstudioEscenario.idEstudioEscenario, 0, 0, 'RI') AS descripcionRiesgoInherente, " & _
                "dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, " & _
                "EstudioEscenario.idEstudioEscenario, 0, 0, 'RR') AS descripcionRiesgoDespuesControles, " & _
                "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajePE, dbo.fn_ProteccionMonitoreo (@idEmpresa, Amenaza.idAmenaza, @idEstudio, " & _
                "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) " & _
                "AS Decimal (5,2)), 'PE') AS proteccionExistente, dbo.fn_ProteccionMonitoreo (@idEmpresa, Amenaza.idAmenaza, @idEstudio, " & _
                "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) " & _
                "AS Decimal (5,2)), 'CP') AS colorNivel, " & _
                "Cast(100 - (SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajeRR, " & _
                "dbo.fn_ProteccionMonitoreo (@idEmpresa, Amenaza.idAmenaza, @idEstudio, " & _
                "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) " & _
                "AS Decimal (5,2)), 'RR') AS riesgoResidual, dbo.fn_ProteccionMonitoreo (@idEmpresa, Amenaza.idAmenaza, @idEstudio, " & _
                "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) " & _
                "AS Decimal (5,2)), 'CR') AS colorRR, GuiaAutoaseguramientoControl.idMonitoreo, " & _
                "GuiaAutoaseguramientoControl.idEstudioArea, " & _
                "EstudioAmenaza.idEstudioAmenaza, EstudioEscenario.idEstudioEscenario, Escenario.idEscenario, Escenario.descripcionEscenario " & _
            "FROM EstudioAmenazaControl INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl " & _
                "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
                "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = " & _
                "EstudioAmenazaControl.idEstudioEscenario " & _
                "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza " & _
                "AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario " & _
                "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
                "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
                "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = " & _
                "EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
                "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND " & _
                "Control.idControl = GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "INNER JOIN AreaOrganizacional ON AreaOrganizacional.idArea = GuiaAutoaseguramientoControl.idArea " & _
            "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo " & _
                "AND EstudioAmenaza.tieneControl = 1 AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL " & _
                "AND EstudioEscenario.idEstudioEscenario = IsNull(@idEstudioEscenario, EstudioEscenario.idEstudioEscenario) " & _
            "GROUP BY GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, EstudioAmenaza.idEstudioAmenaza, Amenaza.idAmenaza, " & _
                "Amenaza.descripcionAmenaza, GuiaAutoaseguramientoControl.idMonitoreo, EstudioEscenario.idEstudioEscenario, Escenario.idEscenario, " & _
                "Escenario.descripcionEscenario, " & _
                "AreaOrganizacional.idArea, AreaOrganizacional.nombreArea" & _
            ") AS PromedioEscenario " & _
            "GROUP BY PromedioEscenario.idEstudioEscenario, PromedioEscenario.idEscenario, PromedioEscenario.descripcionEscenario"

            ' Unlike CumplimientoXAreaEscenarioPromedio and CumplimientoXOficinaPromedio, which
            ' return a plain DataSet, this average is merged into the typed TblEstudioAmenaza.
            ' Columns such as promedioPE and textoRR are carried into it by name.
            Dim ds As New DsEstudioAmenaza
            Dim dt As New DataSet
            Dim param() As CmdParameter = New CmdParameter(3) {}

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@idEstudio", idEstudio)
            param(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            ' Zero becomes DBNull, so the IsNull filter passes every scenario, and the result has
            ' one averaged row per study scenario.
            param(3) = New CmdParameter("@idEstudioEscenario", IIf(idEstudioEscenario = 0, DBNull.Value, idEstudioEscenario))

            dataBase.ExecuteQuery(dt, sSQL, CommandType.Text, param)
            ds.TblEstudioAmenaza.Merge(dt.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Cumplimiento Por Escenario Reporte10 Top 10 de Amenazas con mayor NR vs Protección 
        ''' </summary>
        ''' <returns>DsEstudioAmenaza</returns>
        ''' <remarks>Sprint17Analisis -> Reporte10</remarks>
        Public Function CumplimientoXEscenarioSemaforo(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioEscenario As Integer, _
                                               ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Here the scenario filter uses a plain =, unlike the two other scenario queries, so a
            ' zero id is never widened. The output still groups by area and scenario, so a threat
            ' whose level and protection match in two areas of the scenario appears twice.
            Dim sSQL As String = "" & _
            "SELECT Amenaza.idAmenaza " & _
            "FROM EstudioAmenazaControl " & _
            "INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
            "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl  " & _
            "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
            "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaControl.idEstudioEscenario " & _
            "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario " & _
            "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
            "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
            "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
            "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND Control.idControl = GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
            "INNER JOIN RiesgoInherente ON RiesgoInherente.idRiesgo = EstudioAmenaza.idRiesgoInherente " & _
            "INNER JOIN Empresa ON Empresa.idEmpresa = EstudioAmenaza.idEmpresa AND RiesgoInherente.idMetodo = Empresa.idMetodo " & _
            "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo " & _
            "AND EstudioAmenaza.tieneControl = 1 AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL " & _
            "AND EstudioEscenario.idEstudioEscenario = @idEstudioEscenario " & _
            "GROUP BY GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, RiesgoInherente.valorRiesgoInherente, Amenaza.idAmenaza, GuiaAutoaseguramientoControl.idMonitoreo, EstudioEscenario.idEstudioEscenario " & _
            "HAVING dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, 0, 0, 'VI') = @valorRI AND " & _
            "dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, RiesgoInherente.valorRiesgoInherente, Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)), 'VP') = @valorPE "

            Dim ds As New DsEstudioAmenaza
            Dim dt As New DataSet
            Dim param() As CmdParameter = New CmdParameter(5) {}

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@idEstudio", idEstudio)
            param(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            ' Bound as is, which matches the = comparison in the SQL.
            param(3) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            param(4) = New CmdParameter("@valorRI", valorRiesgoInherente)
            param(5) = New CmdParameter("@valorPE", valorProteccion)

            dataBase.ExecuteQuery(dt, sSQL, CommandType.Text, param)
            ' Only idAmenaza reaches the typed rows; a caller that wants descriptions looks them
            ' up separately.
            ds.TblEstudioAmenaza.Merge(dt.Tables(0))

            Return ds
        End Function

#Region "Analisis Por Categoria"
        ''' <summary>
        ''' Cumplimiento Categoria Area Reporte1 Tabla de amenazas, áreas, porcentaje protección y riesgo residual
        ''' </summary>
        ''' <returns>DsEstudioAmenaza</returns>
        ''' <remarks>Sprint17Analisis -> Reporte1</remarks>
        Public Function CumplimientoXCategoriaArea(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Works in three stages. First, the derived table PromedioArea computes per area,
            ' threat and scenario values with no area or category filter. Next, the joins through
            ' RiesgoAmenaza, RiesgoAmenazaEstudio and EstudioCategoria attach each threat to the
            ' study's risk categories. Then the outer GROUP BY averages per category, area and
            ' threat. Both outer fn_RiesgoInherente calls pass 0 for the threat and scenario ids
            ' and the averaged valorRI and valorPE instead. This is the reverse of the per-row
            ' calls, which pass ids and zeros. A threat linked to two categories contributes a row
            ' to each.
            Dim sSQL As String = "" & _
            "SELECT PromedioArea.idAmenaza, PromedioArea.descripcionAmenaza, CategoriaRiesgo.idCategoriaRiesgo, CategoriaRiesgo.descripcionCategoria, " & _
                "Cast(PromedioArea.idArea AS VarChar) + ' - ' + AreaOrganizacional.nombreArea AS descripcion, " & _
                "dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, 0, 0, AVG(PromedioArea.valorRI), AVG(PromedioArea.valorPE), 'RI') " & _
                "AS descripcionRiesgoInherente, " & _
                "dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, 0, 0, AVG(PromedioArea.valorRI), AVG(PromedioArea.valorPE), 'RR') " & _
                "AS descripcionRiesgoDespuesControles, " & _
                "Cast(AVG(PromedioArea.porcentajePE) AS Decimal(5,2)) AS porcentajePE, " & _
                "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), AVG(PromedioArea.porcentajePE), 'PE') AS proteccionExistente, " & _
                "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), AVG(PromedioArea.porcentajePE), 'CP') AS colorNivel, " & _
                "Cast(AVG(PromedioArea.porcentajeRR) AS Decimal(5,2)) AS porcentajeRR, " & _
                "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), AVG(PromedioArea.porcentajePE), 'RR') AS riesgoResidual, " & _
                "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), AVG(PromedioArea.porcentajePE), 'CR') AS colorRR " & _
            "FROM (SELECT Amenaza.idAmenaza, Amenaza.descripcionAmenaza, " & _
                "Cast(dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, 0, 0, 'VI') " & _
                "AS Int) AS valorRI, Cast(dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, 0, 0, 'VP') " & _
                "AS Int) AS valorPE, Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajePE, Cast(100 - (SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajeRR, " & _
                "GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, EstudioAmenaza.idEstudioAmenaza " & _
            "FROM EstudioAmenazaControl " & _
                "INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl " & _
                "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
                "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio " & _
                "AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaControl.idEstudioEscenario " & _
                "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND " & _
                "EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario " & _
                "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
                "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
                "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario " & _
                "= EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
                "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND " & _
                "Control.idControl = GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
            "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = " & _
                "@idMonitoreo AND EstudioAmenaza.tieneControl = 1 AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL " & _
            "GROUP BY GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, EstudioAmenaza.idEstudioAmenaza, " & _
                "Amenaza.idAmenaza, Amenaza.descripcionAmenaza, EstudioEscenario.idEstudioEscenario ) AS PromedioArea " & _
            "INNER JOIN AreaOrganizacional ON AreaOrganizacional.idArea = PromedioArea.idArea " & _
            "INNER JOIN RiesgoAmenaza ON RiesgoAmenaza.idAmenaza = PromedioArea.idAmenaza " & _
            "INNER JOIN RiesgoAmenazaEstudio ON RiesgoAmenaza.idRiesgoAmenaza = RiesgoAmenazaEstudio.idRiesgoAmenaza " & _
            "INNER JOIN EstudioCategoria ON EstudioCategoria.idEstudioCategoria = RiesgoAmenazaEstudio.idEstudioCategoria " & _
            "INNER JOIN CategoriaRiesgo ON CategoriaRiesgo.idCategoriaRiesgo = EstudioCategoria.idCategoriaRiesgo AND " & _
                "CategoriaRiesgo.idCategoriaRiesgo = RiesgoAmenaza.idCategoriaRiesgo " & _
            "WHERE EstudioCategoria.idEstudio = @idEstudio AND CategoriaRiesgo.idEmpresa = @idEmpresa " & _
                "AND EstudioCategoria.idEstudioCategoria = IsNull(@idEstudioCategoria, EstudioCategoria.idEstudioCategoria) " & _
            "GROUP BY CategoriaRiesgo.idCategoriaRiesgo, CategoriaRiesgo.descripcionCategoria, PromedioArea.idEstudioArea, PromedioArea.idArea, " & _
                "AreaOrganizacional.nombreArea, PromedioArea.idAmenaza, PromedioArea.descripcionAmenaza " & _
            "ORDER BY PromedioArea.idAmenaza, PromedioArea.idArea"

            Dim ds As New DsEstudioAmenaza
            Dim dt As New DataSet
            ' Four parameters; the category filter is optional, unlike the area and office filters
            ' above.
            Dim param() As CmdParameter = New CmdParameter(3) {}

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@idEstudio", idEstudio)
            param(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            ' Zero becomes DBNull, so every category of the study is reported; any other value
            ' keeps one EstudioCategoria.
            param(3) = New CmdParameter("@idEstudioCategoria", IIf(idEstudioCategoria = 0, DBNull.Value, idEstudioCategoria))

            dataBase.ExecuteQuery(dt, sSQL, CommandType.Text, param)
            ' The rows carry idCategoriaRiesgo and descripcionCategoria, which the typed table
            ' receives by name next to the threat columns.
            ds.TblEstudioAmenaza.Merge(dt.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Cumplimiento Categoria Area Reporte3 Tabla de amenazas, áreas, porcentaje protección y riesgo residual promedio por Categoria
        ''' </summary>
        ''' <returns>DsEstudioAmenaza</returns>
        ''' <remarks>Sprint17Analisis -> Reporte3</remarks>
        Public Function CumplimientoXCategoriaAreaPromedio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Uses three nested levels. PromedioArea works per area, threat and scenario.
            ' PromedioCategoria averages those per category, area and threat, keeping promedioRI
            ' and promedioPE. The outer query averages again per study category. Averaging
            ' averages makes each area and threat pair count once, however many scenarios feed it.
            ' A pair at 80.00 from one scenario and a pair at 40.00 from three scenarios give
            ' 60.00. The middle level also computes text and colour columns that the outer SELECT
            ' does not read, and its Int average of valorRI is truncated again at the outer level.
            Dim sSQL As String = "" & _
            "SELECT PromedioCategoria.idCategoriaRiesgo, PromedioCategoria.descripcionCategoria, " & _
            "Cast(AVG(PromedioCategoria.promedioPE) AS Decimal(5,2)) AS promedioPE, " & _
            "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioCategoria.promedioRI), AVG(PromedioCategoria.promedioPE), 'PE') AS textoPE, " & _
            "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioCategoria.promedioRI), AVG(PromedioCategoria.promedioPE), 'CP') AS " & _
            "promedioColorPE, " & _
            "Cast(AVG(promedioRR) AS Decimal(5,2)) AS promedioRR, " & _
            "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioCategoria.promedioRI), AVG(PromedioCategoria.promedioPE), 'RR') AS textoRR, " & _
            "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioCategoria.promedioRI), AVG(PromedioCategoria.promedioPE), 'CR') AS " & _
            "promedioColorRR " & _
            "FROM (SELECT EstudioCategoria.idEstudioCategoria, CategoriaRiesgo.idCategoriaRiesgo, CategoriaRiesgo.descripcionCategoria, " & _
                "AVG(PromedioArea.valorRI) AS promedioRI, " & _
                "Cast(AVG(PromedioArea.porcentajePE) AS Decimal(5,2)) AS promedioPE, " & _
                "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), AVG(PromedioArea.porcentajePE), 'PE') AS textoPE, " & _
                "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), AVG(PromedioArea.porcentajePE), 'CP') AS promedioColorPE, " & _
                "Cast(AVG(PromedioArea.porcentajeRR) AS Decimal(5,2)) AS promedioRR, " & _
                "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), AVG(PromedioArea.porcentajePE), 'RR') AS textoRR, " & _
                "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), AVG(PromedioArea.porcentajePE), 'CR') AS promedioColorRR " & _
            "FROM (SELECT Amenaza.idAmenaza, Cast(dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, " & _
                "EstudioEscenario.idEstudioEscenario, 0, 0, 'VI') AS Int) AS valorRI, Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) " & _
                "AS Decimal (5,2)) AS porcentajePE, " & _
                "Cast(100 - (SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajeRR, " & _
                "GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, EstudioAmenaza.idEstudioAmenaza " & _
                "FROM EstudioAmenazaControl " & _
                "INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl " & _
                "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
                "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = " & _
                "EstudioAmenazaControl.idEstudioEscenario " & _
                "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND " & _
                "EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario " & _
                "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
                "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
                "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = " & _
                "EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND " & _
                "Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
                "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND " & _
                "Control.idControl = GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo " & _
                "AND EstudioAmenaza.tieneControl = 1 AND " & _
                "EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL " & _
                "GROUP BY GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, EstudioAmenaza.idEstudioAmenaza, " & _
                "Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario) AS PromedioArea " & _
                    "INNER JOIN RiesgoAmenaza ON RiesgoAmenaza.idAmenaza = PromedioArea.idAmenaza " & _
                    "INNER JOIN RiesgoAmenazaEstudio ON RiesgoAmenaza.idRiesgoAmenaza = RiesgoAmenazaEstudio.idRiesgoAmenaza " & _
                    "INNER JOIN EstudioCategoria ON EstudioCategoria.idEstudioCategoria = RiesgoAmenazaEstudio.idEstudioCategoria " & _
                    "INNER JOIN CategoriaRiesgo ON CategoriaRiesgo.idCategoriaRiesgo = EstudioCategoria.idCategoriaRiesgo AND " & _
                            "CategoriaRiesgo.idCategoriaRiesgo = RiesgoAmenaza.idCategoriaRiesgo " & _
            "WHERE EstudioCategoria.idEstudio = @idEstudio AND CategoriaRiesgo.idEmpresa = @idEmpresa " & _
                "AND EstudioCategoria.idEstudioCategoria = IsNull(@idEstudioCategoria, EstudioCategoria.idEstudioCategoria) " & _
            "GROUP BY CategoriaRiesgo.idCategoriaRiesgo, CategoriaRiesgo.descripcionCategoria, PromedioArea.idEstudioArea, " & _
                "PromedioArea.idArea, " & _
                "PromedioArea.idAmenaza, EstudioCategoria.idEstudioCategoria" & _
            ") AS PromedioCategoria " & _
            "GROUP BY PromedioCategoria.idEstudioCategoria, PromedioCategoria.idCategoriaRiesgo, PromedioCategoria.descripcionCategoria"

            Dim ds As New DsEstudioAmenaza
            Dim dt As New DataSet
            ' Four slots, one per placeholder, with the category in the last slot.
            Dim param() As CmdParameter = New CmdParameter(3) {}

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@idEstudio", idEstudio)
            param(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            ' Zero turns into DBNull here as well, widening the category filter to all categories
            ' of the study.
            param(3) = New CmdParameter("@idEstudioCategoria", IIf(idEstudioCategoria = 0, DBNull.Value, idEstudioCategoria))

            dataBase.ExecuteQuery(dt, sSQL, CommandType.Text, param)
            ' Produces one merged row per study category, carrying the promedio and colour columns
            ' by name.
            ds.TblEstudioAmenaza.Merge(dt.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Cumplimiento Por Categoria Area Reporte5 Top 10 de Amenazas con mayor NR vs Protección 
        ''' </summary>
        ''' <returns>DsEstudioAmenaza</returns>
        ''' <remarks>Sprint17Analisis -> Reporte5</remarks>
        Public Function CumplimientoXCategoriaAreaSemaforo(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioCategoria As Integer, _
                ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Unlike the other two traffic light queries, this match is made after averaging. Per
            ' category, study area and threat, AVG of valorRI and valorPE goes through
            ' fn_RiesgoInherente in 'VI' mode with zero ids, and AVG of the percentage through
            ' fn_ProteccionMonitoreo in 'VP' mode; both results must equal the requested levels.
            ' Scenarios are not in the GROUP BY, so they are folded into the averages. A threat
            ' still repeats once for each area and category that matches.
            Dim sSQL As String = "" & _
            "SELECT PromedioArea.idAmenaza " & _
            "FROM (SELECT Amenaza.idAmenaza, Cast(dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, 0, 0, 'VI') AS Int) AS valorRI, " & _
                "Cast(dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, 0, 0, 'VP') AS Int) AS valorPE, " & _
               "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajePE, " & _
               "GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, EstudioAmenaza.idEstudioAmenaza " & _
            "FROM EstudioAmenazaControl " & _
               "INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
               "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl " & _
               "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
               "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaControl.idEstudioEscenario " & _
               "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario " & _
               "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
               "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
               "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
               "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND Control.idControl = GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
            "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo AND EstudioAmenaza.tieneControl = 1 AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL " & _
            "GROUP BY GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, EstudioAmenaza.idEstudioAmenaza, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario ) AS PromedioArea " & _
            "INNER JOIN RiesgoAmenaza ON RiesgoAmenaza.idAmenaza = PromedioArea.idAmenaza " & _
            "INNER JOIN RiesgoAmenazaEstudio ON RiesgoAmenaza.idRiesgoAmenaza = RiesgoAmenazaEstudio.idRiesgoAmenaza " & _
            "INNER JOIN EstudioCategoria ON EstudioCategoria.idEstudioCategoria = RiesgoAmenazaEstudio.idEstudioCategoria " & _
            "INNER JOIN CategoriaRiesgo ON CategoriaRiesgo.idCategoriaRiesgo = EstudioCategoria.idCategoriaRiesgo AND CategoriaRiesgo.idCategoriaRiesgo = RiesgoAmenaza.idCategoriaRiesgo " & _
            "WHERE EstudioCategoria.idEstudio = @idEstudio AND CategoriaRiesgo.idEmpresa = @idEmpresa AND EstudioCategoria.idEstudioCategoria = IsNull(@idEstudioCategoria, EstudioCategoria.idEstudioCategoria) " & _
            "GROUP BY CategoriaRiesgo.idCategoriaRiesgo, PromedioArea.idEstudioArea, PromedioArea.idAmenaza HAVING dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, 0, 0, AVG(PromedioArea.valorRI), " & _
            "AVG(PromedioArea.valorPE), 'VI') = @valorRI AND dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), AVG(PromedioArea.porcentajePE), 'VP') = @valorPE "

            Dim ds As New DsEstudioAmenaza
            Dim dt As New DataSet
            ' Six slots, 0 through 5: four ids followed by the two requested levels.
            Dim param() As CmdParameter = New CmdParameter(5) {}

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@idEstudio", idEstudio)
            param(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            ' Zero becomes DBNull, so the match runs over all categories of the study.
            param(3) = New CmdParameter("@idEstudioCategoria", IIf(idEstudioCategoria = 0, DBNull.Value, idEstudioCategoria))
            ' Compared with a level derived from averaged integers. The average handed to the
            ' function is truncated, so per-scenario values 2 and 3 are passed as 2.
            param(4) = New CmdParameter("@valorRI", valorRiesgoInherente)
            param(5) = New CmdParameter("@valorPE", valorProteccion)

            dataBase.ExecuteQuery(dt, sSQL, CommandType.Text, param)
            ' Only idAmenaza is filled in the merged typed rows.
            ds.TblEstudioAmenaza.Merge(dt.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Perfil Categoria Reporte8 Perfil de Amenazas Por Categoria
        ''' </summary>
        ''' <returns>DsEstudioCategoria</returns>
        ''' <remarks>Sprint17Analisis -> Reporte8</remarks>
        Public Function PerfilCategoria(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioCategoria As Integer) As DsEstudioCategoria
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Summarises each category. The innermost level gives a percentage per area, threat
            ' and scenario and uses the stored RiesgoInherente.valorRiesgoInherente as the risk
            ' value rather than the 'VI' function. The middle level averages per category, area
            ' and threat and sets porcentajeRR to 100 minus that average. The outer level averages
            ' per study category. idProteccionEmpresaMonitoreo is the 'VP' result cast to Int.
            ' totalAmenazas is a correlated count of the category's threat links in the study,
            ' independent of the monitoring, so it can exceed the number of threats that have
            ' answers.
            Dim sSQL As String = "" & _
            "SELECT PromedioCategoria.idEstudioCategoria, PromedioCategoria.idCategoriaRiesgo, " & _
                   "Cast(PromedioCategoria.idCategoriaRiesgo AS VarChar) + ' - ' + PromedioCategoria.descripcionCategoria AS " & _
                   "descripcionCategoria, PromedioCategoria.descripcionCategoria, " & _
                   "Cast(dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioCategoria.valorRI), AVG(PromedioCategoria.porcentajePE), 'VP') " & _
                   "AS Int) AS idProteccionEmpresaMonitoreo, Cast(AVG(PromedioCategoria.porcentajePE) " & _
                   "AS Decimal(5, 2)) AS proteccionExistenteMonitoreo, Cast(AVG(PromedioCategoria.porcentajeRR) AS Decimal(5, 2)) AS " & _
                   "riesgoResidualMonitoreo, (SELECT COUNT(1) " & _
                   "FROM EstudioCategoria INNER JOIN RiesgoAmenazaEstudio ON EstudioCategoria.idEstudioCategoria = " & _
                   "RiesgoAmenazaEstudio.idEstudioCategoria " & _
                   "INNER JOIN RiesgoAmenaza ON RiesgoAmenaza.idRiesgoAmenaza = RiesgoAmenazaEstudio.idRiesgoAmenaza " & _
                   "WHERE EstudioCategoria.idEstudio = @idEstudio AND EstudioCategoria.idCategoriaRiesgo = PromedioCategoria.idCategoriaRiesgo) AS " & _
                   "totalAmenazas, dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioCategoria.valorRI), " & _
                   "AVG(PromedioCategoria.porcentajePE), " & _
                   "'CP') AS colorNivel " & _
            "FROM (SELECT EstudioCategoria.idEstudioCategoria, CategoriaRiesgo.idCategoriaRiesgo, CategoriaRiesgo.descripcionCategoria, PromedioArea.idArea, " & _
                   "AVG(PromedioArea.valorRiesgoInherente) AS valorRI, AVG(PromedioArea.porcentajePE) AS porcentajePE, " & _
                   "100 - AVG(PromedioArea.porcentajePE) AS porcentajeRR " & _
            "FROM (SELECT Amenaza.idAmenaza, RiesgoInherente.valorRiesgoInherente, Amenaza.descripcionAmenaza, " & _
                   "GuiaAutoaseguramientoControl.idArea, Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                   "(Count(1) * 5.0) * 100) AS " & _
                   "Decimal (5,2)) AS porcentajePE " & _
            "FROM EstudioAmenazaControl " & _
                 "INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                 "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl " & _
                 "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
                 "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND " & _
                 "EstudioEscenario.idEstudioEscenario = EstudioAmenazaControl.idEstudioEscenario " & _
                 "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND " & _
                 "EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario " & _
                 "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
                 "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
                 "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = " & _
                 "EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND " & _
                 "Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
                 "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND " & _
                 "Control.idControl = GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = " & _
                 "EstudioAmenazaControl.idEstudioAmenaza " & _
                 "INNER JOIN RiesgoInherente ON RiesgoInherente.idRiesgo = EstudioAmenaza.idRiesgoInherente " & _
                 "INNER JOIN Empresa ON Empresa.idEmpresa = EstudioAmenaza.idEmpresa AND RiesgoInherente.idMetodo = Empresa.idMetodo " & _
                 "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND " & _
                 "GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo AND " & _
                 "EstudioAmenaza.tieneControl = 1 AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL " & _
                 "GROUP BY GuiaAutoaseguramientoControl.idArea, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, " & _
                 "RiesgoInherente.valorRiesgoInherente, " & _
                 "Amenaza.descripcionAmenaza" & _
                 ") AS PromedioArea " & _
            "INNER JOIN RiesgoAmenaza ON RiesgoAmenaza.idAmenaza = PromedioArea.idAmenaza " & _
            "INNER JOIN RiesgoAmenazaEstudio ON RiesgoAmenaza.idRiesgoAmenaza = RiesgoAmenazaEstudio.idRiesgoAmenaza " & _
            "INNER JOIN EstudioCategoria ON EstudioCategoria.idEstudioCategoria = RiesgoAmenazaEstudio.idEstudioCategoria " & _
            "INNER JOIN CategoriaRiesgo ON CategoriaRiesgo.idCategoriaRiesgo = EstudioCategoria.idCategoriaRiesgo AND " & _
            "CategoriaRiesgo.idCategoriaRiesgo = RiesgoAmenaza.idCategoriaRiesgo " & _
            "WHERE EstudioCategoria.idEstudio = @idEstudio AND CategoriaRiesgo.idEmpresa = @idEmpresa AND " & _
            "EstudioCategoria.idEstudioCategoria = " & _
            "IsNull(@idEstudioCategoria, EstudioCategoria.idEstudioCategoria) " & _
            "GROUP BY CategoriaRiesgo.idCategoriaRiesgo, CategoriaRiesgo.descripcionCategoria, PromedioArea.idArea, " & _
            "PromedioArea.idArea, " & _
                 "PromedioArea.idAmenaza, PromedioArea.descripcionAmenaza, EstudioCategoria.idEstudioCategoria" & _
            ") AS PromedioCategoria " & _
            "GROUP BY PromedioCategoria.idEstudioCategoria, PromedioCategoria.idCategoriaRiesgo, PromedioCategoria.descripcionCategoria"

            ' The only function here typed as DsEstudioCategoria, filling TblEstudioCategoria
            ' instead of TblEstudioAmenaza. Aliases such as proteccionExistenteMonitoreo,
            ' riesgoResidualMonitoreo and totalAmenazas must match that table's columns by name.
            Dim ds As New DsEstudioCategoria
            Dim dt As New DataSet
            Dim param() As CmdParameter = New CmdParameter(3) {}

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@idEstudio", idEstudio)
            param(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            ' Zero becomes DBNull, which produces one summary row per category of the study.
            param(3) = New CmdParameter("@idEstudioCategoria", IIf(idEstudioCategoria = 0, DBNull.Value, idEstudioCategoria))

            dataBase.ExecuteQuery(dt, sSQL, CommandType.Text, param)
            ' Merged into the category table, so the threat-oriented typed table stays untouched
            ' by this report.
            ds.TblEstudioCategoria.Merge(dt.Tables(0))

            Return ds
        End Function
#End Region

#Region "Area - Amenaza"

        ''' <summary>
        ''' Cumplimiento Por Area Vs Amenaza Reporte1 Por area: lista de amenazas, área, porcentaje de proteccion y riesgo residual por area
        ''' </summary>
        ''' <returns>DataSet</returns>
        ''' <remarks>Sprint17Analisis -> Reporte1</remarks>
        Public Function CumplimientoXAmenazaArea(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioArea As Integer) As DataSet
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Produces one row per threat and area. The derived table keeps each scenario
            ' separate, and the outer query averages them per threat, study area and area. A
            ' threat answered in three scenarios of one area therefore yields a single row whose
            ' promedioPE is the plain mean of the three scenario percentages. tieneOficinas is
            ' grouped on but not selected. descripcion here is the area name alone, without the id
            ' prefix used in the category and scenario reports.
            Dim sSQL As String = "" & _
            "SELECT PromedioArea.idAmenaza, PromedioArea.descripcionAmenaza, PromedioArea.idArea, PromedioArea.idEstudioArea, " & _
                "AreaOrganizacional.nombreArea AS descripcion, " & _
             "Cast(AVG(PromedioArea.porcentajePE) AS Decimal(5,2)) AS promedioPE, dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, " & _
                "AVG(PromedioArea.valorRI), AVG(PromedioArea.porcentajePE), 'PE') AS textoPE, dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, " & _
                "AVG(PromedioArea.valorRI), AVG(PromedioArea.porcentajePE), 'CP') AS promedioColorPE, Cast(AVG(PromedioArea.porcentajeRR) AS " & _
                "Decimal(5,2)) AS promedioRR, dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), AVG(PromedioArea.porcentajePE), 'RR') " & _
                "AS textoRR, " & _
                "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioArea.valorRI), AVG(PromedioArea.porcentajePE), 'CR') AS promedioColorRR " & _
            "FROM (SELECT Amenaza.idAmenaza, Amenaza.descripcionAmenaza, " & _
                "Cast(dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, 0, 0, 'VI') " & _
                "AS Int) AS valorRI, Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajePE, " & _
                "Cast(100 - (SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajeRR, " & _
                "GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, EstudioAmenaza.idEstudioAmenaza " & _
            "FROM EstudioAmenazaControl INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl " & _
                "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
                "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = " & _
                "EstudioAmenazaControl.idEstudioEscenario " & _
                "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND EstudioEscenario.idEstudioEscenario = " & _
                "EstudioAmenazaEscenario.idEstudioEscenario " & _
                "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
                "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
                "INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = " & _
                "EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
                "INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND Control.idControl = " & _
                "GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
            "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo " & _
                "AND EstudioAmenaza.tieneControl = 1 AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL " & _
                "AND GuiaAutoaseguramientoControl.idEstudioArea = IsNull(@idEstudioArea, GuiaAutoaseguramientoControl.idEstudioArea) " & _
                "GROUP BY GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, EstudioAmenaza.idEstudioAmenaza, " & _
                "Amenaza.idAmenaza, Amenaza.descripcionAmenaza, EstudioEscenario.idEstudioEscenario ) AS PromedioArea " & _
                "INNER JOIN AreaOrganizacional ON AreaOrganizacional.idArea = PromedioArea.idArea " & _
            "GROUP BY PromedioArea.idAmenaza, PromedioArea.descripcionAmenaza, PromedioArea.idEstudioArea, PromedioArea.idArea, " & _
                "AreaOrganizacional.nombreArea, " & _
                "AreaOrganizacional.tieneOficinas"

            Dim dt As New DataSet
            Dim param() As CmdParameter = New CmdParameter(3) {}

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@idEstudio", idEstudio)
            param(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            ' Zero becomes DBNull, giving the threat-by-area matrix for every area of the study at
            ' once.
            param(3) = New CmdParameter("@idEstudioArea", IIf(idEstudioArea = 0, DBNull.Value, idEstudioArea))

            dataBase.ExecuteQuery(dt, sSQL, CommandType.Text, param)
            ' Returned untyped, like the area average, without merging into a typed table.
            Return dt
        End Function

#End Region
    End Class
End Namespace
