' Manages the EventoActivo link rows that tie an operational event to impacted assets, and reads
' assets together with their link status. Read methods get their own IDataBase from
' LocalizadorAccesoDatos, run parameterized SQL into a DataSet, and merge its first table into a
' new DsEventoActivo. Write and count methods run on an IDataBase passed in by the caller. Several
' queries left-join EventoActivo on both the asset and the event and return ISNULL(idEventoActivo,
' 0), so a row shows 0 when the asset has no link to that event and the link's id when it does.
' The count, insert and two delete methods let a caller test, add and remove single links, or
' clear all links of an event.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Utils
Imports Com.Alvozo.Utils.Servicio
Imports Com.Alvozo.AccesoDatos.RERO

Namespace RERO
    Public Class DaoEventoActivo
        Implements IDaoEventoActivo

        ''' <summary>
        ''' Returns the assets linked to the event, ordered by idActivo. The join also requires the
        ''' asset and the event to share idEmpresa, so a link to another company's asset is left
        ''' out. An unknown event gives an empty table.
        ''' </summary>
        Public Function ConsultarActivosRelacionadosConEvento(ByVal idEventoOperativo As Integer) As Com.Alvozo.LogicaNegocio.DsEventoActivo Implements IDaoEventoActivo.ConsultarActivosRelacionadosConEvento

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlCmd As String
            Dim dsEventoActivo As New DsEventoActivo()
            Dim ds As New DataSet()
            Dim parameters(0) As CmdParameter

            sqlCmd = "SELECT a.idActivo, a.descripcionActivo " & _
                    "FROM ActivoImpactado a, EventoActivo ea, EventoOperativo eo WHERE eo.idEventoOperativo = @idEventoOperativo AND eo.idEventoOperativo = ea.idEventoOperativo " & _
                    "AND ea.idActivo = a.idActivo AND eo.idEmpresa = a.idEmpresa " & _
                    "ORDER BY a.idActivo"

            parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            db.ExecuteQuery(ds, sqlCmd, CommandType.Text, parameters)
            dsEventoActivo.TblEventoActivo.Merge(ds.Tables(0))

            Return dsEventoActivo

        End Function

        ''' <summary>
        ''' Deletes every link of the event in one statement and leaves the assets and the event
        ''' untouched. If the event has no links, nothing changes.
        ''' </summary>
        Public Sub EliminarActivosRelacionadosAEvento(ByVal idEventoOperativo As Integer, ByVal db As com.alvozo.accesodatos.idatabase) Implements IDaoEventoActivo.EliminarActivosRelacionadosAEvento
            Dim sqlQuery As String = "DELETE FROM EventoActivo " & _
                                     "WHERE idEventoOperativo = @idEventoOperativo "

            Dim parameters(0) As CmdParameter

            parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            db.ExecuteCommand(sqlQuery, CommandType.Text, parameters)

        End Sub

        ''' <summary>
        ''' Builds the asset list for one threat in one study and adds whatever is already linked to
        ''' the event. The first SELECT takes the assets attached to that study and threat, each
        ''' tagged with its link id for the event or 0. The second SELECT adds every asset already
        ''' linked to the event, even if it is outside that study and threat. For example, unlinked
        ''' asset 5 of the study gives (5, desc, 0), and asset 9 linked by link 12 but not in the
        ''' study gives (9, desc, 12). UNION removes exact duplicates, so an asset found by both
        ''' halves appears once.
        ''' </summary>
        Public Function ConsultarActivosRelacionadosConAmenazaAndEvento(ByVal idAmenaza As Integer, ByVal idEstudio As Integer, ByVal idEventoOperativo As Integer) As com.alvozo.logicanegocio.DsEventoActivo Implements IDaoEventoActivo.ConsultarActivosRelacionadosConAmenazaAndEvento

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlCmd As String
            Dim dsEventoActivo As New DsEventoActivo()
            Dim ds As New DataSet()
            Dim parameters(2) As CmdParameter

            sqlCmd = "SELECT ai.idActivo, ai.descripcionActivo, ISNULL(eva.idEventoActivo, 0) as idEventoActivo  " & _
                     "FROM EstudioAmenaza ea, EstudioAmenazaActivo eaa, ActivoImpactado ai " & _
                     "LEFT OUTER JOIN EventoActivo eva ON eva.idActivo = ai.idActivo " & _
                     "AND eva.idEventoOperativo = @idEventoOperativo " & _
                     "WHERE ea.idEstudio = @idEstudio AND ea.idAmenaza = @idAmenaza AND ea.idEstudioAmenaza = eaa.idEstudioAmenaza " & _
                     "AND eaa.idActivo = ai.idActivo " & _
                     "UNION " & _
                     "SELECT ai.idActivo, ai.descripcionActivo, ISNULL(ea.idEventoActivo, 0) as idEventoActivo  " & _
                     "FROM EventoActivo ea, ActivoImpactado ai " & _
                     "WHERE ea.idEventoOperativo = @idEventoOperativo AND ea.idActivo = ai.idActivo"


            parameters(0) = New CmdParameter("@idAmenaza", idAmenaza)
            parameters(1) = New CmdParameter("@idEstudio", idEstudio)
            ' @idEventoOperativo is bound once but used in both halves of the UNION, since SQL
            ' Server named parameters may appear several times.
            parameters(2) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            db.ExecuteQuery(ds, sqlCmd, CommandType.Text, parameters)
            dsEventoActivo.TblEventoActivo.Merge(ds.Tables(0))

            Return dsEventoActivo

        End Function

        ''' <summary>
        ''' Counts the links between the event and the asset rather than returning a flag. The
        ''' result is 0 when there is no link and above 1 only if duplicate links exist, so any
        ''' value above 0 means linked. It runs on the caller's db.
        ''' </summary>
        Public Function ConsultarExistenciaRelacionEventoActivo(ByVal idEventoOperativo As Integer, ByVal idActivo As Integer, ByVal db As com.alvozo.accesodatos.idatabase) As Integer Implements IDaoEventoActivo.ConsultarExistenciaRelacionEventoActivo
            Dim sqlQuery As String = "SELECT COUNT(*) FROM EventoActivo " & _
                                     "WHERE idEventoOperativo = @idEventoOperativo AND idActivo = @idActivo"
            Dim parameters(1) As CmdParameter
            Dim existe As Integer

            parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            parameters(1) = New CmdParameter("@idActivo", idActivo)

            ' COUNT(*) always yields exactly one value, so ExecuteScalar returns a number even
            ' when nothing matches.
            existe = db.ExecuteScalar(sqlQuery, CommandType.Text, parameters)

            Return existe
        End Function

        ''' <summary>
        ''' Deletes every link row that matches both ids, so duplicate links, if any, are removed
        ''' together. If nothing matches, nothing changes.
        ''' </summary>
        Public Sub EliminarRelacionEventoActivo(ByVal idEventoOperativo As Integer, ByVal idActivo As Integer, ByVal db As com.alvozo.accesodatos.idatabase) Implements IDaoEventoActivo.EliminarRelacionEventoActivo
            Dim sqlQuery As String = "DELETE FROM EventoActivo " & _
                                     "WHERE idEventoOperativo = @idEventoOperativo AND idActivo = @idActivo"

            Dim parameters(1) As CmdParameter

            parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            parameters(1) = New CmdParameter("@idActivo", idActivo)

            db.ExecuteCommand(sqlQuery, CommandType.Text, parameters)

        End Sub

        ''' <summary>
        ''' Adds one link and returns its new idEventoActivo from SCOPE_IDENTITY in the same batch.
        ''' No check for an existing link is made here; ConsultarExistenciaRelacionEventoActivo
        ''' returns that count. The function is declared As Object, so callers receive the Integer
        ''' boxed.
        ''' </summary>
        Public Function InsertarRelacionEventoActivo(ByVal idEventoOperativo As Integer, ByVal idActivo As Integer, ByVal db As com.alvozo.accesodatos.idatabase) As Object Implements IDaoEventoActivo.InsertarRelacionEventoActivo
            Dim sql As String
            Dim parameters(1) As CmdParameter
            Dim idGenerado As Integer

            ' The vbTab pieces only add whitespace inside the SQL text and do not change the
            ' statement.
            sql = "INSERT INTO EventoActivo (idEventoOperativo," & vbTab & _
                  "idActivo) " & _
                  "VALUES(" & vbTab & _
                  "@idEventoOperativo," & vbTab & _
                  "@idActivo); SELECT SCOPE_IDENTITY();"

            parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            parameters(1) = New CmdParameter("@idActivo", idActivo)
            idGenerado = db.ExecuteScalar(sql, CommandType.Text, parameters)

            Return idGenerado
        End Function

        ''' <summary>
        ''' Looks up one asset by id within the company and reports its link to the event. For
        ''' example, asset 5 linked by link 12 yields idEventoActivo 12, and the same asset unlinked
        ''' yields 0. The event condition sits in the ON clause, not in WHERE, which keeps an
        ''' unlinked asset in the result. An asset of another company gives an empty table.
        ''' </summary>
        Public Function ConsultarDatosActivoPorIdentificadorParaRero(ByVal idEventoOperativo As Integer, _
                                                                     ByVal idActivo As Integer, _
                                                                     ByVal idEmpresa As Integer) As DsEventoActivo Implements IDaoEventoActivo.ConsultarDatosActivoPorIdentificadorParaRero
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlCmd As String
            Dim dsEventoActivo As New DsEventoActivo()
            Dim ds As New DataSet()
            Dim parameters(2) As CmdParameter

            sqlCmd = "SELECT ai.idActivo, ai.descripcionActivo, ISNULL(ea.idEventoActivo, 0) as idEventoActivo " & _
                    "FROM ActivoImpactado ai LEFT OUTER JOIN EventoActivo ea ON ea.idActivo = ai.idActivo " & _
                     "AND ea.idEventoOperativo = @idEventoOperativo " & _
                     "WHERE ai.idEmpresa = @idEmpresa AND ai.idActivo = @idActivo"


            parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            parameters(1) = New CmdParameter("@idActivo", idActivo)
            parameters(2) = New CmdParameter("@idEmpresa", idEmpresa) 'idEmpresa

            db.ExecuteQuery(ds, sqlCmd, CommandType.Text, parameters)
            dsEventoActivo.TblEventoActivo.Merge(ds.Tables(0))

            Return dsEventoActivo
        End Function

        ''' <summary>
        ''' Has the same shape as the lookup by id but filters descripcionActivo with LIKE, ordered
        ''' by idActivo. The text is passed as given, so the caller must supply any wildcards.
        ''' 'Servidor%' matches descriptions starting with Servidor, while 'Servidor' matches only
        ''' that exact text under the column's collation.
        ''' </summary>
        Public Function ConsultarDatosActivosPorDescripcionParaRero(ByVal idEventoOperativo As Integer, _
                                                                    ByVal idEmpresa As Integer, _
                                                                    ByVal descripcionActivo As String) _
                                                                    As DsEventoActivo Implements IDaoEventoActivo.ConsultarDatosActivosPorDescripcionParaRero

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlCmd As String
            Dim dsEventoActivo As New DsEventoActivo()
            Dim ds As New DataSet()
            Dim parameters(2) As CmdParameter

            sqlCmd = "SELECT ai.idActivo, ai.descripcionActivo, ISNULL(ea.idEventoActivo, 0) as idEventoActivo " & _
                   "FROM ActivoImpactado ai LEFT OUTER JOIN EventoActivo ea ON ea.idActivo = ai.idActivo " & _
                    "AND ea.idEventoOperativo = @idEventoOperativo " & _
                    "WHERE ai.idEmpresa = @idEmpresa AND ai.descripcionActivo like @descripcionActivo " & _
                    "ORDER BY ai.idActivo"


            parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            parameters(1) = New CmdParameter("@descripcionActivo", descripcionActivo)
            parameters(2) = New CmdParameter("@idEmpresa", idEmpresa) 'idEmpresa

            db.ExecuteQuery(ds, sqlCmd, CommandType.Text, parameters)
            dsEventoActivo.TblEventoActivo.Merge(ds.Tables(0))

            Return dsEventoActivo

        End Function

        ''' <summary>
        ''' Lists every asset of the company with all its columns, the company name from Empresa,
        ''' and its link id for the event or 0, ordered by idActivo. The ON clause uses only ac and
        ''' ea, so combining it with the comma join to Empresa is valid.
        ''' </summary>
        Public Function ConsultarActivosPorEmpresaYRelacionConEventoRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As com.alvozo.logicanegocio.DsEventoActivo Implements IDaoEventoActivo.ConsultarActivosPorEmpresaYRelacionConEventoRero
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlCmd As String
            Dim dsEventoActivo As New DsEventoActivo
            Dim ds As New DataSet
            Dim parameters(1) As CmdParameter

            sqlCmd = "SELECT ac.*,e.nombreEmpresa, ISNULL(ea.idEventoActivo, 0) as idEventoActivo " & _
                    "FROM  Empresa e, ActivoImpactado ac LEFT OUTER JOIN EventoActivo ea ON ea.idActivo = ac.idActivo " & _
                    "AND ea.idEventoOperativo = @idEventoOperativo " & _
                    "WHERE ac.idEmpresa = @idEmpresa AND e.idEmpresa = ac.idEmpresa ORDER BY ac.idActivo"

            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parameters(1) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            db.ExecuteQuery(ds, sqlCmd, CommandType.Text, parameters)
            ' DataTable.Merge defaults to MissingSchemaAction.Add, so any selected column that
            ' TblEventoActivo lacks is added to the typed table rather than dropped.
            dsEventoActivo.TblEventoActivo.Merge(ds.Tables(0))

            Return dsEventoActivo
        End Function

    End Class
End Namespace
