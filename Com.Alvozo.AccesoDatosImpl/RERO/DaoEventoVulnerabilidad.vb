' Manages the links between an operational event and vulnerabilities, stored in
' EventoVulnerabilidad. The four query methods each get their own access object from
' LocalizadorAccesoDatos and merge the result into a typed DsEventoVulnerabilidad. The two search
' queries list a company's vulnerabilities with the event's link id, or 0 when there is no link.
' The other two queries return vulnerabilities tied to a threat or already linked to the event.
' The existence check, the insert and both deletes run on the IDataBase passed in, so they can
' share one connection with the caller.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO
Imports Com.Alvozo.LogicaNegocio

Namespace RERO

    Public Class DaoEventoVulnerabilidad
        Implements Com.Alvozo.AccesoDatos.RERO.IDaoEventoVulnerabilidad

#Region "Select"

        ''' <summary>
        ''' Searches the company's vulnerabilities whose description contains the given text, and
        ''' marks which ones are already linked to the event.
        ''' </summary>
        Public Function ConsultarDatosVulnerabilidadPorDescripcionParaRero(ByVal idEventoOperativo As Integer, _
                                                                    ByVal idEmpresa As Integer, _
                                                                    ByVal descripcionVulnerabilidad As String) As DsEventoVulnerabilidad _
                                                      Implements IDaoEventoVulnerabilidad.ConsultarDatosVulnerabilidadPorDescripcionParaRero

            Dim objAcceso As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String
            Dim dataSet As DataSet
            Dim parameters() As CmdParameter
            Dim dsOut As DsEventoVulnerabilidad

            ' The event condition is in the ON clause, so matching vulnerabilities with no link
            ' still appear, with ISNULL giving 0 as their link id. The description and company
            ' filters are in WHERE and limit which vulnerabilities are listed.
            sql = "SELECT v.idVulnerabilidad, v.descripcionVulnerabilidad, ISNULL(ev.idEventoVulnerabilidad, 0) as " & _
                         " idEventoVulnerabilidad FROM Vulnerabilidad v LEFT OUTER JOIN EventoVulnerabilidad ev ON ev.idVulnerabilidad = v.idVulnerabilidad " & _
                         "AND ev.idEventoOperativo = @idEventoOperativo WHERE v.descripcionVulnerabilidad like @descripcionVulnerabilidad " & _
                         "AND v.idEmpresa = @idEmpresa"

            dsOut = New DsEventoVulnerabilidad()
            dataSet = New DataSet()
            ReDim parameters(2)

            parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            parameters(1) = New CmdParameter("@idEmpresa", idEmpresa)
            ' Wrapping the text in % makes LIKE a contains match. For example, "fuga" becomes
            ' "%fuga%" and matches "Fuga de datos" under a case-insensitive collation. Any % or _
            ' inside the text keeps its LIKE meaning.
            parameters(2) = New CmdParameter("@descripcionVulnerabilidad", "%" & descripcionVulnerabilidad & "%")

            objAcceso.ExecuteQuery(dataSet, sql, CommandType.Text, parameters)
            dsOut.TblEventoVulnerabilidad.Merge(dataSet.Tables(0))

            Return dsOut
        End Function

        ''' <summary>
        ''' Same shape as the description search, but filtered to one vulnerability id. The result
        ''' is empty when that vulnerability does not belong to the given company.
        ''' </summary>
        Public Function ConsultarDatosVulnerabilidadPorIdentificadorParaRero(ByVal idEventoOperativo As Integer, ByVal idVulnerabilidad As Integer, ByVal idEmpresa As Integer) As DsEventoVulnerabilidad Implements IDaoEventoVulnerabilidad.ConsultarDatosVulnerabilidadPorIdentificadorParaRero
            Dim objAcceso As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String
            Dim dataSet As DataSet
            Dim parameters() As CmdParameter
            Dim dsOut As DsEventoVulnerabilidad

            sql = "SELECT v.idVulnerabilidad, v.descripcionVulnerabilidad, ISNULL(ev.idEventoVulnerabilidad, 0) as " & _
                         " idEventoVulnerabilidad FROM Vulnerabilidad v LEFT OUTER JOIN EventoVulnerabilidad ev ON ev.idVulnerabilidad = v.idVulnerabilidad " & _
                         "AND ev.idEventoOperativo = @idEventoOperativo WHERE v.idVulnerabilidad = @idVulnerabilidad " & _
                         "AND v.idEmpresa = @idEmpresa"
            dsOut = New DsEventoVulnerabilidad()
            dataSet = New DataSet()
            ReDim parameters(2)

            parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            parameters(1) = New CmdParameter("@idVulnerabilidad", idVulnerabilidad)
            parameters(2) = New CmdParameter("@idEmpresa", idEmpresa)

            objAcceso.ExecuteQuery(dataSet, sql, CommandType.Text, parameters)
            dsOut.TblEventoVulnerabilidad.Merge(dataSet.Tables(0))

            Return dsOut
        End Function

        Public Function ConsultarVulnerabilidadesRelacionadasConAmenaza(ByVal idAmenaza As Integer, ByVal idEstudio As Integer, ByVal idEventoOperativo As Integer) As DsEventoVulnerabilidad _
                                                                                            Implements IDaoEventoVulnerabilidad.ConsultarVulnerabilidadesRelacionadasConAmenaza
            Dim objAcceso As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String
            Dim dataSet As DataSet
            Dim parameters() As CmdParameter
            Dim dsOut As DsEventoVulnerabilidad

            ' The first SELECT takes vulnerabilities attached to the threat within the study,
            ' through EstudioAmenaza and EstudioAmenazaVulnerabilidad. The second takes those
            ' already linked to the event. UNION drops duplicates, so a vulnerability found by
            ' both appears once. Only id and description are selected, so the merged rows carry no
            ' idEventoVulnerabilidad from the query.
            sql = "SELECT v.idVulnerabilidad, v.descripcionVulnerabilidad FROM  EstudioAmenazaVulnerabilidad eav, EstudioAmenaza ea, Vulnerabilidad v " & _
                  "WHERE ea.idEstudio = @idEstudio AND ea.idAmenaza = @idAmenaza AND ea.idEstudioAmenaza = eav.idEstudioAmenaza " & _
                  "AND eav.idVulnerabilidad = v.idVulnerabilidad " & _
                  "UNION  " & _
                  "SELECT v.idVulnerabilidad, v.descripcionVulnerabilidad from EventoVulnerabilidad ev, Vulnerabilidad v " & _
                  "where ev.idEventoOperativo = @idEventoOperativo " & _
                  "And ev.idVulnerabilidad = v.idVulnerabilidad"

            dsOut = New DsEventoVulnerabilidad()
            dataSet = New DataSet()
            ReDim parameters(2)

            parameters(0) = New CmdParameter("@idAmenaza", idAmenaza)
            parameters(1) = New CmdParameter("@idEstudio", idEstudio)
            parameters(2) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            objAcceso.ExecuteQuery(dataSet, sql, CommandType.Text, parameters)
            dsOut.TblEventoVulnerabilidad.Merge(dataSet.Tables(0))

            Return dsOut
        End Function

        Public Function ConsultarVulnerabilidadesRelacionadosConEvento(ByVal idEventoOperativo As Integer) As DsEventoVulnerabilidad _
                                            Implements IDaoEventoVulnerabilidad.ConsultarVulnerabilidadesRelacionadosConEvento
            Dim objAcceso As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String
            Dim dataSet As DataSet
            Dim parameters() As CmdParameter
            Dim dsOut As DsEventoVulnerabilidad

            ' The comma joins act as inner joins, so only vulnerabilities actually linked to the
            ' event are returned. The idEmpresa condition also drops linked vulnerabilities that
            ' belong to a company other than the event's own. An event with no links yields an
            ' empty table.
            sql = "SELECT ev.idEventoVulnerabilidad, v.idVulnerabilidad, v.descripcionVulnerabilidad " & _
                "FROM Vulnerabilidad v, EventoVulnerabilidad ev, EventoOperativo eo " & _
                "WHERE eo.idEventoOperativo = @idEventoOperativo " & _
                "AND eo.idEventoOperativo = ev.idEventoOperativo " & _
                "AND ev.idVulnerabilidad = v.idVulnerabilidad " & _
                "AND v.idEmpresa = eo.idEmpresa"

            dsOut = New DsEventoVulnerabilidad()
            dataSet = New DataSet()
            ReDim parameters(0)

            parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            objAcceso.ExecuteQuery(dataSet, sql, CommandType.Text, parameters)
            dsOut.TblEventoVulnerabilidad.Merge(dataSet.Tables(0))

            Return dsOut
        End Function

        Public Function ConsultarExistenciaRelacionEventoVulnerabilidad(ByVal idEventoOperativo As Integer,
                                                                         ByVal idVulnerabilidad As Integer,
                                                                         ByVal db As IDataBase) As Object _
                                                          Implements IDaoEventoVulnerabilidad.ConsultarExistenciaRelacionEventoVulnerabilidad

            Dim sql As String
            Dim resp As Object
            Dim parameters() As CmdParameter

            ' COUNT(*) always returns one row: 0 when the pair is not linked, 1 for a single link,
            ' and more if the same pair was stored several times.
            sql = "SELECT COUNT(*) FROM EventoVulnerabilidad WHERE idEventoOperativo = @idEventoOperativo " & _
                  "AND idVulnerabilidad = @idVulnerabilidad"

            ReDim parameters(1)
            parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            parameters(1) = New CmdParameter("@idVulnerabilidad", idVulnerabilidad)

            ' The raw scalar is returned as an Object, so the caller must convert the count
            ' itself.
            resp = db.ExecuteScalar(sql, CommandType.Text, parameters)

            Return resp
        End Function


#End Region


#Region "Insert"
        ''' <summary>
        ''' Takes the two ids directly instead of a typed row and returns the new identity boxed as
        ''' an Object. The statement does not look for an existing link itself;
        ''' ConsultarExistenciaRelacionEventoVulnerabilidad provides that count.
        ''' </summary>
        Public Function InsertarRelacionEventoVulnerabilidad(ByVal idEventoOperativo As Integer,
                                                              ByVal idVulnerabilidad As Integer,
                                                              db As IDataBase) _
                                                        As Object Implements IDaoEventoVulnerabilidad.InsertarRelacionEventoVulnerabilidad

            Dim sql As String
            Dim id As Integer
            Dim parameters() As CmdParameter

            ' The SCOPE_IDENTITY select runs in the same batch as the insert, so ExecuteScalar
            ' gets this insert's key. The key is then converted to Integer when it is assigned to
            ' id.
            sql = "INSERT INTO EventoVulnerabilidad (" & _
                  "	idEventoOperativo," & _
                  "	idVulnerabilidad" & _
                  ") VALUES(" & _
                  "	@idEventoOperativo," & _
                  "	@idVulnerabilidad); SELECT SCOPE_IDENTITY();"

            ReDim Parameters(1)
            Parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            Parameters(1) = New CmdParameter("@idVulnerabilidad", idVulnerabilidad)

            id = db.ExecuteScalar(sql, CommandType.Text, Parameters)
            Return id
        End Function

#End Region

#Region "Delete"

        Public Sub EliminarRelacionEventoVulnerabilidad(ByVal idEventoOperativo As Integer,
                                                        ByVal idVulnerabilidad As Integer,
                                                        ByVal db As IDataBase) _
                                  Implements IDaoEventoVulnerabilidad.EliminarRelacionEventoVulnerabilidad

            Dim sql As String
            Dim parameters() As CmdParameter

            ' Both ids must match, so only this one event and vulnerability pair is removed,
            ' including any duplicate rows of that pair.
            sql = "DELETE FROM EventoVulnerabilidad WHERE idEventoOperativo = @idEventoOperativo " & _
                  "AND idVulnerabilidad = @idVulnerabilidad"

            ReDim parameters(1)

            parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            parameters(1) = New CmdParameter("@idVulnerabilidad", idVulnerabilidad)

            db.ExecuteCommand(sql, CommandType.Text, parameters)
        End Sub

        Public Sub EliminarVulnerabilidadesRelacionadasAEvento(ByVal idEventoOperativo As Integer,
                                                                ByVal db As IDataBase) _
                                                                      Implements IDaoEventoVulnerabilidad.EliminarVulnerabilidadesRelacionadasAEvento

            Dim sql As String
            Dim parameters() As CmdParameter

            ' Removes every vulnerability link of the event at once. For an event with no links
            ' the statement affects zero rows.
            sql = "DELETE FROM EventoVulnerabilidad WHERE idEventoOperativo = @idEventoOperativo "

            ReDim parameters(0)
            parameters(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            db.ExecuteCommand(sql, CommandType.Text, parameters)
        End Sub
#End Region
    End Class
End Namespace
