Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos

    ''' <summary>
    ''' Clase para el mantenimiento de la entidad EstudioAmenazaAgente en base de datos
    ''' </summary>
    Public Class DaoEstudioAmenazaAgente
        Implements IDaoEstudioAmenazaAgente

        ''' <summary>
        ''' Consulta los agentes generares relacionados con la amenaza de la empresa en la base de datos
        ''' </summary>
        ''' <param name="idEstudioAmenaza">Identificador de la amenaza</param>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Conjunto de agentes generadores obtenidos en la consulta</returns>
        Public Function ConsultarAgentesAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaAgente Implements IDaoEstudioAmenazaAgente.ConsultarAgentesAmenaza
            ' Read methods take their own connection from the locator. The insert, delete and
            ' existence methods use the db the caller passes, so they run on the caller's
            ' connection.
            Dim Db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' The study filter sits in the ON clause so that every agent of the company is
            ' returned, linked or not. Moving it to WHERE would drop the unlinked agents. ISNULL
            ' turns a missing link into 0, so idEstudioAmenazaAgente = 0 means the agent is not
            ' linked to this study.
            Dim sSql As String = "SELECT a.idAgente, a.nombreAgente, ISNULL(eaa.idEstudioAmenazaAgente,0) AS idEstudioAmenazaAgente FROM AgenteGenerador a LEFT OUTER JOIN EstudioAmenazaAgente eaa ON eaa.idAgente = a.idAgente AND eaa.idEstudioAmenaza=@idEstudioAmenaza WHERE a.idEmpresa = @idEmpresa  ORDER BY a.idAgente"
            Dim miDataset As New DsEstudioAmenazaAgente()
            Dim dsResultado As New DataSet
            Dim cmdParams As CmdParameter() = {New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)}
            Db.ExecuteQuery(dsResultado, sSql, CommandType.Text, cmdParams)
            ' Merge matches columns by name. The query aliases must stay equal to the typed
            ' table's column names, or the typed columns stay empty and extra columns are added.
            miDataset.TblEstudioAmenazaAgente.Merge(dsResultado.Tables(0))
            Return miDataset
        End Function

        ''' <summary>
        ''' Consulta los segmentos relacionadoscon la amenza y el agente generador que se encuentren en base de datos
        ''' </summary>
        ''' <param name="idEstudioAmenaza">Identificador de la amenaza</param>
        ''' <param name="idAgente">Identificador del agente generdor</param>
        ''' <returns>Conjunto de segmentos obtenidos en la consulta</returns>
        Public Function ConsultarSegmentosAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idAgente As Integer) As DsEstudioAmenazaSegmento Implements IDaoEstudioAmenazaAgente.ConsultarSegmentosAmenaza
            Dim Db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' Only the agent filters this query; there is no company condition. The join also
            ' requires eas.idAgente = s.idAgente, so a link row whose idAgente differs from the
            ' segment's own agent is not found and the segment shows 0. There is no ORDER BY, so
            ' row order is not fixed.
            Dim sSql As String = "SELECT s.idSegmento, s.nombreSegmento, s.idAgente, ISNULL(eas.idEstudioAmenazaSegmento,0) AS idEstudioAmenazaSegmento FROM Segmento s LEFT OUTER JOIN EstudioAmenazaSegmento eas ON eas.idSegmento = s.idSegmento AND eas.idEstudioAmenaza=@idEstudioAmenaza AND eas.idAgente = s.idAgente WHERE s.idAgente = @idAgente "
            Dim miDataset As New DsEstudioAmenazaSegmento()
            Dim dsResultado As New DataSet
            Dim cmdParams As CmdParameter() = {New CmdParameter("@idAgente", idAgente), New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)}
            Db.ExecuteQuery(dsResultado, sSql, CommandType.Text, cmdParams)
            miDataset.TblEstudioAmenazaSegmento.Merge(dsResultado.Tables(0))
            Return miDataset
        End Function

        ''' <summary>
        ''' Elimina el agente generador de la amenza en base de datos
        ''' </summary>
        ''' <param name="id">Identificador del agente generador y la amenaza</param>
        ''' <param name="db">Conexion a la base de datos</param>
        Public Sub EliminarEstudioAmenazaAgente(ByVal id As Integer, ByVal db As IDataBase) Implements IDaoEstudioAmenazaAgente.EliminarEstudioAmenazaAgente
            ' Deletes by the link's own key, not by study or agent. An id that does not exist
            ' affects zero rows.
            Dim sqlCmd As String = "DELETE FROM EstudioAmenazaAgente WHERE idEstudioAmenazaAgente = @idEstudioAmenazaAgente"
            Dim cmdParams As CmdParameter() = {New CmdParameter("@idEstudioAmenazaAgente", id)}
            db.ExecuteCommand(sqlCmd, CommandType.Text, cmdParams)
        End Sub

        ''' <summary>
        ''' Inserta el agente generador de la amenza en base de datos
        ''' </summary>
        ''' <param name="estudioAmenazaAgente">Clase que representa la actualizacion del agente generador-amenza</param>
        ''' <param name="db">Conexion a la base de datos</param>
        ''' <returns>Identificador referente a la actualizacion del agente generador-amenza</returns>
        Public Function InsertarEstudioAmenazaAgente(ByVal estudioAmenazaAgente As DsEstudioAmenazaAgente.TblEstudioAmenazaAgenteRow, ByVal db As IDataBase) As Integer Implements IDaoEstudioAmenazaAgente.InsertarEstudioAmenazaAgente
            Dim id As Integer
            Dim cmdParams As CmdParameter() = {
                New CmdParameter("@idEstudioAmenaza", estudioAmenazaAgente.idEstudioAmenaza),
                New CmdParameter("@idAgente", estudioAmenazaAgente.idAgente())}
            ' The INSERT and SCOPE_IDENTITY() go in one batch so the identity read belongs to this
            ' insert. Identities generated by triggers are not returned. SCOPE_IDENTITY() returns
            ' a numeric value that CType narrows to Integer, so a key above Integer.MaxValue
            ' overflows.
            Dim sqlCmd As String = "INSERT INTO EstudioAmenazaAgente (" +
                       "	idEstudioAmenaza," +
                       "	idAgente" +
                       ") VALUES(" +
                       "	@idEstudioAmenaza," +
                       "	@idAgente); SELECT SCOPE_IDENTITY(); "
            ' Nothing here checks whether the study-agent pair already exists. Callers can use
            ' ConsultarExistenciaRelacionAmenazaAgente first to avoid duplicates.
            id = CType(db.ExecuteScalar(sqlCmd, CommandType.Text, cmdParams), Integer)
            ' The new key is written back into the row so the caller's row refers to the stored
            ' link without reloading.
            estudioAmenazaAgente.idEstudioAmenazaAgente = id
            Return id
        End Function

        ''' <summary>
        ''' Elimina el segementos de la amenza en base de datos
        ''' </summary>
        ''' <param name="id">Identificador del segmento dela amenaza</param>
        ''' <param name="db">Conexion a la base de datos</param>
        Public Sub EliminarEstudioAmenazaSegmento(ByVal id As Integer, ByVal db As IDataBase) Implements IDaoEstudioAmenazaAgente.EliminarEstudioAmenazaSegmento
            Dim sqlCmd As String = "DELETE FROM EstudioAmenazaSegmento WHERE idEstudioAmenazaSegmento = @idEstudioAmenazaSegmento"
            Dim cmdParams As CmdParameter() = {New CmdParameter("@idEstudioAmenazaSegmento", id)}
            db.ExecuteCommand(sqlCmd, CommandType.Text, cmdParams)
        End Sub

        ''' <summary>
        ''' Inserta el segemnto de la amenza en base de datos
        ''' </summary>
        ''' <param name="estudioAmenazaSegmento">Clase que representa la actualizacion para el segmento-amenaza</param>
        ''' <param name="db">Conexion a la base de datos</param>
        ''' <returns>Identificador del segmento-amenaza</returns>
        Public Function InsertarEstudioAmenazaSegmento(ByVal estudioAmenazaSegmento As DsEstudioAmenazaSegmento.TblEstudioAmenazaSegmentoRow, ByVal db As IDataBase) As Integer Implements IDaoEstudioAmenazaAgente.InsertarEstudioAmenazaSegmento
            Dim id As Integer
            Dim cmdParams As CmdParameter() = {
                                New CmdParameter("@idEstudioAmenaza", estudioAmenazaSegmento.idEstudioAmenaza),
                                New CmdParameter("@idSegmento", estudioAmenazaSegmento.idSegmento()),
                                New CmdParameter("@idAgente", estudioAmenazaSegmento.idAgente())}
            ' idAgente is stored in the segment link because ConsultarSegmentosAmenaza joins on
            ' it. It must be the agent the segment belongs to, or the link is not seen by that
            ' query.
            Dim sqlCmd As String = "INSERT INTO EstudioAmenazaSegmento (" +
                        "	idEstudioAmenaza, idSegmento, idAgente " +
                        ") VALUES(" +
                        "	@idEstudioAmenaza, @idSegmento," +
                        "	@idAgente); SELECT SCOPE_IDENTITY(); "
            ' Same narrowing as the agent insert: SCOPE_IDENTITY() comes back numeric and is
            ' converted to Integer.
            id = CType(db.ExecuteScalar(sqlCmd, CommandType.Text, cmdParams), Integer)
            estudioAmenazaSegmento.idEstudioAmenazaSegmento = id
            Return id
        End Function

        ''' <summary>
        ''' Cuenta el agente generador de la amenza en base de datos
        ''' </summary>
        ''' <param name="idEstudioAmenaza">Identificador d ela amenaza</param>
        ''' <param name="idAgente">Identificador del agente</param>
        ''' <returns>Cantidad de agentes y amenazas en la consulta en la base de datos</returns>
        Public Function ContarEstudioAmenazaAgentePoridEstudioAmenazaAndidAgente(ByVal idEstudioAmenaza As Integer, ByVal idAgente As Integer) As Integer Implements IDaoEstudioAmenazaAgente.ContarEstudioAmenazaAgentePoridEstudioAmenazaAndidAgente
            Dim Db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' COUNT(*) always returns one row, so the scalar is never null. 0 means no link; a
            ' value above 1 means the pair was inserted more than once.
            Dim sSql As String = "SELECT COUNT(*) FROM EstudioAmenazaAgente WHERE idEstudioAmenaza = @idEstudioAmenaza  AND idAgente = @idAgente "
            Dim cmdParams As CmdParameter() = {New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza), New CmdParameter("@idAgente", idAgente)}
            Dim total As Integer = CType(Db.ExecuteScalar(sSql, CommandType.Text, cmdParams), Integer)
            Return total
        End Function

        ''' <summary>
        ''' Consulta el idnatificador del agente en base de datos
        ''' </summary>
        ''' <param name="idSegmento">Idnentificador del segmento</param>
        ''' <returns>Conjunto de objetos de agentes en la consulta</returns>
        Public Function ConsultarIdentificadorAgentePorIdSegmento(ByVal idSegmento As Integer) As DsEstudioAmenazaAgente Implements IDaoEstudioAmenazaAgente.ConsultarIdentificadorAgentePorIdSegmento
            Dim Db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' All Segmento columns are merged into the agent-link table. Only same-named columns,
            ' such as idAgente, fill typed columns; the rest are added as extra columns. An
            ' unknown idSegmento gives an empty table.
            Dim sSql As String = "SELECT * FROM Segmento WHERE idSegmento = @idSegmento"
            Dim miDataset As New DsEstudioAmenazaAgente()
            Dim dsResultado As New DataSet
            Dim cmdParams As CmdParameter() = {
               New CmdParameter("@idSegmento", idSegmento)}
            Db.ExecuteQuery(dsResultado, sSql, CommandType.Text, cmdParams)
            miDataset.TblEstudioAmenazaAgente.Merge(dsResultado.Tables(0))
            Return miDataset
        End Function

        ''' <summary>
        ''' Cuenta las amenzas relacionadaas en base de datos
        ''' </summary>
        ''' <param name="idEstudioAmenaza">Identifiicador de la amenaza</param>
        ''' <returns>Cantidad de amenazas-agente en base de datos</returns>
        Public Function ContarIdEstudioAmenazaEnEstudioAmenazaAgente(ByVal idEstudioAmenaza As Integer) As Integer Implements IDaoEstudioAmenazaAgente.ContarIdEstudioAmenazaEnEstudioAmenazaAgente
            Dim Db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' Counts every agent linked to the study, across all agents. 0 means the study has no
            ' agent links.
            Dim sSql As String = "SELECT COUNT(*) FROM EstudioAmenazaAgente WHERE idEstudioAmenaza = @idEstudioAmenaza "
            Dim cmdParams As CmdParameter() = {New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)}
            Dim total As Integer = CType(Db.ExecuteScalar(sSql, CommandType.Text, cmdParams), Integer)
            Return total
        End Function

        ''' <summary>
        ''' Consulta las relacion en base de datos de agente-amenza
        ''' </summary>
        ''' <param name="fila">Clase que representa la consulta</param>
        ''' <param name="db">Conexion a la base de datos</param>
        ''' <returns>Cantidad de relaciones agente-amenaza en base de datos</returns>
        Public Function ConsultarExistenciaRelacionAmenazaAgente(ByVal fila As DsEstudioAmenazaAgente.TblEstudioAmenazaAgenteRow, ByVal db As IDataBase) As Integer Implements IDaoEstudioAmenazaAgente.ConsultarExistenciaRelacionAmenazaAgente
            ' Same count as ContarEstudioAmenazaAgentePoridEstudioAmenazaAndidAgente, but run on
            ' the caller's db and taking the pair from the row.
            Dim sSql As String = "SELECT COUNT(*) FROM EstudioAmenazaAgente WHERE idEstudioAmenaza = @idEstudioAmenaza  AND idAgente = @idAgente "
            Dim cmdParams As CmdParameter() = {New CmdParameter("@idEstudioAmenaza", fila.idEstudioAmenaza), New CmdParameter("@idAgente", fila.idAgente)}
            Dim total As Integer = CType(db.ExecuteScalar(sSql, CommandType.Text, cmdParams), Integer)
            Return total
        End Function

        ''' <summary>
        ''' Consulta los agentesgeneradores de la amenza en base de dato
        ''' </summary>
        ''' <param name="idEstudioAmenaza">Identifiicador de la amenza</param>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <param name="descricpionAgente">Descirpcion del agente generador</param>
        ''' <returns>Conjunto de objetos de agentes generadores obtenidos en la consulta</returns>
        Public Function ConsultarAgentesAmenazaParaBusquedaPorDescripcion(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal descricpionAgente As String) As DsEstudioAmenazaAgente Implements IDaoEstudioAmenazaAgente.ConsultarAgentesAmenazaParaBusquedaPorDescripcion
            Dim Db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' Same LEFT JOIN as ConsultarAgentesAmenaza, so unlinked matches are returned with
            ' idEstudioAmenazaAgente = 0.
            Dim sSql As String = "SELECT a.idAgente, a.nombreAgente, ISNULL(eaa.idEstudioAmenazaAgente,0) AS idEstudioAmenazaAgente FROM AgenteGenerador a LEFT OUTER JOIN EstudioAmenazaAgente eaa ON eaa.idAgente = a.idAgente AND eaa.idEstudioAmenaza=@idEstudioAmenaza WHERE a.idEmpresa = @idEmpresa  AND a.nombreAgente like @nombreAgente ORDER BY a.idAgente"
            Dim miDataset As New DsEstudioAmenazaAgente()
            Dim dsResultado As New DataSet
            Dim cmdParams As CmdParameter() = {
                New CmdParameter("@idEmpresa", idEmpresa),
                New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza),
                New CmdParameter("@nombreAgente", "%" & descricpionAgente & "%")}
            Db.ExecuteQuery(dsResultado, sSql, CommandType.Text, cmdParams)
            miDataset.TblEstudioAmenazaAgente.Merge(dsResultado.Tables(0))
            Return miDataset
        End Function

        ''' <summary>
        ''' Consulta los agentesgeneradores de la amenza en base de dato
        ''' </summary>
        ''' <param name="idEstudioAmenaza">Identifiicador de la amenza</param>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <param name="idAgente">Identificador del agente generador</param>
        ''' <returns>Conjunto de objetos de agentes generadores obtenidos en la consulta</returns>
        Public Function ConsultarAgentesAmenazaParaBusquedaPorIdAgente(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal idAgente As Integer) As DsEstudioAmenazaAgente Implements IDaoEstudioAmenazaAgente.ConsultarAgentesAmenazaParaBusquedaPorIdAgente
            Dim Db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' Returns the agent only if it belongs to idEmpresa. An agent of another company gives
            ' an empty table, not an error.
            Dim sSql As String = "SELECT a.idAgente, a.nombreAgente, ISNULL(eaa.idEstudioAmenazaAgente,0) AS idEstudioAmenazaAgente FROM AgenteGenerador a LEFT OUTER JOIN EstudioAmenazaAgente eaa ON eaa.idAgente = a.idAgente AND eaa.idEstudioAmenaza=@idEstudioAmenaza WHERE a.idEmpresa = @idEmpresa  AND a.idAgente = @idAgente ORDER BY a.idAgente"
            Dim miDataset As New DsEstudioAmenazaAgente()
            Dim dsResultado As New DataSet
            Dim cmdParams As CmdParameter() = {New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza), New CmdParameter("@idAgente", idAgente)}
            Db.ExecuteQuery(dsResultado, sSql, CommandType.Text, cmdParams)
            miDataset.TblEstudioAmenazaAgente.Merge(dsResultado.Tables(0))
            Return miDataset
        End Function
    End Class


End Namespace
