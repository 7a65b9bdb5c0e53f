' Persists reminders (RecordatorioBcp) attached to improvement actions, and the employees each
' reminder is linked to (RecordatorioBcpFuncionario). GuardarRecordatorioBcp sends the first row
' of a typed dataset to InsertarRecordatorio or ActualizarRecordatorio according to its
' idAlertaBcp. An insert writes the new identity back into that row, so saving the same dataset
' again goes down the update path. Employee links are added, counted and removed one at a time
' against a reminder id. Writes run on an IDataBase passed in by the caller, while lookups fetch
' their own from LocalizadorAccesoDatos and return rows merged into DsRecordatorioBcp.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio

Namespace PlanContinuidadNegocio
Public Class DaoRecordatorioBcp
    Implements IDaoRecordatorioBcp

#Region " Implementación de IDaoRecordatorioBcp "

    ''' <summary>
    ''' Only row 0 of TblRecordatorioBcp is considered: further rows are ignored, and an empty table
    ''' fails at the indexer. A null or non-positive id means insert and a positive id means update.
    ''' For example, idAlertaBcp 0 or DBNull goes to InsertarRecordatorio, while 12 goes to
    ''' ActualizarRecordatorio, which returns 12.
    ''' </summary>
    Public Function GuardarRecordatorioBcp(ByVal recordatorio As DsRecordatorioBcp, ByVal db As IDataBase) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoRecordatorioBcp.GuardarRecordatorioBcp
        ' The IsNull test has to come first, because reading idAlertaBcp from a typed row holding
        ' DBNull throws instead of yielding 0.
        If Not recordatorio.TblRecordatorioBcp(0).IsidAlertaBcpNull Then
            If recordatorio.TblRecordatorioBcp(0).idAlertaBcp > 0 Then
                Return Me.ActualizarRecordatorio(recordatorio, db)
            Else
                Return Me.InsertarRecordatorio(recordatorio, db)
            End If
        Else
            Return Me.InsertarRecordatorio(recordatorio, db)
        End If
    End Function

    ''' <summary>
    ''' Inserts row 0 as a new reminder and returns the key the database assigns to it.
    ''' </summary>
    Public Function InsertarRecordatorio(ByVal recordatorio As DsRecordatorioBcp, ByVal db As IDataBase) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoRecordatorioBcp.InsertarRecordatorio
        Dim sql As String

        sql = "INSERT INTO RecordatorioBcp " & _
              "(	idAccionMejoramientoBcp,	asuntoAlerta,	mensajeAlerta, fechaAlerta, enviada) VALUES(" & _
              "	@idAccionMejoramientoBcp,	@asuntoAlerta,	@mensajeAlerta, @fechaAlerta, @enviada); SELECT SCOPE_IDENTITY();"


        Dim parameters(4) As CmdParameter
        parameters(0) = New CmdParameter("@idAccionMejoramientoBcp", recordatorio.TblRecordatorioBcp(0).idAccionMejoramientoBcp)
        parameters(1) = New CmdParameter("@asuntoAlerta", recordatorio.TblRecordatorioBcp(0).asuntoAlerta)
        parameters(2) = New CmdParameter("@mensajeAlerta", recordatorio.TblRecordatorioBcp(0).mensajeAlerta)
        parameters(3) = New CmdParameter("@fechaAlerta", recordatorio.TblRecordatorioBcp(0).fechaAlerta)
        parameters(4) = New CmdParameter("@enviada", recordatorio.TblRecordatorioBcp(0).enviada)

        Dim resultado As Integer
        ' The batch ends with SELECT SCOPE_IDENTITY(), so ExecuteScalar returns the identity
        ' created by this insert in this scope. SQL Server returns that value as a decimal, which
        ' CType converts to Int32.
        resultado = CType(db.ExecuteScalar(sql, CommandType.Text, parameters), Int32)

        ' Storing the key in the row lets the caller pass it to GuardarFuncionarioAlertado. It
        ' also makes a later GuardarRecordatorioBcp on the same dataset take the update path.
        recordatorio.TblRecordatorioBcp(0).idAlertaBcp = resultado

        Return resultado
    End Function

    ''' <summary>
    ''' Overwrites every stored column of the reminder whose key is row 0's idAlertaBcp and returns
    ''' that key unchanged. If no reminder has that key, the UPDATE changes nothing and the key is
    ''' still returned.
    ''' </summary>
    Public Function ActualizarRecordatorio(ByVal recordatorio As DsRecordatorioBcp, ByVal db As IDataBase) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoRecordatorioBcp.ActualizarRecordatorio
        Dim sql As String

        sql = "UPDATE RecordatorioBcp " & _
                "SET idAccionMejoramientoBcp = @idAccionMejoramientoBcp, " & _
                "asuntoAlerta = @asuntoAlerta, " & _
                    "mensajeAlerta = @mensajeAlerta, " & _
                    "fechaAlerta = @fechaAlerta, " & _
                    "enviada = @enviada " & _
                "WHERE idAlertaBcp = @idAlertaBcp"


        Dim parameters(5) As CmdParameter
        parameters(0) = New CmdParameter("@idAlertaBcp", recordatorio.TblRecordatorioBcp(0).idAlertaBcp)
        parameters(1) = New CmdParameter("@idAccionMejoramientoBcp", recordatorio.TblRecordatorioBcp(0).idAccionMejoramientoBcp)
        parameters(2) = New CmdParameter("@asuntoAlerta", recordatorio.TblRecordatorioBcp(0).asuntoAlerta)
        parameters(3) = New CmdParameter("@mensajeAlerta", recordatorio.TblRecordatorioBcp(0).mensajeAlerta)
        parameters(4) = New CmdParameter("@fechaAlerta", recordatorio.TblRecordatorioBcp(0).fechaAlerta)
        parameters(5) = New CmdParameter("@enviada", recordatorio.TblRecordatorioBcp(0).enviada)

        db.ExecuteCommand(sql, CommandType.Text, parameters)
        Return recordatorio.TblRecordatorioBcp(0).idAlertaBcp
    End Function

    ''' <summary>
    ''' Links one employee to a reminder and returns the identity of the new link row. The insert
    ''' does not look for an existing link; ConsultarExistenciaRelacionRecordatorioFuncionario
    ''' reports whether one is already there.
    ''' </summary>
    Public Function GuardarFuncionarioAlertado(ByVal idAlertaBcp As Integer, ByVal idFuncionario As Integer, ByVal db As IDataBase) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoRecordatorioBcp.GuardarFuncionarioAlertado
        Dim sql As String

        sql = "INSERT INTO RecordatorioBcpFuncionario " & _
              "(	idAlertaBcp,	idFuncionario) VALUES(" & _
              "	@idAlertaBcp," & _
              "	@idFuncionario); SELECT SCOPE_IDENTITY();"


        Dim parameters(1) As CmdParameter
        parameters(0) = New CmdParameter("@idAlertaBcp", idAlertaBcp)
        parameters(1) = New CmdParameter("@idFuncionario", idFuncionario)
        Dim resultado As Integer
        resultado = CType(db.ExecuteScalar(sql, CommandType.Text, parameters), Int32)

        Return resultado
    End Function

    ''' <summary>
    ''' Returns the reminder with the given key, or an empty typed table when there is none.
    ''' </summary>
    Public Function ConsultarRecordatorioBcpPorId(ByVal idAlertaBcp As Integer) As LogicaNegocio.DsRecordatorioBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoRecordatorioBcp.ConsultarRecordatorioBcpPorId
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String

        sql = "SELECT * FROM RecordatorioBcp WHERE idAlertaBcp = @idAlertaBcp "

        Dim dsRecordatorioBcp As New DsRecordatorioBcp
        Dim ds As New DataSet
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idAlertaBcp", idAlertaBcp)

        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsRecordatorioBcp.TblRecordatorioBcp.Merge(ds.Tables(0))
        Return dsRecordatorioBcp
    End Function

    ''' <summary>
    ''' Lists the employees linked to a reminder, each with area name, position name, employee name
    ''' and the reminder's message. The joins through Funcionario, Cargo and AreaOrganizacional drop
    ''' any link whose employee, position or area row is missing. The join to AccionMejoramientoBcp
    ''' returns nothing at all if the reminder's action row is absent.
    ''' </summary>
    Public Function ConsultarFuncionariosAlertadosPorRecordatorioBcp(ByVal idAlertaBcp As Integer) As LogicaNegocio.DsRecordatorioBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoRecordatorioBcp.ConsultarFuncionariosAlertadosPorRecordatorioBcp
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String

        sql = "SELECT af.*, " & _
                "ao.nombreArea, " & _
                "c.nombreCargo, " & _
                "f.nombreFuncionario, " & _
                "a.mensajeAlerta " & _
                "FROM RecordatorioBcpFuncionario af, " & _
                "RecordatorioBcp a, " & _
                "AccionMejoramientoBcp at, " & _
                "AreaOrganizacional ao, " & _
                "Cargo c, " & _
                "Funcionario f " & _
                "WHERE af.idAlertaBcp = @idAlertaBcp " & _
                    "AND af.idAlertaBcp = a.idAlertaBcp " & _
                    "AND a.idAccionMejoramientoBcp = at.idAccionMejoramientoBcp " & _
                    "AND af.idFuncionario = f.idFuncionario " & _
                    "AND f.idCargo = c.idCargo " & _
                    "AND c.idArea = ao.idArea " & _
                    "ORDER BY a.fechaAlerta ASC"

        Dim dsRecordatorioBcp As New DsRecordatorioBcp
        Dim ds As New DataSet
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idAlertaBcp", idAlertaBcp)

        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        ' With Merge's default schema handling, joined columns such as nombreFuncionario and
        ' nombreArea are added to TblRecordatorioBcp when the typed table lacks them.
        dsRecordatorioBcp.TblRecordatorioBcp.Merge(ds.Tables(0))
        Return dsRecordatorioBcp
    End Function

    ''' <summary>
    ''' Finds reminders with exactly this action, subject and message, so a caller can tell whether
    ''' an identical reminder is already stored. String equality follows the database collation.
    ''' </summary>
    Public Function ConsultarRecordatorioPorAccionAndAsuntoAndMensaje(ByVal idAccionMejoramientoBcp As Integer, ByVal asuntoAlerta As String, ByVal mensajeAlerta As String) As LogicaNegocio.DsRecordatorioBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoRecordatorioBcp.ConsultarRecordatorioPorAccionAndAsuntoAndMensaje
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String

        sql = "SELECT * FROM RecordatorioBcp WHERE idAccionMejoramientoBcp = @idAccionMejoramientoBcp AND asuntoAlerta = @asuntoAlerta AND mensajeAlerta = @mensajeAlerta"

        Dim dsRecordatorioBcp As New DsRecordatorioBcp
        Dim ds As New DataSet
        Dim parameters(2) As CmdParameter
        parameters(0) = New CmdParameter("@idAccionMejoramientoBcp", idAccionMejoramientoBcp)
        parameters(1) = New CmdParameter("@asuntoAlerta", asuntoAlerta)
        parameters(2) = New CmdParameter("@mensajeAlerta", mensajeAlerta)

        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsRecordatorioBcp.TblRecordatorioBcp.Merge(ds.Tables(0))
        Return dsRecordatorioBcp
    End Function

    ''' <summary>
    ''' Returns how many links exist between the reminder and the employee. The result is 0 when
    ''' there are none, 1 after one GuardarFuncionarioAlertado call, and more if that call was
    ''' repeated for the same pair.
    ''' </summary>
    Public Function ConsultarExistenciaRelacionRecordatorioFuncionario(ByVal idAlertaBcp As Integer, ByVal idFuncionario As Integer) As Integer Implements AccesoDatos.PlanContinuidadNegocio.IDaoRecordatorioBcp.ConsultarExistenciaRelacionRecordatorioFuncionario
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String

        sql = "SELECT COUNT(*) FROM RecordatorioBcpFuncionario WHERE idAlertaBcp = @idAlertaBcp AND idFuncionario= @idFuncionario"

        Dim existe As Integer
        Dim parameters(1) As CmdParameter
        parameters(0) = New CmdParameter("@idAlertaBcp", idAlertaBcp)
        parameters(1) = New CmdParameter("@idFuncionario", idFuncionario)
        existe = CType(db.ExecuteScalar(sql, CommandType.Text, parameters), Int32)
        Return existe
    End Function

    ''' <summary>
    ''' Removes the link between one employee and one reminder. The reminder row itself stays in
    ''' place.
    ''' </summary>
    Public Sub EliminarFuncionarioAlertado(ByVal idAlertaBcp As Integer, ByVal idFuncionario As Integer, ByVal db As IDataBase) Implements AccesoDatos.PlanContinuidadNegocio.IDaoRecordatorioBcp.EliminarFuncionarioAlertado
        Dim sql As String

        sql = "DELETE FROM RecordatorioBcpFuncionario WHERE idFuncionario = @idFuncionario AND idAlertaBcp = @idAlertaBcp"
        Dim parameters(1) As CmdParameter
        parameters(0) = New CmdParameter("@idFuncionario", idFuncionario)
        parameters(1) = New CmdParameter("@idAlertaBcp", idAlertaBcp)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Deletes the reminder row by key using the caller's IDataBase. Its links in
    ''' RecordatorioBcpFuncionario are removed separately by EliminarFuncionarioAlertado, one
    ''' employee at a time.
    ''' </summary>
    Public Sub EliminarRecordatorioBcp(ByVal idAlertaBcp As Integer, ByVal db As IDataBase) Implements AccesoDatos.PlanContinuidadNegocio.IDaoRecordatorioBcp.EliminarRecordatorioBcp
        Dim sql As String

        sql = "DELETE FROM RecordatorioBcp WHERE idAlertaBcp = @idAlertaBcp"
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idAlertaBcp", idAlertaBcp)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub


#End Region

End Class
End Namespace
