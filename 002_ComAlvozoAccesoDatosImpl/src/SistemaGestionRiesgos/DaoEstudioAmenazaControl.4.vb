Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Namespace SistemaGestionRiesgos
	Partial Public Class DaoEstudioAmenazaControl
        Implements IDaoEstudioAmenazaControl

        ''' <summary>
        ''' Counts the distinct controls of each control type per scenario in one study. These are
        ''' inner joins written with commas, so a scenario with no linked control gets no row rather
        ''' than a row with zero. eac is matched only on idEstudioAmenaza, so each control row
        ''' repeats once per threat-control pair of that threat. COUNT(DISTINCT) keeps each control
        ''' counted once per group despite that.
        ''' </summary>
        Public Function ReporteEstadisticasPorTipoControlEscenario(ByVal IdEstudio As Integer) As DataSet Implements IDaoEstudioAmenazaControl.ReporteEstadisticasPorTipoControlEscenario
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Unlike the area and risk reports, there is no eac.seleccion filter here. The
            ' controls counted come from eeac, matched to the study's own EstudioControl rows.
            ' Porcentaje is 0.0 on every row and is not computed by this query.
            Dim Sql As String = "SELECT e.idEscenario, e.descripcionEscenario, tc.idTipo, " & _
                                " dm.texto as TipoControl, COUNT(DISTINCT(c.idControl)) as Cantidad, " & _
                                "0.0 AS Porcentaje FROM EstudioEscenario ee, Escenario e, " & _
                                "EstudioAmenazaEscenario eae, EstudioControl ec, EstudioAmenazaControl eac, " & _
                                "EstudioEscenarioAmenazaControl eeac, Control c, TipoControl tc, DescripcionModificada dm " & _
                                "WHERE ee.idEstudio = @idEstudio AND " & _
                                "ee.idEscenario = e.idEscenario AND " & _
                                "ee.idEstudio = ec.idEstudio AND" & _
                                " ee.idEstudioEscenario = eae.idEstudioEscenario AND " & _
                                "eae.idEstudioAmenaza = eac.idEstudioAmenaza AND " & _
                                "eeac.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario AND " & _
                                "eeac.idControl = ec.idControl AND " & _
                                "ec.idControl = c.idControl AND " & _
                                "c.idTipo = tc.idTipo AND " & _
                                "tc.idDescripcion = dm.idDescripcion " & _
                                "GROUP BY e.idEscenario, " & _
                                "e.descripcionEscenario, " & _
                                "tc.idTipo, dm.texto "
            Dim ds As New DataSet()
            ' In VB the number in parentheses is the upper bound, so parameters(0) holds exactly
            ' one parameter. Its name must match the @idEstudio placeholder in the SQL text.
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            db.ExecuteQuery(ds, Sql, CommandType.Text, parameters)
            Return ds
        End Function

        ''' <summary>
        ''' This is the scenario report grouped by control class instead of type. Apart from the
        ''' class tables it uses the same joins, so the same rules apply: scenarios without controls
        ''' are absent, and duplicates from the eac join are collapsed by COUNT(DISTINCT).
        ''' </summary>
        Public Function ReporteEstadisticasPorClaseDeControlEscenario(ByVal IdEstudio As Integer) As DataSet Implements IDaoEstudioAmenazaControl.ReporteEstadisticasPorClaseDeControlEscenario
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim Sql As String = "SELECT e.idEscenario, e.descripcionEscenario, cc.idClase, " & _
                                " dm.texto as ClaseControl, COUNT(DISTINCT(c.idControl)) as Cantidad, " & _
                                "0.0 AS Porcentaje " & _
                                " FROM EstudioEscenario ee, Escenario e, " & _
                                "EstudioAmenazaEscenario eae, EstudioControl ec, " & _
                                "EstudioAmenazaControl eac, EstudioEscenarioAmenazaControl eeac, " & _
                                "Control c, ClaseControl cc, DescripcionModificada dm " & _
                                "WHERE ee.idEstudio = @idEstudio AND " & _
                                "ee.idEscenario = e.idEscenario AND " & _
                                "ee.idEstudio = ec.idEstudio AND " & _
                                "ee.idEstudioEscenario = eae.idEstudioEscenario AND " & _
                                "eae.idEstudioAmenaza = eac.idEstudioAmenaza AND " & _
                                "eeac.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario AND " & _
                                "eeac.idControl = ec.idControl AND " & _
                                "ec.idControl = c.idControl AND " & _
                                "c.idClase = cc.idClase AND " & _
                                "cc.idDescripcion = dm.idDescripcion " & _
                                "GROUP BY e.idEscenario, " & _
                                "e.descripcionEscenario, cc.idClase, " & _
                                "dm.texto "
            
            Dim ds As New DataSet()
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            db.ExecuteQuery(ds, Sql, CommandType.Text, parameters)
            Return ds
        End Function

        ''' <summary>
        ''' Counts distinct controls per organisational area and control class. Only threat-control
        ''' links with eac.seleccion = 1 are counted. The control is reached through AmenazaControl,
        ''' and it must also be listed in EstudioControl.
        ''' </summary>
        Public Function ReporteEstadisticasPorClaseDeControlArea(ByVal IdEstudio As Integer) As DataSet Implements IDaoEstudioAmenazaControl.ReporteEstadisticasPorClaseDeControlArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' ec is EstudioControl here, but it has no condition on idEstudio. It only has to
            ' contain the control for some study. Porcentaje is always returned as 0.0.
            Dim Sql As String = "SELECT  ao.idArea, ao.nombreArea, cc.idClase, " & _
                                " dm.texto as ClaseControl, COUNT(DISTINCT(c.idControl)) as Cantidad, " & _
                                "0.0 AS Porcentaje " & _
                                "FROM EstudioArea eao, AreaOrganizacional ao, " & _
                                "EstudioAmenazaArea eaa, EstudioAmenazaControl eac, " & _
                                "EstudioControl ec, AmenazaControl ac, Control c, ClaseControl cc,	" & _
                                "DescripcionModificada dm " & _
                                "WHERE eao.idEstudio = @idEstudio AND " & _
                                "eao.idArea = ao.idArea AND " & _
                                "eao.idEstudioArea = eaa.idEstudioArea AND " & _
                                "eaa.idEstudioAmenaza = eac.idEstudioAmenaza AND " & _
                                "eac.seleccion = 1 AND " & _
                                "eac.idAmenazaControl = ac.idAmenazaControl AND " & _
                                "ac.idControl = ec.idControl AND " & _
                                "ec.idControl = c.idControl AND " & _
                                "c.idClase = cc.idClase AND " & _
                                "cc.idDescripcion = dm.idDescripcion " & _
                                "GROUP BY ao.idArea, " & _
                                "ao.nombreArea, cc.idClase, " & _
                                "dm.texto "

            Dim ds As New DataSet()
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            db.ExecuteQuery(ds, Sql, CommandType.Text, parameters)
            Return ds
        End Function

        ''' <summary>
        ''' This is the area report by control type. It uses the same joins and the same seleccion =
        ''' 1 rule as the class version above. An area with no selected control yields no rows.
        ''' </summary>
        Public Function ReporteEstadisticasPorTipoControlArea(ByVal IdEstudio As Integer) As DataSet Implements IDaoEstudioAmenazaControl.ReporteEstadisticasPorTipoControlArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim Sql As String = "SELECT  ao.idArea, ao.nombreArea, tc.idTipo, " & _
                                " dm.texto as TipoControl, COUNT(DISTINCT(c.idControl)) as Cantidad, " & _
                                "0.0 AS Porcentaje " & _
                                 "FROM EstudioArea eao, AreaOrganizacional ao, " & _
                                "EstudioAmenazaArea eaa, EstudioAmenazaControl eac, " & _
                                "EstudioControl ec, AmenazaControl ac, Control c, TipoControl tc,	" & _
                                "DescripcionModificada dm " & _
                                "WHERE eao.idEstudio = @idEstudio AND " & _
                                "eao.idArea = ao.idArea AND " & _
                                "eao.idEstudioArea = eaa.idEstudioArea AND " & _
                                "eaa.idEstudioAmenaza = eac.idEstudioAmenaza AND " & _
                                "eac.seleccion = 1 AND " & _
                                "eac.idAmenazaControl = ac.idAmenazaControl AND " & _
                                "ac.idControl = ec.idControl AND " & _
                                "ec.idControl = c.idControl AND " & _
                                "c.idTipo = tc.idTipo AND " & _
                                "tc.idDescripcion = dm.idDescripcion " & _
                                "GROUP BY ao.idArea, " & _
                                "ao.nombreArea, tc.idTipo, " & _
                                "dm.texto "
            Dim ds As New DataSet()
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            db.ExecuteQuery(ds, Sql, CommandType.Text, parameters)
            Return ds
        End Function

        ''' <summary>
        ''' Counts distinct selected controls per risk category of the study. In this query ec is
        ''' EstudioCategoria, not EstudioControl. ac.idAmenaza = ea.idAmenaza keeps only controls
        ''' defined for that same threat. ea.idEStudio is matched to the category's study, so
        ''' threats from other studies are dropped.
        ''' </summary>
        Public Function ReporteEstadisticasPorClaseDeControlRiesgo(ByVal IdEstudio As Integer) As DataSet Implements IDaoEstudioAmenazaControl.ReporteEstadisticasPorClaseDeControlRiesgo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim Sql As String = "SELECT cr.idCategoriaRiesgo, cr.descripcionCategoria, cc.idClase, " & _
                                "dm.texto as ClaseControl, COUNT(DISTINCT(c.idControl)) as Cantidad, " & _
                                "0.0 As Porcentaje " & _
                                "FROM EstudioCategoria ec, CategoriaRiesgo cr, " & _
                                "RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, EstudioAmenaza ea, " & _
                                "EstudioAmenazaControl eac, AmenazaControl ac, ClaseControl cc, DescripcionModificada dm, Control c " & _
                                "WHERE ec.idEstudio = @idEstudio AND " & _
                                "cr.idCategoriaRiesgo = ec.idCategoriaRiesgo AND " & _
                                "cr.idCategoriaRiesgo = ra.idCategoriaRiesgo AND " & _
                                "ra.idAmenaza = ea.idAmenaza AND " & _
                                "ra.idRiesgoAmenaza = rae.idRiesgoAmenaza AND " & _
                                "rae.idEstudioCategoria = ec.idEstudioCategoria AND " & _
                                "ec.idEstudio = ea.idEStudio AND " & _
                                "eac.idEstudioAmenaza = ea.idEstudioAmenaza AND " & _
                                "eac.idAmenazaControl = ac.idAmenazaControl AND " & _
                                "ac.idAmenaza = ea.idAmenaza AND " & _
                                "eac.seleccion = 1 AND " & _
                                "ac.idControl = c.idControl AND " & _
                                "c.idClase = cc.idClase AND " & _
                                "cc.idDescripcion = dm.idDescripcion " & _
                                "GROUP BY cr.idCategoriaRiesgo, " & _
                                "cr.descripcionCategoria, cc.idClase, " & _
                                "dm.texto "
            Dim ds As New DataSet()
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            db.ExecuteQuery(ds, Sql, CommandType.Text, parameters)
            Return ds
        End Function

        ''' <summary>
        ''' The type description is returned under the column name ClaseControl, not TipoControl.
        ''' Callers read this report's text column by that name.
        ''' </summary>
        Public Function ReporteEstadisticasPorTipoDeControlRiesgo(ByVal IdEstudio As Integer) As DataSet Implements IDaoEstudioAmenazaControl.ReporteEstadisticasPorTipoDeControlRiesgo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim Sql As String = "SELECT cr.idCategoriaRiesgo, cr.descripcionCategoria, tc.idTipo, " & _
                                " dm.texto as ClaseControl, COUNT(DISTINCT(c.idControl)) as Cantidad, " & _
                                "0.0 As Porcentaje " & _
                                "FROM EstudioCategoria ec, CategoriaRiesgo cr, " & _
                                "RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, EstudioAmenaza ea, " & _
                                "EstudioAmenazaControl eac, AmenazaControl ac, TipoControl tc, DescripcionModificada dm, Control c " & _
                                "WHERE ec.idEstudio = @idEstudio AND " & _
                                "cr.idCategoriaRiesgo = ec.idCategoriaRiesgo AND " & _
                                "cr.idCategoriaRiesgo = ra.idCategoriaRiesgo AND" & _
                                " ra.idAmenaza = ea.idAmenaza AND " & _
                                "ra.idRiesgoAmenaza = rae.idRiesgoAmenaza AND " & _
                                "rae.idEstudioCategoria = ec.idEstudioCategoria AND " & _
                                "ec.idEstudio = ea.idEStudio AND " & _
                                "eac.idEstudioAmenaza = ea.idEstudioAmenaza AND " & _
                                "eac.idAmenazaControl = ac.idAmenazaControl AND " & _
                                "ac.idAmenaza = ea.idAmenaza AND " & _
                                "eac.seleccion = 1 AND " & _
                                "ac.idControl = c.idControl AND " & _
                                "c.idTipo = tc.idTipo AND " & _
                                "tc.idDescripcion = dm.idDescripcion " & _
                                "GROUP BY cr.idCategoriaRiesgo, " & _
                                "cr.descripcionCategoria, tc.idTipo, " & _
                                "dm.texto " 
            Dim ds As New DataSet()
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            db.ExecuteQuery(ds, Sql, CommandType.Text, parameters)
            Return ds
        End Function

        ''' <summary>
        ''' Returns every treatment action of the general improvement plan's selected threats
        ''' (ea.seleccion = 1), ordered by threat and then action. Executor and supervisor officials
        ''' are joined by cargo, not by person. An action therefore repeats once for every
        ''' executor-supervisor pair of officials holding those two positions. An action whose cargo
        ''' has no official is left out. Every lookup is an inner join, so a missing priority,
        ''' state, alternative, scenario or protection description also drops the action.
        ''' </summary>
        Public Function ReportePlaneacionDelSeguimiento(ByVal idPlanMejoramientogeneral As Integer) As System.Data.DataSet Implements IDaoEstudioAmenazaControl.ReportePlaneacionDelSeguimiento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' pma.idEstudioEscenario pins each plan entry to one scenario through eae. The
            ' protection evaluation text comes from the eae row's idProteccionEmpresa.
            Dim Sql As String = "SELECT a.idAmenaza, " & _
            "a.descripcionAmenaza, " & _
            "drr.texto as Evaluacion, " & _
            "at.idAccionTratamiento, " & _
            "at.descripcionAccion, " & _
            "at.detalleAccion, " & _
            "e.idEscenario, " & _
            "at.fechaCompromiso, " & _
            "at.fechaSeguimiento, " & _
            "dpat.texto as prioridad, " & _
            "dat.texto as alternativa, " & _
            "der.texto as estado, " & _
            "e.descripcionEscenario, " & _
            "ce.nombreCargo as cargoEjecutor, " & _
            "fe.nombreFuncionario as funcionarioEjecutor, " & _
            "cs.nombreCargo as cargoSupervisor, " & _
            "fs.nombreFuncionario as funcionarioSupervisor " & _
            "FROM EstudioAmenaza ea, " & _
            "PlanMejoramientoAmenaza pma, " & _
            "AccionTratamiento at, " & _
            "Amenaza a, " & _
            "ProtExistenteRiesgoResidual pe, " & _
            "ProtExistenteRiesgoResidualEmpresa pee, " & _
            "DescripcionModificada drr, " & _
            "PrioridadAccionTratamiento pat, " & _
            "DescripcionModificada dpat, " & _
            "AlternativaTratamiento alt, " & _
            "EstudioAmenazaAlternativa eaa, " & _
            "DescripcionModificada dat, " & _
            "EstadoRecomendacion er, " & _
            "DescripcionModificada der, " & _
            "Cargo cs, " & _
            "Cargo ce, " & _
            "Funcionario fs, " & _
            "Funcionario fe, " & _
            "EstudioAmenazaEscenario eae, " & _
            "EstudioEscenario ee, " & _
            "Escenario e " & _
            "WHERE pma.idPlanMejoramientogeneral = @idPlanMejoramientogeneral AND" & _
            " ea.seleccion = 1 AND " & _
            "pma.idEstudioAmenaza = ea.idEstudioAmenaza AND "  & _
            "pma.idPlanMejoramientoAmenaza = at.idPlanMejoramientoAmenaza AND " & _
            "ea.idAmenaza = a.idAmenaza AND "  & _
            "pee.idProteccion = pe.idProteccion AND "  & _
            "pee.idDescripcionPE = drr.idDescripcion AND "  & _
            "at.idPrioridad = pat.idPrioridad AND "  & _
            "pat.idDescripcion = dpat.idDescripcion AND "  & _
            "eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND "  & _
            "eaa.idAlternativa = alt.idAlternativa AND "  & _
            "eaa.idEstudioAmenazaAlternativa = at.idEstudioAmenazaAlternativa AND "  & _
            "alt.idDescripcion = dat.idDescripcion AND "  & _
            "at.idEstadoAccion = er.idEstadoAccion AND "  & _
            "er.idDescripcion = der.idDescripcion AND "  & _
            "at.idCargoEjecutor = ce.idCargo AND "  & _
            "fe.idCargo = ce.idCargo AND "  & _
            "at.idCargoSupervisor = cs.idCargo AND "  & _
            "fs.idCargo = cs.idCargo AND "  & _
            "ea.idEstudioAmenaza = eae.idEstudioAmenaza AND "  & _
            "ee.idEstudioEscenario = eae.idEstudioEscenario AND "  & _
            "pma.idEstudioEscenario = eae.idEstudioEscenario AND "  & _
            "e.idEscenario = ee.idEscenario AND "  & _
            "ee.idEstudio = ea.idEstudio AND "  & _
            "eae.idProteccionEmpresa = pee.idProteccionEmpresa " & _
            "ORDER BY a.idAmenaza, at.idAccionTratamiento "
            ' All of these reports return whatever DataSet ExecuteQuery fills. Zero matches give
            ' an empty table, not an error.
            Dim ds As New DataSet()
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idPlanMejoramientogeneral", idPlanMejoramientogeneral)
            db.ExecuteQuery(ds, Sql, CommandType.Text, parameters)
            Return ds
        End Function

        ''' <summary>
        ''' Averages the inherent risk value of the study's threats tied to one agent of the
        ''' threat's company. The GROUP BY columns are all pinned by the filters, so there is at
        ''' most one row. The ri1 join keeps only threats that also have idRiesgoDDControles set, so
        ''' the set of threats matches the after-controls average.
        ''' </summary>
        Public Function ObtenerValorRiesgoInherenteAgente(ByVal idEstudio As Integer, ByVal idAgente As Integer) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ObtenerValorRiesgoInherenteAgente
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' CONVERT to float before AVG avoids integer averaging. For example, values 2 and 3
            ' average to 2.5, which ROUND(..., 0) takes to 3. An integer AVG would give 2.
            Dim Sql As String = "SELECT ROUND(AVG(CONVERT(float,ri.valorRiesgoInherente)),0) AS RiesgoInherente" & _
                " FROM EstudioAmenazaAgente eaa,AgenteGenerador ag, EstudioAmenaza eam, RiesgoInherente ri, RiesgoInherente ri1" & _
                " WHERE eam.idEstudio = @idEstudio " & _
                " AND ag.idAgente = @idAgente" & _
                " AND eam.idRiesgoInherente = ri.idRiesgo" & _
                " AND eam.idRiesgoDDControles = ri1.idRiesgo" & _
                " AND ag.idAgente = eaa.idAgente" & _
                " AND eaa.idEstudioAmenaza = eam.idEstudioAmenaza" & _
                " AND ag.idEmpresa = eam.idEmpresa" & _
                " GROUP BY eam.idEstudio, ag.idAgente, ag.nombreAgente "
            Dim ds As New DataSet()
            ' parameters(1) means two slots, indexes 0 and 1.
            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", idEstudio)
            parameters(1) = New CmdParameter("@idAgente", idAgente)
            db.ExecuteQuery(ds, Sql, CommandType.Text, parameters)
            ' If the agent has no matching threat in the study, the table has no rows, and Rows(0)
            ' throws instead of returning a default. The value is already rounded in SQL, so CInt
            ' does no further rounding of its own.
            Return CInt(ds.Tables(0).Rows(0).Item(0))
        End Function

        ''' <summary>
        ''' Looks up the description text the company assigned to a risk value within the company's
        ''' own method (ri.idMetodo = e.idMetodo). valor must equal a stored valorRiesgoInherente
        ''' exactly. If nothing matches, Rows(0) throws. If several rows match, only the first is
        ''' used.
        ''' </summary>
        Public Function ObtenerDescripcionRiesgoInherente(ByVal valor As Integer, ByVal idEmpresa As Integer) As String Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ObtenerDescripcionRiesgoInherente
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim Sql As String = "SELECT dm.texto" & _
                " FROM RiesgoInherente ri, Empresa e, RiesgoInherenteEmpresa rie, DescripcionModificada dm" & _
                " WHERE ri.valorRiesgoInherente = @valor" & _
                " AND e.idEmpresa = @idEmpresa" & _
                " AND ri.idMetodo = e.idMetodo " & _
                " AND rie.idRiesgo = ri.idRiesgo" & _
                " AND rie.idEmpresa = e.idEmpresa" & _
                " AND dm.idDescripcion = rie.idDescripcion "
            Dim ds As New DataSet()
            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@valor", valor)
            parameters(1) = New CmdParameter("@idEmpresa", idEmpresa)
            db.ExecuteQuery(ds, Sql, CommandType.Text, parameters)
            Return CStr(ds.Tables(0).Rows(0).Item(0))
        End Function

        ''' <summary>
        ''' This is the same row set as ObtenerValorRiesgoInherenteAgente, but it averages the
        ''' after-controls value ri1. The two results are therefore computed over the same threats.
        ''' With no match, Rows(0) throws.
        ''' </summary>
        Public Function ObtenerValorRiesgoDespuesControlesAgente(ByVal idEstudio As Integer, ByVal idAgente As Integer) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ObtenerValorRiesgoDespuesControlesAgente
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim Sql As String = "SELECT ROUND(AVG(CONVERT(float,ri1.valorRiesgoInherente)),0) AS RiesgoDespuesControles" & _
                                " FROM EstudioAmenazaAgente eaa,AgenteGenerador ag, EstudioAmenaza eam, RiesgoInherente ri, RiesgoInherente ri1" & _
                                " WHERE eam.idEstudio = @idEstudio" & _
                                " AND ag.idAgente = @idAgente" & _
                                " AND eam.idRiesgoInherente = ri.idRiesgo" & _
                                " AND eam.idRiesgoDDControles = ri1.idRiesgo" & _
                                " AND ag.idAgente = eaa.idAgente" & _
                                " AND eaa.idEstudioAmenaza = eam.idEstudioAmenaza" & _
                                " AND ag.idEmpresa = eam.idEmpresa" & _
                                " GROUP BY eam.idEstudio, ag.idAgente, ag.nombreAgente "
            Dim ds As New DataSet()
            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", idEstudio)
            parameters(1) = New CmdParameter("@idAgente", idAgente)
            db.ExecuteQuery(ds, Sql, CommandType.Text, parameters)
            Return CInt(ds.Tables(0).Rows(0).Item(0))
        End Function

        ''' <summary>
        ''' Lists each agent's threats with both risk values labelled, for example "3 - " followed
        ''' by the company's description. Threats whose inherent or after-controls value has no
        ''' description for ea.idEmpresa are dropped. A threat tied to several agents appears once
        ''' per agent.
        ''' </summary>
        Public Function ReporteEvaluacionAmenazasPorAgente(ByVal IdEstudio As Integer) As System.Data.DataSet Implements IDaoEstudioAmenazaControl.ReporteEvaluacionAmenazasPorAgente
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' CONVERT(VARCHAR) is needed because + between a number and a string would otherwise
            ' try a numeric conversion. Under SQL Server's default CONCAT_NULL_YIELDS_NULL, a NULL
            ' texto makes the whole column NULL.
            Dim Sql As String = "SELECT eaa.idAgente, ag.nombreAgente, a.idAmenaza, a.descripcionAmenaza, " & _
                                " (CONVERT(VARCHAR,ri.valorRiesgoInherente)+ ' - ' + dri.texto) as RiesgoInherente," & _
                                " (CONVERT(VARCHAR,ri1.valorRiesgoInherente)+ ' - ' + ddc.texto) as RiesgoDespuesControles" & _
                                " FROM EstudioAmenaza ea, EstudioAmenazaAgente eaa, AgenteGenerador ag, Amenaza a," & _
                                " RiesgoInherente ri, RiesgoInherente ri1, RiesgoInherenteEmpresa rie, RiesgoInherenteEmpresa rie1," & _
                                " DescripcionModificada dri, DescripcionModificada ddc" & _
                                " WHERE ea.idEstudio = @idEstudio" & _
                                " AND eaa.idAgente = ag.idAgente" & _
                                " AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza" & _
                                " AND ea.idRiesgoInherente = ri.idRiesgo" & _
                                " AND ri.idRiesgo = rie.idRiesgo" & _
                                " AND rie.idDescripcion = dri.idDescripcion" & _
                                " AND rie.idEmpresa = ea.idEmpresa" & _
                                " AND ea.idRiesgoDDControles = ri1.idRiesgo" & _
                                " AND ri1.idRiesgo = rie1.idRiesgo" & _
                                " AND rie1.idDescripcion = ddc.idDescripcion" & _
                                " AND rie1.idEmpresa = ea.idEmpresa" & _
                                " AND ea.idAmenaza = a.idAmenaza" & _
                                " ORDER BY ag.idAgente, a.idAmenaza "

            Dim ds As New DataSet()
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            db.ExecuteQuery(ds, Sql, CommandType.Text, parameters)
            Return ds
        End Function

        ''' <summary>
        ''' Averages the inherent risk of the study's threats in one segment. s.idAgente =
        ''' eas.idAgente requires the segment to belong to the agent recorded on the link. The
        ''' description joins (rie, dri, rie1, ddc) produce no output columns, but they still drop
        ''' threats lacking descriptions for the company. Each extra matching description row
        ''' repeats a threat in the average. The filters pin idSegmento, so there is at most one
        ''' row, and with none Rows(0) throws.
        ''' </summary>
        Public Function ObtenerValorRiesgoInherenteSegmento(ByVal idEstudio As Integer, ByVal idSegmento As Integer) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ObtenerValorRiesgoInherenteSegmento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim Sql As String = "SELECT ROUND(AVG(CONVERT(float,ri.valorRiesgoInherente)),0) AS RiesgoInherente " & _
                                " FROM EstudioAmenazaSegmento eas,EstudioAmenaza ea,AgenteGenerador ag, Segmento s, Amenaza a," & _
                                " RiesgoInherente ri, RiesgoInherente ri1, RiesgoInherenteEmpresa rie, RiesgoInherenteEmpresa rie1," & _
                                " DescripcionModificada dri, DescripcionModificada ddc" & _
                                " WHERE ea.idEstudio = @idEstudio" & _
                                " AND ea.idEstudioAmenaza = eas.idEstudioAmenaza" & _
                                " AND ag.idAgente = eas.idAgente" & _
                                " AND s.idSegmento = eas.idSegmento" & _
                                " AND s.idSegmento = @idSegmento" & _
                                " AND s.idAgente = eas.idAgente" & _
                                " AND a.idAmenaza = ea.idAmenaza" & _
                                " AND ea.idRiesgoInherente = ri.idRiesgo" & _
                                " AND ri.idRiesgo = rie.idRiesgo" & _
                                " AND rie.idDescripcion = dri.idDescripcion" & _
                                " AND rie.idEmpresa = ea.idEmpresa" & _
                                " AND ea.idRiesgoDDControles = ri1.idRiesgo" & _
                                " AND ri1.idRiesgo = rie1.idRiesgo" & _
                                " AND rie1.idDescripcion = ddc.idDescripcion" & _
                                " AND rie1.idEmpresa = ea.idEmpresa" & _
                                " GROUP BY s.idSegmento,s.nombreSegmento" & _
                                " ORDER BY s.idSegmento "
            Dim ds As New DataSet()
            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", idEstudio)
            parameters(1) = New CmdParameter("@idSegmento", idSegmento)
            db.ExecuteQuery(ds, Sql, CommandType.Text, parameters)
            Return CInt(ds.Tables(0).Rows(0).Item(0))
        End Function

        ''' <summary>
        ''' This uses the segment filters and joins of ObtenerValorRiesgoInherenteSegmento, so both
        ''' averages cover the same threats. Here the average is of the after-controls value ri1.
        ''' </summary>
        Public Function ObtenerValorRiesgoDespuesControlesSegmento(ByVal idEstudio As Integer, ByVal idSegmento As Integer) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ObtenerValorRiesgoDespuesControlesSegmento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim Sql As String = "SELECT ROUND(AVG(CONVERT(float,ri1.valorRiesgoInherente)),0) AS RiesgoDespuesControles" & _
                                " FROM EstudioAmenazaSegmento eas,EstudioAmenaza ea,AgenteGenerador ag, Segmento s, Amenaza a," & _
                                " RiesgoInherente ri, RiesgoInherente ri1, RiesgoInherenteEmpresa rie, RiesgoInherenteEmpresa rie1," & _
                                " DescripcionModificada dri, DescripcionModificada ddc" & _
                                " WHERE ea.idEstudio = @idEstudio" & _
                                " AND ea.idEstudioAmenaza = eas.idEstudioAmenaza" & _
                                " AND ag.idAgente = eas.idAgente" & _
                                " AND s.idSegmento = eas.idSegmento" & _
                                " AND s.idSegmento = @idSegmento" & _
                                " AND s.idAgente = eas.idAgente" & _
                                " AND a.idAmenaza = ea.idAmenaza" & _
                                " AND ea.idRiesgoInherente = ri.idRiesgo" & _
                                " AND ri.idRiesgo = rie.idRiesgo" & _
                                " AND rie.idDescripcion = dri.idDescripcion" & _
                                " AND rie.idEmpresa = ea.idEmpresa" & _
                                " AND ea.idRiesgoDDControles = ri1.idRiesgo" & _
                                " AND ri1.idRiesgo = rie1.idRiesgo" & _
                                " AND rie1.idDescripcion = ddc.idDescripcion" & _
                                " AND rie1.idEmpresa = ea.idEmpresa" & _
                                " GROUP BY s.idSegmento,s.nombreSegmento" & _
                                " ORDER BY s.idSegmento "
            Dim ds As New DataSet()
            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", idEstudio)
            parameters(1) = New CmdParameter("@idSegmento", idSegmento)
            db.ExecuteQuery(ds, Sql, CommandType.Text, parameters)
            Return CInt(ds.Tables(0).Rows(0).Item(0))
        End Function

        ''' <summary>
        ''' Returns one row per segment and threat with both averages, each rounded to a whole
        ''' number. The average matters when a threat is linked to a segment more than once or has
        ''' several description rows. Ordering is only by segment, so the threat order within a
        ''' segment is not fixed.
        ''' </summary>
        Public Function ReporteEvaluacionAmenazasPorSegmento(ByVal IdEstudio As Integer) As System.Data.DataSet Implements IDaoEstudioAmenazaControl.ReporteEvaluacionAmenazasPorSegmento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim Sql As String = "SELECT s.idSegmento,s.nombreSegmento, a.idAmenaza,a.descripcionAmenaza," & _
                                " ROUND(AVG(CONVERT(float,ri.valorRiesgoInherente)),0) AS RiesgoInherente," & _
                                " ROUND(AVG(CONVERT(float,ri1.valorRiesgoInherente)),0) AS RiesgoDespuesControles" & _
                                " FROM EstudioAmenazaSegmento eas,EstudioAmenaza ea,AgenteGenerador ag, Segmento s, Amenaza a," & _
                                " RiesgoInherente ri, RiesgoInherente ri1, RiesgoInherenteEmpresa rie, RiesgoInherenteEmpresa rie1," & _
                                " DescripcionModificada dri, DescripcionModificada ddc" & _
                                " WHERE ea.idEstudio = @idEstudio" & _
                                " AND ea.idEstudioAmenaza = eas.idEstudioAmenaza" & _
                                " AND ag.idAgente = eas.idAgente" & _
                                " AND s.idSegmento = eas.idSegmento" & _
                                " AND s.idAgente = eas.idAgente" & _
                                " AND a.idAmenaza = ea.idAmenaza" & _
                                " AND ea.idRiesgoInherente = ri.idRiesgo" & _
                                " AND ri.idRiesgo = rie.idRiesgo" & _
                                " AND rie.idDescripcion = dri.idDescripcion" & _
                                " AND rie.idEmpresa = ea.idEmpresa" & _
                                " AND ea.idRiesgoDDControles = ri1.idRiesgo" & _
                                " AND ri1.idRiesgo = rie1.idRiesgo" & _
                                " AND rie1.idDescripcion = ddc.idDescripcion" & _
                                " AND rie1.idEmpresa = ea.idEmpresa" & _
                                " GROUP BY s.idSegmento,s.nombreSegmento,a.idAmenaza,a.descripcionAmenaza" & _
                                " ORDER BY s.idSegmento "
            Dim ds As New DataSet()
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            db.ExecuteQuery(ds, Sql, CommandType.Text, parameters)
            Return ds
        End Function

    End Class
End Namespace
