' Runs read-only report queries over operational events and risk categories, each one limited to a
' single company through the @idEmpresa parameter. Every method takes the same path: it gets the
' IDataBase from LocalizadorAccesoDatos, builds a fixed SQL text, and fills a new DataSet through
' ExecuteQuery. It then either returns that DataSet or merges its first table into a typed
' DsEventoOperativo or DsCategoriaRiesgo. The methods share no state, so they can be called in any
' order. Summary methods group rows by category and return counts and sums, while the _Detalle
' methods return one row per event. All queries except the category lookup leave out events whose
' inactivo is not NULL.
Imports System
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos

Namespace RERO
''' <summary>
''' Implements IDaoCategoriaRiesgoRERO with one method per report and holds no fields, so one
''' instance can serve any number of calls.
''' </summary>
Public Class DaoCategoriaRiesgoRERO
    Implements IDaoCategoriaRiesgoRERO

    ''' <summary>
    ''' Returns one row per category that has at least one active event for the company. Each row
    ''' holds the event count, the sum of cuantiaMonedaLegal, the earliest start and the latest end,
    ''' ordered by idCategoriaRiesgo.
    ''' </summary>
    Public Function ReporteCantidadCuantiaPorCategoriasRiesgo_Resumen(ByVal IdEmpresa As Integer) As DataSet Implements IDaoCategoriaRiesgoRERO.ReporteCantidadCuantiaPorCategoriasRiesgo_Resumen

        ' The database service is fetched from the locator on each call, so the query runs on
        ' whatever IDataBase the locator hands out at that moment.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim Resultado As DataSet
        Dim prms() As CmdParameter

        ' The comma join with its equality in WHERE acts as an inner join, so a category with no
        ' active events is left out instead of shown with zero. SUM skips NULL amounts, so a
        ' category whose events all lack cuantiaMonedaLegal gets a NULL totalCuantia, not 0.
        ' porcentajeCantidad and porcentajeCuantia are the constant 0.1 on every row; the SQL
        ' computes no share from the counts or sums.
        Dim Sql As String = "SELECT " & _
                                "cr.idCategoriaRiesgo, " & _
                                "cr.descripcionCategoria," & _
                                "COUNT (eo.idEventoOperativo) AS cantidadEventos, " & _
                                "0.1 as porcentajeCantidad, " & _
                                "SUM( eo.cuantiaMonedaLegal) AS totalCuantia , " & _
                                "0.1 as porcentajeCuantia, " & _
                                "MIN(fechaInicio) As inicio, " & _
                                "MAX (fechaFin) AS fin " & _
                            "FROM " & _
                                "CategoriaRiesgo cr, EventoOperativo eo " & _
                            "WHERE(cr.idCategoriaRiesgo = eo.idCategoriaRiesgo) AND " & _
                                "eo.idEmpresa = @idEmpresa AND " & _
                                "eo.inactivo IS NULL " & _
                            "GROUP BY cr.idCategoriaRiesgo, " & _
                                "cr.descripcionCategoria " & _
                            "ORDER BY cr.idCategoriaRiesgo " & _
                        ""

        Resultado = New DataSet

        ' ReDim prms(0) makes a one-slot array, because a VB array bound is the upper index; the
        ' parameter name must match the @idEmpresa marker in the SQL.
        ReDim prms(0)
        prms(0) = New CmdParameter("@idEmpresa", IdEmpresa)

        ' ExecuteQuery fills Resultado, and the method returns the same DataSet object it created.
        db.ExecuteQuery(Resultado, Sql, CommandType.Text, prms)

        Return Resultado

    End Function
    ''' <summary>
    ''' Returns every active event of the company, one row per event, with the names of its
    ''' category, currency, loss type, line, area, office and zone, inside a typed
    ''' DsEventoOperativo.
    ''' </summary>
    Public Function ReporteCantidadCuantiaPorCategoriasRiesgo_Detalle(ByVal IdEmpresa As Integer) As DsEventoOperativo Implements IDaoCategoriaRiesgoRERO.ReporteCantidadCuantiaPorCategoriasRiesgo_Detalle
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim ds As DsEventoOperativo
        Dim Resultado As DataSet
        Dim prms() As CmdParameter

        ' Divisa, TipoPerdida, LineaOperativa and AreaOrganizacional are inner joins, so an event
        ' missing any of those links drops out of the list. Oficina and ZonaGeografica are left
        ' joins, so an event with no office still appears, with NULL nombreOficina,
        ' creadaPorUsuario and nombreZona. Rows are sorted by category only, so events within one
        ' category come in whatever order the database returns.
        Dim Sql As String = "SELECT" & _
                        " CategoriaRiesgo.idCategoriaRiesgo," & _
                        " CategoriaRiesgo.descripcionCategoria," & _
                        " EventoOperativo.idEventoOperativo," & _
                        " EventoOperativo.descripcionEvento," & _
                        " EventoOperativo.detalleEvento," & _
                        " EventoOperativo.fechaInicio," & _
                        " EventoOperativo.fechaFin," & _
                        " EventoOperativo.fechaDescubrimiento," & _
                        " EventoOperativo.fechaContabilizacion," & _
                        " Divisa.nombreDivisa," & _
                        " EventoOperativo.cuantiaMonedaExtranjera," & _
                        " EventoOperativo.cuantiaMonedaLegal," & _
                        " EventoOperativo.cuantiaRecuperada," & _
                        " EventoOperativo.cuantiaRecuperadaPorSeguro," & _
                        " TipoPerdida.descripcionTipo," & _
                        " LineaOperativa.nombreLinea," & _
                        " AreaOrganizacional.nombreArea," & _
                        " EventoOperativo.detalleEvento," & _
                        " Oficina.nombreOficina," & _
                        " Oficina.creadaPorUsuario," & _
                        " ZonaGeografica.nombreZona" & _
                        " FROM CategoriaRiesgo" & _
                        " INNER JOIN EventoOperativo" & _
                        " ON EventoOperativo.idCategoriaRiesgo = CategoriaRiesgo.idCategoriaRiesgo" & _
                        " INNER JOIN Divisa" & _
                        " ON Divisa.idDivisa = EventoOperativo.idDivisa" & _
                        " INNER JOIN TipoPerdida" & _
                        " ON TipoPerdida.idTipoPerdida = EventoOperativo.idTipoPerdida" & _
                        " INNER JOIN LineaOperativa" & _
                        " ON LineaOperativa.idLineaOperativa = EventoOperativo.idLineaOperativa" & _
                        " INNER JOIN Areaorganizacional" & _
                        " ON AreaOrganizacional.idArea = EventoOperativo.idArea" & _
                        " LEFT JOIN Oficina" & _
                        " ON Oficina.idOficina = EventoOperativo.idOficina" & _
                        " LEFT JOIN ZonaGeografica" & _
                        " ON ZonaGeografica.idZona = Oficina.idZona" & _
                        " WHERE EventoOperativo.idEmpresa = @idEmpresa AND" & _
                        " EventoOperativo.inactivo IS NULL ORDER BY CategoriaRiesgo.idCategoriaRiesgo"

        Resultado = New DataSet
        ds = New DsEventoOperativo 'Clase auxiliar, para rellenar el formulario EventoOperativo

        ReDim prms(0)
        prms(0) = New CmdParameter("@idEmpresa", IdEmpresa)

        db.ExecuteQuery(Resultado, Sql, CommandType.Text, prms)


        'Merge de la informacion
        ds.TblEventoOperativo.Merge(Resultado.Tables(0))

        ' Merge copied the rows of Tables(0) into TblEventoOperativo, matching columns by name. A
        ' column alias in the SELECT therefore has to equal the typed column's name for its value
        ' to land there.
        Return ds

    End Function
    ''' <summary>
    ''' Returns, for each category with active events for the company, its provision (0 when NULL),
    ''' the sum of provisionUtilizada over those events, and the saldoProvision stored on the
    ''' category.
    ''' </summary>
    Public Function ReporteUtilizacionDeProvisionPorCategoriaRiesgo(ByVal IdEmpresa As Integer) As DataSet Implements IDaoCategoriaRiesgoRERO.ReporteUtilizacionDeProvisionPorCategoriaRiesgo
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim Resultado As DataSet
        Dim prms() As CmdParameter

        ' cr.provision and cr.saldoProvision are in the GROUP BY so they can appear beside the
        ' SUM; they come from the category row, so each group holds a single value for them. For
        ' example, a category with provision NULL and events using 200 and 300 yields provision 0
        ' and provisionUtilizada 500. This summary has no ORDER BY, so row order is left to the
        ' database.
        Dim Sql As String =
                    "SELECT " & _
                            " cr.idCategoriaRiesgo," & _
                            " cr.descripcionCategoria," & _
                            " isnull(cr.provision,0) provision," & _
                            " 0.1 as porcentajeProvision," & _
                            " SUM( eo.provisionUtilizada) AS provisionUtilizada," & _
                            "0.1 as porcentajeProvisionUtilizada," & _
                            " cr.saldoProvision" & _
                        " FROM" & _
                            " CategoriaRiesgo cr, EventoOperativo eo" & _
                        " WHERE(cr.idCategoriaRiesgo = eo.idCategoriaRiesgo) AND" & _
                            " eo.idEmpresa = @idEmpresa AND" & _
                            " eo.inactivo IS NULL" & _
                        " GROUP BY cr.idCategoriaRiesgo, cr.descripcionCategoria, cr.provision, cr.saldoProvision" & _
                    " "

        Resultado = New DataSet

        ReDim prms(0)
        prms(0) = New CmdParameter("@idEmpresa", IdEmpresa)

        db.ExecuteQuery(Resultado, Sql, CommandType.Text, prms)

        Return Resultado
    End Function
    ''' <summary>
    ''' Same columns and joins as the all-time detail report, further limited to events whose
    ''' fechaInicio falls between FechaDesde and FechaHasta.
    ''' </summary>
    Public Function ReporteCantCuantiaPorCategoriaPorPeriodoTiempo_Detalle(ByVal IdEmpresa As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date) As DsEventoOperativo Implements IDaoCategoriaRiesgoRERO.ReporteCantCuantiaPorCategoriaPorPeriodoTiempo_Detalle

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim ds As DsEventoOperativo
        Dim Resultado As DataSet
        Dim prms() As CmdParameter

        ' BETWEEN includes both bounds, so an event starting exactly at FechaHasta is kept. If
        ' fechaInicio carries a time of day and FechaHasta is passed at midnight, events later on
        ' that last day fall outside. A FechaDesde later than FechaHasta matches nothing and gives
        ' an empty table.
        Dim Sql As String = "SELECT cr.idCategoriaRiesgo, " & _
                                   "cr.descripcionCategoria, " & _
                                   "eo.idEventoOperativo, " & _
                                   "eo.descripcionEvento, " & _
                                   "eo.fechaInicio, " & _
                                   "eo.fechaFin, " & _
                                   "eo.fechaDescubrimiento, " & _
                                   "eo.fechaContabilizacion, " & _
                                   "eo.detalleEvento, " & _
                                   "d.nombreDivisa, " & _
                                   "eo.cuantiaMonedaExtranjera, " & _
                                   "eo.cuantiaMonedaLegal, " & _
                                   "eo.cuantiaRecuperada, " & _
                                   "eo.cuantiaRecuperadaPorSeguro, " & _
                                   "tp.descripcionTipo, " & _
                                   "lo.nombreLinea, " & _
                                   "ao.nombreArea, " & _
                                   "o.nombreOficina, " & _
                                   "o.creadaPorUsuario, " & _
                                   "zg.nombreZona " & _
                               "FROM CategoriaRiesgo cr " & _
                               "INNER JOIN EventoOperativo eo " & _
                                   "ON cr.idCategoriaRiesgo = eo.idCategoriaRiesgo " & _
                               "INNER JOIN Divisa d " & _
                                   "ON eo.idDivisa = d.idDivisa " & _
                               "INNER JOIN TipoPerdida tp " & _
                                   "ON eo.idTipoPerdida = tp.idTipoPerdida " & _
                               "INNER JOIN LineaOperativa lo " & _
                                   "ON eo.idLineaOperativa= lo.idLineaOperativa " & _
                               "INNER JOIN Areaorganizacional ao " & _
                                   "ON eo.idArea = ao.idArea " & _
                               "LEFT JOIN Oficina o " & _
                                   "ON eo.idOficina = o.idOficina " & _
                               "LEFT JOIN ZonaGeografica zg " & _
                                   "ON o.idZona= zg.idZona " & _
                               "WHERE eo.idEmpresa = @idEmpresa AND " & _
                               "eo.inactivo IS NULL AND " & _
                               "eo.fechaInicio BETWEEN @FechaDesde AND @FechaHasta " & _
                               "ORDER BY cr.idCategoriaRiesgo"

        Resultado = New DataSet
        ds = New DsEventoOperativo 'Clase auxiliar, para rellenar el formulario EventoOperativo

        ' Three slots, upper bound 2; each name must match its marker in the SQL text.
        ReDim prms(2)
        prms(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        prms(1) = New CmdParameter("@FechaDesde", FechaDesde)
        prms(2) = New CmdParameter("@FechaHasta", FechaHasta)

        db.ExecuteQuery(Resultado, Sql, CommandType.Text, prms)


        'Merge de la informacion
        ds.TblEventoOperativo.Merge(Resultado.Tables(0))

        Return ds

    End Function
    ''' <summary>
    ''' Returns the per-category count and sum for the same date filter as the period detail report,
    ''' without the start and end columns of the _Resumen query.
    ''' </summary>
    Public Function ReporteCantCuantiaPorCategoriaPorPeriodoTiempo_General(ByVal IdEmpresa As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date) As DataSet Implements IDaoCategoriaRiesgoRERO.ReporteCantCuantiaPorCategoriaPorPeriodoTiempo_General

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim Resultado As DataSet
        Dim prms() As CmdParameter

        ' Only the category join is applied here, so an event lacking a currency, loss type, line
        ' or area still counts in this summary, while the detail report's inner joins leave it
        ' out.
        Dim Sql As String = "SELECT" & _
                       " cr.idCategoriaRiesgo," & _
                       " cr.descripcionCategoria," & _
                       "COUNT (eo.idEventoOperativo) AS cantidadEventos," & _
                       " 0.1 as porcentajeCantidad," & _
                       " SUM( eo.cuantiaMonedaLegal) AS totalCuantia ," & _
                       " 0.1 as porcentajeCuantia" & _
                    " FROM" & _
                       " CategoriaRiesgo cr, EventoOperativo eo" & _
                    " WHERE(cr.idCategoriaRiesgo = eo.idCategoriaRiesgo) AND" & _
                       " eo.idEmpresa = @IdEmpresa AND" & _
                       " eo.inactivo IS NULL AND" & _
                       " eo.fechaInicio BETWEEN @FechaDesde AND @FechaHasta" & _
                    " GROUP BY cr.idCategoriaRiesgo, cr.descripcionCategoria ORDER BY cr.idCategoriaRiesgo"

        Resultado = New DataSet

        ReDim prms(2)
        prms(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        prms(1) = New CmdParameter("@FechaDesde", FechaDesde)
        prms(2) = New CmdParameter("@FechaHasta", FechaHasta)

        db.ExecuteQuery(Resultado, Sql, CommandType.Text, prms)

        Return Resultado

    End Function

    ''' <summary>
    ''' Returns detail rows for active events whose cuantiaMonedaLegal lies in the inclusive range
    ''' from RangoDesde to RangoHasta, merged into a DsEventoOperativo.
    ''' </summary>
    Public Function ReporteCantCuantiaPorCategoriaPorRangoCuantia_Detalle(ByVal IdEmpresa As Integer, ByVal RangoDesde As Decimal, ByVal RangoHasta As Decimal) As DsEventoOperativo Implements IDaoCategoriaRiesgoRERO.ReporteCantCuantiaPorCategoriaPorRangoCuantia_Detalle
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim ds As DsEventoOperativo
        Dim Resultado As DataSet
        Dim prms() As CmdParameter

        ' BETWEEN keeps both bounds. With RangoDesde 1000 and RangoHasta 5000, events of 1000 and
        ' 5000 are listed and one of 5000.01 is not. An event with a NULL cuantiaMonedaLegal never
        ' matches, whatever the bounds.
        Dim Sql As String = "SELECT cr.idCategoriaRiesgo, " & _
                                   "cr.descripcionCategoria, " & _
                                   "eo.idEventoOperativo, " & _
                                   "eo.descripcionEvento, " & _
                                   "eo.fechaInicio, " & _
                                   "eo.fechaFin, " & _
                                   "eo.fechaDescubrimiento, " & _
                                   "eo.fechaContabilizacion, " & _
                                   "eo.detalleEvento, " & _
                                   "d.nombreDivisa, " & _
                                   "eo.cuantiaMonedaExtranjera, " & _
                                   "eo.cuantiaMonedaLegal, " & _
                                   "eo.cuantiaRecuperada, " & _
                                   "eo.cuantiaRecuperadaPorSeguro, " & _
                                   "tp.descripcionTipo, " & _
                                   "lo.nombreLinea, " & _
                                   "ao.nombreArea, " & _
                                   "o.nombreOficina, " & _
                                   "o.creadaPorUsuario, " & _
                                   "zg.nombreZona " & _
                              "FROM CategoriaRiesgo cr " & _
                              "INNER JOIN EventoOperativo eo " & _
                                   "ON eo.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                              "INNER JOIN Divisa d " & _
                                   "ON d.idDivisa = eo.idDivisa " & _
                              "INNER JOIN TipoPerdida tp " & _
                                   "ON tp.idTipoPerdida = eo.idTipoPerdida " & _
                              "INNER JOIN LineaOperativa lo " & _
                                   "ON lo.idLineaOperativa = eo.idLineaOperativa " & _
                              "INNER JOIN AreaOrganizacional ao " & _
                                   "ON ao.idArea = eo.idArea " & _
                              "LEFT JOIN Oficina o " & _
                                   "ON o.idOficina = eo.idOficina " & _
                              "LEFT JOIN ZonaGeografica zg " & _
                                   "ON zg.idZona = o.idZona " & _
                              "WHERE eo.idEmpresa = @idEmpresa AND " & _
                               "eo.inactivo IS NULL AND " & _
                               "eo.cuantiaMonedaLegal BETWEEN @RangoDesde AND @RangoHasta " & _
                              "ORDER BY cr.idCategoriaRiesgo"


        Resultado = New DataSet
        ds = New DsEventoOperativo 'Clase auxiliar, para rellenar el formulario EventoOperativo

        ReDim prms(2)
        prms(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        prms(1) = New CmdParameter("@RangoDesde", RangoDesde)
        prms(2) = New CmdParameter("@RangoHasta", RangoHasta)

        db.ExecuteQuery(Resultado, Sql, CommandType.Text, prms)

        'Merge de la informacion
        ds.TblEventoOperativo.Merge(Resultado.Tables(0))

        Return ds
    End Function
    ''' <summary>
    ''' Returns the per-category count and total for the same amount range. Because the filter is on
    ''' the summed column, each totalCuantia lies between count times RangoDesde and count times
    ''' RangoHasta. For example, 3 events in 1000 to 5000 give a total between 3000 and 15000.
    ''' </summary>
    Public Function ReporteCantCuantiaPorCategoriaPorRangoCuantia_General(ByVal IdEmpresa As Integer, ByVal RangoDesde As Decimal, ByVal RangoHasta As Decimal) As DataSet Implements IDaoCategoriaRiesgoRERO.ReporteCantCuantiaPorCategoriaPorRangoCuantia_General
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim Resultado As DataSet
        Dim prms() As CmdParameter

        Dim Sql As String = "SELECT" & _
                          " cr.idCategoriaRiesgo," & _
                          " cr.descripcionCategoria," & _
                          "COUNT (eo.idEventoOperativo) AS cantidadEventos," & _
                          " 0.1 as porcentajeCantidad," & _
                          " SUM( eo.cuantiaMonedaLegal) AS totalCuantia ," & _
                          " 0.1 as porcentajeCuantia" & _
                       " FROM" & _
                          " CategoriaRiesgo cr, EventoOperativo eo" & _
                       " WHERE(cr.idCategoriaRiesgo = eo.idCategoriaRiesgo) AND" & _
                          " eo.idEmpresa = @IdEmpresa AND" & _
                          " eo.inactivo IS NULL AND" & _
                          " eo.cuantiaMonedaLegal BETWEEN @RangoDesde AND @RangoHasta" & _
                       " GROUP BY cr.idCategoriaRiesgo, cr.descripcionCategoria ORDER BY cr.idCategoriaRiesgo"

        Resultado = New DataSet

        ReDim prms(2)
        prms(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        prms(1) = New CmdParameter("@RangoDesde", RangoDesde)
        prms(2) = New CmdParameter("@RangoHasta", RangoHasta)

        db.ExecuteQuery(Resultado, Sql, CommandType.Text, prms)

        Return Resultado
    End Function
    ''' <summary>
    ''' Lists each category of the company that at least one event points to, once per category, as
    ''' a typed DsCategoriaRiesgo.
    ''' </summary>
    Public Function ConsultarCategoriasAsociadasAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsCategoriaRiesgo Implements IDaoCategoriaRiesgoRERO.ConsultarCategoriasAsociadasAEventosDeEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim ds As DsCategoriaRiesgo
        Dim Resultado As DataSet
        Dim prms() As CmdParameter

        ' DISTINCT collapses the one row per event that the join produces into one row per
        ' category. The company filter applies to cr.idEmpresa, not to the events, and inactivo is
        ' not checked, so a category whose events are all inactive is still listed.
        Dim Sql As String = "SELECT DISTINCT cr.idCategoriaRiesgo, cr.descripcionCategoria FROM " & _
                            "CategoriaRiesgo cr, EventoOperativo eo " & _
                            "WHERE cr.idEmpresa = @idEmpresa AND cr.idCategoriaRiesgo = eo.idCategoriaRiesgo"

        Resultado = New DataSet
        ds = New DsCategoriaRiesgo 'Clase auxiliar, para rellenar el formulario CategoriaRiesgo

        ReDim prms(0)
        prms(0) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(Resultado, Sql, CommandType.Text, prms)

        'Merge de la informacion
        ds.TblCategoriaRiesgo.Merge(Resultado.Tables(0))

        Return ds

    End Function
    ''' <summary>
    ''' Returns the range of fechaDescubrimiento over the company's active events as one row with
    ''' two columns.
    ''' </summary>
    Public Function PeriodoRERO(ByVal IdEmpresa As Integer) As DataSet Implements IDaoCategoriaRiesgoRERO.PeriodoRERO
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim Resultado As DataSet
        Dim prms() As CmdParameter

        ' The two columns have no alias, so callers read them by position: 0 for the earliest
        ' date, 1 for the latest. An aggregate without GROUP BY always returns exactly one row;
        ' when no event matches, both values are NULL, which appears as DBNull in the DataSet.
        Dim Sql As String = "SELECT MIN(fechaDescubrimiento), MAX(fechaDescubrimiento) FROM EventoOperativo eo WHERE eo.idEmpresa = @idEmpresa AND eo.inactivo IS NULL "

        Resultado = New DataSet

        ReDim prms(0)
        prms(0) = New CmdParameter("@idEmpresa", IdEmpresa)

        db.ExecuteQuery(Resultado, Sql, CommandType.Text, prms)

        Return Resultado
    End Function

End Class
End Namespace
