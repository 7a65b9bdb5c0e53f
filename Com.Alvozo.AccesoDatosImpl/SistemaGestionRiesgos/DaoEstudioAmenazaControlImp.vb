' Builds the data for a set of risk-study reports and the protection averages they need, each read
' from the database with one parameterized SQL query. Every method follows the same path: it
' resolves an IDataBase from LocalizadorAccesoDatos, binds its integer arguments to named @
' parameters, and hands a new DataSet and the fixed SQL text to ExecuteQuery. It then returns
' either that DataSet or the first cell of its first table converted with CInt. Methods share no
' fields and need no call order, so each call is independent and queries the database again. The
' queries list tables with commas and put every join condition in WHERE, so each table acts as an
' inner join and rows lacking any link drop out.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos
Partial Public Class DaoEstudioAmenazaControl
    Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl

    ''' <summary>
    ''' Lists, for each scenario of the study, each threat and the controls linked to it, with the
    ''' control's class and type texts. It is the only report here filtered by company: both the
    ''' control and the study threat must belong to IdEmpresa. DescripcionModificada is joined
    ''' twice, as dcc for the class text and dtc for the type text, so TextoClase and TextoTipo come
    ''' from separate rows of the same table. eac must match both the study threat and the study
    ''' scenario. Rows are not made distinct, so a control appears once for every scenario and
    ''' threat pair it is attached to.
    ''' </summary>
    Public Function ReporteGuiaParaIdentificarAplicacionControlesPorEscenarios(ByVal IdEmpresa As Integer, ByVal IdEstudio As Integer) As System.Data.DataSet _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteGuiaParaIdentificarAplicacionControlesPorEscenarios

        Dim db As IDataBase
        ' The locator result is cast with CType, so if the registered service does not implement
        ' IDataBase the cast throws InvalidCastException before any query runs. Every method below
        ' opens with this same lookup.
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        'Se obtienen todas las amenazas del estudio
        Dim sql As String = "" & _
        "SELECT e.idEscenario,e.descripcionEscenario, a.idAmenaza,a.descripcionAmenaza,c.idControl,c.descripcionControl, c.detalleControl,dcc.texto AS TextoClase,dtc.texto AS TextoTipo " & _
        "FROM EstudioAmenaza ea,Amenaza a, Control c,ClaseControl cc,DescripcionModificada dcc, TipoControl tc,DescripcionModificada dtc,EstudioAmenazaControl eac, " & _
        "AmenazaControl ac,EstudioEscenario ee,EstudioAmenazaEscenario eae, Escenario e " & _
        "WHERE ea.idEstudio = @idEstudio AND a.idAmenaza = ea.idAmenaza AND c.idEmpresa = @idEmpresa" & _
        "	AND ea.idEmpresa = c.idEmpresa" & _
        " AND cc.idClase = c.idClase" & _
        " AND dcc.idDescripcion = cc.idDescripcion" & _
        "		AND tc.idTipo = c.idTipo" & _
        "	AND dtc.idDescripcion = tc.idDescripcion" & _
        "	AND eac.idEstudioAmenaza = ea.idEstudioAmenaza" & _
        " AND eac.idAmenazaControl = ac.idAmenazaControl" & _
        " AND ac.idControl = c.idControl" & _
        " AND ac.idAmenaza = a.idAmenaza" & _
        " AND ee.idEstudio = ea.idEstudio" & _
        " AND eae.idEstudioEscenario = ee.idEstudioEscenario" & _
        " AND eae.idEstudioAmenaza = ea.idEstudioAmenaza" & _
        " AND e.idEscenario = ee.idEscenario" & _
        " AND ee.idEstudioEscenario = eac.idEstudioEscenario" & _
        " ORDER BY e.idEscenario,a.idAmenaza,c.idControl"

        Dim data As New DataSet
        ' The parameter names must match the @idEstudio and @idEmpresa markers in the SQL text.
        ' The values travel as parameters, not as text pasted into the query.
        Dim prms() As CmdParameter = {New CmdParameter("@idEstudio", IdEstudio), _
            New CmdParameter("@idEmpresa", IdEmpresa)}
        ' ExecuteQuery receives the empty DataSet and the query, and the method then returns that
        ' same DataSet object to the caller.
        db.ExecuteQuery(data, sql, CommandType.Text, prms)

        Return data
    End Function

    ''' <summary>
    ''' Lists the controls attached to a study through EstudioControl, with their class and type
    ''' texts. The query has no ORDER BY, so the database decides the row order, and it applies no
    ''' company or selection filter.
    ''' </summary>
    Public Function ReporteListaControlesEstudio(ByVal IdEstudio As Integer) As System.Data.DataSet _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteListaControlesEstudio

        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' Each fragment starts with a space or tab so that the concatenated text keeps tokens
        ' apart. Dropping that leading whitespace would fuse a column name with the next AND.
        Dim sql As String = "" & _
        "SELECT c.idControl,c.descripcionControl," & _
        "	c.detalleControl,dcc.texto AS TextoClase,dtc.texto AS TextoTipo" & _
        "	FROM EstudioControl ec,Control c,ClaseControl cc,DescripcionModificada dcc," & _
        "		TipoControl tc,DescripcionModificada dtc" & _
        "	WHERE ec.idEstudio = @idEstudio  AND c.idControl = ec.idControl" & _
        "	AND cc.idClase = c.idClase" & _
        "		AND dcc.idDescripcion = cc.idDescripcion" & _
        "		AND tc.idTipo = c.idTipo" & _
        "		AND dtc.idDescripcion = tc.idDescripcion	" &
        " "

        Dim data As New DataSet
        Dim prms() As CmdParameter = {New CmdParameter("@idEstudio", IdEstudio)}
        db.ExecuteQuery(data, sql, CommandType.Text, prms)

        Return data
    End Function

    ''' <summary>
    ''' Lists the distinct controls of each study scenario, reached through the scenario's threats
    ''' (EstudioAmenazaEscenario) and their control links (EstudioEscenarioAmenazaControl), ordered
    ''' by scenario and then control.
    ''' </summary>
    Public Function ReporteListaControlesEscenario(ByVal IdEstudio As Integer) As System.Data.DataSet _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteListaControlesEscenario

        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' The join to EstudioAmenazaControl only filters: a scenario-threat pair counts only if
        ' its study threat has at least one row with seleccion = 1. That join can repeat rows, and
        ' DISTINCT collapses them. For example, a control reached through two threats of scenario
        ' 5 yields two joined rows but only one output row for scenario 5.
        Dim sql As String = "" & _
        "SELECT DISTINCT e.idEscenario,e.descripcionEscenario,c.idControl,c.descripcionControl, " & _
        "c.detalleControl,dcc.texto AS TextoClase,dtc.texto AS TextoTipo" & _
        "	FROM EstudioEscenario ee,Escenario e,EstudioAmenazaEscenario eae,EstudioEscenarioAmenazaControl eeac, " & _
        "Control c,ClaseControl cc,DescripcionModificada dcc," & _
        "	TipoControl tc,DescripcionModificada dtc, EstudioAmenazaControl eac" & _
        "	WHERE ee.idEstudio = @idEstudio" & _
        "	AND e.idEscenario = ee.idEscenario AND eae.idEstudioEscenario = ee.idEstudioEscenario" & _
        " AND eeac.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario AND c.idControl = eeac.idControl" & _
        "	AND cc.idClase = c.idClase AND dcc.idDescripcion = cc.idDescripcion" & _
        "	AND tc.idTipo = c.idTipo" & _
        "	AND dtc.idDescripcion = tc.idDescripcion" & _
        "	AND eac.idEstudioAmenaza = eae.idEstudioAmenaza AND eac.seleccion = 1 ORDER BY e.idEscenario,c.idControl " & _
        ""

        Dim data As New DataSet
        Dim prms() As CmdParameter = {New CmdParameter("@idEstudio", IdEstudio)}
        db.ExecuteQuery(data, sql, CommandType.Text, prms)

        Return data
    End Function

    ''' <summary>
    ''' Lists the distinct controls for each organizational area of the study. The path runs from
    ''' the area to its EstudioAmenazaArea threats, keeps a threat only when
    ''' EstudioAmenaza.seleccion = 1, then follows the threat's scenario pairs to the controls
    ''' attached to those pairs. Output is ordered by area and then control.
    ''' </summary>
    Public Function ReporteListaControlesPorAreaOrganizacional(ByVal IdEstudio As Integer) As System.Data.DataSet _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteListaControlesPorAreaOrganizacional

        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' ee.idEstudio = ea.idEstudio ties the scenario rows, which are reached through the
        ' threat-scenario links, to the requested study.
        Dim sql As String = "" & _
        "SELECT DISTINCT ao.idArea,ao.nombreArea,c.idControl,c.descripcionControl, c.detalleControl,dcc.texto AS TextoClase,dtc.texto AS TextoTipo " & _
            "FROM EstudioArea ea,AreaOrganizacional ao,EstudioAmenazaArea eaa,EstudioAmenazaEscenario eae, " & _
            "EstudioEscenario ee,EstudioEscenarioAmenazaControl eeac, Control c,ClaseControl cc,DescripcionModificada dcc, " & _
            "TipoControl tc,DescripcionModificada dtc, EstudioAmenaza eam " & _
            "WHERE(ea.idEstudio = @idEstudio) " & _
            "AND ao.idArea = ea.idArea " & _
            "AND eaa.idEstudioArea = ea.idEstudioArea " & _
            "AND eae.idEstudioAmenaza = eaa.idEstudioAmenaza " & _
            "AND eae.idEstudioAmenaza = eam.idEstudioAmenaza " & _
            "AND eam.seleccion =1 " & _
            "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
            "AND ee.idEstudio = ea.idEstudio " & _
            "AND eeac.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario" & _
            "	 AND c.idControl = eeac.idControl " & _
            "AND cc.idClase = c.idClase" & _
            "	 AND dcc.idDescripcion = cc.idDescripcion " & _
            "AND tc.idTipo = c.idTipo AND dtc.idDescripcion = tc.idDescripcion ORDER BY ao.idArea,c.idControl"

        Dim data As New DataSet
        Dim prms() As CmdParameter = {New CmdParameter("@idEstudio", IdEstudio)}
        db.ExecuteQuery(data, sql, CommandType.Text, prms)

        Return data
    End Function

    ''' <summary>
    ''' Lists the distinct controls for each risk category selected for the study
    ''' (seleccionCategoria = 1). The chain runs through RiesgoAmenazaEstudio and RiesgoAmenaza to
    ''' threats, keeps threats selected in the same study (ea.seleccion = 1), then keeps controls
    ''' whose EstudioAmenazaControl row is selected (eac.seleccion = 1).
    ''' </summary>
    Public Function ReporteListaControlesPorCategoriaRiesgo(ByVal IdEstudio As Integer) As System.Data.DataSet _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteListaControlesPorCategoriaRiesgo

        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' Alias ec here is EstudioCategoria, but the same alias names other tables in other
        ' queries of this class. Check the FROM list before editing a condition.
        Dim sql As String = "" & _
            "SELECT DISTINCT cr.idCategoriaRiesgo, cr.descripcionCategoria,c.idControl,c.descripcionControl," & _
        "		c.detalleControl,dcc.texto AS TextoClase,dtc.texto AS TextoTipo" & _
        "		FROM EstudioCategoria ec,CategoriaRiesgo cr, RiesgoAmenazaEstudio rae," & _
        "		RiesgoAmenaza ra, EstudioAmenaza ea, Amenaza a, EstudioAmenazaControl eac, AmenazaControl ac," & _
        "		Control c,ClaseControl cc,DescripcionModificada dcc," & _
        "		TipoControl tc,DescripcionModificada dtc" & _
        "	WHERE ec.idEstudio = @idEstudio" & _
        "	AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo" & _
        "		AND ec.seleccionCategoria  = 1" & _
        "		AND ec.idEstudioCategoria = rae.idEstudioCategoria" & _
        "		AND rae.idRiesgoAmenaza  = ra.idRiesgoAmenaza" & _
        "		AND ra.idAmenaza  = a.idAmenaza" & _
        "		AND a.idAmenaza  = ea.idAmenaza" & _
        "		AND ea.idEstudio  = ec.idEstudio" & _
        "	AND ea.seleccion  = 1" & _
        "		AND ea.idEstudioAmenaza  = eac.idEstudioAmenaza" & _
        "		AND eac.seleccion  = 1" & _
        "		AND  eac.idAmenazaControl  = ac.idAmenazaControl" & _
        "		AND ac.idControl  = c.idControl" & _
        "	AND cc.idClase = c.idClase" & _
        "		AND dcc.idDescripcion = cc.idDescripcion" & _
        "		AND tc.idTipo = c.idTipo" & _
        "		AND dtc.idDescripcion = tc.idDescripcion" & _
        "		ORDER BY cr.idCategoriaRiesgo,c.idControl	" & _
        ""

        Dim data As New DataSet
        Dim prms() As CmdParameter = {New CmdParameter("@idEstudio", IdEstudio)}
        db.ExecuteQuery(data, sql, CommandType.Text, prms)

        Return data
    End Function

    ''' <summary>
    ''' Builds, for each scenario and control objective of the study, the protection value with its
    ''' existing-protection and residual-risk texts. It adds each control linked to that objective
    ''' through EstudioAmenazaObjetivo, the scenario's threat pairs and
    ''' EstudioEscenarioAmenazaControl. The protection level comes from the scenario-objective row
    ''' (eoe.idProteccionEmpresa), through the company table perre, to perr.
    ''' </summary>
    Public Function ReporteControlesQueSatisfacenObjetivosDeControl(ByVal IdEstudio As Integer) As System.Data.DataSet _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteControlesQueSatisfacenObjetivosDeControl

        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' DescripcionModificada appears five times under separate aliases: existing protection,
        ' residual risk, control class, control type and effectiveness. Each alias is an
        ' independent join, so each text comes from its own row. The effectiveness text is reached
        ' from the control's idEfectividadControl through EfectividadControl (alias ec).
        Dim sql As String = "" & _
        "SELECT DISTINCT e.idEscenario, e.descripcionEscenario,oc.idObjetivo, oc.descripcionObjetivo," & _
        "	perr.valorProteccion,dpe.texto AS proteccionExistente,perr.valorProteccion AS valorProteccionResidual,drr.texto AS riesgoResidual,c.idControl,c.descripcionControl,dcc.texto AS TextoClase,dtc.texto AS TextoTipo, dme.texto AS TextoEfectividad" & _
        " FROM Escenario e, EstudioEscenario ee, EscenarioObjetivoEstudio eoe, EscenarioObjetivo eo, ObjetivoControl oc," & _
        " ProtExistenteRiesgoResidualEmpresa perre,ProtExistenteRiesgoResidual perr, DescripcionModificada dpe,DescripcionModificada drr," & _
        " EstudioAmenazaObjetivo eao," & _
        "	EstudioAmenazaEscenario eae,EstudioEscenarioAmenazaControl eeac, Control c,ClaseControl cc" & _
        ", DescripcionModificada dcc,TipoControl tc,DescripcionModificada dtc, EfectividadControl ec," & _
        " DescripcionModificada dme" & _
        " WHERE ee.idEstudio = @idEstudio AND ee.idEscenario = e.idEscenario AND ee.idEstudioEscenario = eoe.idEstudioEscenario" & _
        " AND eoe.idEscenarioObjetivo = eo.idEscenarioObjetivo" & _
        "	AND e.idEscenario = eo.idEscenario AND eo.idObjetivo = oc.idObjetivo" & _
        " AND eoe.idProteccionEmpresa=perre.idProteccionEmpresa AND perre.idProteccion=perr.idProteccion" & _
        "	AND perre.idDescripcionPE=dpe.idDescripcion AND perre.idDescripcionRR=drr.idDescripcion" & _
        " AND eao.idEscenarioObjetivoEstudio=eoe.idEscenarioObjetivoEstudio AND eao.idEstudioAmenazaEscenario=eae.idEstudioAmenazaEscenario" & _
        " AND eae.idEstudioEscenario= ee.idEstudioEscenario AND eae.idEstudioAmenazaEscenario=eeac.idEstudioAmenazaEscenario" & _
        "	AND eeac.idControl=c.idControl" & _
        " AND cc.idClase = c.idClase AND dcc.idDescripcion = cc.idDescripcion" & _
        "	AND tc.idTipo = c.idTipo" & _
        "	AND dtc.idDescripcion = tc.idDescripcion" & _
        "	AND c.idEfectividadControl= ec.idEfectividadControl AND ec.idDescripcion= dme.idDescripcion" & _
        " ORDER BY  e.idEscenario, oc.idObjetivo, c.idControl	" & _
        ""

        Dim data As New DataSet
        Dim prms() As CmdParameter = {New CmdParameter("@idEstudio", IdEstudio)}
        db.ExecuteQuery(data, sql, CommandType.Text, prms)

        Return data
    End Function

    ''' <summary>
    ''' Returns one row for each scenario-area link (EscenarioArea) of the study, ordered by
    ''' scenario and then area. Each row carries the protection level assigned to that pair and its
    ''' existing-protection and residual-risk texts. There is no DISTINCT or grouping, so each link
    ''' row yields its own output row.
    ''' </summary>
    Public Function ReporteResumenPEyRRAreasAgrupadasPorEscenarios(ByVal IdEstudio As Integer) As System.Data.DataSet _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteResumenPEyRRAreasAgrupadasPorEscenarios

        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' perre.idDescripcionPE and perre.idDescripcionRR both point into DescripcionModificada,
        ' so that table is joined twice (dpe and drr) to fetch both texts on one row.
        Dim sql As String = "" & _
        "SELECT e.idEscenario, e.descripcionEscenario, ao.idArea, ao.nombreArea,perr.valorProteccion," & _
        "	dpe.texto AS proteccionExistente,perr.valorProteccion AS valorProteccionResidual,drr.texto AS riesgoResidual" & _
        "	FROM Escenario e, EstudioEscenario ee, AreaOrganizacional ao, EstudioArea ea," & _
        "	EscenarioArea escar,ProtExistenteRiesgoResidualEmpresa perre,ProtExistenteRiesgoResidual perr," & _
        "	DescripcionModificada dpe,DescripcionModificada drr" & _
        "	WHERE ee.idEstudio = @idEstudio" & _
        "	AND ee.idEscenario = e.idEscenario" & _
        "	AND ee.idEstudioEscenario=escar.idEstudioEscenario" & _
        "	AND escar.idEstudioArea= ea.idEstudioArea" & _
        "	AND ea.idEstudio= ee.idEstudio" & _
        "	AND ea.idArea=ao.idArea" & _
        "	AND escar.idProteccionEmpresa=perre.idProteccionEmpresa" & _
        "	AND perre.idProteccion=perr.idProteccion" & _
        "	AND perre.idDescripcionPE=dpe.idDescripcion" & _
        "	AND perre.idDescripcionRR=drr.idDescripcion" & _
        "	ORDER BY e.idEscenario, ao.idArea"

        Dim data As New DataSet
        Dim prms() As CmdParameter = {New CmdParameter("@idEstudio", IdEstudio)}
        db.ExecuteQuery(data, sql, CommandType.Text, prms)

        Return data
    End Function

    ''' <summary>
    ''' A detail version of the per-area report, with one row for each scenario, area and threat,
    ''' ordered in that sequence. The protection level is the one stored on the threat-scenario row
    ''' (eae.idProteccionEmpresa). A threat appears only when it is selected in the study
    ''' (eam.seleccion = 1) and is linked to the area through EstudioAmenazaArea.
    ''' </summary>
    Public Function ReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle(ByVal IdEstudio As Integer) As System.Data.DataSet _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle

        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' The conditions ea.idEstudio = ee.idEstudio and eam.idestudio = ea.idEstudio tie the
        ' areas, scenarios and threats to the requested study.
        Dim sql As String = "" & _
        "SELECT e.idescenario, e.descripcionEscenario, ao.idArea,ao.nombreArea," & _
        "	a.idAmenaza, a.descripcionAmenaza,perr.valorProteccion,dpe.texto AS proteccionExistente," & _
        "	perr.valorProteccion AS valorProteccionResidual,drr.texto AS riesgoResidual " & _
        "	FROM Escenario e, EstudioEscenario ee, AreaOrganizacional ao, EstudioArea ea," & _
        "	EstudioAmenazaEscenario eae,EstudioAmenaza eam,Amenaza a, EstudioAmenazaArea eaa," & _
        "	ProtExistenteRiesgoResidualEmpresa perre,ProtExistenteRiesgoResidual perr," & _
        "	DescripcionModificada dpe,DescripcionModificada drr" & _
        "	WHERE ee.idEstudio = @idEstudio" & _
        "	AND ee.idEscenario = e.idEscenario" & _
        "	AND ea.idEstudio= ee.idEstudio" & _
        "	AND ea.idArea = ao.idArea" & _
        "	AND ee.idEstudioEscenario = eae.idEstudioEscenario" & _
        "	AND eae.idEstudioAmenaza = eam.idEstudioAmenaza" & _
        "	AND eam.idestudio= ea.idEstudio" & _
        "	AND eam.seleccion= 1" & _
        "	AND eam.idAmenaza= a.idAmenaza" & _
        "	AND eam.idEstudioAmenaza= eaa.idEstudioAmenaza" & _
        "	AND eaa.idEstudioArea= ea.idEstudioArea" & _
        "	AND eae.idProteccionEmpresa=perre.idProteccionEmpresa" & _
        "	AND perre.idProteccion=perr.idProteccion" & _
        "	AND perre.idDescripcionPE=dpe.idDescripcion" & _
        "	AND perre.idDescripcionRR=drr.idDescripcion" & _
        "	ORDER BY e.idEscenario, ao.idArea,a.idAmenaza "



        Dim data As New DataSet
        Dim prms() As CmdParameter = {New CmdParameter("@idEstudio", IdEstudio)}
        db.ExecuteQuery(data, sql, CommandType.Text, prms)

        Return data
    End Function
    ''' <summary>
    ''' Averages the protection level of one scenario across the study's scenario-area links
    ''' (EscenarioArea), which ReporteResumenPEyRRAreasAgrupadasPorEscenarios lists one per row. It
    ''' returns the result as a whole number.
    ''' </summary>
    Public Function ObtenerValorProteccion(ByVal idEstudio As Integer, ByVal idEscenario As Integer) As Integer _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ObtenerValorProteccion

        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' CONVERT(float, ...) makes SQL Server average with decimals instead of integer division,
        ' and ROUND(..., 0) then rounds the result. For example, values 2, 3 and 3 give 2.667,
        ' which becomes 3, whereas an integer AVG would give 2. GROUP BY on the study and the
        ' scenario, both fixed by parameters, leaves at most one row.
        Dim sql As String = "SELECT ROUND(AVG(CONVERT(float,valorProteccion)),0) AS proteccionExistente FROM Escenario e, EstudioEscenario ee, EstudioArea ea, EscenarioArea escar,ProtExistenteRiesgoResidualEmpresa perre,ProtExistenteRiesgoResidual perr WHERE(ee.idEstudio = @idEstudio) AND ee.idEscenario = e.idEscenario AND e.idEscenario = @idEscenario AND ee.idEstudioEscenario=escar.idEstudioEscenario AND escar.idEstudioArea= ea.idEstudioArea AND ea.idEstudio= ee.idEstudio AND escar.idProteccionEmpresa=perre.idProteccionEmpresa AND perre.idProteccion=perr.idProteccion GROUP BY ee.idEstudio,e.idEscenario"

        Dim data As New DataSet
        Dim prms() As CmdParameter = {New CmdParameter("@idEstudio", idEstudio), New CmdParameter("@idEscenario", idEscenario)}
        db.ExecuteQuery(data, sql, CommandType.Text, prms)

        ' Reads the first column of the first row of the first table. The caller must pass a study
        ' and scenario with at least one matching link, because a grouped query with no matches
        ' returns no row to read.
        Return CInt(data.Tables(0).Rows(0).Item(0))

    End Function

    ''' <summary>
    ''' An overload for one area. It averages the protection levels stored on the scenario's
    ''' threat-scenario rows (eae), counting only threats that are selected in the study
    ''' (eam.seleccion = 1) and linked to the given area. These are the rows
    ''' ReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle shows for that scenario and area.
    ''' </summary>
    Public Function ObtenerValorProteccion(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal IdArea As Integer) As Integer _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ObtenerValorProteccion


        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' Grouping by study, scenario and area, all three fixed by parameters, yields at most one
        ' row. The rounding uses the same float average and ROUND as the two-argument overload.
        Dim sql As String = "SELECT ROUND(AVG(CONVERT(float,valorProteccion)),0) AS proteccionExistente FROM Escenario e, EstudioEscenario ee, EstudioArea ea, EstudioAmenazaEscenario eae,EstudioAmenaza eam, EstudioAmenazaArea eaa, ProtExistenteRiesgoResidualEmpresa perre,ProtExistenteRiesgoResidual perr WHERE ee.idEstudio = @idEstudio AND ee.idEscenario = @idEscenario AND ee.idEscenario = e.idEscenario AND ea.idEstudio= ee.idEstudio AND ea.idArea = @idArea AND ee.idEstudioEscenario = eae.idEstudioEscenario AND eae.idEstudioAmenaza = eam.idEstudioAmenaza AND eam.idestudio= ea.idEstudio AND eam.seleccion= 1 AND eam.idEstudioAmenaza= eaa.idEstudioAmenaza AND eaa.idEstudioArea= ea.idEstudioArea AND eae.idProteccionEmpresa=perre.idProteccionEmpresa AND perre.idProteccion=perr.idProteccion GROUP BY ee.idEstudio,ee.idEscenario,ea.idArea"

        Dim data As New DataSet
        Dim prms() As CmdParameter = {New CmdParameter("@idEstudio", idEstudio), New CmdParameter("@idEscenario", idEscenario), New CmdParameter("@idArea", IdArea)}
        db.ExecuteQuery(data, sql, CommandType.Text, prms)

        ' CInt receives a float that ROUND has already made whole, so the conversion keeps the
        ' value; for example, 4.0 becomes 4.
        Return CInt(data.Tables(0).Rows(0).Item(0))

    End Function

    ''' <summary>
    ''' Averages, for one risk category of the study, the protection levels on the threat-scenario
    ''' rows (eae) of every study scenario linked to that category through EscenarioCategoria.
    ''' </summary>
    Public Function ObtenerValorProteccionCategoriaRiesgo(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As Integer _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ObtenerValorProteccionCategoriaRiesgo

        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' Unlike the overloads above, this query has no GROUP BY, so the aggregate always returns
        ' exactly one row, and that row holds NULL when nothing matches. pee.idEmpresa =
        ' cr.idEmpresa keeps only the protection rows of the category's company.
        Dim sql As String = "SELECT ROUND(AVG(CONVERT(float,pe.valorProteccion)),0) AS descripcionPE " & _
                "FROM EstudioCategoria ec, CategoriaRiesgo cr, EstudioEscenario ee, Escenario e, EstudioAmenazaEscenario eae, EscenarioCategoria esc, " & _
                "ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee " & _
                "WHERE ec.idEstudio = @idEstudio " & _
                "AND ec.idCategoriaRiesgo = @idCategoriaRiesgo " & _
                "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                "AND ec.idEstudio = ee.idEstudio " & _
                "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                "AND eae.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                "AND pee.idProteccion = pe.idProteccion " & _
                "AND pee.idEmpresa = cr.idEmpresa " & _
                "AND ee.idEscenario = e.idEscenario " & _
                "AND esc.idEstudioEscenario = ee.idEstudioEscenario " & _
                "AND esc.idEstudioCategoria = ec.idEstudioCategoria"

        Dim data As New DataSet
        Dim prms() As CmdParameter = {New CmdParameter("@idEstudio", idEstudio), New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)}
        db.ExecuteQuery(data, sql, CommandType.Text, prms)

        ' Callers should pass a category that has matching rows, since CInt cannot convert the
        ' NULL that an empty average yields.
        Return CInt(data.Tables(0).Rows(0).Item(0))

    End Function

    ''' <summary>
    ''' Returns one row for each risk category and scenario of the study, carrying the rounded
    ''' average protection level of that scenario's threat-scenario rows. Both output columns carry
    ''' that same average under two names.
    ''' </summary>
    Public Function ReporteResumenPEyRREscenariosAgrupadosPorCategorias(ByVal IdEstudio As Integer) As System.Data.DataSet _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteResumenPEyRREscenariosAgrupadosPorCategorias

        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' dpe and drr are joined but not selected, so they only require that the protection row
        ' has both an existing-protection text and a residual-risk text. GROUP BY collapses the
        ' rows of each category and scenario into one averaged row. With no ORDER BY, the database
        ' decides the row order.
        Dim sql As String = "SELECT cr.idCategoriaRiesgo, cr.descripcionCategoria, e.idEscenario, e.descripcionEscenario, ROUND(AVG(CONVERT(float,pe.valorProteccion)),0) as proteccionExistente, ROUND(AVG(CONVERT(float,pe.valorProteccion)),0) as riesgoResidual " & _
                "FROM EstudioCategoria ec, CategoriaRiesgo cr, EstudioEscenario ee, Escenario e, EstudioAmenazaEscenario eae, EscenarioCategoria esc, " & _
                "ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee, DescripcionModificada drr, DescripcionModificada dpe " & _
                "WHERE ec.idEstudio = @idEstudio " & _
                "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                "AND ec.idEstudio = ee.idEstudio " & _
                "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                "AND eae.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                "AND pee.idProteccion = pe.idProteccion " & _
                "AND pee.idDescripcionRR = drr.idDescripcion " & _
                "AND pee.idDescripcionPE = dpe.idDescripcion " & _
                "AND pee.idEmpresa = cr.idEmpresa " & _
                "AND ee.idEscenario = e.idEscenario " & _
                "AND esc.idEstudioEscenario = ee.idEstudioEscenario " & _
                "AND esc.idEstudioCategoria = ec.idEstudioCategoria " & _
                "GROUP BY cr.idCategoriaRiesgo, cr.descripcionCategoria, e.idEscenario, e.descripcionEscenario"

        Dim data As New DataSet
        Dim prms() As CmdParameter = {New CmdParameter("@idEstudio", IdEstudio)}
        db.ExecuteQuery(data, sql, CommandType.Text, prms)

        Return data
    End Function

    ''' <summary>
    ''' Averages protection levels for one scenario and risk category. The values come from the
    ''' study threats (ea.idProteccionEmpresa) whose threat belongs to that category through
    ''' RiesgoAmenaza and RiesgoAmenazaEstudio. The scenario must also be linked to a study category
    ''' through EscenarioCategoria.
    ''' </summary>
    Public Function ObtenerValorProteccionCategoriaRiesgo(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal IdCategoriaRiesgo As Integer) As Integer _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ObtenerValorProteccionCategoriaRiesgo

        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' Here ec is EscenarioCategoria and ect is EstudioCategoria. The category parameter
        ' filters ra.idCategoriaRiesgo. Like the two-argument overload, the query has no GROUP BY,
        ' so it returns one row whose value is NULL when nothing matches.
        Dim sql As String = "SELECT ROUND(AVG(CONVERT(float,pe.valorProteccion)),0) AS descripcionPE " & _
                "FROM EstudioEscenario ee, Escenario e, EscenarioCategoria ec, EstudioCategoria ect, EstudioAmenaza ea, " & _
                " ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee, " & _
                " RiesgoAmenazaEstudio rae,	RiesgoAmenaza ra, Amenaza a, " & _
                " CategoriaRiesgo cr " & _
                "WHERE ee.idEstudio = @idEstudio " & _
                "AND ee.idEscenario = @idEscenario " & _
                "AND ee.idEstudioEscenario = ec.idEstudioEscenario " & _
                "AND ec.idEstudioCategoria = ect.idEstudioCategoria " & _
                "AND ect.idEstudioCategoria = rae.idEstudioCategoria " & _
                "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
                "AND ra.idAmenaza = a.idAmenaza " & _
                "AND a.idAmenaza = ea.idAmenaza " & _
                "AND ra.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                "AND ra.idCategoriaRiesgo = @idCategoriaRiesgo " & _
                "AND ee.idEstudio = ea.idEstudio " & _
                "AND ea.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                "AND pe.idProteccion = pee.idProteccion " & _
                "AND pee.idEmpresa = ea.idEmpresa "

        Dim data As New DataSet
        Dim prms() As CmdParameter = {New CmdParameter("@idEstudio", idEstudio), New CmdParameter("@idEscenario", idEscenario), New CmdParameter("@idCategoriaRiesgo", IdCategoriaRiesgo)}
        db.ExecuteQuery(data, sql, CommandType.Text, prms)

        ' This is the same single-cell read as the other scalar methods: the ROUND result arrives
        ' as a float and CInt turns it into the returned Integer.
        Return CInt(data.Tables(0).Rows(0).Item(0))

    End Function

    ''' <summary>
    ''' Detail rows for the category report, with one row for each category, scenario and threat,
    ''' ordered in that sequence. The protection value is taken from the study threat
    ''' (ea.idProteccionEmpresa), not from the threat-scenario row.
    ''' </summary>
    Public Function ReporteResumenPEyRREscenariosAgrupadosPorCategoriasDetalle(ByVal IdEstudio As Integer) As System.Data.DataSet _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl.ReporteResumenPEyRREscenariosAgrupadosPorCategoriasDetalle

        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' The PE and RR columns are built as text in the form value, ' - ', description; a value
        ' of 3 with description text T yields '3 - T'. Under SQL Server's default null handling, a
        ' NULL description makes the whole column NULL.
        Dim sql As String = "SELECT cr.idCategoriaRiesgo, cr.descripcionCategoria, e.idEscenario, e.descripcionEscenario, a.idAmenaza, a.descripcionAmenaza, (CONVERT(VARCHAR, pe.valorProteccion)+ ' - ' + dpe.texto) as descripcionPE, (CONVERT(VARCHAR, pe.valorProteccion)+ ' - ' + drr.texto) as descripcionRR " & _
                "FROM EstudioCategoria ec, CategoriaRiesgo cr, EstudioEscenario ee, Escenario e, EstudioAmenazaEscenario eae, EscenarioCategoria esc, " & _
                "ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee, DescripcionModificada drr, DescripcionModificada dpe, EstudioAmenaza ea, " & _
                " Amenaza a WHERE ec.idEstudio = @idEstudio " & _
                "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                "AND ec.idEstudio = ee.idEstudio " & _
                "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                "AND ea.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                "AND pee.idProteccion = pe.idProteccion " & _
                "AND pee.idDescripcionRR = drr.idDescripcion " & _
                "AND pee.idDescripcionPE = dpe.idDescripcion " & _
                "AND pee.idEmpresa = cr.idEmpresa " & _
                "AND ee.idEscenario = e.idEscenario " & _
                "AND esc.idEstudioEscenario = ee.idEstudioEscenario " & _
                "AND esc.idEstudioCategoria = ec.idEstudioCategoria AND eae.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.idAmenaza = a.idAmenaza " & _
                "ORDER BY cr.idCategoriaRiesgo, e.idEscenario, a.idAmenaza  "

        Dim data As New DataSet
        Dim prms() As CmdParameter = {New CmdParameter("@idEstudio", IdEstudio)}
        db.ExecuteQuery(data, sql, CommandType.Text, prms)

        Return data
    End Function

End Class

End Namespace
