' Reads consolidated residual-risk figures for one macroprocess type, at several levels of detail:
' per risk category, per study within a category, per threat within a study, and by risk level and
' loss range. Every method follows the same steps. It gets the shared IDataBase from
' LocalizadorAccesoDatos, builds a fixed SQL text with named placeholders, binds the values as
' CmdParameter entries and runs ExecuteQuery into a plain DataSet. It then merges the first result
' table into a new typed dataset and returns it. The methods share no state, so they can be called
' in any order. Every query joins tables with comma-separated FROM lists and WHERE equalities, and
' keeps only studies that have a Monitoreo row whose estadoMonitoreo equals 3.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConsolidadoRiesgoResidual
Imports Com.Alvozo.LogicaNegocio
Imports System.Data

Namespace ConsolidadoRiesgoResidual

    ''' <summary>
    ''' Holds no fields, and each call opens its own database service and result objects. Drill-down
    ''' methods that take a typed dataset read their filter values only from its first row, so
    ''' callers must fill that row before calling.
    ''' </summary>
    Public Class DaoConsolidadoRRTipoProcesoCategoria
        Implements IDaoConsolidadoRRTipoProcesoCategoria

        ''' <summary>
        ''' Metodo para consultar el consolidado de riesgo residual por categoria para un tipo de macroproceso
        ''' </summary>
        ''' <param name="idEmpresa">Id de la empresa</param>
        ''' <param name="idTipoMacroproceso">Id del tipo de macroproceso</param>
        ''' <returns>Objeto de negocio con los datos consultados</returns>
        Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria(ByVal idEmpresa As Integer, _
                                                                                      ByVal idTipoMacroproceso As Integer) _
            As DsCategoriaRiesgo Implements IDaoConsolidadoRRTipoProcesoCategoria.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria
            ' Each method fetches the service anew rather than caching it, so whatever
            ' LocalizadorAccesoDatos returns at call time is used.
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String

            ' Groups by company and category, so each returned row is one category. TotalAmenazas
            ' uses COUNT DISTINCT, so extra rows from joins do not inflate it. The two averages,
            ' however, are taken over every joined row. Converting to Float before AVG keeps the
            ' fraction if the column holds integers, and ROUND keeps two decimals: values 40, 55
            ' and 60 average 51.666… and come back as 51.67. A study needs at least one Monitoreo
            ' row in state 3 and one EstudioCategoriaMonitoreo row for the category, or the
            ' category drops out entirely.
            sql = "SELECT emp.idEmpresa, cr.idCategoriaRiesgo, cr.descripcionCategoria, " + _
            "COUNT(DISTINCT ea.idAmenaza) as TotalAmenazas, " + _
            "ROUND(AVG(CONVERT(Float,ecm.proteccionExistenteMonitoreo)),2) as porcentajePE, " + _
            "ROUND(AVG(CONVERT(Float,ecm.riesgoResidualMonitoreo)),2) as porcentajeRR " + _
            "FROM Empresa emp, Estudio e, CategoriaRiesgo cr, EstudioCategoria ec, " + _
            "RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, Amenaza a, EstudioAmenaza ea, Monitoreo m, EstudioCategoriaMonitoreo ecm " + _
            "WHERE emp.idEmpresa = @idEmpresa " + _
            "AND e.idTipoMacroproceso = @idTipoMacroproceso " + _
            "AND m.estadoMonitoreo = 3 " + _
            "AND emp.idEmpresa = e.idEmpresa " + _
            "AND emp.idEmpresa = ea.idEmpresa " + _
            "AND ea.idAmenaza = a.idAmenaza " + _
            "AND a.idEmpresa = emp.idEmpresa " + _
            "AND ea.idEstudio = e.idEstudio " + _
            "AND ea.seleccion = 1 " + _
            "AND ea.tieneControl = 1 " + _
            "AND ec.idEstudio = e.idEstudio " + _
            "AND ec.idEstudioCategoria = rae.idEstudioCategoria " + _
            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " + _
            "AND ra.idAmenaza = a.idAmenaza " + _
            "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " + _
            "AND ec.seleccionCategoria = 1 " + _
            "AND e.idEstudio = m.idEstudio " + _
            "AND ecm.idEstudioCategoria = ec.idEstudioCategoria " + _
            "GROUP BY emp.idEmpresa, cr.idCategoriaRiesgo, cr.descripcionCategoria"

            Dim dsCategoriaRiesgo As DsCategoriaRiesgo
            dsCategoriaRiesgo = New DsCategoriaRiesgo
            Dim ds As New DataSet
            ' Dim parameters(1) sets an upper bound of 1, giving two slots. The names must match
            ' the @ placeholders in the SQL text exactly.
            Dim parameters(1) As CmdParameter: parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parameters(1) = New CmdParameter("@idTipoMacroproceso", idTipoMacroproceso)
            ' Fills ds with the query result. The code only reads Tables(0), so the statement is
            ' expected to return a single result set.
            dataBase.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            ' DataTable.Merge copies the rows, matching columns by name. The SELECT aliases
            ' (idEmpresa, TotalAmenazas, porcentajePE, porcentajeRR…) must match the typed table's
            ' column names, or their values land in extra columns instead of the typed ones.
            dsCategoriaRiesgo.TblCategoriaRiesgo.Merge(ds.Tables(0))
            Return dsCategoriaRiesgo
        End Function
        ''' <summary>
        ''' Second drill-down level: for one category it returns one row per study, with threat
        ''' count and averaged protection and residual percentages.
        ''' </summary>
        Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProceso(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio Implements IDaoConsolidadoRRTipoProcesoCategoria.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProceso
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String

            ' Same joins and aggregation as the per-category query, but with the category fixed by
            ' @idCategoriaRiesgo. The grouping is by study (idEstudio, nombreEstudio), so each row
            ' is one study of that category. As there, the averages run over all joined rows and
            ' are rounded to two decimals.
            sql = "SELECT emp.idEmpresa, cr.idCategoriaRiesgo, e.idEstudio, e.nombreEstudio, " + _
            "COUNT(DISTINCT ea.idAmenaza) as TotalAmenazas, " + _
            "ROUND(AVG(CONVERT(Float,ecm.proteccionExistenteMonitoreo)),2) as porcentajePE, " + _
            "ROUND(AVG(CONVERT(Float,ecm.riesgoResidualMonitoreo)),2) as porcentajeRR  " + _
            "FROM Empresa emp, Estudio e, Monitoreo m, EstudioAmenaza ea, " + _
            "Amenaza a, CategoriaRiesgo cr, EstudioCategoria ec, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, EstudioCategoriaMonitoreo ecm " + _
            "WHERE emp.idEmpresa = @idEmpresa " + _
            "AND cr.idCategoriaRiesgo = @idCategoriaRiesgo " + _
            "AND e.idTipoMacroproceso = @idTipoMacroproceso " + _
            "AND m.estadoMonitoreo = 3 " + _
            "AND emp.idEmpresa = e.idEmpresa " + _
            "AND emp.idEmpresa = ea.idEmpresa " + _
            "AND ea.idAmenaza = a.idAmenaza " + _
            "AND a.idEmpresa = emp.idEmpresa " + _
            "AND ea.idEstudio = e.idEstudio " + _
            "AND ea.seleccion = 1 " + _
            "AND ea.tieneControl = 1 " + _
            "AND e.idEstudio = ec.idEstudio " + _
            "AND ec.seleccionCategoria = 1 " + _
            "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " + _
            "AND ec.idEstudioCategoria= rae.idEstudioCategoria " + _
            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " + _
            "AND ra.idAmenaza = a.idAmenaza " + _
            "AND ec.idEstudioCategoria = ecm.idEstudioCategoria " + _
            "AND e.idEstudio = m.idEstudio " + _
            "GROUP BY emp.idEmpresa, cr.idCategoriaRiesgo, e.idEstudio, e.nombreEstudio"

            Dim dsRiesgoAmenazaEstudio As DsRiesgoAmenazaEstudio
            dsRiesgoAmenazaEstudio = New DsRiesgoAmenazaEstudio
            Dim ds As New DataSet
            ' All three filter values come from row 0 of datosConsulta.TblRiesgoAmenazaEstudio. If
            ' that table is empty, indexing row 0 throws before any query runs, and any rows after
            ' the first are ignored.
            Dim parameters(2) As CmdParameter: parameters(0) = New CmdParameter("@idEmpresa", datosConsulta.TblRiesgoAmenazaEstudio(0).idEmpresa)
            parameters(1) = New CmdParameter("@idCategoriaRiesgo", datosConsulta.TblRiesgoAmenazaEstudio(0).idCategoriaRiesgo)
            parameters(2) = New CmdParameter("@idTipoMacroproceso", datosConsulta.TblRiesgoAmenazaEstudio(0).idTipoMacroproceso)
            dataBase.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio.Merge(ds.Tables(0))
            Return dsRiesgoAmenazaEstudio
        End Function
        ''' <summary>
        ''' Third drill-down level: for one study and category it lists the threats with their own
        ''' protection and residual percentages, without averaging.
        ''' </summary>
        Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProcesoAndAmenaza(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio Implements IDaoConsolidadoRRTipoProcesoCategoria.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProcesoAndAmenaza
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String

            ' There is no GROUP BY or DISTINCT here, so a threat appears once per matching join
            ' combination. A study with two Monitoreo rows in state 3, for example, yields each
            ' threat twice. The values come straight from EstudioAmenaza and are rounded to whole
            ' numbers: 37.6 becomes 38. IsNull turns a missing value into 0, so callers never see
            ' NULL in these two columns.
            sql = "SELECT a.idAmenaza, a.descripcionAmenaza, " + _
            "IsNull(ROUND(CONVERT(Float,ea.proteccionExistenteMonitoreo), 0), 0) AS porcentajePE, " + _
            "IsNull(ROUND(CONVERT(Float,ea.riesgoResidualMonitoreo), 0), 0) AS porcentajeRR " + _
            "FROM Empresa emp, Estudio e, Monitoreo m, EstudioAmenaza ea, " + _
            "Amenaza a, CategoriaRiesgo cr, EstudioCategoria ec, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra " + _
            "WHERE emp.idEmpresa = @idEmpresa " + _
            "AND cr.idCategoriaRiesgo = @idCategoriaRiesgo " + _
            "AND e.idEstudio = @idEstudio " + _
            "AND e.idTipoMacroproceso = @idTipoMacroproceso " + _
            "AND m.estadoMonitoreo = 3 " + _
            "AND emp.idEmpresa = e.idEmpresa " + _
            "AND emp.idEmpresa = ea.idEmpresa " + _
            "AND ea.idAmenaza = a.idAmenaza " + _
            "AND a.idEmpresa = emp.idEmpresa " + _
            "AND ea.idEstudio = e.idEstudio " + _
            "AND ea.seleccion = 1 " + _
            "AND ea.tieneControl = 1 " + _
            "AND e.idEstudio = ec.idEstudio " + _
            "AND ec.seleccionCategoria = 1 " + _
            "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " + _
            "AND ec.idEstudioCategoria= rae.idEstudioCategoria " + _
            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " + _
            "AND ra.idAmenaza = a.idAmenaza " + _
            "AND ea.idAmenaza = a.idAmenaza " + _
            "AND m.idEstudio = e.idEstudio"

            Dim dsRiesgoAmenazaEstudio As DsRiesgoAmenazaEstudio
            dsRiesgoAmenazaEstudio = New DsRiesgoAmenazaEstudio
            Dim ds As New DataSet
            ' Four parameters, all from the first row of the input table, including idEstudio. The
            ' caller must have set every one of these columns on that row.
            Dim parameters(3) As CmdParameter: parameters(0) = New CmdParameter("@idEmpresa", datosConsulta.TblRiesgoAmenazaEstudio(0).idEmpresa)
            parameters(1) = New CmdParameter("@idCategoriaRiesgo", datosConsulta.TblRiesgoAmenazaEstudio(0).idCategoriaRiesgo)
            parameters(2) = New CmdParameter("@idTipoMacroproceso", datosConsulta.TblRiesgoAmenazaEstudio(0).idTipoMacroproceso)
            parameters(3) = New CmdParameter("@idEstudio", datosConsulta.TblRiesgoAmenazaEstudio(0).idEstudio)
            dataBase.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio.Merge(ds.Tables(0))
            Return dsRiesgoAmenazaEstudio
        End Function
        ''' <summary>
        ''' Returns, per category, only the count of distinct threats, using the same filters as the
        ''' per-category consolidated query. The result goes into the TblRangoPerdidaPerfil table
        ''' instead of a category table.
        ''' </summary>
        Public Function ConsultarTotalDeAmenazasDeUnEstudioPorIdEmpresaPerfilPorCategoriaAndTipoProceso(ByVal idEmpresa As Integer, _
                                                                                                ByVal idTipoMacroproceso As Integer) As [LogicaNegocio].DsRangoPeridaPerfil Implements IDaoConsolidadoRRTipoProcesoCategoria.ConsultarTotalDeAmenazasDeUnEstudioPorIdEmpresaPerfilPorCategoriaAndTipoProceso
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String

            ' EstudioCategoriaMonitoreo is joined but none of its columns are selected. A category
            ' still needs at least one matching ecm row to appear, which keeps these counts
            ' consistent with the per-category query above.
            sql = "SELECT emp.idEmpresa, cr.idCategoriaRiesgo, cr.descripcionCategoria, " + _
            "COUNT(DISTINCT ea.idAmenaza) as TotalAmenazas " + _
            "FROM CategoriaRiesgo cr, Empresa emp, Estudio e, EstudioCategoria ec, EstudioCategoriaMonitoreo ecm, Monitoreo m, " + _
            "EstudioAmenaza ea, Amenaza a, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra " + _
            "WHERE emp.idEmpresa = @idEmpresa " + _
            "AND e.idTipoMacroproceso = @idTipoMacroproceso " + _
            "AND m.estadoMonitoreo = 3 " + _
            "AND emp.idEmpresa = e.idEmpresa " + _
            "AND emp.idEmpresa = ea.idEmpresa " + _
            "AND ea.idAmenaza = a.idAmenaza " + _
            "AND a.idEmpresa = emp.idEmpresa " + _
            "AND ea.idEstudio = e.idEstudio " + _
            "AND ea.seleccion = 1 " + _
            "AND ea.tieneControl = 1 " + _
            "AND ec.idEstudio = e.idEstudio " + _
            "AND ec.idEstudioCategoria = rae.idEstudioCategoria " + _
            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " + _
            "AND ra.idAmenaza = a.idAmenaza " + _
            "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " + _
            "AND ec.seleccionCategoria = 1 " + _
            "AND e.idEstudio = m.idEstudio " + _
            "AND ecm.idEstudioCategoria = ec.idEstudioCategoria " + _
            "GROUP BY emp.idEmpresa, cr.idCategoriaRiesgo, cr.descripcionCategoria"

            Dim dsRangoPeridaPerfil As DsRangoPeridaPerfil
            dsRangoPeridaPerfil = New DsRangoPeridaPerfil
            Dim ds As New DataSet
            Dim parameters(1) As CmdParameter: parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parameters(1) = New CmdParameter("@idTipoMacroproceso", idTipoMacroproceso)
            dataBase.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            ' The rows must carry idEmpresa, idCategoriaRiesgo, descripcionCategoria and
            ' TotalAmenazas under those names to fill the typed columns of TblRangoPerdidaPerfil.
            dsRangoPeridaPerfil.TblRangoPerdidaPerfil.Merge(ds.Tables(0))
            Return dsRangoPeridaPerfil
        End Function
        ''' <summary>
        ''' Returns the distinct threat ids linked to one category within a macroprocess type. The
        ''' result fits later per-threat calls such as ConsultarNivelRiesgoPorAmenazaAndTipoProceso.
        ''' </summary>
        Public Function ConsultarAmenazasAsociadasACategoriaPorTipoProceso(ByVal idCategoriaRiesgo As Integer, _
                                                                    ByVal idTipoMacroproceso As Integer) As DsRiesgoAmenaza Implements IDaoConsolidadoRRTipoProcesoCategoria.ConsultarAmenazasAsociadasACategoriaPorTipoProceso
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String

            ' The filter is only by category and macroprocess type, with no company parameter, and
            ' unlike the other queries it does not require ea.seleccion = 1. A threat is kept only
            ' if it has a control (tieneControl = 1) and a non-null idProteccionEmpresaMonitoreo.
            ' That non-null id is the link the level queries below follow to NivelRiesgo. DISTINCT
            ' returns each threat id once, however many studies contain it.
            sql = "SELECT DISTINCT ea.idAmenaza " & _
            "FROM EstudioAmenaza ea, EstudioCategoria ec, CategoriaRiesgo cr, Estudio e, Monitoreo m, " & _
            "RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, Amenaza a " & _
            "WHERE cr.idCategoriaRiesgo = @idCategoriaRiesgo " & _
            "AND e.idTipoMacroproceso = @idTipoMacroproceso " & _
            "AND cr.idCategoriaRiesgo = ec.idCategoriaRiesgo " & _
            "AND ec.idEstudio = ea.idEstudio " & _
            "AND ea.idEstudio = e.idEstudio " & _
            "AND e.idEstudio = m.idEstudio " & _
            "AND m.estadoMonitoreo = 3 " & _
            "AND ea.tieneControl = 1 " & _
            "AND ec.seleccionCategoria = 1 " & _
            "AND ec.idEstudioCategoria = rae.idEstudioCategoria " & _
            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
            "AND ra.idAmenaza = a.idAmenaza " & _
            "AND a.idAmenaza = ea.idAmenaza " & _
            "AND ea.idProteccionEmpresaMonitoreo IS NOT NULL"

            Dim dsRiesgoAmenaza As New DsRiesgoAmenaza
            Dim ds As New DataSet
            Dim parameters(1) As CmdParameter: parameters(0) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
            parameters(1) = New CmdParameter("@idTipoMacroproceso", idTipoMacroproceso)
            dataBase.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            dsRiesgoAmenaza.TblRiesgoAmenaza.Merge(ds.Tables(0))
            Return dsRiesgoAmenaza
        End Function
        ''' <summary>
        ''' For one threat within a macroprocess type, returns one row per matching EstudioAmenaza,
        ''' with the risk level and its color reached through that row's monitored protection.
        ''' </summary>
        Public Function ConsultarNivelRiesgoPorAmenazaAndTipoProceso(ByVal idAmenaza As Integer, _
                                                               ByVal idTipoMacroproceso As Integer) As DsRangoPeridaPerfil Implements IDaoConsolidadoRRTipoProcesoCategoria.ConsultarNivelRiesgoPorAmenazaAndTipoProceso
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String

            ' The level is reached by the chain EstudioAmenaza.idProteccionEmpresaMonitoreo →
            ' ProtExistenteRiesgoResidualEmpresa → ProtExistenteRiesgoResidual → NivelRiesgo. A
            ' study-threat row whose protection id is null or unmatched is left out. ORDER BY
            ' nr.idNivel ASC puts the smallest idNivel first, so with levels 2, 1 and 3 found, row
            ' 0 has idNivel 1.
            sql = "SELECT ea.idEstudioAmenaza, ea.idAmenaza, nr.idNivel, nr.colorNivel " & _
            "From EstudioAmenaza ea, NivelRiesgo nr, ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee, " & _
            "Estudio e, Monitoreo m " & _
            "WHERE ea.idAmenaza = @idAmenaza " & _
            "AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa " & _
            "AND pee.idProteccion = pe.idProteccion " & _
            "AND pe.idNivel = nr.idNivel " & _
            "AND ea.idEstudio = e.idEstudio " & _
            "AND e.idTipoMacroproceso = @idTipoMacroproceso " & _
            "AND e.idEstudio = m.idEstudio " & _
            "AND m.estadoMonitoreo = 3 " & _
            "ORDER BY nr.idNivel ASC"

            Dim dsRangoPeridaPerfil As New DsRangoPeridaPerfil
            Dim ds As New DataSet
            Dim parameters(1) As CmdParameter: parameters(0) = New CmdParameter("@idAmenaza", idAmenaza)
            parameters(1) = New CmdParameter("@idTipoMacroproceso", idTipoMacroproceso)
            dataBase.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            dsRangoPeridaPerfil.TblRangoPerdidaPerfil.Merge(ds.Tables(0))
            Return dsRangoPeridaPerfil
        End Function
        ''' <summary>
        ''' For a company, category, level and macroprocess type, lists each threat with the loss
        ''' range recorded for its controls and the level's color.
        ''' </summary>
        Public Function ConsultarRangosDePerdidaPorCategoriaAndNivelPorTipoProceso(ByVal datosConsulta As DsRangoPerdidaEstudio) As DsRangoPerdidaEstudio Implements IDaoConsolidadoRRTipoProcesoCategoria.ConsultarRangosDePerdidaPorCategoriaAndNivelPorTipoProceso
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String

            ' The range comes from EstudioAmenaza.idRangoDDControles matched to
            ' RangoPerdidaEmpresa.idRango. The level must equal @idNivel through the same
            ' protection chain as the per-threat level query. e.idEmpresa = cr.idEmpresa ties the
            ' category to the study's company. DISTINCT collapses repeats from several studies or
            ' monitorings into one row per threat and range. Rows are sorted by threat and then by
            ' valorInicial, so each threat's ranges run from lowest to highest starting value.
            sql = "SELECT DISTINCT a.idAmenaza, rpe.idRango, rpe.valorInicial, rpe.valorFinal, nr.idNivel, " & _
            "nr.colorNivel " & _
            "FROM CategoriaRiesgo cr, Estudio e, EstudioCategoria ec, Monitoreo m, EstudioAmenaza ea, " & _
            "Amenaza a, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, ProtExistenteRiesgoResidual pe, " & _
            "ProtExistenteRiesgoResidualEmpresa pee, NivelRiesgo nr, RangoPerdidaEmpresa rpe " & _
            "WHERE ea.idEmpresa = @idEmpresa " & _
            "AND m.estadoMonitoreo = 3 " & _
            "AND cr.idCategoriaRiesgo = @idCategoriaRiesgo " & _
            "AND nr.idNivel = @idNivel " & _
            "AND e.idTipoMacroproceso = @idTipoMacroproceso " & _
            "AND ea.idEstudio = ec.idEstudio " & _
            "AND e.idEmpresa = cr.idEmpresa " & _
            "AND ec.idEstudio = e.idEstudio " & _
            "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
            "AND ec.seleccionCategoria = 1 " & _
            "AND e.idEstudio = m.idEstudio " & _
            "AND ec.idEstudioCategoria = rae.idEstudioCategoria " & _
            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
            "AND ra.idAmenaza = a.idAmenaza " & _
            "AND a.idAmenaza = ea.idAmenaza " & _
            "AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa " & _
            "AND pee.idProteccion = pe.idProteccion " & _
            "AND pe.idNivel = nr.idNivel " & _
            "AND ea.idRangoDDControles = rpe.idRango " & _
            "AND ea.tieneControl = 1 " & _
            "ORDER By a.idAmenaza, rpe.valorInicial asc"

            Dim dsRangoPerdidaEstudio As New DsRangoPerdidaEstudio
            Dim ds As New DataSet
            ' Four filters are read from row 0 of TblRangoPerdidaEstudio. An empty input table
            ' throws, and extra rows are ignored.
            Dim parameters(3) As CmdParameter: parameters(0) = New CmdParameter("@idEmpresa", datosConsulta.TblRangoPerdidaEstudio(0).idEmpresa)
            parameters(1) = New CmdParameter("@idCategoriaRiesgo", datosConsulta.TblRangoPerdidaEstudio(0).idCategoriaRiesgo)
            parameters(2) = New CmdParameter("@idNivel", datosConsulta.TblRangoPerdidaEstudio(0).idNivel)
            parameters(3) = New CmdParameter("@idTipoMacroproceso", datosConsulta.TblRangoPerdidaEstudio(0).idTipoMacroproceso)
            dataBase.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            dsRangoPerdidaEstudio.TblRangoPerdidaEstudio.Merge(ds.Tables(0))
            Return dsRangoPerdidaEstudio
        End Function
        ''' <summary>
        ''' Last drill-down: returns the distinct threats (id and description) that match a company,
        ''' category, level and one specific loss range.
        ''' </summary>
        Public Function ConsultarDatosDeAmenazaPorCategoriaNivelAndRangoPorTipoProceso(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil Implements IDaoConsolidadoRRTipoProcesoCategoria.ConsultarDatosDeAmenazaPorCategoriaNivelAndRangoPorTipoProceso
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String

            ' Same joins and filters as the range query above, plus rpe.idRango = @idRango. A
            ' threat is listed only if its idRangoDDControles equals that range and its monitored
            ' protection maps to the requested level. DISTINCT with only idAmenaza and
            ' descripcionAmenaza yields each threat once.
            sql = "SELECT DISTINCT a.idAmenaza, a.descripcionAmenaza " & _
            "FROM CategoriaRiesgo cr, Estudio e, EstudioCategoria ec, Monitoreo m, EstudioAmenaza ea, " & _
            "Amenaza a, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, ProtExistenteRiesgoResidual pe, " & _
            "ProtExistenteRiesgoResidualEmpresa pee, NivelRiesgo nr, RangoPerdidaEmpresa rpe " & _
            "WHERE ea.idEmpresa = @idEmpresa " & _
            "AND m.estadoMonitoreo = 3 " & _
            "AND cr.idCategoriaRiesgo = @idCategoriaRiesgo " & _
            "AND nr.idNivel = @idNivel " & _
            "AND rpe.idRango = @idRango " & _
            "AND e.idTipoMacroproceso = @idTipoMacroproceso " & _
            "AND ea.idEstudio = ec.idEstudio " & _
            "AND e.idEmpresa = cr.idEmpresa " & _
            "AND ec.idEstudio = e.idEstudio " & _
            "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
            "AND ec.seleccionCategoria = 1 " & _
            "AND e.idEstudio = m.idEstudio " & _
            "AND ec.idEstudioCategoria = rae.idEstudioCategoria " & _
            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
            "AND ra.idAmenaza = a.idAmenaza " & _
            "AND a.idAmenaza = ea.idAmenaza " & _
            "AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa " & _
            "AND pee.idProteccion = pe.idProteccion " & _
            "AND pe.idNivel = nr.idNivel " & _
            "AND ea.idRangoDDControles = rpe.idRango " & _
            "AND ea.tieneControl = 1"

            Dim dsRangoPeridaPerfil As New DsRangoPeridaPerfil
            Dim ds As New DataSet
            ' Five parameters are taken from the first row of TblRangoPerdidaPerfil. That row must
            ' have idRango and idNivel set as well as the company, category and macroprocess type.
            Dim parameters(4) As CmdParameter: parameters(0) = New CmdParameter("@idEmpresa", datosConsulta.TblRangoPerdidaPerfil(0).idEmpresa)
            parameters(1) = New CmdParameter("@idCategoriaRiesgo", datosConsulta.TblRangoPerdidaPerfil(0).idCategoriaRiesgo)
            parameters(2) = New CmdParameter("@idNivel", datosConsulta.TblRangoPerdidaPerfil(0).idNivel)
            parameters(3) = New CmdParameter("@idRango", datosConsulta.TblRangoPerdidaPerfil(0).idRango)
            parameters(4) = New CmdParameter("@idTipoMacroproceso", datosConsulta.TblRangoPerdidaPerfil(0).idTipoMacroproceso)
            dataBase.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            ' Only idAmenaza and descripcionAmenaza are returned, so other columns of the typed
            ' TblRangoPerdidaPerfil rows stay empty after the merge.
            dsRangoPeridaPerfil.TblRangoPerdidaPerfil.Merge(ds.Tables(0))
            Return dsRangoPeridaPerfil
        End Function
    End Class
End Namespace
