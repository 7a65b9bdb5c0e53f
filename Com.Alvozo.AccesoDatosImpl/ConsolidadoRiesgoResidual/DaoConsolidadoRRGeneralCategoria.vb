' Reads a company's consolidated residual-risk figures grouped by risk category, then narrows them
' by study, by threat, by risk level and by loss range, and returns each result as a typed
' dataset. Every method follows the same sequence: get the IDataBase service from
' LocalizadorAccesoDatos, build a fixed SQL text with @-named placeholders, pass the values as a
' CmdParameter array, run the query into an untyped DataSet and merge its first table into the
' typed table it returns. No state is kept between calls, so the methods can be called in any
' order. A caller chains them by passing ids from one result (category, study, threat, level,
' range) into the next call.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConsolidadoRiesgoResidual
Imports Com.Alvozo.LogicaNegocio

Namespace ConsolidadoRiesgoResidual
''' <summary>
''' Has no fields. Each query repeats the same core join from study to selected category,
''' RiesgoAmenazaEstudio, RiesgoAmenaza, threat and study threat. Each also keeps only studies that
''' have a Monitoreo row whose estadoMonitoreo is 3, so the results of different methods stay
''' comparable only while that condition is the same in all of them.
''' </summary>
Public Class DaoConsolidadoRRGeneralCategoria
    Implements IDaoConsolidadoRRGeneralCategoria

    ''' <summary>
    ''' Definido en IDaoConsolidadoRRGeneralCategoria
    ''' </summary>
    Public Function ConsultarConsolidadoRiesgoResidualGeneralPorCategoria(ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsCategoriaRiesgo Implements IDaoConsolidadoRRGeneralCategoria.ConsultarConsolidadoRiesgoResidualGeneralPorCategoria
        ' The service is looked up on every call rather than held in a field, so each query runs
        ' against whatever the locator returns at that moment.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String
        Dim respuesta As DsCategoriaRiesgo
        Dim ds As DataSet
        Dim comando As CmdParameter()

        ' Tables are joined with comma syntax, so every WHERE condition is either a join or a
        ' filter, and dropping one turns part of the join into a cross product. COUNT(DISTINCT)
        ' keeps a threat from being counted twice when several monitoring or category rows match
        ' it. AVG, however, runs over every joined row. CONVERT to Float stops SQL Server from
        ' averaging integers as integers: values 50, 75 and 75 give 66 as an integer average but
        ' 66.666… as a float, which ROUND turns into 66.67.
        sql = "SELECT " & _
                      "emp.idEmpresa, " & _
            "cr.idCategoriaRiesgo, " & _
            "cr.descripcionCategoria, " & _
            "COUNT(DISTINCT ea.idAmenaza) as TotalAmenazas, " & _
            "ROUND(AVG(CONVERT(Float,ecm.proteccionExistenteMonitoreo)),2) as porcentajePE, " & _
            "ROUND(AVG(CONVERT(Float,ecm.riesgoResidualMonitoreo)),2) as porcentajeRR " & _
            "FROM Empresa emp, Estudio e, CategoriaRiesgo cr, " & _
            "EstudioCategoria ec, RiesgoAmenazaEstudio rae, " & _
            "RiesgoAmenaza ra, Amenaza a, EstudioAmenaza ea, " & _
            "Monitoreo m, EstudioCategoriaMonitoreo ecm " & _
            "WHERE emp.idEmpresa = @idEmpresa " & _
            "AND m.estadoMonitoreo = 3 " & _
            "AND emp.idEmpresa = e.idEmpresa " & _
            "AND emp.idEmpresa = ea.idEmpresa " & _
            "AND ea.idAmenaza = a.idAmenaza " & _
            "AND a.idEmpresa = emp.idEmpresa " & _
            "AND ea.idEstudio = e.idEstudio " & _
            "AND ea.seleccion = 1 " & _
            "AND ea.tieneControl = 1 " & _
            "AND ec.idEstudio = e.idEstudio " & _
            "AND ec.idEstudioCategoria = rae.idEstudioCategoria " & _
            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
            "AND ra.idAmenaza = a.idAmenaza " & _
            "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
            "AND ec.seleccionCategoria = 1 " & _
            "AND e.idEstudio = m.idEstudio " & _
            "AND ecm.idEstudioCategoria = ec.idEstudioCategoria " & _
            "GROUP BY emp.idEmpresa, cr.idCategoriaRiesgo, cr.descripcionCategoria"

        ' A new typed dataset is created on each call, so the caller owns the returned object and
        ' can change it without affecting later calls.
        respuesta = New DsCategoriaRiesgo()
        ds = New DataSet()
        ' In Visual Basic the number in the array creation is the upper bound, so (0) makes one
        ' element, which holds the single @idEmpresa parameter.
        comando = New CmdParameter(0) {}

        ' The parameter name must match the placeholder in the SQL text exactly, including the @
        ' sign.
        comando(0) = New CmdParameter("@idEmpresa", idEmpresa)

        ' Only the first result set is used. When no study meets the conditions, the table comes
        ' back empty and the method returns an empty typed table rather than Nothing.
        db.ExecuteQuery(ds, sql, CommandType.Text, comando)
        ' Merge copies the rows by column name into the typed table, so the column aliases in the
        ' SELECT (TotalAmenazas, porcentajePE, porcentajeRR) have to keep matching the typed
        ' table's column names.
        respuesta.TblCategoriaRiesgo.Merge(ds.Tables(0))

        Return respuesta
    End Function

    ''' <summary>
    ''' Definido en IDaoConsolidadoRRGeneralCategoria
    ''' </summary>
    Public Function ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProceso(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer) As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio Implements IDaoConsolidadoRRGeneralCategoria.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProceso
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String
        Dim respuesta As DsRiesgoAmenazaEstudio
        Dim ds As DataSet
        Dim comando As CmdParameter()

        ' Uses the same conditions as the per-category query, but fixes the category and groups by
        ' study. The result is one row per study, with its threat count and its average
        ' existing-protection and residual-risk percentages. For example, a study whose category
        ' monitoring rows hold 40 and 45 gives porcentajeRR 42.5.
        sql = "SELECT " & _
            "emp.idEmpresa, " & _
            "cr.idCategoriaRiesgo, " & _
            "e.idEstudio, " & _
            "e.nombreEstudio, " & _
            "COUNT(DISTINCT ea.idAmenaza) as TotalAmenazas, " & _
            "ROUND(AVG(CONVERT(Float,ecm.proteccionExistenteMonitoreo)),2) as porcentajePE, " & _
            "ROUND(AVG(CONVERT(Float,ecm.riesgoResidualMonitoreo)),2) as porcentajeRR  " & _
            "FROM Empresa emp, Estudio e, Monitoreo m, EstudioAmenaza ea, Amenaza a, CategoriaRiesgo cr, " & _
            "EstudioCategoria ec, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, EstudioCategoriaMonitoreo ecm " & _
            "WHERE emp.idEmpresa = @idEmpresa " & _
            "AND cr.idCategoriaRiesgo = @idCategoriaRiesgo " & _
            "AND m.estadoMonitoreo = 3 " & _
            "AND emp.idEmpresa = e.idEmpresa " & _
            "AND emp.idEmpresa = ea.idEmpresa " & _
            "AND ea.idAmenaza = a.idAmenaza " & _
            "AND a.idEmpresa = emp.idEmpresa " & _
            "AND ea.idEstudio = e.idEstudio " & _
            "AND ea.seleccion = 1 " & _
            "AND ea.tieneControl = 1 " & _
            "AND e.idEstudio = ec.idEstudio " & _
            "AND ec.seleccionCategoria = 1 " & _
            "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
            "AND ec.idEstudioCategoria= rae.idEstudioCategoria " & _
            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
            "AND ra.idAmenaza = a.idAmenaza " & _
            "AND ec.idEstudioCategoria = ecm.idEstudioCategoria " & _
            "AND e.idEstudio = m.idEstudio " & _
            "GROUP BY emp.idEmpresa, cr.idCategoriaRiesgo, e.idEstudio, e.nombreEstudio"

        respuesta = New DsRiesgoAmenazaEstudio()
        ds = New DataSet()
        ' The bound 1 gives two elements, one for each placeholder in the SQL.
        comando = New CmdParameter(1) {}

        comando(0) = New CmdParameter("@idEmpresa", idEmpresa)
        comando(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)

        db.ExecuteQuery(ds, sql, CommandType.Text, comando)
        ' The rows go into TblRiesgoAmenazaEstudio, the typed table that the per-threat query also
        ' fills.
        respuesta.TblRiesgoAmenazaEstudio.Merge(ds.Tables(0))

        Return respuesta
    End Function

    ''' <summary>
    ''' Definido en IDaoConsolidadoRRGeneralCategoria
    ''' </summary>
    Public Function ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProcesoAndAmenaza(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idEstudio As Integer) As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio Implements IDaoConsolidadoRRGeneralCategoria.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProcesoAndAmenaza
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String
        Dim respuesta As DsRiesgoAmenazaEstudio
        Dim ds As DataSet
        Dim comando As CmdParameter()

        ' Has no GROUP BY. The percentages are read straight from the EstudioAmenaza row of each
        ' threat instead of being averaged from EstudioCategoriaMonitoreo, which is not joined
        ' here. DISTINCT collapses the copies that appear when several Monitoreo or
        ' RiesgoAmenazaEstudio rows match the same threat. This gives one row per threat of the
        ' study, provided its values are the same across those copies. ROUND keeps two decimals,
        ' so 33.333 becomes 33.33.
        sql = "SELECT DISTINCT a.idAmenaza, " & _
            "a.descripcionAmenaza, " & _
            "ROUND(CONVERT(Float,ea.proteccionExistenteMonitoreo),2) as porcentajePE, " & _
            "ROUND(CONVERT(Float,ea.riesgoResidualMonitoreo),2) as porcentajeRR " & _
            "FROM Empresa emp, Estudio e, Monitoreo m, EstudioAmenaza ea, Amenaza a, CategoriaRiesgo cr, " & _
            "EstudioCategoria ec, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra " & _
            "WHERE emp.idEmpresa = @idEmpresa " & _
            "AND cr.idCategoriaRiesgo = @idCategoriaRiesgo " & _
            "AND e.idEstudio = @idEstudio " & _
            "AND m.estadoMonitoreo = 3 " & _
            "AND emp.idEmpresa = e.idEmpresa " & _
            "AND emp.idEmpresa = ea.idEmpresa " & _
            "AND ea.idAmenaza = a.idAmenaza " & _
            "AND a.idEmpresa = emp.idEmpresa " & _
            "AND ea.idEstudio = e.idEstudio " & _
            "AND ea.seleccion = 1 " & _
            "AND ea.tieneControl = 1 " & _
            "AND e.idEstudio = ec.idEstudio " & _
            "AND ec.seleccionCategoria = 1 " & _
            "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
            "AND ec.idEstudioCategoria= rae.idEstudioCategoria " & _
            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
            "AND ra.idAmenaza = a.idAmenaza " & _
            "AND ea.idAmenaza = a.idAmenaza " & _
            "AND m.idEstudio = e.idEstudio"

        respuesta = New DsRiesgoAmenazaEstudio()
        ds = New DataSet()
        ' The bound 2 gives three elements: company, category and study.
        comando = New CmdParameter(2) {}

        comando(0) = New CmdParameter("@idEmpresa", idEmpresa)
        comando(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
        comando(2) = New CmdParameter("@idEstudio", idEstudio)

        db.ExecuteQuery(ds, sql, CommandType.Text, comando)
        ' The same typed table is filled here with a different set of columns than the per-study
        ' query uses. With the default Merge, any column the typed table lacks is added to it
        ' rather than dropped.
        respuesta.TblRiesgoAmenazaEstudio.Merge(ds.Tables(0))

        Return respuesta
    End Function

    ''' <summary>
    ''' Definido en IDaoConsolidadoRRGeneralCategoria
    ''' </summary>
    Public Function ConsultarTotalDeAmenazasDeUnEstudioPorIdEmpresaPerfilPorCategoria(ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsRangoPeridaPerfil Implements IDaoConsolidadoRRGeneralCategoria.ConsultarTotalDeAmenazasDeUnEstudioPorIdEmpresaPerfilPorCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String
        Dim respuesta As DsRangoPeridaPerfil
        Dim ds As DataSet
        Dim comando As CmdParameter()

        ' Has the same WHERE conditions and grouping as the first query, but returns only the
        ' threat count, so TotalAmenazas matches that query's count for the same company and
        ' category. EstudioCategoriaMonitoreo is joined even though none of its columns is
        ' selected. As a result, only category-study pairs with at least one monitoring row are
        ' counted.
        sql = "SELECT emp.idEmpresa, " & _
            "cr.idCategoriaRiesgo, " & _
            "cr.descripcionCategoria, " & _
            "COUNT(DISTINCT ea.idAmenaza) as TotalAmenazas " & _
            "FROM CategoriaRiesgo cr, Empresa emp, Estudio e, EstudioCategoria ec, " & _
            "EstudioCategoriaMonitoreo ecm, Monitoreo m, EstudioAmenaza ea, Amenaza a, " & _
            "RiesgoAmenazaEstudio rae, RiesgoAmenaza ra " & _
            "WHERE emp.idEmpresa = @idEmpresa " & _
            "AND m.estadoMonitoreo = 3 " & _
            "AND emp.idEmpresa = e.idEmpresa " & _
            "AND emp.idEmpresa = ea.idEmpresa " & _
            "AND ea.idAmenaza = a.idAmenaza " & _
            "AND a.idEmpresa = emp.idEmpresa " & _
            "AND ea.idEstudio = e.idEstudio " & _
            "AND ea.seleccion = 1 " & _
            "AND ea.tieneControl = 1 " & _
            "AND ec.idEstudio = e.idEstudio " & _
            "AND ec.idEstudioCategoria = rae.idEstudioCategoria " & _
            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
            "AND ra.idAmenaza = a.idAmenaza " & _
            "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
            "AND ec.seleccionCategoria = 1 " & _
            "AND e.idEstudio = m.idEstudio " & _
            "AND ecm.idEstudioCategoria = ec.idEstudioCategoria " & _
            "GROUP BY emp.idEmpresa, cr.idCategoriaRiesgo, cr.descripcionCategoria"

        respuesta = New DsRangoPeridaPerfil()
        ds = New DataSet()
        comando = New CmdParameter(0) {}

        comando(0) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(ds, sql, CommandType.Text, comando)
        ' The count is merged into the range-profile typed table, not the category table used by
        ' the first query.
        respuesta.TblRangoPerdidaPerfil.Merge(ds.Tables(0))

        Return respuesta
    End Function

    ''' <summary>
    ''' Definido en IDaoConsolidadoRRGeneralCategoria
    ''' </summary>
    Public Function ConsultarAmenazasAsociadasACategoria(idCategoriaRiesgo As Integer, idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsRiesgoAmenaza Implements IDaoConsolidadoRRGeneralCategoria.ConsultarAmenazasAsociadasACategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String
        Dim respuesta As DsRiesgoAmenaza
        Dim ds As DataSet
        Dim comando As CmdParameter()

        ' Restricts by company through cr.idEmpresa rather than the Empresa table. It has no
        ' ea.seleccion condition, so study threats are included whatever their seleccion value.
        ' This differs from the counts above, which require seleccion = 1. Only the distinct
        ' threat ids are returned.
        sql = "SELECT DISTINCT ea.idAmenaza " & _
            "FROM EstudioAmenaza ea, EstudioCategoria ec, CategoriaRiesgo cr, " & _
            "Estudio e, Monitoreo m, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, " & _
            "Amenaza a " & _
            "WHERE cr.idCategoriaRiesgo = @idCategoriaRiesgo " & _
            "AND cr.idEmpresa = @idEmpresa " & _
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
            "AND a.idAmenaza = ea.idAmenaza"

        respuesta = New DsRiesgoAmenaza()
        ds = New DataSet()
        comando = New CmdParameter(1) {}

        ' The parameters follow the method's signature, with category before company, unlike most
        ' other methods in this class.
        comando(0) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
        comando(1) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(ds, sql, CommandType.Text, comando)
        respuesta.TblRiesgoAmenaza.Merge(ds.Tables(0))

        Return respuesta
    End Function

    ''' <summary>
    ''' Definido en IDaoConsolidadoRRGeneralCategoria
    ''' </summary>
    Public Function ConsultarNivelRiesgoPorAmenaza(idAmenaza As Integer, idCategoriaRiesgo As Integer, idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsRangoPeridaPerfil Implements IDaoConsolidadoRRGeneralCategoria.ConsultarNivelRiesgoPorAmenaza
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String
        Dim respuesta As DsRangoPeridaPerfil
        Dim ds As DataSet
        Dim comando As CmdParameter()

        ' Finds a threat's risk level through the chain idProteccionEmpresaMonitoreo →
        ' ProtExistenteRiesgoResidualEmpresa → ProtExistenteRiesgoResidual → NivelRiesgo. There is
        ' no DISTINCT, so the same study threat can appear once for each matching Monitoreo or
        ' RiesgoAmenazaEstudio row. Sorting by idNivel ascending puts the smallest level id first.
        sql = "SELECT ea.idEstudioAmenaza, " & _
            "ea.idAmenaza, " & _
            "nr.idNivel, " & _
            "nr.colorNivel " & _
            "From CategoriaRiesgo cr, Estudio e, EstudioCategoria ec, " & _
            "Monitoreo m, EstudioAmenaza ea, Amenaza a, " & _
            "RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, " & _
            "NivelRiesgo nr, ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee " & _
            "WHERE ea.idAmenaza = @idAmenaza " & _
            "AND cr.idCategoriaRiesgo = @idCategoriaRiesgo " & _
            "AND cr.idEmpresa = @idEmpresa " & _
            "AND ea.idEstudio = ec.idEstudio " & _
            "AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa " & _
            "AND pee.idProteccion = pe.idProteccion " & _
            "AND pe.idNivel = nr.idNivel " & _
            "AND ea.idEstudio = e.idEstudio " & _
            "AND e.idEstudio = m.idEstudio " & _
            "AND m.estadoMonitoreo = 3 " & _
            "AND ea.idAmenaza = a.idAmenaza " & _
            "AND a.idAmenaza = ra.idAmenaza " & _
            "AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza " & _
            "AND rae.idEstudioCategoria = ec.idEstudioCategoria " & _
            "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
            "AND ec.seleccionCategoria = 1 " & _
            "AND ea.tieneControl = 1 " & _
            "ORDER BY nr.idNivel ASC"

        respuesta = New DsRangoPeridaPerfil()
        ds = New DataSet()
        ' The bound 2 gives three elements: threat, category and company.
        comando = New CmdParameter(2) {}

        comando(0) = New CmdParameter("@idAmenaza", idAmenaza)
        comando(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
        comando(2) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(ds, sql, CommandType.Text, comando)
        ' A threat with no monitored protection link yields no rows, so a caller reading row 0
        ' must first check that the table has rows.
        respuesta.TblRangoPerdidaPerfil.Merge(ds.Tables(0))

        Return respuesta
    End Function

    ''' <summary>
    ''' Definido en IDaoConsolidadoRRGeneralCategoria
    ''' </summary>
    Public Function ConsultarRangosDePerdidaPorCategoriaAndNivel(idEmpresa As Integer, idCategoriaRiesgo As Integer, idNivel As Integer) As Com.Alvozo.LogicaNegocio.DsRangoPerdidaEstudio Implements IDaoConsolidadoRRGeneralCategoria.ConsultarRangosDePerdidaPorCategoriaAndNivel
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String
        Dim respuesta As DsRangoPerdidaEstudio
        Dim ds As DataSet
        Dim comando As CmdParameter()

        ' Joins each study threat to its risk level through the protection chain and to its loss
        ' range through idRangoDDControles. It keeps only the requested level. DISTINCT leaves one
        ' row per threat and range pair. The sort groups rows by threat and then by ascending
        ' valorInicial: a threat with ranges starting at 1000 and 0 gives two consecutive rows,
        ' with the 0 range first.
        sql = "SELECT DISTINCT " & _
            "a.idAmenaza, " & _
            "rpe.idRango, " & _
            "rpe.valorInicial, " & _
            "rpe.valorFinal, " & _
            "nr.idNivel, " & _
            "nr.colorNivel " & _
            "FROM CategoriaRiesgo cr, Estudio e, EstudioCategoria ec, Monitoreo m, " & _
            "EstudioAmenaza ea, Amenaza a, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, " & _
            "ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee, " & _
            "NivelRiesgo nr, RangoPerdidaEmpresa rpe " & _
            "WHERE ea.idEmpresa = @idEmpresa " & _
            "AND m.estadoMonitoreo = 3 " & _
            "AND cr.idCategoriaRiesgo = @idCategoriaRiesgo " & _
            "AND nr.idNivel = @idNivel " & _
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

        respuesta = New DsRangoPerdidaEstudio()
        ds = New DataSet()
        ' The bound 2 gives three elements: company, category and level.
        comando = New CmdParameter(2) {}

        comando(0) = New CmdParameter("@idEmpresa", idEmpresa)
        comando(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
        comando(2) = New CmdParameter("@idNivel", idNivel)

        db.ExecuteQuery(ds, sql, CommandType.Text, comando)
        ' Rows with the same threat id stay in the order the query produced when merged, which
        ' keeps the ordering by range start.
        respuesta.TblRangoPerdidaEstudio.Merge(ds.Tables(0))

        Return respuesta
    End Function

    ''' <summary>
    ''' Definido en IDaoConsolidadoRRGeneralCategoria
    ''' </summary>
    Public Function ConsultarDatosDeAmenazaPorCategoriaNivelAndRango(ByVal datosConsulta As Com.Alvozo.LogicaNegocio.DsRangoPeridaPerfil) As Com.Alvozo.LogicaNegocio.DsRangoPeridaPerfil Implements IDaoConsolidadoRRGeneralCategoria.ConsultarDatosDeAmenazaPorCategoriaNivelAndRango
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String
        Dim respuesta As DsRangoPeridaPerfil
        Dim ds As DataSet
        Dim comando As CmdParameter()

        ' Uses the same conditions as the range query above, plus a fixed range. It returns each
        ' distinct threat in that category, level and range, with its description.
        sql = "SELECT DISTINCT " & _
            "a.idAmenaza, " & _
            "a.descripcionAmenaza " & _
            "FROM CategoriaRiesgo cr, Estudio e, EstudioCategoria ec, Monitoreo m, " & _
            "EstudioAmenaza ea, Amenaza a, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, " & _
            "ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee, " & _
            "NivelRiesgo nr, RangoPerdidaEmpresa rpe " & _
            "WHERE ea.idEmpresa = @idEmpresa " & _
            "AND m.estadoMonitoreo = 3 " & _
            "AND cr.idCategoriaRiesgo = @idCategoriaRiesgo " & _
            "AND nr.idNivel = @idNivel " & _
            "AND rpe.idRango = @idRango " & _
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

        respuesta = New DsRangoPeridaPerfil()
        ds = New DataSet()
        ' The bound 3 gives four elements, one for each placeholder in the SQL.
        comando = New CmdParameter(3) {}

        ' All four values are read from the first row of the input table only, and any further
        ' rows are ignored. The table must have at least one row. Each of the four fields must
        ' also hold a value, because the typed property getters throw on DBNull.
        comando(0) = New CmdParameter("@idEmpresa", datosConsulta.TblRangoPerdidaPerfil(0).idEmpresa)
        comando(1) = New CmdParameter("@idCategoriaRiesgo", datosConsulta.TblRangoPerdidaPerfil(0).idCategoriaRiesgo)
        comando(2) = New CmdParameter("@idNivel", datosConsulta.TblRangoPerdidaPerfil(0).idNivel)
        comando(3) = New CmdParameter("@idRango", datosConsulta.TblRangoPerdidaPerfil(0).idRango)


        db.ExecuteQuery(ds, sql, CommandType.Text, comando)
        ' The result is merged into a new dataset of the same type as the input, so the input
        ' dataset is left unchanged.
        respuesta.TblRangoPerdidaPerfil.Merge(ds.Tables(0))

        Return respuesta
    End Function
End Class
End Namespace
