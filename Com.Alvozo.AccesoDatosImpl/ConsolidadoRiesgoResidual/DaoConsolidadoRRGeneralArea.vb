' Reads consolidated protection and residual-risk figures for one company, split by organizational
' area, risk category, threat, risk level and loss range. Every method follows the same path. It
' takes an IDataBase from LocalizadorAccesoDatos and binds the ids as named CmdParameter values to
' a fixed SQL text. It then fills a plain DataSet and merges that DataSet's first table into one
' table of a typed DataSet. No state is shared between calls. The outputs carry the ids the
' narrower methods take (idArea, then idCategoriaRiesgo, then idAmenaza), so a caller can drill
' down step by step, though nothing here enforces that order.
#Region "Directivas"
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConsolidadoRiesgoResidual
Imports Com.Alvozo.LogicaNegocio
Imports System.Data
#End Region

Namespace ConsolidadoRiesgoResidual
    ''' <summary>
    ''' Has no fields, so an instance keeps nothing between calls. Each method obtains its own
    ''' IDataBase, which makes the methods independent of one another and of call order.
    ''' </summary>
    Public Class DaoConsolidadoRRGeneralArea
        Implements IDaoConsolidadoRRGeneralArea

        ''' <summary>
        ''' Returns one row per area of the company, with how many distinct controlled and selected
        ''' threats the area has and the rounded averages of existing protection and residual risk
        ''' taken from the area-level monitoring rows.
        ''' </summary>
        Public Function ConsultarConsolidadoRiesgoResidualGeneralPorArea(ByVal idEmpresa As Integer) As DsAreaOrganizacional Implements IDaoConsolidadoRRGeneralArea.ConsultarConsolidadoRiesgoResidualGeneralPorArea
            ' The database service is looked up on every call rather than kept, so whatever the
            ' locator returns at this moment is what runs the query.
            Dim dat As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The comma joins multiply rows: an area with several monitoring rows and threats
            ' yields one joined row per combination. COUNT(DISTINCT) still counts each threat
            ' once, but AVG runs over every joined row. CONVERT to Float keeps AVG fractional even
            ' if the column holds integers. For example, 40, 55 and 60 average to 51.666…, which
            ' ROUND turns into 51.67, whereas an integer AVG would give 51. Only rows tied to a
            ' monitoring whose estadoMonitoreo is 3 qualify.
            Dim sql As String = "SELECT emp.idEmpresa, ao.idArea, ao.nombreArea, COUNT(DISTINCT ea.idAmenaza) as TotalAmenazas, " & _
                                "ROUND(AVG(CONVERT(Float,eam.proteccionExistenteMonitoreo)),2) as porcentajePE, " & _
                                "ROUND(AVG(CONVERT(Float,eam.riesgoResidualMonitoreo)),2) as porcentajeRR " & _
                                "FROM Empresa emp, Estudio e, AreaOrganizacional ao, EstudioArea eao, EstudioAmenaza ea, " & _
                                "Amenaza a, EstudioAreaMonitoreo eam, Monitoreo m, EstudioAmenazaArea eaa " & _
                                "WHERE emp.idEmpresa = @idEmpresa " & _
                                "AND m.estadoMonitoreo = 3 " & _
                                "AND emp.idEmpresa = e.idEmpresa " & _
                                "AND emp.idEmpresa = ea.idEmpresa " & _
                                "AND ea.idAmenaza = a.idAmenaza " & _
                                "AND a.idEmpresa = emp.idEmpresa " & _
                                "AND ea.idEstudio = e.idEstudio " & _
                                "AND ea.seleccion = 1 " & _
                                "AND ea.tieneControl = 1 " & _
                                "AND eao.idArea = ao.idArea " & _
                                "AND eao.idEstudioArea = eam.idEstudioArea " & _
                                "AND e.idEstudio = m.idEstudio " & _
                                "AND ea.idEstudioAmenaza = eaa.idEstudioAmenaza " & _
                                "AND eaa.idEstudioArea = eao.idEstudioArea " & _
                                "GROUP BY emp.idEmpresa, ao.idArea, ao.nombreArea"
            ' The typed DataSet is what callers receive. The plain DataSet below only receives the
            ' raw query result, so the typed schema never depends on how ExecuteQuery shapes its
            ' tables.
            Dim DsConsulta = New DsAreaOrganizacional()
            Dim Ds = New DataSet
            ' In VB the number in parentheses is the last index, so (0) means one element. Because
            ' an initializer is also given, its item count must equal that bound plus one. Adding
            ' a parameter to the SQL therefore means changing both.
            Dim params As CmdParameter() = New CmdParameter(0) {New CmdParameter("@idEmpresa", idEmpresa)}
            ' Relies on ExecuteQuery adding at least one table. Tables(0) below raises an error if
            ' the DataSet is still empty, while a query that matches nothing just gives an empty
            ' table.
            dat.ExecuteQuery(Ds, sql, CommandType.Text, params)
            ' DataTable.Merge matches columns by name, so the SQL aliases (TotalAmenazas,
            ' porcentajePE, porcentajeRR) must match the typed table's columns. Under the default
            ' schema action, an alias that differs would end up in a newly added column instead of
            ' the typed one.
            DsConsulta.TblAreaOrganizacional.Merge(Ds.Tables(0))
            Return DsConsulta
        End Function

        ''' <summary>
        ''' Narrows the area summary to one area and groups it by risk category. The averages come
        ''' from EstudioCategoriaMonitoreo, the category-level monitoring, instead of the area-level
        ''' table.
        ''' </summary>
        Public Function ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria(ByVal idEmpresa As Integer, ByVal idArea As Integer) As DsRiesgoAmenazaEstudio Implements IDaoConsolidadoRRGeneralArea.ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria
            Dim dat As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Follows the path area → EstudioArea → AreaCategoria → selected EstudioCategoria →
            ' RiesgoAmenazaEstudio → RiesgoAmenaza back to the same threat a. A category therefore
            ' counts a threat only when that threat is linked to it through its risks.
            ' ec.idEstudio = eao.idEstudio keeps the category and the area link in the same study.
            Dim sql As String = "SELECT emp.idEmpresa, cr.idCategoriaRiesgo, cr.descripcionCategoria, COUNT(DISTINCT ea.idAmenaza) as TotalAmenazas, " & _
                                "ROUND(AVG(CONVERT(Float,ecm.proteccionExistenteMonitoreo)),2) as porcentajePE, " & _
                                "ROUND(AVG(CONVERT(Float,ecm.riesgoResidualMonitoreo)),2) as porcentajeRR " & _
                                "FROM Empresa emp, Estudio e, AreaOrganizacional ao, EstudioArea eao, EstudioAmenaza ea, " & _
                                "Amenaza a, EstudioAreaMonitoreo eam, Monitoreo m, EstudioAmenazaArea eaa, AreaCategoria ac, " & _
                                "EstudioCategoria ec, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, CategoriaRiesgo cr, EstudioCategoriaMonitoreo ecm " & _
                                "WHERE emp.idEmpresa = @idEmpresa AND ao.idArea = @idArea " & _
                                "AND m.estadoMonitoreo = 3 " & _
                                "AND emp.idEmpresa = e.idEmpresa " & _
                                "AND emp.idEmpresa = ea.idEmpresa " & _
                                "AND ea.idAmenaza = a.idAmenaza " & _
                                "AND a.idEmpresa = emp.idEmpresa " & _
                                "AND ea.idEstudio = e.idEstudio " & _
                                "AND ea.seleccion = 1 " & _
                                "AND ea.tieneControl = 1 " & _
                                "AND eao.idArea = ao.idArea " & _
                                "AND eao.idEstudioArea = eam.idEstudioArea " & _
                                "AND ea.idEstudioAmenaza = eaa.idEstudioAmenaza " & _
                                "AND eaa.idEstudioArea = eao.idEstudioArea " & _
                                "AND eao.idEstudioArea = ac.idEstudioArea " & _
                                "AND ac.idEstudioCategoria = ec.idEstudioCategoria " & _
                                "AND ec.seleccionCategoria = 1 " & _
                                "AND ec.idEstudioCategoria = rae.idEstudioCategoria " & _
                                "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
                                "AND ra.idAmenaza = a.idAmenaza " & _
                                "AND ec.idEstudioCategoria = ecm.idEstudioCategoria " & _
                                "AND m.idEstudio = e.idEstudio " & _
                                "AND ec.idEstudio = eao.idEstudio " & _
                                "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                                "GROUP BY emp.idEmpresa,  cr.idCategoriaRiesgo, cr.descripcionCategoria"
            Dim DsConsulta = New DsRiesgoAmenazaEstudio()
            Dim Ds = New DataSet
            ' Two parameters, so the bound is 1. Their names must match the @idEmpresa and @idArea
            ' placeholders in the text.
            Dim params As CmdParameter() = New CmdParameter(1) {New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@idArea", idArea)}
            dat.ExecuteQuery(Ds, sql, CommandType.Text, params)
            DsConsulta.TblRiesgoAmenazaEstudio.Merge(Ds.Tables(0))
            Return DsConsulta
        End Function

        ''' <summary>
        ''' Lists the threats behind one area-and-category figure, with the study each came from, so
        ''' the rows line up with the counts the category summary reports.
        ''' </summary>
        Public Function ConsultarAmenazasDeConsolidadoRRPorAreaAndCategoria(ByVal idEmpresa As Integer, ByVal idArea As Integer, ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio Implements IDaoConsolidadoRRGeneralArea.ConsultarAmenazasDeConsolidadoRRPorAreaAndCategoria
            Dim dat As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' There is no DISTINCT and no GROUP BY, so a threat present in several studies, or
            ' repeated by the joins, appears once per joined row. ORDER BY a.idAmenaza places
            ' those repeats next to each other for the caller.
            Dim sql As String = "SELECT  " & _
                                "emp.idEmpresa, e.idEstudio, a.idAmenaza, a.descripcionAmenaza " & _
                                "FROM Empresa emp, Estudio e, AreaOrganizacional ao, EstudioArea eao, EstudioAmenaza ea, " & _
                                "Amenaza a, Monitoreo m, EstudioAmenazaArea eaa, AreaCategoria ac, " & _
                                "EstudioCategoria ec, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, CategoriaRiesgo cr " & _
                                "WHERE emp.idEmpresa = @idEmpresa AND ao.idArea = @idArea AND cr.idCategoriaRiesgo = @idCategoriaRiesgo " & _
                                "AND m.estadoMonitoreo = 3 " & _
                                "AND emp.idEmpresa = e.idEmpresa " & _
                                "AND emp.idEmpresa = ea.idEmpresa " & _
                                "AND ea.idAmenaza = a.idAmenaza " & _
                                "AND a.idEmpresa = emp.idEmpresa " & _
                                "AND ea.idEstudio = e.idEstudio " & _
                                "AND ea.seleccion = 1 " & _
                                "AND ea.tieneControl = 1 " & _
                                "AND eao.idArea = ao.idArea " & _
                                "AND ea.idEstudioAmenaza = eaa.idEstudioAmenaza " & _
                                "AND eaa.idEstudioArea = eao.idEstudioArea " & _
                                "AND eao.idEstudioArea = ac.idEstudioArea " & _
                                "AND ac.idEstudioCategoria = ec.idEstudioCategoria " & _
                                "AND ec.seleccionCategoria = 1 " & _
                                "AND ec.idEstudioCategoria = rae.idEstudioCategoria " & _
                                "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
                                "AND ra.idAmenaza = a.idAmenaza " & _
                                "AND ea.idAmenaza = ra.idAmenaza " & _
                                "AND m.idEstudio = e.idEstudio " & _
                                "AND ec.idEstudio = eao.idEstudio " & _
                                "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                                "ORDER BY a.idAmenaza"
            Dim DsConsulta = New DsRiesgoAmenazaEstudio()
            Dim Ds = New DataSet
            ' Three parameters, so the bound is 2. @idCategoriaRiesgo is the value returned in
            ' cr.idCategoriaRiesgo by the category summary.
            Dim params As CmdParameter() = New CmdParameter(2) {New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@idArea", idArea), New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)}
            dat.ExecuteQuery(Ds, sql, CommandType.Text, params)
            DsConsulta.TblRiesgoAmenazaEstudio.Merge(Ds.Tables(0))
            Return DsConsulta
        End Function

        ''' <summary>
        ''' Returns every controlled study record of one threat for the company that has a monitored
        ''' protection value, sorted with the lowest protection first. Row 0 is therefore the
        ''' smallest porcentajePE, and the table is empty when no study has a value.
        ''' </summary>
        Public Function ConsultarPeorCasoProteccionExistentePorAmenaza(ByVal idEmpresa As Integer, ByVal idAmenaza As Integer) As DsRiesgoAmenazaEstudio Implements IDaoConsolidadoRRGeneralArea.ConsultarPeorCasoProteccionExistentePorAmenaza
            Dim dat As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Unlike the area queries, this one applies no monitoring-state filter and no
            ' seleccion filter. Only porcentajeRR is rounded. porcentajePE is converted but not
            ' rounded, so, for example, 33.333 is passed through unchanged.
            Dim sql As String = "SELECT ea.idEstudioAmenaza, ea.idAmenaza, " & _
                                "CONVERT(Float,ea.proteccionExistenteMonitoreo) as porcentajePE, " & _
                                "ROUND(CONVERT(Float,ea.riesgoResidualMonitoreo),2) as porcentajeRR " & _
                                "FROM EstudioAmenaza ea, Estudio e " & _
                                "WHERE ea.idEmpresa = @idEmpresa AND ea.idAmenaza = @idAmenaza AND ea.tieneControl = 1 " & _
                                "AND e.idEstudio = ea.idEstudio AND ea.proteccionExistenteMonitoreo IS NOT NULL " & _
                                "ORDER BY ea.proteccionExistenteMonitoreo ASC"
            Dim DsConsulta = New DsRiesgoAmenazaEstudio()
            Dim Ds = New DataSet
            Dim params As CmdParameter() = New CmdParameter(1) {New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@idAmenaza", idAmenaza)}
            dat.ExecuteQuery(Ds, sql, CommandType.Text, params)
            DsConsulta.TblRiesgoAmenazaEstudio.Merge(Ds.Tables(0))
            Return DsConsulta
        End Function

        ''' <summary>
        ''' Counts, for each area of the company, the distinct controlled threats that reach the
        ''' area through an EstudioArea whose monitoring row points at a monitoring with
        ''' estadoMonitoreo 3. The result goes into TblRangoPerdidaPerfil.
        ''' </summary>
        Public Function ConsultarTotalDeAmenazasDeUnEstudioPorIdEmpresaPerfilPorArea(ByVal idEmpresa As Integer) As DsRangoPeridaPerfil Implements IDaoConsolidadoRRGeneralArea.ConsultarTotalDeAmenazasDeUnEstudioPorIdEmpresaPerfilPorArea
            Dim dat As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' This count joins EstudioAreaMonitoreo to Monitoreo through idMonitoreo and does not
            ' require seleccion = 1. Its TotalAmenazas can therefore differ from the one returned
            ' by ConsultarConsolidadoRiesgoResidualGeneralPorArea for the same area.
            Dim sql As String = "SELECT " &
                                "emp.idEmpresa, ao.idArea, ao.nombreArea, COUNT(DISTINCT ea.idAmenaza) as TotalAmenazas " &
                                "FROM AreaOrganizacional ao, Empresa emp, Estudio e, EstudioArea eao, " &
                                "EstudioAreaMonitoreo eam, Monitoreo m, EstudioAmenaza ea, EstudioAmenazaArea eaa " &
                                "WHERE emp.idEmpresa = @idEmpresa " &
                                "AND m.estadoMonitoreo = 3 " &
                                "AND emp.idEmpresa = ao.idEmpresa " &
                                "AND e.idEmpresa = ao.idEmpresa " &
                                "AND eao.idEstudio = e.idEstudio " &
                                "AND eao.idArea = ao.idArea " &
                                "AND eao.idEstudioArea = eam.idEstudioArea " &
                                "AND eam.idMonitoreo = m.idMonitoreo " &
                                "AND eao.idEstudioArea = eaa.idEstudioArea " &
                                "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " &
                                "AND ea.tieneControl = 1 " &
                                "GROUP BY emp.idEmpresa, ao.idArea, ao.nombreArea"
            Dim DsConsulta = New DsRangoPeridaPerfil()
            Dim Ds = New DataSet
            Dim params As CmdParameter() = New CmdParameter(0) {New CmdParameter("@idEmpresa", idEmpresa)}
            dat.ExecuteQuery(Ds, sql, CommandType.Text, params)
            DsConsulta.TblRangoPerdidaPerfil.Merge(Ds.Tables(0))
            Return DsConsulta
        End Function

        ''' <summary>
        ''' Returns each controlled threat of one area once, with its description, using the same
        ''' monitoring path as the per-area count above. The number of rows matches that area's
        ''' TotalAmenazas from that query.
        ''' </summary>
        Public Function ConsultarAmenazasAsociadasAArea(ByVal idArea As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaArea Implements IDaoConsolidadoRRGeneralArea.ConsultarAmenazasAsociadasAArea
            Dim dat As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' DISTINCT collapses the repeats that the study and monitoring joins produce, so a
            ' threat monitored in two studies yields one row.
            Dim sql As String = "SELECT DISTINCT " & _
                                "ea.idAmenaza, a.descripcionAmenaza " & _
                                "FROM AreaOrganizacional ao, Empresa emp, Estudio e, EstudioArea eao, " & _
                                "EstudioAreaMonitoreo eam, Monitoreo m, EstudioAmenaza ea, EstudioAmenazaArea eaa, Amenaza a " & _
                                "WHERE emp.idEmpresa = @idEmpresa AND ao.idArea = @idArea " & _
                                "AND m.estadoMonitoreo = 3 " & _
                                "AND emp.idEmpresa = ao.idEmpresa " & _
                                "AND e.idEmpresa = ao.idEmpresa " & _
                                "AND eao.idEstudio = e.idEstudio " & _
                                "AND eao.idArea = ao.idArea " & _
                                "AND eao.idEstudioArea = eam.idEstudioArea " & _
                                "AND eam.idMonitoreo = m.idMonitoreo " & _
                                "AND eao.idEstudioArea = eaa.idEstudioArea " & _
                                "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                                "AND ea.tieneControl = 1 " & _
                                "AND ea.idAmenaza = a.idAmenaza"
            Dim DsConsulta = New DsEstudioAmenazaArea()
            Dim Ds = New DataSet
            Dim params As CmdParameter() = New CmdParameter(1) {New CmdParameter("@idArea", idArea), New CmdParameter("@idEmpresa", idEmpresa)}
            dat.ExecuteQuery(Ds, sql, CommandType.Text, params)
            DsConsulta.TblEstudioAmenazaArea.Merge(Ds.Tables(0))
            Return DsConsulta
        End Function

        ''' <summary>
        ''' For one area and one risk level, returns the loss ranges recorded for each threat. The
        ''' level is reached through the threat's monitored protection
        ''' (ProtExistenteRiesgoResidualEmpresa → ProtExistenteRiesgoResidual → NivelRiesgo), and
        ''' the range through ea.idRangoDDControles.
        ''' </summary>
        Public Function ConsultarRangosDePerdidaPorAreaAndNivel(ByVal idEmpresa As Integer, ByVal idArea As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio Implements IDaoConsolidadoRRGeneralArea.ConsultarRangosDePerdidaPorAreaAndNivel
            Dim dat As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' DISTINCT leaves one row per threat, range and level. Sorting by idAmenaza and then
            ' valorInicial ascending lists each threat's ranges from the lowest starting value
            ' upward.
            Dim sql As String = "SELECT DISTINCT " & _
                                "a.idAmenaza, rpe.idRango, rpe.valorInicial, rpe.valorFinal, nr.idNivel, nr.colorNivel " & _
                                "FROM AreaOrganizacional ao, Empresa emp, Estudio e, EstudioArea eao, " & _
                                "EstudioAreaMonitoreo eam, Monitoreo m, EstudioAmenaza ea, Amenaza a, ProtExistenteRiesgoResidual pe, " & _
                                "EstudioAmenazaArea eaa, ProtExistenteRiesgoResidualEmpresa pee, NivelRiesgo nr, RangoPerdidaEmpresa rpe " & _
                                "WHERE emp.idEmpresa = @idEmpresa " & _
                                "AND m.estadoMonitoreo = 3 " & _
                                "AND ao.idArea = @idArea " & _
                                "AND nr.idNivel = @idNivel " & _
                                "AND emp.idEmpresa = ao.idEmpresa " & _
                                "AND e.idEmpresa = ao.idEmpresa " & _
                                "AND eao.idEstudio = e.idEstudio " & _
                                "AND eao.idArea = ao.idArea " & _
                                "AND eao.idEstudioArea = eam.idEstudioArea " & _
                                "AND e.idEstudio = m.idEstudio " & _
                                "AND eao.idEstudioArea = eaa.idEstudioArea " & _
                                "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                                "AND a.idAmenaza = ea.idAmenaza " & _
                                "AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa " & _
                                "AND pee.idProteccion = pe.idProteccion " & _
                                "AND pe.idNivel = nr.idNivel " & _
                                "AND ea.idRangoDDControles = rpe.idRango " & _
                                "ORDER By a.idAmenaza, rpe.valorInicial asc"
            Dim DsConsulta = New DsRangoPerdidaEstudio()
            Dim Ds = New DataSet
            ' The three values are bound by name to @idEmpresa, @idArea and @idNivel. Each one has
            ' to be present for the query to run.
            Dim params As CmdParameter() = New CmdParameter(2) {
                                                                    New CmdParameter("@idEmpresa", idEmpresa), _
                                                                    New CmdParameter("@idArea", idArea), _
                                                                    New CmdParameter("@idNivel", idNivel)
                                                                 }
            dat.ExecuteQuery(Ds, sql, CommandType.Text, params)
            DsConsulta.TblRangoPerdidaEstudio.Merge(Ds.Tables(0))
            Return DsConsulta
        End Function

        ''' <summary>
        ''' Takes its filter from the first row of datosConsulta.TblRangoPerdidaPerfil and ignores
        ''' any further rows. An empty table makes the row access fail. So does a null typed column,
        ''' because typed DataSet properties raise an exception on DBNull.
        ''' </summary>
        Public Function ConsultarDatosDeAmenazaPorAreaNivelAndRango(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil Implements IDaoConsolidadoRRGeneralArea.ConsultarDatosDeAmenazaPorAreaNivelAndRango
            Dim dat As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Returns each threat once whose monitored protection maps to the given level and
            ' whose idRangoDDControles is the given range. These are the threats behind one range
            ' and level row of ConsultarRangosDePerdidaPorAreaAndNivel.
            Dim sql As String = "SELECT DISTINCT ea.idAmenaza, a.descripcionAmenaza " & _
                                "FROM AreaOrganizacional ao, Empresa emp, Estudio e, EstudioArea eao, EstudioAreaMonitoreo eam, Monitoreo m, " & _
                                "EstudioAmenaza ea, EstudioAmenazaArea eaa, Amenaza a, ProtExistenteRiesgoResidual pe, " & _
                                "ProtExistenteRiesgoResidualEmpresa pee, NivelRiesgo nr, RangoPerdidaEmpresa rpe " & _
                                "WHERE ao.idArea = @idArea AND m.estadoMonitoreo = 3 AND nr.idNivel = @idNivel AND rpe.idRango = @idRango " & _
                                "AND emp.idEmpresa = ao.idEmpresa AND e.idEmpresa = ao.idEmpresa " & _
                                "AND eao.idEstudio = e.idEstudio AND eao.idArea = ao.idArea AND eao.idEstudioArea = eam.idEstudioArea " & _
                                "AND eam.idMonitoreo = m.idMonitoreo " & _
                                "AND eao.idEstudioArea = eaa.idEstudioArea AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.tieneControl = 1 " & _
                                "AND ea.idAmenaza = a.idAmenaza " & _
                                "AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa AND pee.idProteccion = pe.idProteccion " & _
                                "AND pe.idNivel = nr.idNivel AND ea.idRangoDDControles = rpe.idRango"
            Dim DsConsulta = New DsRangoPeridaPerfil()
            Dim Ds = New DataSet
            ' Four values are read from row 0, so the caller must fill idEmpresa, idArea, idNivel
            ' and idRango on that row before calling.
            Dim params As CmdParameter() = New CmdParameter(3) {
                                                                    New CmdParameter("@idEmpresa", datosConsulta.TblRangoPerdidaPerfil(0).idEmpresa), _
                                                                    New CmdParameter("@idArea", datosConsulta.TblRangoPerdidaPerfil(0).idArea), _
                                                                    New CmdParameter("@idNivel", datosConsulta.TblRangoPerdidaPerfil(0).idNivel), _
                                                                    New CmdParameter("@idRango", datosConsulta.TblRangoPerdidaPerfil(0).idRango)
                                                                 }
            dat.ExecuteQuery(Ds, sql, CommandType.Text, params)
            DsConsulta.TblRangoPerdidaPerfil.Merge(Ds.Tables(0))
            Return DsConsulta
        End Function

        ''' <summary>
        ''' Returns, for one threat in one area, the risk level and its colour for each study record
        ''' that reaches the area through EstudioAmenazaArea in a study with a monitoring whose
        ''' estadoMonitoreo is 3.
        ''' </summary>
        Public Function ConsultarNivelRiesgoPorAmenazaAndArea(ByVal idAmenaza As Integer, ByVal idArea As Integer) As DsRangoPeridaPerfil Implements IDaoConsolidadoRRGeneralArea.ConsultarNivelRiesgoPorAmenazaAndArea
            Dim dat As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The company is implied by ea.idEmpresa = ao.idEmpresa rather than passed in. ORDER
            ' BY nr.idNivel ASC makes row 0 the lowest idNivel among the threat's records. No
            ' tieneControl filter applies here, unlike the area queries.
            Dim sql As String = "SELECT ea.idEstudioAmenaza, ea.idAmenaza, nr.idNivel, " & _
                                "nr.colorNivel From EstudioAmenaza ea, NivelRiesgo nr, ProtExistenteRiesgoResidual pe, " & _
                                "ProtExistenteRiesgoResidualEmpresa pee,EstudioArea eao, AreaOrganizacional ao, Estudio e, " & _
                                "Monitoreo m, EstudioAmenazaArea eaa, Amenaza a " & _
                                "WHERE ea.idAmenaza = @idAmenaza AND ao.idArea = @idArea AND " & _
                                "ea.idEmpresa = ao.idEmpresa " & _
                                "AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa " & _
                                "AND pee.idProteccion = pe.idProteccion " & _
                                "AND pe.idNivel = nr.idNivel " & _
                                "AND ea.idEstudio = e.idEstudio AND e.idEstudio = m.idEstudio AND m.estadoMonitoreo = 3 " & _
                                "AND ea.idEstudioAmenaza = eaa.idEstudioAmenaza AND eaa.idEstudioArea = eao.idEstudioArea " & _
                                "AND eao.idArea = ao.idArea " & _
                                "AND ea.idAmenaza = a.idAmenaza " & _
                                "ORDER BY nr.idNivel ASC"
            Dim DsConsulta = New DsRangoPeridaPerfil()
            Dim Ds = New DataSet
            ' Only the threat and area are bound. Both names must match the placeholders, since
            ' the query has no other filter values.
            Dim params As CmdParameter() = New CmdParameter(1) {
                                                                    New CmdParameter("@idAmenaza", idAmenaza), _
                                                                    New CmdParameter("@idArea", idArea)
                                                                 }
            dat.ExecuteQuery(Ds, sql, CommandType.Text, params)
            ' The rows carry idEstudioAmenaza, idAmenaza, idNivel and colorNivel. Through Merge
            ' they fill only the columns of TblRangoPerdidaPerfil with those names.
            DsConsulta.TblRangoPerdidaPerfil.Merge(Ds.Tables(0))
            Return DsConsulta
        End Function
    End Class
End Namespace
