' Queries and updates which threat (Amenaza row) an operational event (EventoOperativo row) points
' at, returning results in TblAnalisisEventoOperativo of a typed DataSet. Read methods get an
' IDataBase from LocalizadorAccesoDatos, fill a plain DataSet with parameterised SQL, and merge
' its first table into the typed table. The two write methods use the IDataBase the caller
' supplies. The link is the single idAmenaza column of the event row, so saving replaces any
' earlier threat and removing it writes NULL.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO
Imports Com.Alvozo.LogicaNegocio
Namespace RERO
    Public Class DaoAmenazaEvento
        Implements IDaoAmenazaEvento


        ''' <summary>
        ''' Lists the threats of one study that fall in a selected risk category, and flags the one
        ''' the given event points at.
        ''' </summary>
        Function ConsultarAmenazasQueSeEncuentranRelacionadasConUnEstudio(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo Implements IDaoAmenazaEvento.ConsultarAmenazasQueSeEncuentranRelacionadasConUnEstudio
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The chain through EstudioAmenaza, EstudioCategoria (with seleccionCategoria = 1),
            ' RiesgoAmenaza and RiesgoAmenazaEstudio keeps only threats tied to both the study and
            ' the category. The outer join to EventoOperativo matches only when that event's
            ' idAmenaza is this threat, so relacion holds the threat id for the linked threat and
            ' 0 for the rest. For example, if event 5 points at threat 12, threat 12 gets relacion
            ' 12 and every other threat gets 0.
            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, ISNULL(eo.idAmenaza, 0) as relacion " & _
                                "FROM RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, CategoriaRiesgo cr, EstudioCategoria ec," & _
                                "Amenaza a LEFT OUTER JOIN EventoOperativo eo ON eo.idAmenaza = a.idAmenaza AND " & _
                                "eo.idEventoOperativo = @idEventoOperativo LEFT OUTER JOIN EstudioAmenaza ea ON a.idAmenaza = ea.idAmenaza " & _
                                "WHERE ea.idEstudio = @idEstudio AND ea.idAmenaza = a.idAmenaza AND ec.idCategoriaRiesgo = @idCategoriaRiesgo " & _
                                "AND ec.idEstudio = ea.idEstudio AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo AND ec.seleccionCategoria = 1 " & _
                                "AND cr.idCategoriaRiesgo = ra.idCategoriaRiesgo AND ra.idAmenaza = a.idAmenaza AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza " & _
                                "AND rae.idEstudioCategoria = ec.idEstudioCategoria"
            Dim ds As DsAnalisisEventoOperativo = New DsAnalisisEventoOperativo()
            Dim datosTemporales As DataSet = New DataSet()
            Dim param(2) As CmdParameter

            param(0) = New CmdParameter("@idEstudio", idEstudio)
            param(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
            param(2) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            db.ExecuteQuery(datosTemporales, sql, CommandType.Text, param)
            ds.TblAnalisisEventoOperativo.Merge(datosTemporales.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Both ids come from the first row of the typed table. The update replaces whatever threat
        ''' the event pointed at before, and an event id with no matching row changes nothing.
        ''' </summary>
        Sub GuardarRelacionAmenazaEvento(ByVal amenaza As DsAnalisisEventoOperativo, ByVal db As IDataBase) Implements IDaoAmenazaEvento.GuardarRelacionAmenazaEvento
            Dim sql As String = "UPDATE EventoOperativo " & _
            "SET idAmenaza = @idAmenaza" & _
            " WHERE idEventoOperativo = @idEventoOperativo"
            Dim param(1) As CmdParameter

            param(0) = New CmdParameter("@idEventoOperativo", amenaza.TblAnalisisEventoOperativo.Item(0).idEventoOperativo)
            param(1) = New CmdParameter("@idAmenaza", amenaza.TblAnalisisEventoOperativo.Item(0).idAmenaza)
            db.ExecuteCommand(sql, CommandType.Text, param)
        End Sub

        Function ConsultarIdentificadoresDeEmpresaAndCategoriaPorEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo Implements IDaoAmenazaEvento.ConsultarIdentificadoresDeEmpresaAndCategoriaPorEvento

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Joins the event to its risk category, returning the category id and description
            ' along with the event's company. An event whose category has no matching
            ' CategoriaRiesgo row returns no row.
            Dim sql As String = "SELECT cr.idCategoriaRiesgo, cr.descripcionCategoria, eo.idEmpresa FROM " & _
            "CategoriaRiesgo cr, EventoOperativo eo WHERE eo.idEventoOperativo = @idEventoOperativo AND eo.idCategoriaRiesgo = cr.idCategoriaRiesgo"

            Dim ds As DsAnalisisEventoOperativo = New DsAnalisisEventoOperativo()
            Dim datosTemporales As DataSet = New DataSet()
            Dim param(0) As CmdParameter

            param(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            db.ExecuteQuery(datosTemporales, sql, CommandType.Text, param)
            ds.TblAnalisisEventoOperativo.Merge(datosTemporales.Tables(0))
            Return ds
        End Function

        Function ConsultarIdentificadorEmpresaPorIdEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo Implements IDaoAmenazaEvento.ConsultarIdentificadorEmpresaPorIdEvento

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Returns every column of the event row, not only the company id.
            Dim sql As String = "SELECT * FROM EventoOperativo eo WHERE eo.idEventoOperativo = @idEventoOperativo"
            Dim ds As DsAnalisisEventoOperativo = New DsAnalisisEventoOperativo()
            Dim datosTemporales As DataSet = New DataSet()
            Dim param(0) As CmdParameter

            param(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            db.ExecuteQuery(datosTemporales, sql, CommandType.Text, param)
            ds.TblAnalisisEventoOperativo.Merge(datosTemporales.Tables(0))
            Return ds
        End Function

        Function ConsultarAmenazasMaterializadasPorCategoriaRiesgo(ByVal idCategoriaRiesgo As Integer, ByVal idEmpresa As Integer) As DsAnalisisEventoOperativo Implements IDaoAmenazaEvento.ConsultarAmenazasMaterializadasPorCategoriaRiesgo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Returns threats linked to the category through RiesgoAmenaza, limited to those with
            ' eventoOperativo = 1 and to the category's own company. A category id that belongs to
            ' a different company therefore yields nothing.
            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza FROM Amenaza a, CategoriaRiesgo cr, RiesgoAmenaza ra " & _
            "WHERE cr.idCategoriaRiesgo = @idCategoriaRiesgo AND cr.idEmpresa = @idEmpresa AND cr.idCategoriaRiesgo = ra.idCategoriaRiesgo AND " & _
            "ra.idAmenaza = a.idAmenaza AND a.eventoOperativo = 1 AND a.idEmpresa = cr.idEmpresa"

            Dim ds As DsAnalisisEventoOperativo = New DsAnalisisEventoOperativo()
            Dim datosTemporales As DataSet = New DataSet()
            Dim param(1) As CmdParameter

            param(0) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
            param(1) = New CmdParameter("@idEmpresa", idEmpresa)
            db.ExecuteQuery(datosTemporales, sql, CommandType.Text, param)
            ds.TblAnalisisEventoOperativo.Merge(datosTemporales.Tables(0))
            Return ds

        End Function

        Function ConsultarAmenazasPorDescripcionyRelacionConCategoriaRiesgo(ByVal descripcionAmenaza As String, ByVal idCategoriaRiesgo As Integer, ByVal idEmpresa As Integer) As DsAnalisisEventoOperativo Implements IDaoAmenazaEvento.ConsultarAmenazasPorDescripcionyRelacionConCategoriaRiesgo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Uses the same joins as the query above, but drops the eventoOperativo flag and adds
            ' a substring LIKE on the description.
            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza FROM Amenaza a, CategoriaRiesgo cr, RiesgoAmenaza ra " & _
            "WHERE cr.idCategoriaRiesgo = @idCategoriaRiesgo AND cr.idEmpresa = @idEmpresa AND a.descripcionAmenaza like @descripcionAmenaza AND cr.idCategoriaRiesgo = ra.idCategoriaRiesgo AND " & _
            "ra.idAmenaza = a.idAmenaza AND a.idEmpresa = cr.idEmpresa"
            Dim ds As DsAnalisisEventoOperativo = New DsAnalisisEventoOperativo()
            Dim datosTemporales As DataSet = New DataSet()
            Dim param(2) As CmdParameter
            ' Wrapping the text in % makes LIKE a substring match, so 'inund' becomes '%inund%'.
            param(0) = New CmdParameter("@descripcionAmenaza", "%" + descripcionAmenaza + "%")
            param(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
            param(2) = New CmdParameter("@idEmpresa", idEmpresa)
            db.ExecuteQuery(datosTemporales, sql, CommandType.Text, param)
            ds.TblAnalisisEventoOperativo.Merge(datosTemporales.Tables(0))
            Return ds
        End Function
        ''' <summary>
        ''' Clears the link by writing NULL via DBNull.Value into idAmenaza. The event row itself
        ''' remains.
        ''' </summary>
        Sub EliminarRelacionAmenazaEvento(ByVal idEventoOperativo As Integer, ByVal db As IDataBase) Implements IDaoAmenazaEvento.EliminarRelacionAmenazaEvento
            Dim sql As String = "UPDATE EventoOperativo " & _
            "SET idAmenaza = @idAmenaza" & _
            " WHERE idEventoOperativo = @idEventoOperativo"
            Dim param(1) As CmdParameter

            param(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            param(1) = New CmdParameter("@idAmenaza", DBNull.Value)
            db.ExecuteCommand(sql, CommandType.Text, param)
        End Sub
    End Class
End Namespace
