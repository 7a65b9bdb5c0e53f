' Reads and writes operational risk events in the EventoOperativo table, plus the areas, agents
' and business lines linked to them and the loss totals per risk category. Each query method runs
' parameterised SQL text through an IDataBase, loads the result into a plain DataSet and merges
' its first table into a typed dataset, which it returns. Every write method takes its values from
' row 0 of TblEventoOperativo. Saving is a sequence: the general data is saved first, which
' inserts or updates and leaves the event id in that row. The loss type, line, area and office,
' and the third‑party intervention, are then stored by separate updates keyed on that id.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Namespace RERO
    ''' <summary>
    ''' Keeps no fields, so each call stands alone. The only database object passed in from outside
    ''' is the one given to the general save; every other method gets its own from the locator.
    ''' </summary>
    Public Class DaoEventoOperativo
        Implements Com.Alvozo.AccesoDatos.RERO.IDaoEventoOperativo
        ''' <summary>
        ''' Consulta los eventos de riesgo operativo
        ''' </summary>
        ''' <param name="idEmpresa"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarEventosDeRiesgoOperativoPorIdEmpresa(ByVal idEmpresa As Integer) As DsEventoOperativo Implements AccesoDatos.RERO.IDaoEventoOperativo.ConsultarEventosDeRiesgoOperativoPorIdEmpresa
            ' The database service comes from the locator on every call. Nothing is cached on the
            ' instance.
            Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Returns every column of the company's events in ascending id order. Inactive events
            ' are included because the query does not filter on inactivo. If the company has no
            ' events, the result is an empty table, not Nothing.
            Dim sql As String = "SELECT * FROM EventoOperativo WHERE idEmpresa = @idEmpresa ORDER BY idEventoOperativo ASC"
            Dim ds As New DsEventoOperativo
            Dim dataSet As New DataSet

            Dim parameters(0) As CmdParameter

            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)

            ' ExecuteQuery fills the local DataSet. The next line reads Tables(0), so it depends
            ' on this call adding at least one table.
            db.ExecuteQuery(dataSet, sql, CommandType.Text, parameters)

            ' DataTable.Merge matches columns by name. With its default schema action it adds any
            ' result columns the typed table lacks, so SELECT * does not fail on extra columns.
            ds.TblEventoOperativo.Merge(dataSet.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Consulta los datos principales de un evento operativo
        ''' </summary>
        ''' <param name="IdEventoOperativo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarInformacionGeneralDeEventoPorIdEvento(ByVal IdEventoOperativo As Integer) As DsEventoOperativo Implements AccesoDatos.RERO.IDaoEventoOperativo.ConsultarInformacionGeneralDeEventoPorIdEvento
            Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The comma join with CategoriaRiesgo acts as an inner join, so an event whose
            ' category has no matching row returns nothing. ISNULL turns missing loss type, line,
            ' area, office and process ids into 0, so callers read 0 for "not classified" instead
            ' of a null column. GuardarTipoLineaAreaEventoOperativo turns an office of 0 back into
            ' NULL.
            Dim sql As String = "SELECT eo.idEventoOperativo,eo.descripcionEvento,eo.detalleEvento,eo.provisionUtilizada, eo.perdidaNeta,eo.fechaInicio,eo.fechaFin,eo.fechaDescubrimiento,eo.fechaContabilizacion, eo.cuantiaMonedaLegal,eo.cuantiaRecuperada,eo.cuantiaRecuperadaPorSeguro,eo.idDivisa , eo.cuantiaMonedaExtranjera,eo.codigo,eo.idCategoriaRiesgo,cr.descripcionCategoria, cr.saldoProvision,  ISNULL(eo.idTipoPerdida,0) as idTipoPerdida,ISNULL(eo.idLineaOperativa,0) as idLineaOperativa, ISNULL(eo.idArea,0) as idArea,ISNULL(eo.idOficina,0) as idOficina, eo.idEmpresa, ISNULL(eo.idProcesoEmpresa,0) AS idProcesoEmpresa FROM EventoOperativo eo, CategoriaRiesgo cr WHERE eo.idEventoOperativo = @idEventoOperativo AND eo.idCategoriaRiesgo = cr.idCategoriaRiesgo"
            Dim ds As New DsEventoOperativo
            Dim dataSet As New DataSet

            Dim parameters(0) As CmdParameter

            parameters(0) = New CmdParameter("@idEventoOperativo", IdEventoOperativo)

            ' The id parameter is the only filter, so the result holds the rows for that one event
            ' id, or is empty if none exists.
            db.ExecuteQuery(dataSet, sql, CommandType.Text, parameters)

            ds.TblEventoOperativo.Merge(dataSet.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Almacena los datos principales de un evento operativo
        ''' </summary>
        ''' <param name="eventoOperativo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GuardarInformacionGeneralDeUnEventoOperativo(ByVal eventoOperativo As DsEventoOperativo, ByVal db As IDataBase) As Integer Implements AccesoDatos.RERO.IDaoEventoOperativo.GuardarInformacionGeneralDeUnEventoOperativo
            ' Only row 0 is examined, and an empty table makes this indexer throw. A non-null id
            ' greater than zero means the event exists and is updated. A null, zero or negative id
            ' means it is new and is inserted. For example, a fresh row with idEventoOperativo = 0
            ' goes to InsertarEvento and comes back with the new id.
            If Not eventoOperativo.TblEventoOperativo(0).IsidEventoOperativoNull AndAlso eventoOperativo.TblEventoOperativo(0).idEventoOperativo > 0 Then
                Return ActualizarInformacionGeneralEvento(eventoOperativo, db)
            Else
                Return InsertarEvento(eventoOperativo, db)
            End If
        End Function

        ''' <summary>
        ''' Almacena la informacion general de un evento sin su tipo de perdida ni clasificacion con lineas de negocio
        ''' </summary>
        ''' <param name="eventoOperativo"></param>
        ''' <param name="db"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function InsertarEvento(ByVal eventoOperativo As DsEventoOperativo, ByVal db As IDataBase) As Integer
            ' The INSERT writes only the general columns. The classification and intervention
            ' columns are left for the later updates. SCOPE_IDENTITY in the same batch returns the
            ' identity value generated by this insert, which becomes the scalar result.
            Dim sql As String = "INSERT INTO EventoOperativo (descripcionEvento,detalleEvento,provisionUtilizada,perdidaNeta, fechaInicio, fechaFin, fechaDescubrimiento, fechaContabilizacion, cuantiaMonedaLegal, cuantiaRecuperada, cuantiaRecuperadaPorSeguro, idDivisa, cuantiaMonedaExtranjera, idCategoriaRiesgo, idEmpresa, idUsuario) VALUES (@descripcionEvento,@detalleEvento,@provisionUtilizada,@perdidaNeta, @fechaInicio, @fechaFin, @fechaDescubrimiento, @fechaContabilizacion, @cuantiaMonedaLegal, @cuantiaRecuperada, @cuantiaRecuperadaPorSeguro, @idDivisa, @cuantiaMonedaExtranjera, @idCategoriaRiesgo, @idEmpresa, @idUsuario); SELECT SCOPE_IDENTITY();"
            ' Sixteen parameters: indexes 0 to 15, matching the sixteen placeholders in the VALUES
            ' list.
            Dim parameters(15) As CmdParameter
            parameters(0) = New CmdParameter("@descripcionEvento", eventoOperativo.TblEventoOperativo(0).descripcionEvento)
            parameters(1) = New CmdParameter("@detalleEvento", eventoOperativo.TblEventoOperativo(0).detalleEvento)
            parameters(2) = New CmdParameter("@provisionUtilizada", eventoOperativo.TblEventoOperativo(0).provisionUtilizada)
            parameters(3) = New CmdParameter("@perdidaNeta", eventoOperativo.TblEventoOperativo(0).perdidaNeta)
            parameters(4) = New CmdParameter("@fechaInicio", eventoOperativo.TblEventoOperativo(0).fechaInicio)
            parameters(5) = New CmdParameter("@fechaFin", eventoOperativo.TblEventoOperativo(0).fechaFin)
            parameters(6) = New CmdParameter("@fechaDescubrimiento", eventoOperativo.TblEventoOperativo(0).fechaDescubrimiento)
            parameters(7) = New CmdParameter("@fechaContabilizacion", eventoOperativo.TblEventoOperativo(0).fechaContabilizacion)
            parameters(8) = New CmdParameter("@cuantiaMonedaLegal", eventoOperativo.TblEventoOperativo(0).cuantiaMonedaLegal)
            parameters(9) = New CmdParameter("@cuantiaRecuperada", eventoOperativo.TblEventoOperativo(0).cuantiaRecuperada)
            parameters(10) = New CmdParameter("@cuantiaRecuperadaPorSeguro", eventoOperativo.TblEventoOperativo(0).cuantiaRecuperadaPorseguro)
            parameters(11) = New CmdParameter("@idDivisa", eventoOperativo.TblEventoOperativo(0).idDivisa)
            parameters(12) = New CmdParameter("@cuantiaMonedaExtranjera", eventoOperativo.TblEventoOperativo(0).cuantiaMonedaExtranjera)
            parameters(13) = New CmdParameter("@idCategoriaRiesgo", eventoOperativo.TblEventoOperativo(0).idCategoriaRiesgo)
            parameters(14) = New CmdParameter("@idEmpresa", eventoOperativo.TblEventoOperativo(0).idEmpresa)
            parameters(15) = New CmdParameter("@idUsuario", eventoOperativo.TblEventoOperativo(0).idUsuario)

            ' ExecuteScalar returns an Object holding the identity value. It is converted to
            ' Integer implicitly when assigned.
            Dim idEventoOperativo As Integer = db.ExecuteScalar(sql, CommandType.Text, parameters)
            ' Writing the new id back into row 0 is what lets the caller reuse the same dataset.
            ' The classification and intervention updates can then target the new row, and a
            ' second save updates instead of inserting a duplicate.
            eventoOperativo.TblEventoOperativo(0).idEventoOperativo = idEventoOperativo
            Return idEventoOperativo
        End Function

        ''' <summary>
        ''' Almacena la informacion general de un evento sin su tipo de perdida ni clasificacion con lineas de negocio
        ''' </summary>
        ''' <param name="eventoOperativo"></param>
        ''' <param name="db"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function ActualizarInformacionGeneralEvento(ByVal eventoOperativo As DsEventoOperativo, ByVal db As IDataBase) As Integer
            ' Overwrites every general column of the event, including idEmpresa and idUsuario. It
            ' leaves the loss type, line, area, office, intervention and inactivo columns
            ' untouched.
            Dim CmdText = "UPDATE EventoOperativo " & _
                            "SET  descripcionEvento  = @descripcionEvento" & _
                               ", detalleEvento  = @detalleEvento" & _
                               ", provisionUtilizada  = @provisionUtilizada" & _
                               ", perdidaNeta  = @perdidaNeta" & _
                               ", fechaInicio  = @fechaInicio" & _
                               ", fechaFin  = @fechaFin" & _
                               ", fechaDescubrimiento  = @fechaDescubrimiento" & _
                               ", fechaContabilizacion  = @fechaContabilizacion" & _
                               ", cuantiaMonedaLegal  = @cuantiaMonedaLegal" & _
                               ", cuantiaRecuperada  = @cuantiaRecuperada" & _
                               ", cuantiaRecuperadaPorSeguro  = @cuantiaRecuperadaPorSeguro" & _
                               ", idDivisa  = @idDivisa" & _
                               ", cuantiaMonedaExtranjera  = @cuantiaMonedaExtranjera" & _
                               ", idCategoriaRiesgo  = @idCategoriaRiesgo" & _
                               ", idEmpresa  = @idEmpresa" & _
                               ",  idUsuario = @idUsuario " & _
                            " WHERE idEventoOperativo = @idEventoOperativo"
            ' Seventeen parameters: the sixteen general values plus the id used in the WHERE
            ' clause.
            Dim cmdParameters(16) As CmdParameter
            cmdParameters(0) = New CmdParameter("@descripcionEvento", eventoOperativo.TblEventoOperativo(0).descripcionEvento)
            cmdParameters(1) = New CmdParameter("@detalleEvento", eventoOperativo.TblEventoOperativo(0).detalleEvento)
            cmdParameters(2) = New CmdParameter("@provisionUtilizada", eventoOperativo.TblEventoOperativo(0).provisionUtilizada)
            cmdParameters(3) = New CmdParameter("@perdidaNeta", eventoOperativo.TblEventoOperativo(0).perdidaNeta)
            cmdParameters(4) = New CmdParameter("@fechaInicio", eventoOperativo.TblEventoOperativo(0).fechaInicio)
            cmdParameters(5) = New CmdParameter("@fechaFin", eventoOperativo.TblEventoOperativo(0).fechaFin)
            cmdParameters(6) = New CmdParameter("@fechaDescubrimiento", eventoOperativo.TblEventoOperativo(0).fechaDescubrimiento)
            cmdParameters(7) = New CmdParameter("@fechaContabilizacion", eventoOperativo.TblEventoOperativo(0).fechaContabilizacion)
            cmdParameters(8) = New CmdParameter("@cuantiaMonedaLegal", eventoOperativo.TblEventoOperativo(0).cuantiaMonedaLegal)
            cmdParameters(9) = New CmdParameter("@cuantiaRecuperada", eventoOperativo.TblEventoOperativo(0).cuantiaRecuperada)
            cmdParameters(10) = New CmdParameter("@cuantiaRecuperadaPorSeguro", eventoOperativo.TblEventoOperativo(0).cuantiaRecuperadaPorseguro)
            cmdParameters(11) = New CmdParameter("@idDivisa", eventoOperativo.TblEventoOperativo(0).idDivisa)
            cmdParameters(12) = New CmdParameter("@cuantiaMonedaExtranjera", eventoOperativo.TblEventoOperativo(0).cuantiaMonedaExtranjera)
            cmdParameters(13) = New CmdParameter("@idCategoriaRiesgo", eventoOperativo.TblEventoOperativo(0).idCategoriaRiesgo)
            cmdParameters(14) = New CmdParameter("@idEmpresa", eventoOperativo.TblEventoOperativo(0).idEmpresa)
            cmdParameters(15) = New CmdParameter("@idEventoOperativo", eventoOperativo.TblEventoOperativo(0).idEventoOperativo)
            cmdParameters(16) = New CmdParameter("@idUsuario", eventoOperativo.TblEventoOperativo(0).idUsuario)

            ' The number of affected rows is not checked. The returned id is the one already in
            ' the dataset, even if no row matched it.
            db.ExecuteCommand(CmdText, CommandType.Text, cmdParameters)
            ' Returns the same id the caller supplied, which keeps the result of
            ' GuardarInformacionGeneralDeUnEventoOperativo consistent between insert and update.
            Return eventoOperativo.TblEventoOperativo(0).idEventoOperativo
        End Function

        ''' <summary>
        ''' Almacena la clasificacion de tipo de perdida y lineas de negocio que recibe un evento operativo
        ''' </summary>
        ''' <param name="eventoOperativo"></param>
        ''' <remarks></remarks>
        Public Sub GuardarTipoLineaAreaEventoOperativo(ByVal eventoOperativo As DsEventoOperativo) Implements AccesoDatos.RERO.IDaoEventoOperativo.GuardarTipoLineaAreaEventoOperativo
            ' This method takes no database argument. It runs on a service obtained here, not on
            ' the one passed to GuardarInformacionGeneralDeUnEventoOperativo.
            Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Requires idEventoOperativo to be set in row 0 already, for example by the write-back
            ' in InsertarEvento. Otherwise the WHERE clause matches no saved event.
            Dim CmdText = "UPDATE EventoOperativo " & _
                            "SET  idTipoPerdida  = @idTipoPerdida" & _
                               ", idLineaOperativa  = @idLineaOperativa" & _
                               ", idArea  = @idArea" & _
                               ", idOficina  = @idOficina " & _
                            "WHERE idEventoOperativo = @idEventoOperativo"
            Dim cmdParameters(4) As CmdParameter
            cmdParameters(0) = New CmdParameter("@idTipoPerdida", eventoOperativo.TblEventoOperativo(0).idTipoPerdida)
            cmdParameters(1) = New CmdParameter("@idLineaOperativa", eventoOperativo.TblEventoOperativo(0).idLineaOperativa)
            cmdParameters(2) = New CmdParameter("@idArea", eventoOperativo.TblEventoOperativo(0).idArea)
            ' An office of 0 is stored as NULL, which reverses the ISNULL(eo.idOficina,0) in the
            ' general query. A row read with no office and saved unchanged therefore stays without
            ' one. The other three ids are written as given, so a 0 there is stored as 0.
            If eventoOperativo.TblEventoOperativo(0).idOficina = 0 Then
                cmdParameters(3) = New CmdParameter("@idOficina", DBNull.Value)
            Else
                cmdParameters(3) = New CmdParameter("@idOficina", eventoOperativo.TblEventoOperativo(0).idOficina)
            End If
            cmdParameters(4) = New CmdParameter("@idEventoOperativo", eventoOperativo.TblEventoOperativo(0).idEventoOperativo)

            db.ExecuteCommand(CmdText, CommandType.Text, cmdParameters)
        End Sub

        ''' <summary>
        ''' Consulta los datos de intervencion de terceros de un evento operativo
        ''' </summary>
        ''' <param name="idEventoOperativo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarIntervencionDeTercerosEnEvento(ByVal idEventoOperativo As Integer) As DsEventoOperativo Implements AccesoDatos.RERO.IDaoEventoOperativo.ConsultarIntervencionDeTercerosEnEvento
            Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Only the two intervention columns are selected. After the merge, every other column
            ' of the returned row is left without a value.
            Dim sql As String = "SELECT intervencionTerceros, descripcionIntervencion FROM EventoOperativo WHERE idEventoOperativo = @idEventoOperativo "
            Dim ds As New DsEventoOperativo
            Dim dataSet As New DataSet

            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            ' A missing event gives an empty table rather than an error.
            db.ExecuteQuery(dataSet, sql, CommandType.Text, parameters)

            ds.TblEventoOperativo.Merge(dataSet.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Almacena la intervencion de terceros que recibe un evento operativo
        ''' </summary>
        ''' <param name="terceros"></param>
        ''' <remarks></remarks>
        Public Sub GuardarIntervencionTercerosEnEvento(ByVal terceros As DsEventoOperativo) Implements AccesoDatos.RERO.IDaoEventoOperativo.GuardarIntervencionTercerosEnEvento
            Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Like the classification update, this depends on row 0 already carrying the id of a
            ' saved event.
            Dim CmdText = "UPDATE EventoOperativo " & _
                            "SET  intervencionTerceros  = @intervencionTerceros" & _
                               ", descripcionIntervencion  = @descripcionIntervencion " & _
                            "WHERE idEventoOperativo = @idEventoOperativo"
            Dim cmdParameters(2) As CmdParameter
            cmdParameters(0) = New CmdParameter("@intervencionTerceros", terceros.TblEventoOperativo(0).intervencionTerceros)
            cmdParameters(1) = New CmdParameter("@descripcionIntervencion", terceros.TblEventoOperativo(0).descripcionIntervencion)
            cmdParameters(2) = New CmdParameter("@idEventoOperativo", terceros.TblEventoOperativo(0).idEventoOperativo)

            db.ExecuteCommand(CmdText, CommandType.Text, cmdParameters)
        End Sub

        ''' <summary>
        ''' Consulta el identificador y nombre de un evento por el identificador
        ''' </summary>
        ''' <param name="idEventoOperativo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarIdentificadorAndNombreEvento(ByVal idEventoOperativo As Integer) As DsEventoOperativo Implements AccesoDatos.RERO.IDaoEventoOperativo.ConsultarIdentificadorAndNombreEvento
            Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Includes the inactivo flag along with the id and description, so the caller can tell
            ' whether the event has been deactivated.
            Dim sql As String = "SELECT idEventoOperativo, descripcionEvento, inactivo FROM EventoOperativo WHERE idEventoOperativo = @idEventoOperativo "
            Dim ds As New DsEventoOperativo
            Dim dataSet As New DataSet

            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            db.ExecuteQuery(dataSet, sql, CommandType.Text, parameters)

            ds.TblEventoOperativo.Merge(dataSet.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Inactiva un evento por el identificador
        ''' </summary>
        ''' <param name="idEventoOperativo"></param>
        ''' <remarks></remarks>
        Public Sub InactivarEventoPorIdEventoOperativo(ByVal idEventoOperativo As Integer, ByVal idUsuario As Integer) Implements AccesoDatos.RERO.IDaoEventoOperativo.InactivarEventoPorIdEventoOperativo
            Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' A soft delete: the row stays in the table, inactivo becomes true, and idUsuario
            ' records the user who made the change. The other queries here do not filter on
            ' inactivo, so deactivated events still appear in them.
            Dim CmdText = "UPDATE EventoOperativo " & _
                            "SET  inactivo  = @inactivo, idUsuario  = @idUsuario WHERE idEventoOperativo = @idEventoOperativo"
            Dim cmdParameters(2) As CmdParameter
            cmdParameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            ' A Boolean True is passed for the inactivo column.
            cmdParameters(1) = New CmdParameter("@inactivo", True)
            cmdParameters(2) = New CmdParameter("@idUsuario", idUsuario)

            db.ExecuteCommand(CmdText, CommandType.Text, cmdParameters)
        End Sub

        ''' <summary>
        ''' Consulta las areas asociadas a los eventos de una empresa
        ''' </summary>
        ''' <param name="idEmpresa"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarAreasAsociadasAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsAreaOrganizacional Implements AccesoDatos.RERO.IDaoEventoOperativo.ConsultarAreasAsociadasAEventosDeEmpresa
            Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Lists the company's areas that at least one event points to. DISTINCT collapses an
            ' area shared by several events into one row. Events with a null idArea drop out of
            ' the join, and areas with no events are not returned.
            Dim sql As String = "SELECT DISTINCT ao.idArea, ao.nombreArea FROM AreaOrganizacional ao, EventoOperativo eo WHERE ao.idEmpresa = @idEmpresa AND ao.idArea = eo.idArea"
            Dim parameters(0) As CmdParameter

            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)

            Dim ds As New DsAreaOrganizacional
            Dim dataSet As New DataSet

            db.ExecuteQuery(dataSet, sql, CommandType.Text, parameters)

            ' The result is merged into the area dataset, not the event dataset.
            ds.TblAreaOrganizacional.Merge(dataSet.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Consulta el valor de las pérdidas en moneda legal en una área para una categoría 
        ''' </summary>
        ''' <param name="idArea"></param>
        ''' <param name="idCategoriaRiesgo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarValorMonedaLegalEnCategoriaAndArea(ByVal idArea As Integer, ByVal idCategoriaRiesgo As Integer) As DsEventoOperativo Implements AccesoDatos.RERO.IDaoEventoOperativo.ConsultarValorMonedaLegalEnCategoriaAndArea
            Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Adds up cuantiaMonedaLegal over the events with both the given category and the
            ' given area. Grouping on those two filtered columns yields at most one row, and no
            ' matching event yields no row rather than a zero. For example, amounts 100, 250 and
            ' NULL give valorTotalML = 350, because SUM ignores nulls. Inactive events are
            ' counted.
            Dim sql As String = "SELECT eo.idCategoriaRiesgo, eo.idArea, SUM(eo.cuantiaMonedaLegal) as valorTotalML FROM EventoOperativo eo " & _
                                "WHERE eo.idCategoriaRiesgo = @idCategoriaRiesgo AND eo.idArea = @idArea GROUP BY eo.idCategoriaRiesgo, eo.idArea"

            Dim ds As New DsEventoOperativo
            Dim dataSet As New DataSet

            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idArea", idArea)
            parameters(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)

            db.ExecuteQuery(dataSet, sql, CommandType.Text, parameters)

            ' valorTotalML is merged into the event table. If the typed schema lacks that column,
            ' the default merge schema action adds it.
            ds.TblEventoOperativo.Merge(dataSet.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Consulta los agentes generadores asociados a los eventos de una empresa
        ''' </summary>
        ''' <param name="idEmpresa"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarAgentesAsociadosAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsAgenteGenerador Implements AccesoDatos.RERO.IDaoEventoOperativo.ConsultarAgentesAsociadosAEventosDeEmpresa
            Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Lists the company's agents that are linked through EventoAgente to at least one
            ' event of the same company. The condition eo.idEmpresa = ag.idEmpresa excludes links
            ' to another company's events. DISTINCT returns an agent linked to several events only
            ' once.
            Dim sql As String = "SELECT DISTINCT ag.idAgente, ag.nombreAgente FROM AgenteGenerador ag, EventoAgente ea, EventoOperativo eo " & _
                                "WHERE ag.idEmpresa = @idEmpresa AND ag.idAgente = ea.idAgente AND ea.idEventoOperativo = eo.idEventoOperativo AND eo.idEmpresa = ag.idEmpresa"
            Dim parameters(0) As CmdParameter

            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)

            Dim ds As New DsAgenteGenerador
            Dim dataSet As New DataSet

            db.ExecuteQuery(dataSet, sql, CommandType.Text, parameters)

            ' The result is merged into the agent dataset.
            ds.TblAgenteGenerador.Merge(dataSet.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Consulta el valor de las pérdidas en moneda legal en un agente generador para una categoría 
        ''' </summary>
        ''' <param name="idAgente"></param>
        ''' <param name="idCategoriaRiesgo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarValorMonedaLegalEnCategoriaAndAgente(ByVal idAgente As Integer, ByVal idCategoriaRiesgo As Integer) As DsEventoOperativo Implements AccesoDatos.RERO.IDaoEventoOperativo.ConsultarValorMonedaLegalEnCategoriaAndAgente
            Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The amount of each event is added once for every EventoAgente row linking it to the
            ' agent, restricted to events of the agent's company. For example, events of 100 and
            ' 40 in the category, each linked once to the agent, give valorTotalML = 140. No
            ' matching link gives no row.
            Dim sql As String = "SELECT eo.idCategoriaRiesgo, ag.idAgente, SUM(eo.cuantiaMonedaLegal) as valorTotalML " & _
                                "FROM EventoOperativo eo, EventoAgente ea, AgenteGenerador ag WHERE eo.idCategoriaRiesgo = @idCategoriaRiesgo " & _
                                "AND ag.idAgente = @idAgente AND eo.idEventoOperativo = ea.idEventoOperativo AND ea.idAgente = ag.idAgente AND eo.idEmpresa = ag.idEmpresa GROUP BY eo.idCategoriaRiesgo, ag.idAgente"

            Dim ds As New DsEventoOperativo
            Dim dataSet As New DataSet

            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idAgente", idAgente)
            parameters(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)

            db.ExecuteQuery(dataSet, sql, CommandType.Text, parameters)

            ds.TblEventoOperativo.Merge(dataSet.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Consulta las líneas de negocio asociadas a los eventos de una empresa
        ''' </summary>
        ''' <param name="idEmpresa"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarLineasAsociadosAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsLineaOperativa Implements AccesoDatos.RERO.IDaoEventoOperativo.ConsultarLineasAsociadosAEventosDeEmpresa
            Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Lists the company's business lines that at least one event points to, each line
            ' once. Events with a null idLineaOperativa are left out.
            Dim sql As String = "SELECT DISTINCT lo.idLineaOperativa, lo.nombreLinea FROM LineaOperativa lo, EventoOperativo eo WHERE lo.idEmpresa = @idEmpresa AND lo.idLineaOperativa = eo.idLineaOperativa"
            Dim parameters(0) As CmdParameter

            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)

            Dim ds As New DsLineaOperativa
            Dim dataSet As New DataSet

            db.ExecuteQuery(dataSet, sql, CommandType.Text, parameters)

            ' The result is merged into the business line dataset.
            ds.TblLineaOperativa.Merge(dataSet.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Consulta el valor de las pérdidas en moneda legal en una línea de negocio para una categoría 
        ''' </summary>
        ''' <param name="idLineaOperativa"></param>
        ''' <param name="idCategoriaRiesgo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarValorMonedaLegalEnCategoriaAndLinea(ByVal idLineaOperativa As Integer, ByVal idCategoriaRiesgo As Integer) As DsEventoOperativo Implements AccesoDatos.RERO.IDaoEventoOperativo.ConsultarValorMonedaLegalEnCategoriaAndLinea
            Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Works like the area total, but filters and groups by business line. It returns at
            ' most one row, and no row when nothing matches. Inactive events are counted.
            Dim sql As String = "SELECT eo.idCategoriaRiesgo, eo.idLineaOperativa, SUM(eo.cuantiaMonedaLegal) as valorTotalML FROM EventoOperativo eo " & _
                                "WHERE eo.idCategoriaRiesgo = @idCategoriaRiesgo AND eo.idLineaOperativa = @idLineaOperativa GROUP BY eo.idCategoriaRiesgo, eo.idLineaOperativa"

            Dim ds As New DsEventoOperativo
            Dim dataSet As New DataSet

            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idLineaOperativa", idLineaOperativa)
            parameters(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)

            db.ExecuteQuery(dataSet, sql, CommandType.Text, parameters)

            ' As with the other totals, valorTotalML is added to the typed table by the merge if
            ' it is not already part of its schema.
            ds.TblEventoOperativo.Merge(dataSet.Tables(0))

            Return ds
        End Function
    End Class
End Namespace
