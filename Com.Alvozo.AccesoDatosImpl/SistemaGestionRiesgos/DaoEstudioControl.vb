' Stores and reads the rows of the EstudioControl table, which link a study to a control together
' with the user, the cost and the computed reduction figures. Every method builds a parameterized
' SQL text, fills a CmdParameter array whose names match the @ placeholders, and runs it through
' an IDataBase. Queries merge the first result table into a typed DsEstudioControl, or a
' DsEstudioAmenaza for threats, so callers receive typed rows. Methods that take a db argument run
' on the caller's IDataBase, and the rest fetch one from LocalizadorAccesoDatos. No state is kept
' between calls; the id that GuardarRelacionEstudioControl writes back into the row is the key
' every later update uses.
Imports Com.Alvozo.LogicaNegocio.DsEstudioControl
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos
''' <summary>
''' Clase que representa el DaoEstudioControl 
''' </summary>
Public Class DaoEstudioControl
    Implements IDaoEstudioControl

    ''' <summary>
    ''' Metodo que guarda un EstudioControl.
    ''' </summary>
    ''' <param name="filaEstudioControl">Fila del EstudioControl.</param>
    ''' <returns>idEstudioControl Generado</returns>
    Public Function GuardarRelacionEstudioControl( _
        ByVal filaEstudioControl As _
        DsEstudioControl.TblEstudioControlRow, _
        ByVal db As IDataBase) As Integer Implements _
        IDaoEstudioControl.GuardarRelacionEstudioControl

        ' Receives the identity value returned by the insert batch, so the same number is both
        ' returned and stored in the row.
        Dim idEstudioControlGenerado As Integer

        ' The INSERT and SELECT SCOPE_IDENTITY() are sent as one batch, so ExecuteScalar returns
        ' the identity generated by this insert in this scope rather than one produced by a
        ' trigger or another session.
        Dim sqlCommand As String = _
        "INSERT INTO " & _
        "EstudioControl ( " & _
            "idEstudio, " & _
            "idControl, " & _
            "idUsuario" & _
        ") " & _
        " VALUES ( " & _
            "@idEstudio, " & _
            "@idControl, " & _
            "@idUsuario" & _
        ") " & _
        "SELECT SCOPE_IDENTITY(); "

        ' A VB array bound of 2 gives three slots, indices 0 to 2, one for each placeholder in the
        ' INSERT.
        Dim _commandParameters(2) As CmdParameter
        _commandParameters(0) = New CmdParameter( _
            "@idEstudio", filaEstudioControl.idEstudio)
        _commandParameters(1) = New CmdParameter( _
            "@idControl", filaEstudioControl.idControl)
        _commandParameters(2) = New CmdParameter( _
            "@idUsuario", filaEstudioControl.idUsuario)


        ' SCOPE_IDENTITY yields a SQL Server numeric value, so CInt is needed to turn the returned
        ' scalar into an Integer.
        idEstudioControlGenerado = CInt(db.ExecuteScalar( _
        sqlCommand, CommandType.Text, _commandParameters))

        ' Writing the new id back into the row lets the caller pass the same row to updates keyed
        ' by idEstudioControl, such as ActualizarFactorCostoCosteadoPorControl, without querying
        ' again.
        filaEstudioControl.idEstudioControl = idEstudioControlGenerado

        Return idEstudioControlGenerado
    End Function

    ''' <summary>
    ''' Metodo que consulta un EstudioControl por su ID.
    ''' </summary>
    ''' <param name="idEstudioControl">Identificador del EstudioControl.</param>
    ''' <returns>Instancia DsEstudioControl con la infomacion de un EstudioControl.</returns>
    Public Function ConsultarEstudioControlPorIdEstudioControl( _
        ByVal idEstudioControl As Integer) As DsEstudioControl _
        Implements IDaoEstudioControl.ConsultarEstudioControlPorIdEstudioControl

        ' This method takes no db argument, so it obtains its own IDataBase from the locator
        ' instead of using one held by a caller.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio( _
            LocalizadorAccesoDatos.DataBase)

        ' Only three columns are selected, so the other columns of the returned typed rows are
        ' left unset.
        Dim sqlCommand As String = _
       "SELECT " & _
            " idEstudioControl, " & _
            "idEstudio, " & _
            "idControl " & _
        " FROM EstudioControl " & _
        " WHERE idEstudioControl = @idEstudioControl "

        ' The raw result lands in an untyped DataSet first; its first table is then merged into
        ' the typed table so callers get typed rows.
        Dim dsRespuesta As New DsEstudioControl
        Dim dsResultadoConsulta As New DataSet

        Dim _commandParameters(0) As CmdParameter
        _commandParameters(0) = New CmdParameter( _
            "@idEstudioControl", idEstudioControl)

        db.ExecuteQuery(dsResultadoConsulta, sqlCommand, _
            CommandType.Text, _commandParameters)

        ' Merge matches columns by name. When no row has the given id, the typed table comes back
        ' empty rather than Nothing.
        dsRespuesta.TblEstudioControl.Merge(dsResultadoConsulta.Tables(0))

        Return dsRespuesta
    End Function

    ''' <summary>
    ''' Metodo que eliminar un EstudioControl.
    ''' </summary>
    ''' <param name="idEstudioControl">Identificador del EstudioControl.</param>
    Public Sub EliminarEstudioControl( _
    ByVal idEstudioControl As Integer, _
    ByVal db As IDataBase) Implements IDaoEstudioControl.EliminarEstudioControl

        ' The delete is keyed only by idEstudioControl. An id that matches no row deletes nothing,
        ' and this code raises no error for it.
        Dim sqlCommand As String = _
         "DELETE FROM EstudioControl " & _
         "WHERE " & _
         "idEstudioControl = @idEstudioControl "

        Dim commandParameters(0) As CmdParameter
        commandParameters(0) = New CmdParameter( _
        "@idEstudioControl", idEstudioControl)

        db.ExecuteCommand(sqlCommand, _
        CommandType.Text, _
        commandParameters)


    End Sub


    ''' <summary>
    ''' Metodo que consulta un EstudioControl por su IdEstudio y Por IdControl.
    ''' </summary>
    ''' <param name="idEstudio">Identificador del Estudio.</param>
    ''' <param name="idControl">Identificador del Control del.</param>
    ''' <returns>Instancia DsEstudioControl con la infomacion de un EstudioControl.</returns>
    Public Function ConsultarEstudioControlPorIdEstudioAndPorIdControlconDb( _
        ByVal idEstudio As Integer, _
        ByVal idControl As Integer, _
        ByVal db As IDataBase) _
        As DsEstudioControl Implements _
        IDaoEstudioControl.ConsultarEstudioControlPorIdEstudioAndPorIdControlconDb

        ' An empty table means the study and control are not linked. Nothing here enforces
        ' uniqueness, so duplicate links for the pair would all be returned.
        Dim sqlCommand As String = _
       "SELECT " & _
            " idEstudioControl, " & _
            "idEstudio, " & _
            "idControl " & _
        " FROM EstudioControl " & _
        " WHERE idEstudio = @idEstudio" & _
        " AND idControl = @idControl "

        Dim dsRespuesta As New DsEstudioControl
        Dim dsResultadoConsulta As New DataSet

        Dim _commandParameters(1) As CmdParameter

        _commandParameters(0) = New CmdParameter( _
        "@idEstudio", idEstudio)

        _commandParameters(1) = New CmdParameter( _
        "@idControl", idControl)

        db.ExecuteQuery(dsResultadoConsulta, sqlCommand, _
         CommandType.Text, _commandParameters)

        dsRespuesta.TblEstudioControl.Merge(dsResultadoConsulta.Tables(0))

        Return dsRespuesta
    End Function

    ''' <summary>
    ''' Metodo que eliminar un EstudioControl PorIdEstudio y porIdControl.
    ''' </summary>
    ''' <param name="idEstudio">Identificador del Estudio.</param>
    ''' <param name="idControl">Identificador del Control.</param>
    Public Sub EliminarEstudioControlPorIdEstudioAndIdControl( _
    ByVal idEstudio As Integer, ByVal idControl As Integer, _
    ByVal db As IDataBase) Implements _
    IDaoEstudioControl.EliminarEstudioControlPorIdEstudioAndIdControl

        ' Every row matching both ids is removed, including any duplicate links for the same study
        ' and control.
        Dim sqlCommand As String = _
        "DELETE FROM EstudioControl " & _
        "WHERE " & _
        "idEstudio = @idEstudio" & _
        " AND idControl = @idControl "

        Dim commandParameters(1) As CmdParameter

        commandParameters(0) = New CmdParameter( _
        "@idEstudio", idEstudio)

        commandParameters(1) = New CmdParameter( _
        "@idControl", idControl)

        db.ExecuteCommand(sqlCommand, _
        CommandType.Text, _
        commandParameters)

    End Sub


    ''' <summary>
    ''' Metodo que consulta verifica si existen factores de costo por controles hechos.
    ''' </summary>
    ''' <param name="idEstudio">Identificador del Estudio.</param>
    ''' <returns>Instancia DsEstudioControl</returns>
    Public Function ConsultarExistenciaFactorCosto(ByVal idEstudio As Integer) _
    As DsEstudioControl Implements IDaoEstudioControl.ConsultarExistenciaFactorCosto

        Dim db As IDataBase = _
        LocalizadorAccesoDatos.ObtenerServicio( _
        LocalizadorAccesoDatos.DataBase)

        ' Selects every column (ec.*) of the study's rows whose idEficiencia is still NULL. An
        ' empty result means every control of the study already has an idEficiencia.
        Dim sqlCommand As String = _
        "SELECT " & _
        "ec.* " & _
        "FROM EstudioControl ec " & _
        "WHERE ec.idEstudio = @idEstudio AND ec.idEficiencia IS NULL "

        Dim dsRespuesta As New DsEstudioControl
        Dim dsResultadoConsulta As New DataSet

        Dim _commandParameters(0) As CmdParameter

        _commandParameters(0) = New CmdParameter( _
        "@idEstudio", idEstudio)

        db.ExecuteQuery(dsResultadoConsulta, sqlCommand, _
        CommandType.Text, _commandParameters)

        dsRespuesta.TblEstudioControl.Merge(dsResultadoConsulta.Tables(0))

        Return dsRespuesta

    End Function


    ''' <summary>
    ''' Metodo que actualiza el IdUsuario que guardo el tratamiento del riesgo
    ''' </summary>
    ''' <param name="idEstudioControl">identificador de idEstudioControl</param>
    ''' <param name="idUsuario">identificador de idusuario</param>
    Public Sub ActualizarIdUsuarioEnEstudioControl( _
    ByVal idEstudioControl As Integer, _
    ByVal idUsuario As Integer) Implements _
    IDaoEstudioControl.ActualizarIdUsuarioEnEstudioControl

        Dim db As IDataBase = _
        LocalizadorAccesoDatos.ObtenerServicio( _
        LocalizadorAccesoDatos.DataBase)

        ' Only idUsuario changes. If the id matches no row, nothing is updated.
        Dim sqlCommand As String = _
        "UPDATE EstudioControl SET " & _
        "idUsuario = @idUsuario " & _
        "WHERE idEstudioControl = @idEstudioControl"

        Dim _commandParameters(1) As CmdParameter

        _commandParameters(0) = New CmdParameter( _
        "@idEstudioControl", idEstudioControl)

        _commandParameters(1) = New CmdParameter( _
        "@idUsuario", idUsuario)

        db.ExecuteCommand(sqlCommand, CommandType.Text, _
        _commandParameters)

    End Sub

    ''' <summary>
    ''' Metodo que consulta los controles que se utilizaran por estudio
    ''' </summary>
    ''' <param name="idEstudio">Identificador del Estudio.</param>
    ''' <returns>Instancia DsEstudioControl</returns>
    Public Function ConsultarControlesAndFactorDeCostoPorEstudio( _
    ByVal idEstudio As Integer) _
    As DsEstudioControl Implements _
    IDaoEstudioControl.ConsultarControlesAndFactorDeCostoPorEstudio

        Dim db As IDataBase = _
        LocalizadorAccesoDatos.ObtenerServicio( _
        LocalizadorAccesoDatos.DataBase)

        ' Returns the study's controls that reach, through AmenazaControl, a threat marked
        ' seleccion = 1 both in EstudioAmenazaControl and in EstudioAmenaza of the same study.
        ' DISTINCT collapses the repeats produced when one control covers several selected
        ' threats: a control tied to two selected threats joins into two identical rows and comes
        ' back once. ISNULL turns a missing cost or total into 0. A control whose threats are all
        ' unselected does not appear.
        Dim sqlCommand As String = "SELECT DISTINCT " & _
        "ec.idEstudioControl, " & _
        "ec.idControl, " & _
        "ISNULL(ec.idCosto,0) as idCosto, " & _
        "c.idControl, " & _
        "c.descripcionControl, " & _
        "efc.valorEfectividad, " & _
        "ISNULL(ec.totalFactorRedControl, 0) as totalFactorRedControl, " & _
        "ISNULL(ec.factorCostoCosteado, 0) as factorCostoCosteado " & _
        "FROM EstudioControl ec, " & _
        "Control c, " & _
        "EfectividadControl efc, " & _
        "EstudioAmenazaControl eac, " & _
        "EstudioAmenaza ea, " & _
        "AmenazaControl ac " & _
        "WHERE " & _
        "ec.idEstudio = @idEstudio " & _
        "AND ec.idControl = c.idControl " & _
        "AND c.idEfectividadControl = efc.idEfectividadControl " & _
        "AND ea.idEstudioAmenaza = eac.idEstudioAmenaza " & _
        "AND eac.idAmenazaControl = ac.idAmenazaControl " & _
        "AND ac.idControl = ec.idControl " & _
        "AND eac.seleccion = 1 " & _
        "AND ea.seleccion = 1 " & _
        "AND ec.idEstudio = ea.idEstudio " & _
        "ORDER BY c.idControl"

        Dim dsRespuesta As New DsEstudioControl
        Dim dsResultadoConsulta As New DataSet

        Dim _commandParameters(0) As CmdParameter

        _commandParameters(0) = New CmdParameter( _
        "@idEstudio", idEstudio)

        db.ExecuteQuery(dsResultadoConsulta, sqlCommand, _
        CommandType.Text, _commandParameters)

        ' The merged rows carry the ISNULL-mapped zeros, so callers see 0 rather than DBNull for a
        ' missing cost or total.
        dsRespuesta.TblEstudioControl.Merge( _
        dsResultadoConsulta.Tables(0))

        Return dsRespuesta

    End Function


    ''' <summary>
    ''' Metodo que guarda Factor de Costo del Control
    ''' </summary>
    ''' <param name="dsFactorCosto">fila con el factor de costo</param>
    Public Sub GuardarFactorCostoControl( _
    ByVal dsFactorCosto As _
    DsEstudioControl.TblEstudioControlRow) _
    Implements IDaoEstudioControl.GuardarFactorCostoControl

        Dim db As IDataBase = _
        LocalizadorAccesoDatos.ObtenerServicio( _
        LocalizadorAccesoDatos.DataBase)


        Dim sqlCommand As String = _
        "UPDATE EstudioControl " & _
        "SET idCosto = @idCosto " & _
        "WHERE idEstudioControl = @idEstudioControl "

        Dim _commandParameters(1) As CmdParameter

        _commandParameters(0) = New CmdParameter( _
         "@idEstudioControl", _
         dsFactorCosto.idEstudioControl)

        ' An idCosto of 0 is stored as NULL. This mirrors ISNULL(ec.idCosto,0) in the queries: a
        ' row read with no cost shows 0, and saving it unchanged keeps the column NULL.
        If dsFactorCosto.idCosto = 0 Then
            _commandParameters(1) = New CmdParameter( _
             "@idCosto", _
             System.DBNull.Value)
        Else
            _commandParameters(1) = New CmdParameter( _
             "@idCosto", _
             dsFactorCosto.idCosto)
        End If

        db.ExecuteCommand(sqlCommand, _
        CommandType.Text, _commandParameters)


    End Sub

    ''' <summary>
    ''' Metodo que consulta los activos afectados
    ''' </summary>
    ''' <param name="idEstudio">identificador del estudio</param>
    ''' <param name="idControl">identificador del control</param>
    ''' <returns>dataset de amenazas</returns>
    Public Function ConsultarTotalActivosDEAmenazaPorIdEstudioAndIdControl( _
    ByVal idEstudio As Integer, ByVal idControl As Integer) _
    As DsEstudioAmenaza _
    Implements IDaoEstudioControl.ConsultarTotalActivosDEAmenazaPorIdEstudioAndIdControl

        Dim db As IDataBase = _
        LocalizadorAccesoDatos.ObtenerServicio( _
        LocalizadorAccesoDatos.DataBase)


        ' Lists the distinct threats of the study that the given control covers, each with the
        ' valorTotalActivo from EstudioAmenaza. It does not filter on seleccion, so threats not
        ' selected also appear. The EstudioControl join only requires that the control be linked
        ' to the same study; DISTINCT removes the repeats that join and the several link tables
        ' can produce.
        Dim sqlCommand As String = _
        "SELECT DISTINCT" & _
        "(a.idAmenaza), " & _
        "a.descripcionAmenaza, " & _
        "ea.valorTotalActivo " & _
        "FROM AmenazaControl ac, " & _
        "EstudioAmenazaControl eac, " & _
        "Control c, " & _
        "EstudioAmenaza ea, " & _
        "EstudioControl ec, " & _
        "Amenaza a " & _
        "WHERE " & _
        "ea.idEstudio = @idEstudio AND " & _
        "c.idControl = @idControl AND " & _
        "ea.idEstudioAmenaza = eac.idEstudioAmenaza AND " & _
        "eac.idAmenazaControl = ac.idAmenazaControl AND " & _
        "ac.idControl = c.idControl AND " & _
        "c.idControl = ec.idControl AND " & _
        "ec.idEstudio = ea.idEstudio AND " & _
        "ac.idAmenaza = a.idAmenaza"

        ' The result goes into the threat dataset, because the columns describe threats rather
        ' than EstudioControl rows.
        Dim dsRespuesta As New DsEstudioAmenaza
        Dim dsResultadoConsulta As New DataSet

        Dim _commandParameters(1) As CmdParameter

        _commandParameters(0) = New CmdParameter( _
        "@idEstudio", idEstudio)

        _commandParameters(1) = New CmdParameter( _
        "@idControl", idControl)

        db.ExecuteQuery(dsResultadoConsulta, sqlCommand, _
        CommandType.Text, _commandParameters)

        ' Threat columns are matched by name into TblEstudioAmenaza.
        dsRespuesta.TblEstudioAmenaza.Merge( _
        dsResultadoConsulta.Tables(0))

        Return dsRespuesta

    End Function

    ''' <summary>
    ''' Metodo que actualiza el campo totalFactorRedControl de EstudioControl
    ''' </summary>
    ''' <param name="aporteReduccionControl">dataset con los parametros necesarios para 
    ''' actualizar el campo totalFactorRedControl de EstudioControl</param>
    Public Sub ActualizarFactorCostoCosteadoPorControl( _
    ByVal aporteReduccionControl As DsEstudioControl.TblEstudioControlRow, ByVal db As IDataBase) _
    Implements _
    IDaoEstudioControl.ActualizarFactorCostoCosteadoPorControl

        ' Both computed figures are written in one statement keyed by idEstudioControl, and the
        ' values are taken straight from the row.
        Dim sqlCommand As String = _
         "UPDATE EstudioControl SET " & _
         "totalFactorRedControl = @totalFactorRedControl, " & _
         "factorCostoCosteado = @factorCostoCosteado " & _
         "WHERE idEstudioControl = @idEstudioControl"

        Dim commandParameters(2) As CmdParameter
        ' Reading a typed row property that holds DBNull throws, so idEstudioControl,
        ' totalFactorRedControl and factorCostoCosteado must all be set on the row before this
        ' call.
        commandParameters(0) = New CmdParameter( _
        "@idEstudioControl", aporteReduccionControl.idEstudioControl)
        commandParameters(1) = New CmdParameter( _
         "@totalFactorRedControl", aporteReduccionControl.totalFactorRedControl)
        commandParameters(2) = New CmdParameter( _
         "@factorCostoCosteado", aporteReduccionControl.factorCostoCosteado)
        db.ExecuteCommand(sqlCommand, _
        CommandType.Text, _
        commandParameters)

    End Sub

    ''' <summary>
    ''' Metodo que cosulta los factores de costo segun los controles.
    ''' </summary>
    ''' <param name="idEstudio">Identificador del Estudio.</param>
    ''' <returns>Instancia DsEstudioControl</returns>
    Public Function ConsultarFactoresDeCostoDeControlesPorEstudio( _
   ByVal idEstudio As Integer) _
   As DsEstudioControl Implements _
   IDaoEstudioControl.ConsultarFactoresDeCostoDeControlesPorEstudio

        Dim db As IDataBase = _
        LocalizadorAccesoDatos.ObtenerServicio( _
        LocalizadorAccesoDatos.DataBase)

        ' The inner join on ec.idCosto = cs.idCosto keeps only controls that have a cost assigned.
        ' Rows whose idCosto is NULL, as GuardarFactorCostoControl stores for 0, drop out, so the
        ' ISNULL on idCosto never yields 0 here. There is no threat join, so threat selection does
        ' not filter the rows. The selection adds the cost's valor.
        Dim sqlCommand As String = "SELECT " & _
        "ec.idEstudioControl, " & _
        "ec.idControl, " & _
        "ISNULL(ec.idCosto,0) as idCosto, " & _
        "cs.valor, " & _
        "c.idControl, " & _
        "c.descripcionControl, " & _
        "efc.valorEfectividad, " & _
        "ISNULL(ec.totalFactorRedControl, 0) as totalFactorRedControl, " & _
        "ISNULL(ec.factorCostoCosteado, 0) as factorCostoCosteado " & _
        "FROM EstudioControl ec, " & _
        "Control c, " & _
        "EfectividadControl efc, " & _
        "Costo cs " & _
        "WHERE " & _
        "ec.idEstudio = @idEstudio AND " & _
        "ec.idControl = c.idControl AND " & _
        "c.idEfectividadControl = efc.idEfectividadControl AND " & _
        "ec.idCosto = cs.idCosto " & _
        "ORDER BY c.idControl "

        Dim dsRespuesta As New DsEstudioControl
        Dim dsResultadoConsulta As New DataSet

        Dim _commandParameters(0) As CmdParameter

        _commandParameters(0) = New CmdParameter( _
        "@idEstudio", idEstudio)

        db.ExecuteQuery(dsResultadoConsulta, sqlCommand, _
        CommandType.Text, _commandParameters)

        ' An empty table means no control of the study has a cost assigned yet.
        dsRespuesta.TblEstudioControl.Merge( _
        dsResultadoConsulta.Tables(0))

        Return dsRespuesta

    End Function

    ''' <summary>
    ''' Metodo que cosulta los factores de costo segun los controles para el reporte.
    ''' </summary>
    ''' <param name="idEstudio">Identificador del Estudio.</param>
    ''' <returns>Instancia DsEstudioControl</returns>
    Public Function ReporteControlesAndFactorDeCostoPorEstudio( _
    ByVal idEstudio As Integer) As DsEstudioControl _
    Implements IDaoEstudioControl.ReporteControlesAndFactorDeCostoPorEstudio

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio( _
        LocalizadorAccesoDatos.DataBase)

        ' Applies the threat-selection rules of ConsultarControlesAndFactorDeCostoPorEstudio plus
        ' the inner join to Costo, so controls without a cost are excluded. The costo column is
        ' the cost id converted to text, a hyphen, and significadoCosto; for example, idCosto 3
        ' with significadoCosto "Alto" gives "3-Alto".
        Dim sqlCommand As String = "SELECT DISTINCT " & _
        "ec.idEstudioControl, " & _
        "ec.idControl, " & _
        "ISNULL(ec.idCosto,0) as idCosto, " & _
        "c.idControl, " & _
        "c.descripcionControl, " & _
        "efc.valorEfectividad, " & _
        "ISNULL(ec.totalFactorRedControl, 0) as totalFactorRedControl, " & _
        "ISNULL(ec.factorCostoCosteado, 0) as factorCostoCosteado, " & _
        "(CONVERT(VARCHAR, cs.idCosto)+ '-'+ cs.significadoCosto) as costo " & _
        "FROM EstudioControl ec, " & _
        "Control c, " & _
        "EfectividadControl efc, " & _
        "Costo cs," & _
        "EstudioAmenazaControl eac, " & _
        "EstudioAmenaza ea, " & _
        "AmenazaControl ac " & _
        "WHERE " & _
        "ec.idEstudio = @idEstudio " & _
        "AND ec.idControl = c.idControl " & _
        "AND c.idEfectividadControl = efc.idEfectividadControl " & _
        "AND ec.idCosto = cs.idCosto " & _
        "AND ea.idEstudioAmenaza = eac.idEstudioAmenaza " & _
        "AND eac.idAmenazaControl = ac.idAmenazaControl " & _
        "AND ac.idControl = ec.idControl " & _
        "AND eac.seleccion = 1 " & _
        "AND ea.seleccion = 1 " & _
        "AND ec.idEstudio = ea.idEstudio " & _
        "ORDER BY c.idControl"

        Dim dsRespuesta As New DsEstudioControl
        Dim dsResultadoConsulta As New DataSet

        Dim _commandParameters(0) As CmdParameter

        _commandParameters(0) = New CmdParameter( _
        "@idEstudio", idEstudio)

        db.ExecuteQuery(dsResultadoConsulta, sqlCommand, _
        CommandType.Text, _commandParameters)

        ' The merged rows carry the computed costo label with the other typed columns, ordered by
        ' control id.
        dsRespuesta.TblEstudioControl.Merge( _
        dsResultadoConsulta.Tables(0))

        Return dsRespuesta

    End Function

End Class
End Namespace
