' Data access for operational-event analysis. It reads the process or threat linked to one event,
' lists a risk category's threats with a flag for the one the event already uses, lists events by
' threat, and checks whether any event uses a threat. It also updates an event's process, lists an
' enterprise's processes that have events, and runs two report stored procedures. Most queries
' fill a scratch DataSet and merge its first table into a typed dataset. The update and the
' threat-usage check run on an IDataBase the caller passes in, and the report methods return the
' raw DataSet.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO
Imports Com.Alvozo.LogicaNegocio


Namespace RERO

    ''' <summary>
    ''' Holds no fields, so each call is independent. Methods that resolve their own database
    ''' service get a fresh one from LocalizadorAccesoDatos on every call.
    ''' </summary>
    Public Class DaoAnalisisEventoOperativo
        Implements IDaoAnalisisEventoOperativo

        ''' <summary>
        ''' Consulta los datos del Proceso relacionado con el evento operativo de la organizacion.
        ''' </summary>
        ''' <param name="idEventoOperativo">Identificador del evento operativo en cuestión.</param>
        ''' <returns>DataSet con los datos del proceso</returns>
        Public Function ConsultarDatosDeProcesoRelacionadaConEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo Implements IDaoAnalisisEventoOperativo.ConsultarDatosDeProcesoRelacionadaConEvento

            ' The service is looked up per call and never stored, so this method does not share a
            ' connection with other calls unless the locator hands back the same instance.
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim strSQL As String
            Dim ds As DsAnalisisEventoOperativo
            Dim tmpDs As DataSet
            Dim params As CmdParameter()

            ' The comma join acts as an inner join. An unknown event id, or an event whose
            ' idProcesoEmpresa is null or has no ProcesoEmpresa row, yields zero rows, so the
            ' returned table is empty, not Nothing.
            strSQL = "SELECT pe.idProcesoEmpresa, pe.descripcionProceso FROM ProcesoEmpresa pe, EventoOperativo eo WHERE eo.idEventoOperativo = @idEventoOperativo AND eo.idProcesoEmpresa = pe.idProcesoEmpresa"

            ds = New DsAnalisisEventoOperativo
            tmpDs = New DataSet()

            ' ReDim with upper bound 0 creates a one-element array for the single parameter.
            ReDim params(0)
            params(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            ' ExecuteQuery fills tmpDs. The first result set is read as Tables(0), so the query
            ' must return at least one table or the next line fails.
            db.ExecuteQuery(tmpDs, strSQL, CommandType.Text, params)
            ' Merge copies the untyped rows into the typed table by column name. Typed columns the
            ' query does not select stay null on these rows.
            ds.TblAnalisisEventoOperativo.Merge(tmpDs.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Consulta los datos de la Amenaza relacionada con el evento operativo de la organizacion de riesgos.
        ''' </summary>
        ''' <param name="idEventoOperativo">Identificador del evento operativo en cuestión</param>
        ''' <returns>DataSet con los datos de la amenaza</returns>
        Public Function ConsultarDatosDeAmenazaRelacionadaConEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo Implements IDaoAnalisisEventoOperativo.ConsultarDatosDeAmenazaRelacionadaConEvento
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim strSQL As String
            Dim ds As DsAnalisisEventoOperativo
            Dim tmpDs As DataSet
            Dim params As CmdParameter()

            ' Same shape as the process lookup, joined on idAmenaza. An event with no threat
            ' assigned returns an empty table.
            strSQL = "SELECT a.idAmenaza, a.descripcionAmenaza FROM Amenaza a, EventoOperativo eo WHERE eo.idEventoOperativo = @idEventoOperativo AND eo.idAmenaza = a.idAmenaza"

            ds = New DsAnalisisEventoOperativo
            tmpDs = New DataSet

            ReDim params(0)
            params(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            db.ExecuteQuery(tmpDs, strSQL, CommandType.Text, params)
            ds.TblAnalisisEventoOperativo.Merge(tmpDs.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Guarda la relación del proceso con el evento operativo.
        ''' </summary>
        ''' <param name="proceso">DataSet con la información a guardar</param>
        Public Sub GuardarRelacionProcesoEvento(ByVal proceso As DsAnalisisEventoOperativo, _
                                                    ByVal db As IDataBase) Implements IDaoAnalisisEventoOperativo.GuardarRelacionProcesoEvento

            ' Only row 0 of TblAnalisisEventoOperativo is read, so the caller must put the event
            ' id and new process id in the first row. An empty table fails at the index, and extra
            ' rows are ignored.
            Dim strSQL As String = "UPDATE EventoOperativo " _
                                     & "SET idProcesoEmpresa = @idProcesoEmpresa " _
                                   & "WHERE idEventoOperativo = @idEventoOperativo"

            ' Declaring params(1) gives two elements, indexes 0 and 1.
            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEventoOperativo", proceso.TblAnalisisEventoOperativo(0).idEventoOperativo)
            params(1) = New CmdParameter("@idProcesoEmpresa", proceso.TblAnalisisEventoOperativo(0).idProcesoEmpresa)

            ' Runs on the caller's IDataBase. If no event has that id, the update changes nothing
            ' and this code raises no error.
            db.ExecuteCommand(strSQL, CommandType.Text, params)

        End Sub

        ''' <summary>
        ''' Consulta las amenazas en la organización que se pueden relacionar a un evento.
        ''' </summary>
        Public Function ConsultarAmenazasPorRelacionConCategoriaRiesgoAndEvento(ByVal idCategoriaRiesgo As Integer, _
                                                                                    ByVal idEventoOperativo As Integer, _
                                                                                    ByVal idEmpresa As Integer) As DsAnalisisEventoOperativo Implements IDaoAnalisisEventoOperativo.ConsultarAmenazasPorRelacionConCategoriaRiesgoAndEvento
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim strSQL As String
            Dim ds As DsAnalisisEventoOperativo
            Dim tmpDs As DataSet
            Dim params As CmdParameter()

            ' The relacion column is the event's own idAmenaza when it matches the listed threat,
            ' otherwise ISNULL turns the missing join into 0. For example, if event 7 has
            ' idAmenaza 12 and the category links threats 12 and 15, the rows come back with
            ' relacion 12 and 0.
            strSQL = "SELECT a.idAmenaza, a.descripcionAmenaza, ISNULL(eo.idAmenaza, 0) as relacion " _
                     & "FROM Amenaza a, CategoriaRiesgo cr, RiesgoAmenaza ra " _
                     & "LEFT OUTER JOIN EventoOperativo eo ON ra.idAmenaza = eo.idAmenaza AND eo.idEventoOperativo = @idEventoOperativo " _
                     & "WHERE ra.idCategoriaRiesgo = @idCategoriaRiesgo " _
                     & "AND a.idEmpresa = @idEmpresa " _
                     & "AND ra.idAmenaza = a.idAmenaza " _
                     & "AND ra.idCategoriaRiesgo = cr.idCategoriaRiesgo"

            ds = New DsAnalisisEventoOperativo
            tmpDs = New DataSet

            ' Upper bound 2 gives three parameters. Their array order differs from the order they
            ' appear in the SQL text.
            ReDim params(2)
            params(0) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
            params(1) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            params(2) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(tmpDs, strSQL, CommandType.Text, params)
            ds.TblAnalisisEventoOperativo.Merge(tmpDs.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Busca si una amenaza está asignada a algún evento.
        ''' </summary>
        Public Function ConsultarAmenazaEnEventoOperativo(ByVal idAmenaza As Integer, ByVal db As IDataBase) As DsAnalisisEventoOperativo Implements IDaoAnalisisEventoOperativo.ConsultarAmenazaEnEventoOperativo

            Dim strSQL As String
            Dim ds As DsAnalisisEventoOperativo
            Dim tmpDs As DataSet
            Dim params As CmdParameter()

            ' Returns one row per event that uses the threat, so the caller can treat a non-empty
            ' table as "in use". Duplicates are expected when several events share the threat.
            strSQL = "SELECT idAmenaza " _
                     & "FROM EventoOperativo WHERE idAmenaza = @idAmenaza"

            ds = New DsAnalisisEventoOperativo
            tmpDs = New DataSet

            ReDim params(0)
            params(0) = New CmdParameter("@idAmenaza", idAmenaza)

            ' Uses the caller's IDataBase rather than resolving one, so the check runs on whatever
            ' connection the caller supplies.
            db.ExecuteQuery(tmpDs, strSQL, CommandType.Text, params)

            ds.TblAnalisisEventoOperativo.Merge(tmpDs.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Consulta los eventos operativos que se deben identificar según la
        ''' amenaza seleccionada.
        ''' </summary>
        Public Function ConsultarEventosOperativosPorAmenaza(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idAmenaza As Integer) As DsAnalisisEventoOperativo Implements IDaoAnalisisEventoOperativo.ConsultarEventosOperativosPorAmenaza
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim strSQL As String
            Dim ds As DsAnalisisEventoOperativo
            Dim tmpDs As DataSet
            Dim params As CmdParameter()

            ' All three filters must match, so an event recorded under another category or
            ' enterprise is excluded even if it has the threat. Ordering by id gives a stable
            ' list.
            strSQL = "SELECT eo.idEventoOperativo, eo.descripcionEvento " _
                     & "FROM EventoOperativo eo " _
                     & "WHERE eo.idAmenaza = @idAmenaza " _
                     & "AND eo.idCategoriaRiesgo = @idCategoriaRiesgo " _
                     & "AND eo.idEmpresa = @idEmpresa " _
                     & "ORDER BY eo.idEventoOperativo"

            ds = New DsAnalisisEventoOperativo
            tmpDs = New DataSet

            ReDim params(2)
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
            params(2) = New CmdParameter("@idAmenaza", idAmenaza)

            db.ExecuteQuery(tmpDs, strSQL, CommandType.Text, params)
            ds.TblAnalisisEventoOperativo.Merge(tmpDs.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Obtener la información del reporte en el DataSet para
        ''' el analisis de RERO
        ''' </summary>
        ''' <param name="idArea">Identificador del área para la cual se ejecuta el reporte</param>
        Public Function ConsultaReporteAnalisisDeReroPorArea(ByVal idArea As Integer) As System.Data.DataSet Implements IDaoAnalisisEventoOperativo.ConsultaReporteAnalisisDeReroPorArea
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim strSQL As String
            Dim tmpDs As DataSet
            Dim params As CmdParameter()

            ' The stored procedure name is sent with CommandType.StoredProcedure, and its only
            ' input is @idArea.
            strSQL = "SP_ReporteAnalisisREROPorArea"

            tmpDs = New DataSet

            ReDim params(0)
            params(0) = New CmdParameter("@idArea", idArea)

            ' Every result set the procedure returns lands in tmpDs. It is returned without
            ' merging into a typed dataset, so callers see the procedure's own table and column
            ' names.
            db.ExecuteQuery(tmpDs, strSQL, CommandType.StoredProcedure, params)

            Return tmpDs
        End Function

        ''' <summary>
        ''' Obtener la información del reporte en el DataSet para
        ''' el analisis de RERO
        ''' </summary>
        ''' <param name="idProcesoEmpresa">Identificador del proceso para el cual se ejecuta el reporte</param>
        Public Function ConsultaReporteAnalisisDeReroPorProceso(ByVal idProcesoEmpresa As Integer) As System.Data.DataSet Implements IDaoAnalisisEventoOperativo.ConsultaReporteAnalisisDeReroPorProceso
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim strSQL As String
            Dim tmpDs As DataSet
            Dim params As CmdParameter()

            ' Same pattern as the area report, keyed by @idProcesoEmpresa instead of an area.
            strSQL = "SP_ReporteAnalisisREROPorProceso"

            tmpDs = New DataSet

            ReDim params(0)
            params(0) = New CmdParameter("@idProcesoEmpresa", idProcesoEmpresa)

            db.ExecuteQuery(tmpDs, strSQL, CommandType.StoredProcedure, params)

            Return tmpDs
        End Function

        ''' <summary>
        ''' Consulta los procesos relacionados con los eventos operativos de la empresa.
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>DataSet con los procesos</returns>
        Public Function ConsultarProcesosRelacionadaConEventoPorEmpresa(ByVal idEmpresa As Integer) As DsEventoOperativo Implements IDaoAnalisisEventoOperativo.ConsultarProcesosRelacionadaConEventoPorEmpresa
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim strSQL As String
            Dim ds As DsEventoOperativo
            Dim tmpDs As DataSet
            Dim params As CmdParameter()

            ' DISTINCT collapses duplicates, since many events of one enterprise can point at the
            ' same process. Events with a null idProcesoEmpresa drop out through the inner join.
            strSQL = "SELECT DISTINCT pe.idProcesoEmpresa, pe.descripcionProceso" _
                     & " FROM ProcesoEmpresa pe, EventoOperativo eo" _
                     & " WHERE eo.idEmpresa = @idEmpresa" _
                     & " AND eo.idProcesoEmpresa = pe.idProcesoEmpresa" _
                     & " ORDER BY pe.idProcesoEmpresa"

            ds = New DsEventoOperativo
            tmpDs = New DataSet()

            ReDim params(0)
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(tmpDs, strSQL, CommandType.Text, params)
            ' Unlike the other queries, rows are merged into TblEventoOperativo of
            ' DsEventoOperativo, matching by column name as before.
            ds.TblEventoOperativo.Merge(tmpDs.Tables(0))

            Return ds
        End Function


    End Class

End Namespace
