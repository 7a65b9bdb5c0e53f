Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO
Imports Com.Alvozo.LogicaNegocio

Namespace RERO

    ''' <summary>
    ''' Clase que contiene la lógica de acceso a datos para la información relacionada con la relación entre eventos operativos y agentes generados de riesgos
    ''' </summary>
    Public Class DaoEventoAgente : Implements IDaoEventoAgente

        ''' <summary>
        ''' Consulto la información relacionada con las agentes generados de riesgos relacionadas con un evento específico
        ''' </summary>
        ''' <returns>Retorna un dataset tipado de tipo Com.Alvozo.LogicaNegocio.DsEventoAgente</returns>
        Function ConsultarAgentesRelacionadosConEvento(ByVal idEventoOperativo As Integer) As Com.Alvozo.LogicaNegocio.DsEventoAgente Implements IDaoEventoAgente.ConsultarAgentesRelacionadosConEvento

            ' Read-only queries take their own connection from the locator. The methods that write
            ' receive db from the caller instead, so they run on the caller's connection and any
            ' transaction open on it.
            Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The join on eo.idEmpresa = a.idEmpresa keeps only agents of the event's own company,
            ' so a link to another company's agent is not returned. An event with no links yields
            ' an empty table, not an error.
            Dim query As String = "SELECT " & _
                                    "a.idAgente, " & _
                                    "a.nombreAgente " & _
                                  "FROM " & _
                                    "AgenteGenerador a, " & _
                                    "EventoAgente ea, " & _
                                    "EventoOperativo eo " & _
                                  "WHERE eo.idEventoOperativo = @idEventoOperativo AND " & _
                                        "eo.idEventoOperativo = ea.idEventoOperativo AND " & _
                                        "ea.idAgente = a.idAgente AND " & _
                                        "eo.idEmpresa = a.idEmpresa " & _
                                  "ORDER BY a.idAgente"

            Dim DsEventoAgente As New Com.Alvozo.LogicaNegocio.DsEventoAgente
            Dim ds As New DataSet
            Dim param(0) As CmdParameter

            param(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            DB.ExecuteQuery(ds, query, CommandType.Text, param)

            ' Only the first result set is copied. DataTable.Merge adds any returned column the
            ' typed table lacks rather than dropping it.
            DsEventoAgente.TblEventoAgente.Merge(ds.Tables(0))

            Return DsEventoAgente

        End Function

        ''' <summary>
        ''' Permite gestionar la eliminación de un agente generador de riesgo relacionado con un evento específico, permite gestionar la transaccionalidad como mecanismo para actualizar la información relacionada con un evento y agente
        ''' </summary>
        Sub EliminarAgentesRelacionadosAEvento(ByVal idEventoOperativo As Integer, ByVal db As IDataBase) Implements IDaoEventoAgente.EliminarAgentesRelacionadosAEvento

            ' Removes every agent link of the event in one statement. When nothing matches, no
            ' rows are affected and no error is raised.
            Dim query As String = "DELETE FROM EventoAgente WHERE idEventoOperativo = @idEventoOperativo "

            Dim param(0) As CmdParameter

            param(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            db.ExecuteCommand(query, CommandType.Text, param)

        End Sub

        ''' <summary>
        ''' Permite consultar la información relacionada con los agentes generados de riesgos segun las relaciones con la amenaza seleccionada y a su vez relacionada con eventos
        ''' </summary>
        ''' <returns>Retorna un objeto tipado de tipo Com.Alvozo.LogicaNegocio.DsEventoAgente</returns>
        Function ConsultarAgentesRelacionadosConAmenazaAndEvento(ByVal idAmenaza As Integer, ByVal idEstudio As Integer, ByVal idEventoOperativo As Integer) As Com.Alvozo.LogicaNegocio.DsEventoAgente Implements IDaoEventoAgente.ConsultarAgentesRelacionadosConAmenazaAndEvento

            Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The first half lists agents tied to the threat within the study, with the event's
            ' link id or 0. The second half lists every agent already linked to the event, even
            ' one not tied to this threat or study, so existing links are always shown. UNION
            ' drops exact duplicates: agent 5 linked as idEventoAgente 12 comes out of both halves
            ' as (5, name, 12) and appears once. With no ORDER BY, row order is not fixed.
            Dim query As String = "SELECT" & _
                                        " ag.idAgente," & _
                                        " ag.nombreAgente," & _
                                        " ISNULL(eva.idEventoAgente, 0) as idEventoAgente" & _
                                  " FROM" & _
                                        " EstudioAmenaza ea," & _
                                        " EstudioAmenazaAgente eaa," & _
                                        " AgenteGenerador ag" & _
                                        " LEFT OUTER JOIN EventoAgente eva" & _
                                            " ON eva.idAgente = ag.idAgente" & _
                                            " AND eva.idEventoOperativo = @idEventoOperativo" & _
                                  " WHERE" & _
                                        " ea.idEstudio = @idEstudio" & _
                                        " AND ea.idAmenaza = @idAmenaza" & _
                                        " AND ea.idEstudioAmenaza = eaa.idEstudioAmenaza" & _
                                        " AND eaa.idAgente = ag.idAgente" & _
                                    " UNION" & _
                                    " SELECT ag.idAgente," & _
                                            " ag.nombreAgente," & _
                                            " ISNULL(ea.idEventoAgente, 0) as idEventoAgente" & _
                                    " FROM" & _
                                        " EventoAgente ea," & _
                                        " AgenteGenerador ag" & _
                                    " WHERE" & _
                                        " ea.idEventoOperativo = @idEventoOperativo AND ea.idAgente = ag.idAgente"

            Dim DsEventoAgente As New Com.Alvozo.LogicaNegocio.DsEventoAgente
            Dim ds As New DataSet
            Dim param(2) As CmdParameter

            param(0) = New CmdParameter("@idAmenaza", idAmenaza)
            param(1) = New CmdParameter("@idEstudio", idEstudio)
            param(2) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            DB.ExecuteQuery(ds, query, CommandType.Text, param)

            DsEventoAgente.TblEventoAgente.Merge(ds.Tables(0))

            Return DsEventoAgente

        End Function

        ''' <summary>
        ''' Verifica si existe la relación entre un agente generado de riesgo y un evento
        ''' </summary>
        ''' <returns>Número de relaciones existentes entre el evento y el agente</returns>
        Function ConsultarExistenciaRelacionEventoAgente(ByVal idEventoOperativo As Integer, ByVal idAgente As Integer, ByVal db As IDataBase) As Integer Implements IDaoEventoAgente.ConsultarExistenciaRelacionEventoAgente

            ' Callers compare the result with 0. A result above 1 means the same pair was stored
            ' more than once.
            Dim query As String = "SELECT COUNT(*) FROM EventoAgente WHERE idEventoOperativo = @idEventoOperativo AND idAgente = @idAgente"

            Dim params(1) As CmdParameter

            params(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            params(1) = New CmdParameter("@idAgente", idAgente)

            ' The COUNT(*) value comes back from ExecuteScalar as Object and is converted to the
            ' Integer result.
            Return db.ExecuteScalar(query, CommandType.Text, params)

        End Function

        ''' <summary>
        ''' Permite gestionar la eliminación de la relación entre un agente y un evento
        ''' </summary>
        Sub EliminarRelacionEventoAgente(ByVal idEventoOperativo As Integer, ByVal idAgente As Integer, ByVal db As IDataBase) Implements IDaoEventoAgente.EliminarRelacionEventoAgente

            ' Deletes every row for the pair, so duplicated links are removed together.
            Dim query As String = "DELETE FROM EventoAgente WHERE idEventoOperativo = @idEventoOperativo AND idAgente = @idAgente"

            Dim params(1) As CmdParameter

            params(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            params(1) = New CmdParameter("@idAgente", idAgente)

            db.ExecuteCommand(query, CommandType.Text, params)

        End Sub

        ''' <summary>
        ''' Permite gestionar la vinculación entre un agente y un evento operativo
        ''' </summary>
        Function InsertarRelacionEventoAgente(ByVal idEventoOperativo As Integer, ByVal idAgente As Integer, ByVal db As IDataBase) As Object Implements IDaoEventoAgente.InsertarRelacionEventoAgente

            ' SCOPE_IDENTITY returns the identity generated by this INSERT in the same scope, so
            ' an identity created by a trigger on another table is not returned.
            Dim query As String = "INSERT INTO EventoAgente (idEventoOperativo,	idAgente) VALUES(	@idEventoOperativo,	@idAgente); SELECT SCOPE_IDENTITY();"

            Dim params(1) As CmdParameter

            params(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            params(1) = New CmdParameter("@idAgente", idAgente)

            ' SCOPE_IDENTITY yields a decimal that is narrowed to Integer here. A value above
            ' 2,147,483,647 would raise an OverflowException.
            Dim idEventoAgente As Integer = db.ExecuteScalar(query, CommandType.Text, params)

            Return idEventoAgente

        End Function

        ''' <summary>
        ''' Permite consultar la información de del agente, cuando se ejecuta la cosulta utilizando el ID del agente generador de riesgo
        ''' </summary>
        ''' <param name="idEventoOperativo">Identificador de la tabla evento</param>
        ''' <param name="idAgente">Identificador del agente por el cual se va a filtrar la consulta</param>
        ''' <param name="idEmpresa">Identificador de la empresa, quien en la tabla agente indica a quien pertenecer el agente.</param>
        ''' <returns>Retorna un objeto de tipo DsEventoAgente</returns>
        Function ConsultarDatosAgentePorIdentificadorParaRero(ByVal idEventoOperativo As Integer, ByVal idAgente As Integer, ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsEventoAgente Implements IDaoEventoAgente.ConsultarDatosAgentePorIdentificadorParaRero

            Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Returns at most the agent asked for, and only if it belongs to idEmpresa. An id from
            ' another company gives an empty table. The event filter sits in the ON clause, so an
            ' unlinked agent still comes back, with idEventoAgente 0.
            Dim query As String = "SELECT" & _
                                        " ag.idAgente," & _
                                        " ag.nombreAgente," & _
                                        " ISNULL(ea.idEventoAgente, 0) as idEventoAgente" & _
                                  " FROM" & _
                                        " AgenteGenerador ag" & _
                                        " LEFT OUTER JOIN EventoAgente ea" & _
                                            " ON ea.idAgente = ag.idAgente" & _
                                            " AND ea.idEventoOperativo = @idEventoOperativo" & _
                                  " WHERE" & _
                                        " ag.idEmpresa = @idEmpresa" & _
                                        " AND ag.idAgente = @idAgente"

            Dim DsEventoAgente As New Com.Alvozo.LogicaNegocio.DsEventoAgente
            Dim ds As New DataSet
            Dim param(2) As CmdParameter

            param(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            param(1) = New CmdParameter("@idAgente", idAgente)
            param(2) = New CmdParameter("@idEmpresa", idEmpresa)

            DB.ExecuteQuery(ds, query, CommandType.Text, param)

            DsEventoAgente.TblEventoAgente.Merge(ds.Tables(0))

            Return DsEventoAgente

        End Function

        ''' <summary>
        ''' Permite consultar la información de los agentes, utilizando el nombre del agente generador de riesgo, para realizar una búsqueda tipo like con el nombre del agente
        ''' </summary>
        ''' <returns>Retorna un objeto de tipo DsEventoAgente</returns>
        Function ConsultarDatosAgentesPorDescripcionParaRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer, ByVal nombreAgente As String) As Com.Alvozo.LogicaNegocio.DsEventoAgente Implements IDaoEventoAgente.ConsultarDatosAgentesPorDescripcionParaRero

            Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The event filter is in the ON clause, not in WHERE. Moved to WHERE, it would drop
            ' agents without a link instead of returning them with 0.
            Dim query As String = "SELECT" & _
                                        " ag.idAgente," & _
                                        " ag.nombreAgente," & _
                                        " ISNULL(ea.idEventoAgente, 0) as idEventoAgente" & _
                                  " FROM" & _
                                        " AgenteGenerador ag" & _
                                        " LEFT OUTER JOIN EventoAgente ea" & _
                                            " ON ea.idAgente = ag.idAgente" & _
                                            " AND ea.idEventoOperativo = @idEventoOperativo" & _
                                  " WHERE" & _
                                        " ag.idEmpresa = @idEmpresa" & _
                                        " AND ag.nombreAgente like @nombreAgente" & _
                                  " ORDER BY ag.idAgente"

            Dim DsEventoAgente As New Com.Alvozo.LogicaNegocio.DsEventoAgente
            Dim ds As New DataSet
            Dim param(2) As CmdParameter

            param(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            ' The name is used as the LIKE pattern exactly as given. The caller adds any % or _
            ' wildcards; without them, only a name equal to the text matches.
            param(1) = New CmdParameter("@nombreAgente", nombreAgente)
            param(2) = New CmdParameter("@idEmpresa", idEmpresa)

            DB.ExecuteQuery(ds, query, CommandType.Text, param)

            DsEventoAgente.TblEventoAgente.Merge(ds.Tables(0))

            Return DsEventoAgente

        End Function

        ''' <summary>
        ''' Permite consultar la información de los agentes de rieso por empresa, y a su vez indica cuales de estos agentes están relacionados con una evento específico
        ''' </summary>
        ''' <returns>Retorna un objeto tipado de tipo Com.Alvozo.LogicaNegocio.DsEventoAgente</returns>
        Function ConsultarAgentesPorEmpresaYRelacionConEventoRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsEventoAgente Implements IDaoEventoAgente.ConsultarAgentesPorEmpresaYRelacionConEventoRero

            Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' ag.* returns every agent column, and Merge adds the ones the typed table lacks. The
            ' inner join to Empresa drops agents whose idEmpresa has no Empresa row.
            Dim query As String = "SELECT" & _
                                        " ag.*," & _
                                        "e.nombreEmpresa," & _
                                        " ISNULL(ea.idEventoAgente, 0) as idEventoAgente" & _
                                  " FROM " & _
                                  " Empresa e," & _
                                        " AgenteGenerador ag" & _
                                        " LEFT OUTER JOIN EventoAgente ea" & _
                                            " ON ea.idAgente = ag.idAgente" & _
                                            " AND ea.idEventoOperativo = @idEventoOperativo" & _
                                  " WHERE" & _
                                        " ag.idEmpresa = @idEmpresa" & _
                                        " AND e.idEmpresa = ag.idEmpresa" & _
                                  " ORDER BY ag.idAgente"

            Dim DsEventoAgente As New Com.Alvozo.LogicaNegocio.DsEventoAgente
            Dim ds As New DataSet
            Dim param(1) As CmdParameter

            param(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            param(1) = New CmdParameter("@idEmpresa", idEmpresa)

            DB.ExecuteQuery(ds, query, CommandType.Text, param)

            DsEventoAgente.TblEventoAgente.Merge(ds.Tables(0))

            Return DsEventoAgente

        End Function

    End Class

End Namespace
