' Builds reports on operational events for one company, grouped either by organizational area or
' by geographic zone. Each grouping has a summary form, with event counts and legal-currency
' totals per group, and a detail form, with one row per event and its lookup values. Every method
' follows the same path: it resolves an IDataBase through LocalizadorAccesoDatos, runs one
' parameterized text query, and hands back the filled result. Summary and general methods return
' the untyped DataSet as filled, while detail methods copy the first result table into
' TblEventoOperativo of a new DsEventoOperativo. The class keeps no fields, so calls are
' independent and need no order, and every query filters on the company id and on eo.inactivo IS
' NULL.
Imports System.Data.SqlClient
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio


Namespace RERO
''' <summary>
''' Each public function implements a member of IDaoAreaOrganizacionalRERO, so a new report needs
''' both the interface member and the Implements clause here.
''' </summary>
Public Class DaoAreaOrganizacionalRERO
    Implements Com.Alvozo.AccesoDatos.IDaoAreaOrganizacionalRERO
#Region "Reporte ReporteCantidadCuantiaPorAreaOrganizacional"
    ''' <summary>
    ''' Returns one row per area that has at least one matching event, with cantidadEventos as the
    ''' COUNT of event ids and totalCuantia as the SUM of cuantiaMonedaLegal. An area with no active
    ''' events for the company gets no row at all rather than a zero row, because the join is an
    ''' inner one.
    ''' </summary>
    Public Function ReporteCantidadCuantiaPorAreaOrganizacional_Resumen(ByVal IdEmpresa As System.Int32) As System.Data.DataSet Implements AccesoDatos.IDaoAreaOrganizacionalRERO.ReporteCantidadCuantiaPorAreaOrganizacional_Resumen

        ' The database service is looked up again on every call instead of being kept in a field.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Both percentage columns are the literal 0.1 on every row, so this query computes no
        ' share and a real percentage can only come from cantidadEventos and totalCuantia. For
        ' example, areas with 3 events and 1 event both get porcentajeCantidad 0.1, not 0.75 and
        ' 0.25. SUM skips NULL amounts and yields NULL when every amount in a group is NULL. An
        ' event is left out when inactivo holds any non-null value.
        Dim sql As String = "SELECT ao.idArea, ao.nombreArea,COUNT (eo.idEventoOperativo) AS cantidadEventos, 0.1 as porcentajeCantidad, SUM( eo.cuantiaMonedaLegal) AS totalCuantia , 0.1 as porcentajeCuantia" & _
                      " FROM AreaOrganizacional ao, EventoOperativo eo " & _
                      " WHERE(ao.idArea = eo.idArea) AND eo.idEmpresa = @idEmpresa AND eo.inactivo IS NULL GROUP BY  ao.idArea, ao.nombreArea ORDER BY ao.idArea"

        Dim ds As New DataSet
        ' In Visual Basic p(0) declares a one-element array, and its name must match the
        ' @idEmpresa marker in the SQL text.
        Dim p(0) As CmdParameter
        p(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        ' ds is returned exactly as the query filled it, with no copy into a typed dataset, so
        ' callers read columns by the SQL aliases.
        db.ExecuteQuery(ds, sql, CommandType.Text, p)
        Return ds
    End Function

    ''' <summary>
    ''' Returns one row per active event of the company, with its area, office, zone, currency,
    ''' line, risk category and loss type. The inner joins drop any event whose category, currency,
    ''' loss type, line or area has no match. The row count for an area here can therefore be lower
    ''' than that area's cantidadEventos in the summary.
    ''' </summary>
    Public Function ReporteCantidadCuantiaPorAreaOrganizacional_Detalle(ByVal IdEmpresa As System.Int32) As LogicaNegocio.DsEventoOperativo Implements AccesoDatos.IDaoAreaOrganizacionalRERO.ReporteCantidadCuantiaPorAreaOrganizacional_Detalle

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Oficina and ZonaGeografica are left-joined, so an event without an office still appears,
        ' with null office and zone columns. Sorting by area and then office keeps the rows in the
        ' same area order as the summary query.
        Dim sql As String = "SELECT ao.idArea, ao.nombreArea, o.idOficina, o.nombreOficina, o.creadaPorUsuario, zg.nombreZona, eo.idEventoOperativo, eo.descripcionEvento, " & _
                            "eo.fechaInicio, eo.fechaFin, eo.fechaDescubrimiento, eo.fechaContabilizacion, eo.detalleEvento, " & _
                            "d.nombreDivisa, eo.cuantiaMonedaExtranjera, eo.cuantiaMonedaLegal, eo.cuantiaRecuperada, " & _
                            "eo.cuantiaRecuperadaPorSeguro,lo.nombreLinea,cr.descripcionCategoria ,tp.idTipoPerdida, tp.descripcionTipo " & _
                            "FROM CategoriaRiesgo cr INNER JOIN EventoOperativo eo ON cr.idCategoriaRiesgo = eo.idCategoriaRiesgo " & _
                            "INNER JOIN Divisa d ON eo.idDivisa = d.idDivisa " & _
                            "INNER JOIN TipoPerdida tp ON eo.idTipoPerdida = tp.idTipoPerdida " & _
                            "INNER JOIN LineaOperativa lo ON eo.idLineaOperativa= lo.idLineaOperativa " & _
                            "INNER JOIN Areaorganizacional ao ON eo.idArea = ao.idArea " & _
                            "LEFT JOIN Oficina o ON eo.idOficina = o.idOficina " & _
                            "LEFT JOIN ZonaGeografica zg ON o.idZona= zg.idZona " & _
                            "WHERE eo.idEmpresa = @idEmpresa AND eo.inactivo IS NULL " & _
                            "ORDER BY ao.idArea, o.idOficina"

        Dim ds As New DataSet
        ' The typed dataset gives callers named columns on TblEventoOperativo, and ds only holds
        ' the raw result on the way.
        Dim ds_tab As New LogicaNegocio.DsEventoOperativo
        Dim p(0) As CmdParameter
        p(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        db.ExecuteQuery(ds, sql, CommandType.Text, p)
        ' DataTable.Merge matches columns by name, so the SELECT column order may differ between
        ' methods. A renamed or misspelled alias, however, is added as an extra column instead of
        ' filling the typed one. Tables(0) must exist after ExecuteQuery, or the indexer throws.
        ds_tab.TblEventoOperativo.Merge(ds.Tables(0))
        Return ds_tab
    End Function
#End Region

#Region "Reporte ReporteCantidadCuantiaPorZonaGeografica"
    ''' <summary>
    ''' Events reach a zone only through their office. An event with no office, or whose office has
    ''' no zone match, is therefore missing from this summary, even though the zone detail lists it
    ''' with a null zone.
    ''' </summary>
    Public Function ReporteCantidadCuantiaPorZonaGeografica_Resumen(ByVal IdEmpresa As System.Int32) As System.Data.DataSet Implements AccesoDatos.IDaoAreaOrganizacionalRERO.ReporteCantidadCuantiaPorZonaGeografica_Resumen

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The percentage columns hold the same constant 0.1, and NULL amounts are handled as in
        ' the area summary. The three-table comma join behaves as inner joins.
        Dim sql As String = "SELECT zg.idZona, zg.nombreZona,COUNT (eo.idEventoOperativo) AS cantidadEventos, 0.1 as porcentajeCantidad, SUM( eo.cuantiaMonedaLegal) AS totalCuantia , 0.1 as porcentajeCuantia" & _
                      " FROM ZonaGeografica zg, Oficina o, EventoOperativo eo " & _
                      " WHERE(o.idOficina = eo.idOficina) AND o.idZona = zg.idZona AND eo.idEmpresa = @idEmpresa AND eo.inactivo IS NULL GROUP BY  zg.idZona, zg.nombreZona ORDER BY zg.idZona"

        Dim ds As New DataSet
        Dim p(0) As CmdParameter
        p(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        db.ExecuteQuery(ds, sql, CommandType.Text, p)
        Return ds
    End Function

    ''' <summary>
    ''' Uses the same joins and filters as the area detail, but the zone columns come first and the
    ''' area and office names come last.
    ''' </summary>
    Public Function ReporteCantidadCuantiaPorZonaGeografica_Detalle(ByVal IdEmpresa As System.Int32) As LogicaNegocio.DsEventoOperativo Implements AccesoDatos.IDaoAreaOrganizacionalRERO.ReporteCantidadCuantiaPorZonaGeografica_Detalle

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Only zg.idZona orders the rows, so events within one zone come back in no guaranteed
        ' order. Events without an office have a null idZona and sort together at one end of the
        ' result.
        Dim sql As String = "SELECT  zg.idZona, zg.nombreZona , eo.idEventoOperativo, eo.descripcionEvento, " & _
                            "eo.fechaInicio, eo.fechaFin, eo.fechaDescubrimiento, eo.fechaContabilizacion, eo.detalleEvento, " & _
                            "d.nombreDivisa, eo.cuantiaMonedaExtranjera, eo.cuantiaMonedaLegal, eo.cuantiaRecuperada, " & _
                            "eo.cuantiaRecuperadaPorSeguro,lo.nombreLinea,cr.descripcionCategoria ,tp.idTipoPerdida, tp.descripcionTipo, ao.nombreArea, o.nombreOficina, o.creadaPorUsuario " & _
                            "FROM CategoriaRiesgo cr INNER JOIN EventoOperativo eo ON cr.idCategoriaRiesgo = eo.idCategoriaRiesgo " & _
                            "INNER JOIN Divisa d ON eo.idDivisa = d.idDivisa " & _
                            "INNER JOIN TipoPerdida tp ON eo.idTipoPerdida = tp.idTipoPerdida " & _
                            "INNER JOIN LineaOperativa lo ON eo.idLineaOperativa= lo.idLineaOperativa " & _
                            "INNER JOIN Areaorganizacional ao ON eo.idArea = ao.idArea " & _
                            "LEFT JOIN Oficina o ON eo.idOficina = o.idOficina " & _
                            "LEFT JOIN ZonaGeografica zg ON o.idZona= zg.idZona " & _
                            "WHERE eo.idEmpresa = @idEmpresa AND eo.inactivo IS NULL " & _
                            "ORDER BY zg.idZona"

        Dim ds As New DataSet
        Dim ds_tab As New LogicaNegocio.DsEventoOperativo
        Dim p(0) As CmdParameter
        p(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        db.ExecuteQuery(ds, sql, CommandType.Text, p)
        ' Columns of TblEventoOperativo that this query does not select, such as idArea and
        ' idOficina if the typed table defines them, stay DBNull in every merged row.
        ds_tab.TblEventoOperativo.Merge(ds.Tables(0))
        Return ds_tab
    End Function
#End Region

#Region "Reporte ReporteCantidadCuantiaPorAreaOrganizacional PorPeriodoTiempo"
    ''' <summary>
    ''' Restricts the area detail to events whose fechaInicio lies between FechaDesde and
    ''' FechaHasta, with both ends included. If FechaDesde is later than FechaHasta, BETWEEN matches
    ''' nothing and the returned table is empty.
    ''' </summary>
    Public Function ReporteCantCuantiaPorAreaOrganizacionalPorPeriodoTiempo_Detalle(ByVal IdEmpresa As System.Int32, ByVal FechaDesde As DateTime, ByVal FechaHasta As DateTime) As LogicaNegocio.DsEventoOperativo Implements AccesoDatos.IDaoAreaOrganizacionalRERO.ReporteCantCuantiaPorAreaOrganizacionalPorPeriodoTiempo_Detalle

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' If fechaInicio carries a time of day, passing FechaHasta at midnight of the last day
        ' leaves out events that started later that same day.
        Dim sql As String = "SELECT ao.idArea, ao.nombreArea, o.idOficina, o.nombreOficina, o.creadaPorUsuario, zg.nombreZona, eo.idEventoOperativo, eo.descripcionEvento, " & _
                            "eo.fechaInicio, eo.fechaFin, eo.detalleEvento, eo.fechaDescubrimiento, eo.fechaContabilizacion, " & _
                            "d.nombreDivisa, eo.cuantiaMonedaExtranjera, eo.cuantiaMonedaLegal, eo.cuantiaRecuperada, " & _
                            "eo.cuantiaRecuperadaPorSeguro,lo.nombreLinea, cr.descripcionCategoria, tp.idTipoPerdida, tp.descripcionTipo " & _
                            "FROM CategoriaRiesgo cr INNER JOIN EventoOperativo eo ON cr.idCategoriaRiesgo = eo.idCategoriaRiesgo " & _
                            "INNER JOIN Divisa d ON eo.idDivisa = d.idDivisa " & _
                            "INNER JOIN TipoPerdida tp ON eo.idTipoPerdida = tp.idTipoPerdida " & _
                            "INNER JOIN LineaOperativa lo ON eo.idLineaOperativa= lo.idLineaOperativa " & _
                            "INNER JOIN Areaorganizacional ao ON eo.idArea = ao.idArea " & _
                            "LEFT JOIN Oficina o ON eo.idOficina = o.idOficina " & _
                            "LEFT JOIN ZonaGeografica zg ON o.idZona= zg.idZona " & _
                            "WHERE eo.idEmpresa = @idEmpresa AND eo.inactivo IS NULL AND eo.fechaInicio BETWEEN @FechaDesde AND @FechaHasta " & _
                            "ORDER BY ao.idArea, o.idOficina"

        Dim ds As New DataSet
        Dim ds_tab As New LogicaNegocio.DsEventoOperativo
        ' p(2) holds three parameters, and their names must match the @FechaDesde and @FechaHasta
        ' markers exactly as they appear in the SQL.
        Dim p(2) As CmdParameter
        p(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        p(1) = New CmdParameter("@FechaDesde", FechaDesde)
        p(2) = New CmdParameter("@FechaHasta", FechaHasta)
        db.ExecuteQuery(ds, sql, CommandType.Text, p)
        ds_tab.TblEventoOperativo.Merge(ds.Tables(0))
        Return ds_tab
    End Function

#End Region

#Region "Reporte ReporteCantidadCuantiaPorAreaOrganizacional PorRangoCuantia"
    ''' <summary>
    ''' Restricts the area detail to events whose cuantiaMonedaLegal lies between RangoDesde and
    ''' RangoHasta, with both ends included. For example, with bounds of 100 and 500, events of 100
    ''' and 500 are both returned but 500.01 is not. An event with a NULL legal amount never
    ''' satisfies BETWEEN and is left out.
    ''' </summary>
    Public Function ReporteCantCuantiaPorAreaOrganizacionalPorRangoCuantia_Detalle(ByVal IdEmpresa As System.Int32, ByVal RangoDesde As System.Decimal, ByVal RangoHasta As System.Decimal) As LogicaNegocio.DsEventoOperativo Implements AccesoDatos.IDaoAreaOrganizacionalRERO.ReporteCantCuantiaPorAreaOrganizacionalPorRangoCuantia_Detalle

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' detalleEvento sits in a different position here than in the other detail queries, but
        ' because the merge works by name the typed table still receives it.
        Dim sql As String = "SELECT ao.idArea, ao.nombreArea, o.idOficina, o.nombreOficina, o.creadaPorUsuario, zg.nombreZona, eo.idEventoOperativo, eo.detalleEvento, eo.descripcionEvento, " & _
                            "eo.fechaInicio, eo.fechaFin, eo.fechaDescubrimiento, eo.fechaContabilizacion, " & _
                            "d.nombreDivisa, eo.cuantiaMonedaExtranjera, eo.cuantiaMonedaLegal, eo.cuantiaRecuperada, " & _
                            "eo.cuantiaRecuperadaPorSeguro,lo.nombreLinea, cr.descripcionCategoria, tp.idTipoPerdida, tp.descripcionTipo " & _
                            "FROM CategoriaRiesgo cr INNER JOIN EventoOperativo eo ON cr.idCategoriaRiesgo = eo.idCategoriaRiesgo " & _
                            "INNER JOIN Divisa d ON eo.idDivisa = d.idDivisa " & _
                            "INNER JOIN TipoPerdida tp ON eo.idTipoPerdida = tp.idTipoPerdida " & _
                            "INNER JOIN LineaOperativa lo ON eo.idLineaOperativa= lo.idLineaOperativa " & _
                            "INNER JOIN Areaorganizacional ao ON eo.idArea = ao.idArea " & _
                            "LEFT JOIN Oficina o ON eo.idOficina = o.idOficina " & _
                            "LEFT JOIN ZonaGeografica zg ON o.idZona= zg.idZona " & _
                            "WHERE eo.idEmpresa = @idEmpresa AND eo.inactivo IS NULL AND eo.cuantiaMonedaLegal BETWEEN @RangoDesde AND @RangoHasta " & _
                            "ORDER BY ao.idArea, o.idOficina"

        Dim ds As New DataSet
        Dim ds_tab As New LogicaNegocio.DsEventoOperativo
        Dim p(2) As CmdParameter
        p(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        p(1) = New CmdParameter("@RangoDesde", RangoDesde)
        p(2) = New CmdParameter("@RangoHasta", RangoHasta)
        db.ExecuteQuery(ds, sql, CommandType.Text, p)
        ds_tab.TblEventoOperativo.Merge(ds.Tables(0))
        Return ds_tab
    End Function

#End Region

#Region "ReporteCantidadCuantiaPorAreaOrganizacionalPorPeriodoTiempo Vista General"

    ''' <summary>
    ''' Uses the same grouping, constant percentages and inclusive fechaInicio bounds as the area
    ''' detail by period. Per-area counts here match that detail only when every event also has a
    ''' matching category, currency, loss type and line.
    ''' </summary>
    Public Function ReporteCantCuantiaPorAreaOrganizacionalPorPeriodoTiempo_General(ByVal IdEmpresa As System.Int32, ByVal FechaDesde As DateTime, ByVal FechaHasta As DateTime) As System.Data.DataSet Implements AccesoDatos.IDaoAreaOrganizacionalRERO.ReporteCantCuantiaPorAreaOrganizacionalPorPeriodoTiempo_General

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "SELECT ao.idArea, ao.nombreArea,COUNT (eo.idEventoOperativo) AS cantidadEventos, 0.1 as porcentajeCantidad, SUM(eo.cuantiaMonedaLegal) AS totalCuantia, 0.1 as porcentajeCuantia" & _
                      " FROM AreaOrganizacional ao, EventoOperativo eo" & _
                      " WHERE ao.idArea = eo.idArea AND eo.idEmpresa = @IdEmpresa AND eo.inactivo IS NULL AND eo.fechaInicio BETWEEN @FechaDesde AND @FechaHasta GROUP BY  ao.idArea, ao.nombreArea ORDER BY ao.idArea"

        Dim ds As New DataSet
        Dim p(2) As CmdParameter
        p(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        p(1) = New CmdParameter("@FechaDesde", FechaDesde)
        p(2) = New CmdParameter("@FechaHasta", FechaHasta)
        db.ExecuteQuery(ds, sql, CommandType.Text, p)
        Return ds
    End Function

    ''' <summary>
    ''' Applies the inclusive bounds and the exclusion of NULL amounts from the range detail. An
    ''' area appears only if at least one of its active events falls inside the range.
    ''' </summary>
    Public Function ReporteCantCuantiaPorAreaOrganizacionalPorRangoCuantia_General(ByVal IdEmpresa As System.Int32, ByVal RangoDesde As System.Decimal, ByVal RangoHasta As System.Decimal) As System.Data.DataSet Implements AccesoDatos.IDaoAreaOrganizacionalRERO.ReporteCantCuantiaPorAreaOrganizacionalPorRangoCuantia_General

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "SELECT ao.idArea, ao.nombreArea, COUNT (eo.idEventoOperativo) AS cantidadEventos, 0.1 as porcentajeCantidad, SUM( eo.cuantiaMonedaLegal) AS totalCuantia, 0.1 as porcentajeCuantia" & _
                      " FROM AreaOrganizacional ao, EventoOperativo eo" & _
                      " WHERE ao.idArea = eo.idArea AND eo.idEmpresa = @IdEmpresa AND eo.inactivo IS NULL AND eo.cuantiaMonedaLegal BETWEEN @RangoDesde AND @RangoHasta GROUP BY  ao.idArea, ao.nombreArea ORDER BY ao.idArea"

        Dim ds As New DataSet
        Dim p(2) As CmdParameter
        p(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        p(1) = New CmdParameter("@RangoDesde", RangoDesde)
        p(2) = New CmdParameter("@RangoHasta", RangoHasta)
        db.ExecuteQuery(ds, sql, CommandType.Text, p)
        Return ds
    End Function

#End Region

#Region "Reporte ReporteCantidadCuantiaPorZonaGeográfica PorPeriodoTiempo"
    ''' <summary>
    ''' Has the same inclusive fechaInicio bounds as the area version and returns an empty table
    ''' when the range is reversed. Events without an office stay in, with null zone columns.
    ''' </summary>
    Public Function ReporteCantCuantiaPorZonaPorPeriodoTiempo_Detalle(ByVal IdEmpresa As System.Int32, ByVal FechaDesde As DateTime, ByVal FechaHasta As DateTime) As LogicaNegocio.DsEventoOperativo Implements AccesoDatos.IDaoAreaOrganizacionalRERO.ReporteCantCuantiaPorZonaPorPeriodoTiempo_Detalle

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "SELECT  zg.idZona, zg.nombreZona , eo.idEventoOperativo, eo.descripcionEvento, " & _
                            "eo.fechaInicio, eo.fechaFin, eo.fechaDescubrimiento, eo.fechaContabilizacion, eo.detalleEvento, " & _
                            "d.nombreDivisa, eo.cuantiaMonedaExtranjera, eo.cuantiaMonedaLegal, eo.cuantiaRecuperada, " & _
                            "eo.cuantiaRecuperadaPorSeguro,lo.nombreLinea,cr.descripcionCategoria ,tp.idTipoPerdida, tp.descripcionTipo, ao.nombreArea, o.nombreOficina, o.creadaPorUsuario " & _
                            "FROM CategoriaRiesgo cr INNER JOIN EventoOperativo eo ON cr.idCategoriaRiesgo = eo.idCategoriaRiesgo " & _
                            "INNER JOIN Divisa d ON eo.idDivisa = d.idDivisa " & _
                            "INNER JOIN TipoPerdida tp ON eo.idTipoPerdida = tp.idTipoPerdida " & _
                            "INNER JOIN LineaOperativa lo ON eo.idLineaOperativa= lo.idLineaOperativa " & _
                            "INNER JOIN Areaorganizacional ao ON eo.idArea = ao.idArea " & _
                            "LEFT JOIN Oficina o ON eo.idOficina = o.idOficina " & _
                            "LEFT JOIN ZonaGeografica zg ON o.idZona= zg.idZona " & _
                            "WHERE eo.idEmpresa = @idEmpresa AND eo.inactivo IS NULL AND eo.fechaInicio BETWEEN @FechaDesde AND @FechaHasta " & _
                            "ORDER BY zg.idZona"

        Dim ds As New DataSet
        Dim ds_tab As New LogicaNegocio.DsEventoOperativo
        Dim p(2) As CmdParameter
        p(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        p(1) = New CmdParameter("@FechaDesde", FechaDesde)
        p(2) = New CmdParameter("@FechaHasta", FechaHasta)
        db.ExecuteQuery(ds, sql, CommandType.Text, p)
        ds_tab.TblEventoOperativo.Merge(ds.Tables(0))
        Return ds_tab
    End Function

#End Region

#Region "Reporte ReporteCantidadCuantiaPorZonaGeografica PorRangoCuantia"
    ''' <summary>
    ''' Events with a NULL cuantiaMonedaLegal are left out, and rows are ordered only by zone, so
    ''' order within a zone is not fixed.
    ''' </summary>
    Public Function ReporteCantCuantiaPorZonaPorRangoCuantia_Detalle(ByVal IdEmpresa As System.Int32, ByVal RangoDesde As System.Decimal, ByVal RangoHasta As System.Decimal) As LogicaNegocio.DsEventoOperativo Implements AccesoDatos.IDaoAreaOrganizacionalRERO.ReporteCantCuantiaPorZonaPorRangoCuantia_Detalle

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "SELECT  zg.idZona, zg.nombreZona , eo.idEventoOperativo, eo.descripcionEvento, " & _
                            "eo.fechaInicio, eo.fechaFin, eo.fechaDescubrimiento, eo.fechaContabilizacion, eo.detalleEvento, " & _
                            "d.nombreDivisa, eo.cuantiaMonedaExtranjera, eo.cuantiaMonedaLegal, eo.cuantiaRecuperada, " & _
                            "eo.cuantiaRecuperadaPorSeguro,lo.nombreLinea,cr.descripcionCategoria ,tp.idTipoPerdida, tp.descripcionTipo, ao.nombreArea, o.nombreOficina, o.creadaPorUsuario FROM CategoriaRiesgo cr INNER JOIN EventoOperativo eo ON cr.idCategoriaRiesgo = eo.idCategoriaRiesgo " & _
                            "INNER JOIN Divisa d ON eo.idDivisa = d.idDivisa " & _
                            "INNER JOIN TipoPerdida tp ON eo.idTipoPerdida = tp.idTipoPerdida " & _
                            "INNER JOIN LineaOperativa lo ON eo.idLineaOperativa= lo.idLineaOperativa " & _
                            "INNER JOIN Areaorganizacional ao ON eo.idArea = ao.idArea " & _
                            "LEFT JOIN Oficina o ON eo.idOficina = o.idOficina " & _
                            "LEFT JOIN ZonaGeografica zg ON o.idZona= zg.idZona " & _
                            "WHERE eo.idEmpresa = @idEmpresa AND eo.inactivo IS NULL AND eo.cuantiaMonedaLegal BETWEEN @RangoDesde AND @RangoHasta " & _
                            "ORDER BY zg.idZona"

        Dim ds As New DataSet
        Dim ds_tab As New LogicaNegocio.DsEventoOperativo
        Dim p(2) As CmdParameter
        p(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        p(1) = New CmdParameter("@RangoDesde", RangoDesde)
        p(2) = New CmdParameter("@RangoHasta", RangoHasta)
        db.ExecuteQuery(ds, sql, CommandType.Text, p)
        ds_tab.TblEventoOperativo.Merge(ds.Tables(0))
        Return ds_tab
    End Function

#End Region

#Region "ReporteCantidadCuantiaPorZonaGEOGRAFICA PorPeriodoTiempo Vista General"

    ''' <summary>
    ''' Because the zone comes through Oficina, events without an office are not counted here,
    ''' although ReporteCantCuantiaPorZonaPorPeriodoTiempo_Detalle lists them with a null zone.
    ''' </summary>
    Public Function ReporteCantCuantiaPorZonaPorPeriodoTiempo_General(ByVal IdEmpresa As System.Int32, ByVal FechaDesde As DateTime, ByVal FechaHasta As DateTime) As System.Data.DataSet Implements AccesoDatos.IDaoAreaOrganizacionalRERO.ReporteCantCuantiaPorZonaPorPeriodoTiempo_General

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "SELECT zg.idZona, zg.nombreZona,COUNT (eo.idEventoOperativo) AS cantidadEventos, 0.1 as porcentajeCantidad, SUM( eo.cuantiaMonedaLegal) AS totalCuantia , 0.1 as porcentajeCuantia" & _
                      " FROM ZonaGeografica zg, Oficina o, EventoOperativo eo" & _
                      " WHERE(o.idOficina = eo.idOficina) AND o.idZona = zg.idZona AND eo.idEmpresa = @IdEmpresa AND eo.inactivo IS NULL AND eo.fechaInicio BETWEEN @FechaDesde AND @FechaHasta GROUP BY  zg.idZona, zg.nombreZona ORDER BY zg.idZona"

        Dim ds As New DataSet
        Dim p(2) As CmdParameter
        p(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        p(1) = New CmdParameter("@FechaDesde", FechaDesde)
        p(2) = New CmdParameter("@FechaHasta", FechaHasta)
        db.ExecuteQuery(ds, sql, CommandType.Text, p)
        Return ds
    End Function

    ''' <summary>
    ''' A zone with no office events inside the range returns no row. totalCuantia sums only amounts
    ''' that passed the range, so it lies between cantidadEventos times RangoDesde and
    ''' cantidadEventos times RangoHasta. For example, 3 events with bounds of 100 to 500 give a
    ''' total from 300 to 1500.
    ''' </summary>
    Public Function ReporteCantCuantiaPorZonaPorRangoCuantia_General(ByVal IdEmpresa As System.Int32, ByVal RangoDesde As System.Decimal, ByVal RangoHasta As System.Decimal) As System.Data.DataSet Implements AccesoDatos.IDaoAreaOrganizacionalRERO.ReporteCantCuantiaPorZonaPorRangoCuantia_General

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String = "SELECT zg.idZona, zg.nombreZona,COUNT (eo.idEventoOperativo) AS cantidadEventos, 0.1 as porcentajeCantidad, SUM( eo.cuantiaMonedaLegal) AS totalCuantia , 0.1 as porcentajeCuantia" & _
                      " FROM ZonaGeografica zg, Oficina o, EventoOperativo eo" & _
                      " WHERE(o.idOficina = eo.idOficina) AND o.idZona = zg.idZona AND eo.idEmpresa = @IdEmpresa AND eo.inactivo IS NULL AND eo.cuantiaMonedaLegal BETWEEN @RangoDesde AND @RangoHasta GROUP BY  zg.idZona, zg.nombreZona ORDER BY zg.idZona"

        Dim ds As New DataSet
        Dim p(2) As CmdParameter
        p(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        p(1) = New CmdParameter("@RangoDesde", RangoDesde)
        p(2) = New CmdParameter("@RangoHasta", RangoHasta)
        db.ExecuteQuery(ds, sql, CommandType.Text, p)
        Return ds
    End Function

#End Region

End Class
End Namespace
