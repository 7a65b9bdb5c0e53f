' Data access for EstudioOficina records, which tie a study, an office, a study area and a
' monitoring together, using parameterized SQL text commands. Every method except
' GuardarEstudioOficina gets its database from LocalizadorAccesoDatos. GuardarEstudioOficina runs
' on the IDataBase its caller passes in. Queries fill a plain DataSet and merge its first table
' into a new typed dataset, so only columns that match the typed table by name carry data. Writes
' read their values from row 0 of the dataset passed in. Nothing is kept between calls, so the
' methods can be called in any order.
Imports System
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports System.Data


Namespace SistemaGestionRiesgos

''' <summary>
''' Implements IDaoEstudioOficina with no fields. Each call builds its own parameters and result
''' dataset.
''' </summary>
Public Class DaoEstudioOficina
    Implements IDaoEstudioOficina

#Region "IDaoEstudioOficina Members"
    ''' <summary>
    ''' Looks for rows with the same study, office and monitoring as row 0 of the input, ignoring
    ''' its study area. If none match, the returned table is empty. The input must have at least one
    ''' row, or indexing row 0 throws.
    ''' </summary>
    Public Function ConsultarExistencia(ByVal estudioAreaOficina As LogicaNegocio.DsEstudioOficina) As LogicaNegocio.DsEstudioOficina Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioOficina.ConsultarExistencia
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim comando As String = "SELECT eo.idEstudioOficina ,eo.idEstudio, eo.idOficina, eo.idEstudioArea, eo.idMonitoreoActual " & _
                                "FROM EstudioOficina eo WHERE eo.idEstudio = @idEstudio AND eo.idOficina  = @idOficina AND eo.idMonitoreoActual = @idMonitoreoActual"

        Dim conjuntoDatos As New DsEstudioOficina
        Dim ds As New DataSet
        ' A VB array bound of 2 gives three elements, indexes 0 to 2, one per placeholder in the
        ' query.
        Dim parameters As CmdParameter() = New CmdParameter(2) {}
        parameters(0) = New CmdParameter("@idEstudio", estudioAreaOficina.TblEstudioOficina(0).idEstudio)
        parameters(1) = New CmdParameter("@idOficina", estudioAreaOficina.TblEstudioOficina(0).idOficina)
        parameters(2) = New CmdParameter("@idMonitoreoActual", estudioAreaOficina.TblEstudioOficina(0).idMonitoreoActual)

        db.ExecuteQuery(ds, comando, CommandType.Text, parameters)
        ' Merge copies rows into the typed table by column name. Columns the query does not select
        ' stay null in the result.
        conjuntoDatos.TblEstudioOficina.Merge(ds.Tables(0))
        Return conjuntoDatos
    End Function
    ''' <summary>
    ''' Inserts one row from row 0 of the input and returns its new identity. It also writes that
    ''' identity back into row 0, so the caller's dataset gains the key for later updates.
    ''' </summary>
    Public Function GuardarEstudioOficina(ByVal estudioAreaOficina As LogicaNegocio.DsEstudioOficina, db As IDataBase) As Integer Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioOficina.GuardarEstudioOficina
        ' The trailing SELECT SCOPE_IDENTITY() runs in the same batch. It yields the identity
        ' created by this INSERT in this scope, so identities made by other sessions are not
        ' returned.
        Dim cmd As String = "INSERT INTO EstudioOficina (idEstudio, idOficina, idEstudioArea, idMonitoreoActual) " & " VALUES (@idEstudio, @idOficina, @idEstudioArea, @idMonitoreoActual) SELECT SCOPE_IDENTITY(); "

        Dim conjuntoDatos As New DsEstudioOficina
        Dim ds As New DataSet

        Dim parameters As CmdParameter() = New CmdParameter(3) {}
        parameters(0) = New CmdParameter("@idEstudio", estudioAreaOficina.TblEstudioOficina(0).idEstudio)
        parameters(1) = New CmdParameter("@idOficina", estudioAreaOficina.TblEstudioOficina(0).idOficina)
        parameters(2) = New CmdParameter("@idMonitoreoActual", estudioAreaOficina.TblEstudioOficina(0).idMonitoreoActual)
        parameters(3) = New CmdParameter("@idEstudioArea", estudioAreaOficina.TblEstudioOficina(0).idEstudioArea)

        ' ExecuteScalar returns the first column of the first row. SCOPE_IDENTITY gives a numeric
        ' value, which CInt turns into an Integer.
        Dim estudioOficinaResultado As Integer = CInt(db.ExecuteScalar(cmd, CommandType.Text, parameters))
        estudioAreaOficina.TblEstudioOficina(0).idEstudioOficina = estudioOficinaResultado
        Return estudioOficinaResultado
    End Function

    ''' <summary>
    ''' Lists every study area and office pair for one monitoring. The comma joins behave as inner
    ''' joins, so a row appears only when its area, office and study all exist and the study's
    ''' current monitoring equals the one given.
    ''' </summary>
    Public Function ConsultarAreasOficinasParaMonitoreo(ByVal idMonitoreo As Integer) As LogicaNegocio.DsEstudioOficina Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioOficina.ConsultarAreasOficinasParaMonitoreo
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' ISNULL turns an unset seleccionImprimir into 0. Rows never marked through
        ' ActualizarSeleccionImprimirPorIdEstudioOficina therefore read as not selected rather
        ' than null.
        Dim comando As String = "SELECT eo.idEstudioOficina, eo.idEstudioArea, a.idArea, a.nombreArea, eo.idOficina, o.nombreOficina, o.creadaPorUsuario, eo.idMonitoreoActual,ISNULL( eo.seleccionImprimir,0) AS seleccionImprimir " & _
                                " FROM EstudioOficina eo, EstudioArea ea, Oficina o, Estudio e, Areaorganizacional a" & _
                                " WHERE(eo.idMonitoreoActual =@idMonitoreoActual) AND " & _
                                " eo.idEstudioArea  = ea.idEstudioArea AND" & _
                                " ea.idArea  = a.idArea AND eo.idOficina = o.idOficina AND" & _
                                " ea.idEstudio= eo.idEstudio  AND eo.idEstudio  =e.idEstudio AND" & _
                                " e.idMonitoreoActual  = eo.idMonitoreoActual ORDER BY  a.idArea, o.idOficina"

        Dim conjuntoDatos As New DsEstudioOficina
        Dim ds As New DataSet
        Dim parameters As CmdParameter() = New CmdParameter(0) {}
        parameters(0) = New CmdParameter("@idMonitoreoActual", idMonitoreo)
        db.ExecuteQuery(ds, comando, CommandType.Text, parameters)
        conjuntoDatos.TblEstudioOficina.Merge(ds.Tables(0))
        Return conjuntoDatos
    End Function
    ''' <summary>
    ''' Loads one EstudioOficina by id with the names of its area and office. The last condition
    ''' keeps only an area of the same company as the study. If the id does not exist, the table is
    ''' empty.
    ''' </summary>
    Public Function ConsultarNombresAreaYOficina(ByVal idEstudioOficina As Integer) As LogicaNegocio.DsEstudioOficina Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioOficina.ConsultarNombresAreaYOficina
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim comando As String = "SELECT  a.idEmpresa, a.idArea, a.nombreArea, eo.idEstudioArea, o.idOficina, o.nombreOficina, eo.idEstudioOficina, ea.idEstudio, e.idEmpresa, eo.idMonitoreoActual, o.creadaPorUsuario" & _
                                " FROM AreaOrganizacional a, EstudioArea ea, EstudioOficina eo, Oficina o, Estudio e" & _
                                " WHERE(eo.idEstudioOficina = @idEstudioOficina) AND" & _
                                " eo.idOficina  = o.idOficina AND " & _
                                " eo.idEstudioArea  = ea.idEstudioArea AND " & _
                                " ea.idArea  = a.idArea AND " & _
                                " eo.idEstudio= ea.idEstudio AND ea.idEstudio  = e.idEstudio AND" & _
                                " e.idEmpresa = a.idEmpresa"

        Dim conjuntoDatos As New DsEstudioOficina
        Dim ds As New DataSet
        Dim parameters As CmdParameter() = New CmdParameter(0) {}
        parameters(0) = New CmdParameter("@idEstudioOficina", idEstudioOficina)
        db.ExecuteQuery(ds, comando, CommandType.Text, parameters)
        conjuntoDatos.TblEstudioOficina.Merge(ds.Tables(0))
        Return conjuntoDatos
    End Function

    ''' <summary>
    ''' Averages proteccionExistenteMonitoreo over the EstudioAmenazaOficina rows of one office and
    ''' returns a single grouped row. With no such rows, the inner join leaves nothing to group and
    ''' the table is empty.
    ''' </summary>
    Public Function ObtenerPEdeOficina(ByVal idEstudioOficina As Integer) As LogicaNegocio.DsEstudioOficina Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioOficina.ObtenerPEdeOficina
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' CONVERT to float comes before AVG so integer values are not averaged as integers. For
        ' example, 2, 3 and 3 average to 2.6667, which ROUND gives as 2.67. An integer AVG would
        ' give 2.
        Dim cmd As String = "SELECT eo.idEstudioOficina, eo.idEstudio, eo.idOficina, o.descripcionOficina, " & _
                            "ROUND(AVG(CONVERT (float,eao.proteccionExistenteMonitoreo)),2) as proteccionExistenteMonitoreo FROM  EstudioAmenazaOficina eao, EstudioOficina eo, Oficina o " & _
                            "WHERE(eo.idEstudioOficina = @idEstudioOficina) AND " & _
                            " eo.idEstudioOficina  = eao.idEstudioOficina AND eo.idOficina= o.idOficina " & _
                            "GROUP BY eo.idEstudioOficina, eo.idEstudio, eo.idOficina, o.descripcionOficina"

        Dim conjuntoDatos As New DsEstudioOficina
        Dim ds As New DataSet
        Dim parameters As CmdParameter() = New CmdParameter(0) {}
        parameters(0) = New CmdParameter("@idEstudioOficina", idEstudioOficina)
        db.ExecuteQuery(ds, cmd, CommandType.Text, parameters)
        conjuntoDatos.TblEstudioOficina.Merge(ds.Tables(0))
        Return conjuntoDatos

    End Function
    ''' <summary>
    ''' Writes the monitoring protection, residual risk and company protection id into the row whose
    ''' key is row 0's idEstudioOficina. If that key matches no row, nothing changes and no error is
    ''' raised.
    ''' </summary>
    Public Sub GuardarPEyRRDeMonitoreoDeOficina(ByVal oficina As LogicaNegocio.DsEstudioOficina) Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioOficina.GuardarPEyRRDeMonitoreoDeOficina
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim cmd As String = "UPDATE EstudioOficina" & _
                            " SET proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo, " & _
                            "riesgoResidualMonitoreo = @riesgoResidualMonitoreo, " & _
                            "idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo" & _
                            " WHERE idEstudioOficina = @idEstudioOficina"

        Dim parameters As CmdParameter() = New CmdParameter(3) {}
        parameters(0) = New CmdParameter("@proteccionExistenteMonitoreo", oficina.TblEstudioOficina(0).proteccionExistenteMonitoreo)
        parameters(1) = New CmdParameter("@riesgoResidualMonitoreo", oficina.TblEstudioOficina(0).riesgoResidualMonitoreo)
        parameters(2) = New CmdParameter("@idProteccionEmpresaMonitoreo", oficina.TblEstudioOficina(0).idProteccionEmpresaMonitoreo)
        parameters(3) = New CmdParameter("@idEstudioOficina", oficina.TblEstudioOficina(0).idEstudioOficina)

        db.ExecuteCommand(cmd, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Returns only the id and office name for each office of the study in the given monitoring.
    ''' All other columns of the typed table stay null.
    ''' </summary>
    Public Function ConsultarOficinasPertenecientesAlMonitoreoActual(ByVal idEstudio As Integer, ByVal idMonitoreoActual As Integer) As DsEstudioOficina Implements IDaoEstudioOficina.ConsultarOficinasPertenecientesAlMonitoreoActual
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim cmd As String = "SELECT eo.idEstudioOficina, o.nombreOficina FROM EstudioOficina eo, Oficina o WHERE eo.idEstudio = @idEstudio AND eo.idMonitoreoActual = @idMonitoreoActual AND eo.idOficina = o.idOficina"

        Dim conjuntoDatos As New DsEstudioOficina
        Dim ds As New DataSet
        Dim parameters As CmdParameter() = New CmdParameter(1) {}
        parameters(0) = New CmdParameter("@idEstudio", idEstudio)
        parameters(1) = New CmdParameter("@idMonitoreoActual", idMonitoreoActual)

        db.ExecuteQuery(ds, cmd, CommandType.Text, parameters)
        conjuntoDatos.TblEstudioOficina.Merge(ds.Tables(0))

        Return conjuntoDatos
    End Function

    ''' <summary>
    ''' Returns at most five monitorings of the given type for one office, newest first. TOP applies
    ''' after ORDER BY, so these are the five latest dates. The join also requires the monitoring to
    ''' belong to the same study as the record.
    ''' </summary>
    Public Function ConsultarHistoricoPorIdOficina(ByVal idOficina As Integer, ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo Implements IDaoEstudioOficina.ConsultarHistoricoPorIdOficina
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' ISNULL replaces missing monitoring values with 0, so an office that was never evaluated
        ' yields zeros rather than nulls.
        Dim cmd As String = "SELECT  TOP 5 ISNULL(eo.idMonitoreoActual,0) AS idMonitoreoActual,m.idMonitoreo, ISNULL(eo.idProteccionEmpresaMonitoreo,0)AS idProteccionEmpresaMonitoreo , ISNULL(eo.proteccionExistenteMonitoreo,0) AS proteccionExistenteMonitoreo , ISNULL(eo.riesgoResidualMonitoreo,0) AS riesgoResidualMonitoreo, m.fechaMonitoreo " & _
                            "FROM EstudioOficina eo, Monitoreo m WHERE(eo.idOficina = @idOficina) AND " & _
                            "eo.idMonitoreoActual= m.idMonitoreo AND  eo.idEstudio= m.idEstudio AND(m.tipoMonitoreo = @tipoMonitoreo) " & _
                            "ORDER BY  m.fechaMonitoreo DESC "
        Dim conjuntoDatos As New DsHistoricoMonitoreo
        Dim ds As New DataSet
        Dim parameters As CmdParameter() = New CmdParameter(1) {}
        parameters(0) = New CmdParameter("@idOficina", idOficina)
        parameters(1) = New CmdParameter("@tipoMonitoreo", tipoMonitoreo)

        db.ExecuteQuery(ds, cmd, CommandType.Text, parameters)
        conjuntoDatos.TblHistoricoMonitoreo.Merge(ds.Tables(0))

        Return conjuntoDatos
    End Function

    ''' <summary>
    ''' Returns monitoring data for the offices of a study and monitoring, limited to offices with
    ''' creadaPorUsuario = 1. The data includes the descriptive texts and the level color of each
    ''' office's protection.
    ''' </summary>
    Public Function ConsultarDatosDeOficinasPertenecientesAlMonitoreoActual(idEstudio As Integer, idMonitoreoActual As Integer) As DsEstudioOficina Implements IDaoEstudioOficina.ConsultarDatosDeOficinasPertenecientesAlMonitoreoActual
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' idNombreOficina joins the id and name, so office 12 named Centro becomes "12 - Centro".
        ' The LEFT OUTER JOINs keep offices with no idProteccionEmpresaMonitoreo or no matching
        ' description or level. For those offices, proteccionExistente, riesgoResidual and
        ' colorNivel come back null. The eo to o link is in WHERE, so it acts as an inner join.
        Dim cmd As String = "SELECT eo.idEstudioOficina, (CONVERT(VARCHAR,o.idOficina)+ ' - '+ o.nombreOficina) as idNombreOficina, eo.idProteccionEmpresaMonitoreo, o.nombreOficina, CONVERT(float,eo.proteccionExistenteMonitoreo) as proteccionExistenteMonitoreo, CONVERT(float,eo.riesgoResidualMonitoreo) as riesgoResidualMonitoreo, dpe.texto as proteccionExistente, drr.texto as riesgoResidual, n.colorNivel " & _
                            "FROM  Oficina o, EstudioOficina eo LEFT OUTER JOIN ProtExistenteRiesgoResidualEmpresa pe ON eo.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa LEFT OUTER JOIN DescripcionModificada dpe ON pe.idDescripcionPe = dpe.idDescripcion LEFT OUTER JOIN DescripcionModificada drr ON pe.idDescripcionRR = drr.idDescripcion LEFT OUTER JOIN ProtExistenteRiesgoResidual p ON pe.idProteccion = p.idProteccion LEFT OUTER JOIN NivelRiesgo n ON p.idNivel = n.idNivel WHERE eo.idEstudio = @idEstudio AND eo.idMonitoreoActual = @idMonitoreoActual AND eo.idOficina = o.idOficina AND o.creadaPorUsuario = 1"
        Dim conjuntoDatos As New DsEstudioOficina
        Dim ds As New DataSet
        Dim parameters As CmdParameter() = New CmdParameter(1) {}
        parameters(0) = New CmdParameter("@idEstudio", idEstudio)
        parameters(1) = New CmdParameter("@idMonitoreoActual", idMonitoreoActual)

        db.ExecuteQuery(ds, cmd, CommandType.Text, parameters)
        conjuntoDatos.TblEstudioOficina.Merge(ds.Tables(0))

        Return conjuntoDatos
    End Function

    ''' <summary>
    ''' Sets the print selection flag of one EstudioOficina. ConsultarAreasOficinasParaMonitoreo
    ''' reads the flag back. An id that matches no row changes nothing.
    ''' </summary>
    Public Sub ActualizarSeleccionImprimirPorIdEstudioOficina(ByVal idEstudioOficina As Integer, ByVal seleccionImprimir As Boolean) Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioOficina.ActualizarSeleccionImprimirPorIdEstudioOficina
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim comando As String = "UPDATE EstudioOficina SET seleccionImprimir = @seleccionImprimir WHERE idEstudioOficina = @idEstudioOficina"
        Dim parameters As CmdParameter() = New CmdParameter(1) {}
        parameters(0) = New CmdParameter("@seleccionImprimir", seleccionImprimir)
        parameters(1) = New CmdParameter("@idEstudioOficina", idEstudioOficina)

        db.ExecuteCommand(comando, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Returns only the idEstudioOficina of the first row matching office, study and monitoring.
    ''' Without ORDER BY, which row comes first among several matches is not defined. With no match,
    ''' indexing row 0 of the empty table throws.
    ''' </summary>
    Public Function ConsultarEstudioOficinaPorIdOficinaAndIdEstudioAndIdMonitoreo(ByVal idOficina As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer) As Integer Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioOficina.ConsultarEstudioOficinaPorIdOficinaAndIdEstudioAndIdMonitoreo
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' idestudioArea is merged into the table but not returned.
        Dim cmd As String = "SELECT eo.idEstudioOficina, eo.idestudioArea" & _
                            " FROM EstudioOficina eo WHERE(eo.idOficina = @idOficina)AND eo.idEstudio=@idEstudio AND eo.idMonitoreoActual = @idMonitoreoActual "
        Dim conjuntoDatos As New DsEstudioOficina
        Dim ds As New DataSet
        Dim parameters As CmdParameter() = New CmdParameter(2) {}
        parameters(0) = New CmdParameter("@idOficina", idOficina)
        parameters(1) = New CmdParameter("@idEstudio", idEstudio)
        parameters(2) = New CmdParameter("@idMonitoreoActual", idMonitoreo)

        db.ExecuteQuery(ds, cmd, CommandType.Text, parameters)
        conjuntoDatos.TblEstudioOficina.Merge(ds.Tables(0))
        Return conjuntoDatos.TblEstudioOficina(0).idEstudioOficina
    End Function

    ''' <summary>
    ''' Returns the monitoring protection and residual risk, as floats, of the offices in one study
    ''' area. The query does no averaging. It yields one row per match between the office's current
    ''' monitoring and any study's current monitoring.
    ''' </summary>
    Public Function ConsultarPromedioPEPorOficinasDeAreaSegunMonitoreoActual(ByVal idEstudioArea As Integer) As DsEstudioOficina Implements IDaoEstudioOficina.ConsultarPromedioPEPorOficinasDeAreaSegunMonitoreoActual
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim cmd As String = "SELECT o.idOficina, o.nombreOficina, CONVERT(Float,eo.proteccionExistenteMonitoreo) as proteccionExistenteMonitoreo, CONVERT(Float,eo.riesgoResidualMonitoreo) as riesgoResidualMonitoreo FROM Oficina o, EstudioOficina eo, Estudio e WHERE eo.idEstudioArea = @idEstudioArea AND o.idOficina = eo.idOficina AND eo.idMonitoreoActual = e.idMonitoreoActual"

        Dim conjuntoDatos As New DsEstudioOficina
        Dim ds As New DataSet
        Dim parameters As CmdParameter() = New CmdParameter(0) {}
        parameters(0) = New CmdParameter("@idEstudioArea", idEstudioArea)

        db.ExecuteQuery(ds, cmd, CommandType.Text, parameters)
        conjuntoDatos.TblEstudioOficina.Merge(ds.Tables(0))
        Return conjuntoDatos
    End Function
#End Region

End Class
End Namespace
