' Reads and saves loss types (rows of TipoPerdida) per company, and builds reports that count and
' total operational events by loss type. Each read method gets its database from the service
' locator, runs a parameterized SQL text command into a plain DataSet, and merges the first table
' into a typed dataset. Saving differs: it uses the database object passed in by the caller, looks
' only at the first row, and sends it to insert or update. Reports come in pairs, a grouped
' summary returned as an untyped DataSet and the matching event rows merged into
' DsEventoOperativo.
Imports Com.Alvozo.AccesoDatos.RERO
Imports Com.Alvozo.LogicaNegocio


Namespace RERO

    ''' <summary>
    ''' Has no fields, so no state is kept between calls; each read method gets its own database
    ''' object, while saves run on the object the caller passes.
    ''' </summary>
    Public Class DaoTipoPerdida
        Implements IDaoTipoPerdida

        Public Function ConsultarTiposDePerdidaPorIdEmpresa(ByVal idEmpresa As Integer) As DsTipoPerdida Implements IDaoTipoPerdida.ConsultarTiposDePerdidaPorIdEmpresa
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            ' Ordering by idTipoPerdida gives callers the same row order on every call for the
            ' same data.
            Dim commandText As String = "SELECT * FROM TipoPerdida WHERE idEmpresa = @idEmpresa ORDER BY idTipoPerdida"
            Dim Result As New DsTipoPerdida
            Dim ds As New Data.DataSet
            Dim commandParamterers(0) As AccesoDatos.CmdParameter
            commandParamterers(0) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)
            db.ExecuteQuery(ds, commandText, Data.CommandType.Text, commandParamterers)
            ' Only the first table that ExecuteQuery fills is copied into the typed table; if no
            ' row matches, the caller gets a dataset whose TblTipoPerdida has no rows.
            Result.TblTipoPerdida.Merge(ds.Tables(0))
            Return Result
        End Function

        ''' <summary>
        ''' Filters only on idTipoPerdida, not on company, so a caller that must limit results to
        ''' one company has to check idEmpresa on the returned row.
        ''' </summary>
        Public Function ConsultarTipoPerdidaPorIdTipoPerdida(ByVal idTipoPerdida As Integer) As DsTipoPerdida Implements IDaoTipoPerdida.ConsultarTipoPerdidaPorIdTipoPerdida
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim commandText As String = "SELECT * FROM TipoPerdida WHERE idTipoPerdida = @idTipoPerdida "
            Dim Result As New DsTipoPerdida
            Dim ds As New Data.DataSet
            Dim commandParamterers(0) As AccesoDatos.CmdParameter
            commandParamterers(0) = New AccesoDatos.CmdParameter("@idTipoPerdida", idTipoPerdida)
            db.ExecuteQuery(ds, commandText, Data.CommandType.Text, commandParamterers)
            Result.TblTipoPerdida.Merge(ds.Tables(0))
            Return Result
        End Function

        ''' <summary>
        ''' Exact match on description within one company; an empty table means no match. Case and
        ''' trailing-space handling follow the database collation, not this code.
        ''' </summary>
        Public Function ConsultarTipoPerdidaPorDescripcionAndidEmpresa(ByVal idEmpresa As Integer, ByVal descripcionTipo As String) As DsTipoPerdida Implements IDaoTipoPerdida.ConsultarTipoPerdidaPorDescripcionAndidEmpresa
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim commandText As String = "SELECT * FROM TipoPerdida WHERE idEmpresa = @idEmpresa  AND descripcionTipo = @descripcionTipo"
            Dim Result As New DsTipoPerdida
            Dim ds As New Data.DataSet
            Dim commandParamterers(1) As AccesoDatos.CmdParameter
            commandParamterers(0) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)
            commandParamterers(1) = New AccesoDatos.CmdParameter("@descripcionTipo", descripcionTipo)
            db.ExecuteQuery(ds, commandText, Data.CommandType.Text, commandParamterers)
            Result.TblTipoPerdida.Merge(ds.Tables(0))
            Return Result
        End Function

        ''' <summary>
        ''' Only row 0 of TblTipoPerdida is saved; any further rows are ignored, and an empty table
        ''' makes Item(0) throw. Choice by key: null id or an id of 0 or -4 inserts; an id of 7
        ''' updates row 7. The Integer result comes back boxed as Object. The caller's db is used
        ''' instead of the locator, so the caller decides which database object runs the save.
        ''' </summary>
        Public Function GuardarTipoPerdida(ByVal tipoPerdida As DsTipoPerdida, ByVal db As AccesoDatos.IDataBase) As Object Implements IDaoTipoPerdida.GuardarTipoPerdida

            ' The null check must come first, because reading a null column through a typed row's
            ' property throws instead of returning a value.
            If Not tipoPerdida.TblTipoPerdida.Item(0).IsidTipoPerdidaNull Then
                If tipoPerdida.TblTipoPerdida.Item(0).idTipoPerdida > 0 Then
                    Return ActualizarTipoPerdida(tipoPerdida, db)
                Else
                    Return InsertarTipoPerdida(tipoPerdida, db)
                End If
            Else
                Return InsertarTipoPerdida(tipoPerdida, db)
            End If

        End Function

        ''' <summary>
        ''' Writes a new row from row 0 and returns its new key. idTipoPerdida is left out of the
        ''' column list because the database generates it.
        ''' </summary>
        Private Function InsertarTipoPerdida(ByVal tipoPerdida As DsTipoPerdida, ByVal db As AccesoDatos.IDataBase) As Integer

            Dim commandText As String
            ' Both statements go in one batch, so SCOPE_IDENTITY returns the identity created by
            ' this INSERT and not one created elsewhere, for example by another session.
            commandText = "INSERT INTO TipoPerdida (" & _
                        "	idEmpresa," & _
                        "	descripcionTipo, codigo, idUsuario)" & _
                        " VALUES(" & _
                        "	@idEmpresa," & _
                        "	@descripcionTipo, @codigo, @idUsuario); SELECT SCOPE_IDENTITY();"

            ' Four parameters, one per value placeholder; every value comes from row 0 of the
            ' typed table.
            Dim commandParamterers(3) As AccesoDatos.CmdParameter
            commandParamterers(0) = New AccesoDatos.CmdParameter("@idEmpresa", tipoPerdida.TblTipoPerdida.Item(0).idEmpresa)
            commandParamterers(1) = New AccesoDatos.CmdParameter("@descripcionTipo", tipoPerdida.TblTipoPerdida.Item(0).descripcionTipo)
            commandParamterers(2) = New AccesoDatos.CmdParameter("@codigo", tipoPerdida.TblTipoPerdida.Item(0).codigo)
            commandParamterers(3) = New AccesoDatos.CmdParameter("@idUsuario", tipoPerdida.TblTipoPerdida.Item(0).idUsuario)

            ' SCOPE_IDENTITY returns a numeric value, so CInt converts it to the Integer key.
            Dim Result As Integer = CInt(db.ExecuteScalar(commandText, CommandType.Text, commandParamterers))
            ' The new key is written back into row 0. If this insert returns 15, the row now holds
            ' 15, and a second GuardarTipoPerdida on the same dataset takes the update branch for
            ' id 15 instead of inserting again.
            tipoPerdida.TblTipoPerdida.Item(0).idTipoPerdida = Result
            Return Result

        End Function

        ''' <summary>
        ''' Overwrites all four editable columns, idEmpresa included, from row 0. The number of
        ''' affected rows is not checked, so an id that no longer exists updates nothing and this
        ''' still returns that id.
        ''' </summary>
        Private Function ActualizarTipoPerdida(ByVal tipoPerdida As DsTipoPerdida, ByVal db As AccesoDatos.IDataBase) As Integer
            Dim commandText As String
            commandText = "UPDATE TipoPerdida SET idEmpresa = @idEmpresa, descripcionTipo = @descripcionTipo, codigo = @codigo, idUsuario = @idUsuario WHERE idTipoPerdida = @idTipoPerdida"

            ' Parameter order differs from placeholder order in the SQL; the values are matched by
            ' name, and the key is listed first.
            Dim commandParamterers(4) As AccesoDatos.CmdParameter
            commandParamterers(0) = New AccesoDatos.CmdParameter("@idTipoPerdida", tipoPerdida.TblTipoPerdida.Item(0).idTipoPerdida)
            commandParamterers(1) = New AccesoDatos.CmdParameter("@idEmpresa", tipoPerdida.TblTipoPerdida.Item(0).idEmpresa)
            commandParamterers(2) = New AccesoDatos.CmdParameter("@descripcionTipo", tipoPerdida.TblTipoPerdida.Item(0).descripcionTipo)
            commandParamterers(3) = New AccesoDatos.CmdParameter("@codigo", tipoPerdida.TblTipoPerdida.Item(0).codigo)
            commandParamterers(4) = New AccesoDatos.CmdParameter("@idUsuario", tipoPerdida.TblTipoPerdida.Item(0).idUsuario)
            db.ExecuteCommand(commandText, CommandType.Text, commandParamterers)
            Return tipoPerdida.TblTipoPerdida.Item(0).idTipoPerdida
        End Function

        ''' <summary>
        ''' Same pattern as the description lookup, but matches codigo within the company. An empty
        ''' table means that code is not used by the company.
        ''' </summary>
        Public Function ConsultarTipoPerdidaPorCodigoAndIdEmpresa(ByVal idEmpresa As Integer, ByVal codigo As String) As DsTipoPerdida Implements IDaoTipoPerdida.ConsultarTipoPerdidaPorCodigoAndIdEmpresa
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim commandText As String = "SELECT * FROM TipoPerdida WHERE idEmpresa = @idEmpresa  AND codigo = @codigo"
            Dim Result As New DsTipoPerdida
            Dim ds As New Data.DataSet
            Dim commandParamterers(1) As AccesoDatos.CmdParameter
            commandParamterers(0) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)
            commandParamterers(1) = New AccesoDatos.CmdParameter("@codigo", codigo)
            db.ExecuteQuery(ds, commandText, Data.CommandType.Text, commandParamterers)
            Result.TblTipoPerdida.Merge(ds.Tables(0))
            Return Result
        End Function

#Region "Reportes"

        ''' <summary>
        ''' Summary per loss type over all of the company's active events. It returns the raw
        ''' DataSet, so the columns are the SQL aliases, not a typed schema.
        ''' </summary>
        Public Function ReporteCantidadCuantiaPorTipoPerdida_Resumen(ByVal IdEmpresa As Integer) As System.Data.DataSet Implements IDaoTipoPerdida.ReporteCantidadCuantiaPorTipoPerdida_Resumen
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

            ' The comma join with the WHERE equality acts as an inner join, so a loss type without
            ' active events does not appear at all. The company filter is on eo.idEmpresa. SUM
            ' skips null amounts while COUNT counts every event: amounts 100, 250 and null give
            ' cantidadEventos 3 and totalCuantia 350. Both percentage columns come back as the
            ' literal 0.1 for every group, and this class computes no percentage.
            Dim commandText As String = "SELECT tp.idTipoPerdida, tp.descripcionTipo,COUNT (eo.idEventoOperativo) AS cantidadEventos, 0.1 as porcentajeCantidad, SUM( eo.cuantiaMonedaLegal) AS totalCuantia , 0.1 as porcentajeCuantia FROM TipoPerdida tp, EventoOperativo eo WHERE(tp.idTipoPerdida = eo.idTipoPerdida) AND eo.idEmpresa = @idEmpresa AND eo.inactivo IS NULL GROUP BY tp.idTipoPerdida, tp.descripcionTipo ORDER BY tp.idTipoPerdida "

            Dim Result As New Data.DataSet
            Dim commandParamterers(0) As AccesoDatos.CmdParameter
            commandParamterers(0) = New AccesoDatos.CmdParameter("@idEmpresa", IdEmpresa)

            ' The query fills Result directly, with no merge into a typed dataset.
            db.ExecuteQuery(Result, commandText, Data.CommandType.Text, commandParamterers)
            Return Result
        End Function

        ''' <summary>
        ''' Detail rows for the same events as the summary, one row per active event, ordered by
        ''' loss type so that rows of one type are next to each other.
        ''' </summary>
        Public Function ReporteCantidadCuantiaPorTipoPerdida_Detalle(ByVal IdEmpresa As Integer) As LogicaNegocio.DsEventoOperativo Implements IDaoTipoPerdida.ReporteCantidadCuantiaPorTipoPerdida_Detalle
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim Result As DsEventoOperativo
            Dim ds As New System.Data.DataSet
            ' Inner joins drop any event that lacks a matching category, currency, loss type, line
            ' or area. The office and zone left joins keep events without an office, with
            ' nombreOficina, creadaPorUsuario and nombreZona left null. An event with an office
            ' but no matching zone keeps the office fields and gets a null zone.
            Dim commandText As String = "SELECT tp.idTipoPerdida, tp.descripcionTipo, eo.idEventoOperativo, eo.descripcionEvento, eo.fechaInicio, eo.fechaFin, eo.fechaDescubrimiento, eo.fechaContabilizacion, d.nombreDivisa, eo.cuantiaMonedaExtranjera, eo.cuantiaMonedaLegal, eo.cuantiaRecuperada, eo.cuantiaRecuperadaPorSeguro,lo.nombreLinea,cr.descripcionCategoria , ao.nombreArea, o.nombreOficina, o.creadaPorUsuario, zg.nombreZona, eo.detalleEvento FROM CategoriaRiesgo cr INNER JOIN EventoOperativo eo ON cr.idCategoriaRiesgo = eo.idCategoriaRiesgo INNER JOIN Divisa d ON eo.idDivisa = d.idDivisa INNER JOIN TipoPerdida tp ON eo.idTipoPerdida = tp.idTipoPerdida INNER JOIN LineaOperativa lo ON eo.idLineaOperativa= lo.idLineaOperativa INNER JOIN Areaorganizacional ao ON eo.idArea = ao.idArea LEFT JOIN Oficina o ON eo.idOficina = o.idOficina LEFT JOIN ZonaGeografica zg ON o.idZona= zg.idZona WHERE eo.idEmpresa = @idEmpresa AND eo.inactivo IS NULL ORDER BY tp.idTipoPerdida"
            Dim commandParamterers(0) As AccesoDatos.CmdParameter
            commandParamterers(0) = New AccesoDatos.CmdParameter("@idEmpresa", IdEmpresa)

            db.ExecuteQuery(ds, commandText, Data.CommandType.Text, commandParamterers)
            Result = New DsEventoOperativo
            ' DataTable.Merge adds source columns missing from TblEventoOperativo by default, so
            ' joined columns such as descripcionTipo or nombreZona come through even if the typed
            ' schema lacks them.
            Result.TblEventoOperativo.Merge(ds.Tables(0))
            Return Result
        End Function

        ''' <summary>
        ''' Same detail rows as the method above, limited to events whose fechaInicio falls in the
        ''' given period.
        ''' </summary>
        Public Function ReporteCantCuantiaPorTipoPerdidaPorPeriodoTiempo_Detalle(ByVal IdEmpresa As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date) As LogicaNegocio.DsEventoOperativo Implements IDaoTipoPerdida.ReporteCantCuantiaPorTipoPerdidaPorPeriodoTiempo_Detalle
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim Result As DsEventoOperativo
            Dim ds As New System.Data.DataSet
            ' BETWEEN includes both ends. If fechaInicio stores a time of day and FechaHasta is
            ' midnight, events later on that last day are left out. A FechaDesde later than
            ' FechaHasta returns no rows.
            Dim commandText As String = "SELECT tp.idTipoPerdida, tp.descripcionTipo, eo.idEventoOperativo, eo.descripcionEvento, eo.fechaInicio, eo.fechaFin, eo.fechaDescubrimiento, eo.fechaContabilizacion, eo.detalleEvento, d.nombreDivisa, eo.cuantiaMonedaExtranjera, eo.cuantiaMonedaLegal, eo.cuantiaRecuperada, eo.cuantiaRecuperadaPorSeguro,lo.nombreLinea,cr.descripcionCategoria , ao.nombreArea, o.nombreOficina, o.creadaPorUsuario, zg.nombreZona FROM CategoriaRiesgo cr INNER JOIN EventoOperativo eo ON cr.idCategoriaRiesgo = eo.idCategoriaRiesgo INNER JOIN Divisa d ON eo.idDivisa = d.idDivisa INNER JOIN TipoPerdida tp ON eo.idTipoPerdida = tp.idTipoPerdida INNER JOIN LineaOperativa lo ON eo.idLineaOperativa = lo.idLineaOperativa INNER JOIN Areaorganizacional ao ON eo.idArea = ao.idArea LEFT JOIN Oficina o ON eo.idOficina = o.idOficina LEFT JOIN ZonaGeografica zg ON o.idZona= zg.idZona WHERE eo.idEmpresa = @idEmpresa AND eo.inactivo IS NULL AND eo.fechaInicio BETWEEN @FechaDesde AND @FechaHasta ORDER BY tp.idTipoPerdida"
            Dim commandParamterers(2) As AccesoDatos.CmdParameter
            commandParamterers(0) = New AccesoDatos.CmdParameter("@idEmpresa", IdEmpresa)
            commandParamterers(1) = New AccesoDatos.CmdParameter("@FechaDesde", FechaDesde)
            commandParamterers(2) = New AccesoDatos.CmdParameter("@FechaHasta", FechaHasta)

            db.ExecuteQuery(ds, commandText, Data.CommandType.Text, commandParamterers)
            Result = New DsEventoOperativo
            Result.TblEventoOperativo.Merge(ds.Tables(0))
            Return Result
        End Function

        ''' <summary>
        ''' Period version of the summary. Its filters match the period detail report, so each
        ''' group's count equals the number of detail rows of that loss type for the same inputs.
        ''' </summary>
        Public Function ReporteCantCuantiaPorTipoPerdidaPorPeriodoTiempo_General(ByVal IdEmpresa As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date) As System.Data.DataSet Implements IDaoTipoPerdida.ReporteCantCuantiaPorTipoPerdidaPorPeriodoTiempo_General
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

            ' Same grouping, null handling and constant 0.1 percentage columns as the summary for
            ' all dates, with the date window added before grouping.
            Dim commandText As String = "SELECT tp.idTipoPerdida, tp.descripcionTipo,COUNT (eo.idEventoOperativo) AS cantidadEventos, 0.1 as porcentajeCantidad, SUM( eo.cuantiaMonedaLegal) AS totalCuantia , 0.1 as porcentajeCuantia FROM TipoPerdida tp, EventoOperativo eo WHERE(tp.idTipoPerdida = eo.idTipoPerdida) AND eo.idEmpresa = @IdEmpresa AND eo.inactivo IS NULL AND eo.fechaInicio BETWEEN @FechaDesde AND @FechaHasta GROUP BY tp.idTipoPerdida, tp.descripcionTipo ORDER BY tp.idTipoPerdida"

            Dim Result As New Data.DataSet
            Dim commandParamterers(2) As AccesoDatos.CmdParameter
            commandParamterers(0) = New AccesoDatos.CmdParameter("@idEmpresa", IdEmpresa)
            commandParamterers(1) = New AccesoDatos.CmdParameter("@FechaDesde", FechaDesde)
            commandParamterers(2) = New AccesoDatos.CmdParameter("@FechaHasta", FechaHasta)
            db.ExecuteQuery(Result, commandText, Data.CommandType.Text, commandParamterers)
            Return Result
        End Function

        ''' <summary>
        ''' Detail rows whose legal-currency amount lies in the given range. Both limits are Decimal
        ''' so they are compared as exact amounts.
        ''' </summary>
        Public Function ReporteCantCuantiaPorTipoPerdidaPorRangoCuantia_Detalle(ByVal IdEmpresa As Integer, ByVal RangoDesde As Decimal, ByVal RangoHasta As Decimal) As LogicaNegocio.DsEventoOperativo Implements IDaoTipoPerdida.ReporteCantCuantiaPorTipoPerdidaPorRangoCuantia_Detalle
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim Result As DsEventoOperativo
            Dim ds As New System.Data.DataSet
            ' BETWEEN is inclusive: a range of 1000 to 5000 keeps events of exactly 1000 and 5000.
            ' An event with a null cuantiaMonedaLegal never matches, so it drops out of range
            ' reports though it is still counted in the unfiltered summary.
            Dim commandText As String = "SELECT tp.idTipoPerdida, tp.descripcionTipo, eo.idEventoOperativo, eo.descripcionEvento, eo.fechaInicio, eo.fechaFin, eo.fechaDescubrimiento, eo.fechaContabilizacion, eo.detalleEvento, d.nombreDivisa, eo.cuantiaMonedaExtranjera, eo.cuantiaMonedaLegal, eo.cuantiaRecuperada, eo.cuantiaRecuperadaPorSeguro,lo.nombreLinea,cr.descripcionCategoria, ao.nombreArea, o.nombreOficina, o.creadaPorUsuario, zg.nombreZona FROM CategoriaRiesgo cr INNER JOIN EventoOperativo eo ON cr.idCategoriaRiesgo = eo.idCategoriaRiesgo INNER JOIN Divisa d ON eo.idDivisa = d.idDivisa INNER JOIN TipoPerdida tp ON eo.idTipoPerdida = tp.idTipoPerdida INNER JOIN LineaOperativa lo ON eo.idLineaOperativa= lo.idLineaOperativa INNER JOIN Areaorganizacional ao ON eo.idArea = ao.idArea LEFT JOIN Oficina o ON eo.idOficina = o.idOficina LEFT JOIN ZonaGeografica zg ON o.idZona= zg.idZona WHERE eo.idEmpresa = @idEmpresa AND eo.inactivo IS NULL AND eo.cuantiaMonedaLegal BETWEEN @RangoDesde AND @RangoHasta ORDER BY tp.idTipoPerdida"
            Dim commandParamterers(2) As AccesoDatos.CmdParameter
            commandParamterers(0) = New AccesoDatos.CmdParameter("@idEmpresa", IdEmpresa)
            commandParamterers(1) = New AccesoDatos.CmdParameter("@RangoDesde", RangoDesde)
            commandParamterers(2) = New AccesoDatos.CmdParameter("@RangoHasta", RangoHasta)


            db.ExecuteQuery(ds, commandText, Data.CommandType.Text, commandParamterers)
            Result = New DsEventoOperativo
            Result.TblEventoOperativo.Merge(ds.Tables(0))
            Return Result
        End Function

        ''' <summary>
        ''' Range version of the summary. Since the filter is on each event's amount, totalCuantia
        ''' is the sum of in-range amounts only. Amounts 800, 1200 and 3000 with range 1000 to 5000
        ''' give a count of 2 and a total of 4200.
        ''' </summary>
        Public Function ReporteCantCuantiaPorTipoPerdidaPorRangoCuantia_General(ByVal IdEmpresa As Integer, ByVal RangoDesde As Decimal, ByVal RangoHasta As Decimal) As System.Data.DataSet Implements IDaoTipoPerdida.ReporteCantCuantiaPorTipoPerdidaPorRangoCuantia_General
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim commandText As String = "SELECT tp.idTipoPerdida, tp.descripcionTipo,COUNT (eo.idEventoOperativo) AS cantidadEventos, 0.1 as porcentajeCantidad, SUM( eo.cuantiaMonedaLegal) AS totalCuantia , 0.1 as porcentajeCuantia FROM TipoPerdida tp, EventoOperativo eo WHERE(tp.idTipoPerdida = eo.idTipoPerdida) AND eo.idEmpresa = @IdEmpresa AND eo.inactivo IS NULL AND eo.cuantiaMonedaLegal BETWEEN @RangoDesde AND @RangoHasta GROUP BY tp.idTipoPerdida, tp.descripcionTipo ORDER BY tp.idTipoPerdida"
            Dim Result As New Data.DataSet
            Dim commandParamterers(2) As AccesoDatos.CmdParameter
            commandParamterers(0) = New AccesoDatos.CmdParameter("@idEmpresa", IdEmpresa)
            commandParamterers(1) = New AccesoDatos.CmdParameter("@RangoDesde", RangoDesde)
            commandParamterers(2) = New AccesoDatos.CmdParameter("@RangoHasta", RangoHasta)
            ' As with the other summaries, the caller gets the untyped DataSet with the columns
            ' named by the SQL aliases.
            db.ExecuteQuery(Result, commandText, Data.CommandType.Text, commandParamterers)
            Return Result
        End Function


#End Region

    End Class
End Namespace
