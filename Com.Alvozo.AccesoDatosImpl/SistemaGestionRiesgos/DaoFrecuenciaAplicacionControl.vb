' Manages each company's catalogue of control application frequencies in
' FrecuenciaAplicacionControl and reports how EstudioEscenarioAmenazaControl uses those
' frequencies. Most readers get their database from LocalizadorAccesoDatos. The delete, the save
' and the per-threat query instead take the caller's IDataBase. Every reader fills a new typed
' DsFrecuenciaAplicacionControl by merging the first table returned. The save method reads only
' row 0 and picks insert or update from its id. The delete does not check references; the count
' method reports how many scenario controls point at a frequency.
Option Strict On
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports System.Data.Common

Namespace SistemaGestionRiesgos
Public Class DaoFrecuenciaAplicacionControl
    Implements IDaoFrecuenciaAplicacionControl

    ''' <summary>
    ''' Builds a display label by replacing nombreFrecuencia with the value and the name joined by "
    ''' - ". Example: value 3 with name "Alta" gives "3 - Alta". Only three columns are selected, so
    ''' valorFrecuencia stays unset in the typed rows even though the rows are ordered by it,
    ''' ascending.
    ''' </summary>
    Public Function ConsultarFrecuenciaAplicacionControlPorEmpresa(ByVal idEmpresa As Integer) As DsFrecuenciaAplicacionControl Implements IDaoFrecuenciaAplicacionControl.ConsultarFrecuenciaAplicacionControlPorEmpresa
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Dim sql As String = "SELECT idEmpresa, idFrecuenciaAplicacion, (CONVERT(VARCHAR,valorFrecuencia)+' - '+ nombreFrecuencia) as nombreFrecuencia FROM FrecuenciaAplicacionControl WHERE idEmpresa = @idEmpresa ORDER BY valorFrecuencia"

        Dim frecuenciaAplicacion As DsFrecuenciaAplicacionControl = New DsFrecuenciaAplicacionControl()

        Dim dataSet As DataSet = New DataSet()

        Dim params(0) As CmdParameter

        params(0) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(dataSet, sql, CommandType.Text, params)

        frecuenciaAplicacion.TblFrecuenciaAplicacionControl.Merge(dataSet.Tables(0))

        Return frecuenciaAplicacion

    End Function

    ''' <summary>
    ''' Uses the same filter and order as the labelled list but returns every column and the name
    ''' unchanged, so valorFrecuencia can be read from the rows.
    ''' </summary>
    Public Function ConsultarFrecuenciaAplicacionControlPorEmpresaConfiguracion(ByVal idEmpresa As Integer) As DsFrecuenciaAplicacionControl Implements IDaoFrecuenciaAplicacionControl.ConsultarFrecuenciaAplicacionControlPorEmpresaConfiguracion
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Dim sql As String = "SELECT * FROM FrecuenciaAplicacionControl WHERE idEmpresa = @idEmpresa ORDER BY valorFrecuencia"

        Dim frecuenciaAplicacion As DsFrecuenciaAplicacionControl = New DsFrecuenciaAplicacionControl()

        Dim dataSet As DataSet = New DataSet()

        Dim params(0) As CmdParameter

        params(0) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(dataSet, sql, CommandType.Text, params)

        frecuenciaAplicacion.TblFrecuenciaAplicacionControl.Merge(dataSet.Tables(0))

        Return frecuenciaAplicacion

    End Function

    ''' <summary>
    ''' The declared return type is DataSet, while the object returned is the typed dataset. Under
    ''' Option Strict On, callers must cast it to reach TblFrecuenciaAplicacionControl. An unknown
    ''' id gives an empty table.
    ''' </summary>
    Public Function ConsultarFrecuenciaAplicacionControlPorIdFrecuencia(ByVal idFrecuenciaAplicacion As Integer) As DataSet Implements IDaoFrecuenciaAplicacionControl.ConsultarFrecuenciaAplicacionControlPorIdFrecuencia
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Dim sql As String = "SELECT * FROM FrecuenciaAplicacionControl WHERE idFrecuenciaAplicacion = @idFrecuenciaAplicacion"

        Dim frecuenciaAplicacion As DsFrecuenciaAplicacionControl = New DsFrecuenciaAplicacionControl()

        Dim dataSet As DataSet = New DataSet()

        Dim params(0) As CmdParameter

        params(0) = New CmdParameter("@idFrecuenciaAplicacion", idFrecuenciaAplicacion)

        db.ExecuteQuery(dataSet, sql, CommandType.Text, params)

        frecuenciaAplicacion.TblFrecuenciaAplicacionControl.Merge(dataSet.Tables(0))

        Return frecuenciaAplicacion

    End Function

    ''' <summary>
    ''' Matches the name exactly as stored, within one company. An empty table means that company
    ''' has no frequency with that name.
    ''' </summary>
    Public Function ConsultarFrecuenciaAplicacionPorNombreFrecuenciaAndidEmpresa(ByVal idEmpresa As Integer, ByVal nombreFrecuencia As String) As DsFrecuenciaAplicacionControl Implements IDaoFrecuenciaAplicacionControl.ConsultarFrecuenciaAplicacionPorNombreFrecuenciaAndidEmpresa
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Dim sql As String = "SELECT * FROM FrecuenciaAplicacionControl WHERE idEmpresa = @idEmpresa AND nombreFrecuencia = @nombreFrecuencia"

        Dim frecuenciaAplicacion As DsFrecuenciaAplicacionControl = New DsFrecuenciaAplicacionControl()

        Dim dataSet As DataSet = New DataSet()

        Dim params(1) As CmdParameter

        params(0) = New CmdParameter("@idEmpresa", idEmpresa)
        params(1) = New CmdParameter("@nombreFrecuencia", nombreFrecuencia)

        db.ExecuteQuery(dataSet, sql, CommandType.Text, params)

        frecuenciaAplicacion.TblFrecuenciaAplicacionControl.Merge(dataSet.Tables(0))

        Return frecuenciaAplicacion

    End Function

    ''' <summary>
    ''' Removes the frequency by id without checking whether any EstudioEscenarioAmenazaControl row
    ''' still refers to it; ContarFrecuenciaOcurrenciaControlEnEstudioAmenazaControl gives that
    ''' count.
    ''' </summary>
    Public Sub EliminarFrecuenciaAplicacion(ByVal idFrecuenciaAplicacion As Integer, ByVal db As IDataBase) Implements IDaoFrecuenciaAplicacionControl.EliminarFrecuenciaAplicacion

        Dim sql As String = "DELETE FROM FrecuenciaAplicacionControl WHERE idFrecuenciaAplicacion = @idFrecuenciaAplicacion"

        Dim params(0) As CmdParameter

        params(0) = New CmdParameter("@idFrecuenciaAplicacion", idFrecuenciaAplicacion)

        db.ExecuteCommand(sql, CommandType.Text, params)

    End Sub

    Public Function ContarFrecuenciaOcurrenciaControlEnEstudioAmenazaControl(ByVal idFrecuenciaAplicacion As Integer) As Integer Implements IDaoFrecuenciaAplicacionControl.ContarFrecuenciaOcurrenciaControlEnEstudioAmenazaControl
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' COUNT(*) always returns one row, so ExecuteScalar yields a number, which is 0 for a
        ' frequency that no control uses.
        Dim sql As String = "SELECT COUNT(*) FROM EstudioEscenarioAmenazaControl WHERE idFrecuenciaAplicacion = @idFrecuenciaAplicacion"

        Dim params(0) As CmdParameter

        params(0) = New CmdParameter("@idFrecuenciaAplicacion", idFrecuenciaAplicacion)

        Dim numReg As Integer = CInt(db.ExecuteScalar(sql, CommandType.Text, params))

        Return numReg

    End Function

    ''' <summary>
    ''' Row 0 must exist. A null id or an id of 0 or less inserts a new frequency, and a positive id
    ''' updates that frequency. Example: id 0 inserts, while id 12 rewrites frequency 12.
    ''' </summary>
    Public Sub GuardarFrecuenciaAplicacionControl(ByVal frecuenciaAplicacion As DsFrecuenciaAplicacionControl, ByVal db As IDataBase) Implements IDaoFrecuenciaAplicacionControl.GuardarFrecuenciaAplicacionControl

        If Not frecuenciaAplicacion.TblFrecuenciaAplicacionControl(0).IsidFrecuenciaAplicacionNull Then
            If (frecuenciaAplicacion.TblFrecuenciaAplicacionControl(0).idFrecuenciaAplicacion > 0) Then
                ActualizarFrecuenciaAplicacion(frecuenciaAplicacion, db)
            Else
                InsertarFrecuenciaAplicacion(frecuenciaAplicacion, db)
            End If
        Else
            InsertarFrecuenciaAplicacion(frecuenciaAplicacion, db)
        End If

    End Sub

    Private Sub InsertarFrecuenciaAplicacion(ByVal frecuenciaAplicacion As DsFrecuenciaAplicacionControl, ByVal db As IDataBase)

        ' Inserts the company, value and name from row 0. The database assigns
        ' idFrecuenciaAplicacion.
        Dim sql As String = "INSERT INTO FrecuenciaAplicacionControl (idEmpresa, valorFrecuencia, nombreFrecuencia) VALUES(@idEmpresa, @valorFrecuencia, @nombreFrecuencia); SELECT SCOPE_IDENTITY(); "

        Dim params(2) As CmdParameter

        params(0) = New CmdParameter("@idEmpresa", frecuenciaAplicacion.TblFrecuenciaAplicacionControl(0).idEmpresa)
        params(1) = New CmdParameter("@valorFrecuencia", frecuenciaAplicacion.TblFrecuenciaAplicacionControl(0).valorFrecuencia)
        params(2) = New CmdParameter("@nombreFrecuencia", frecuenciaAplicacion.TblFrecuenciaAplicacionControl(0).nombreFrecuencia)

        db.ExecuteCommand(sql, CommandType.Text, params)

    End Sub

    Private Sub ActualizarFrecuenciaAplicacion(ByVal frecuenciaAplicacion As DsFrecuenciaAplicacionControl, ByVal db As IDataBase)

        ' Only idEmpresa and nombreFrecuencia are written. valorFrecuencia is left as stored, so a
        ' value edited in the row is not saved by this path.
        Dim sql As String = "UPDATE FrecuenciaAplicacionControl SET idEmpresa = @idEmpresa, nombreFrecuencia = @nombreFrecuencia WHERE idFrecuenciaAplicacion = @idFrecuenciaAplicacion"

        Dim params(2) As CmdParameter

        params(0) = New CmdParameter("@idEmpresa", frecuenciaAplicacion.TblFrecuenciaAplicacionControl(0).idEmpresa)
        params(1) = New CmdParameter("@nombreFrecuencia", frecuenciaAplicacion.TblFrecuenciaAplicacionControl(0).nombreFrecuencia)
        params(2) = New CmdParameter("@idFrecuenciaAplicacion", frecuenciaAplicacion.TblFrecuenciaAplicacionControl(0).idFrecuenciaAplicacion)

        db.ExecuteCommand(sql, CommandType.Text, params)

    End Sub

    Public Function ConsultarDatosFrecuenciaAplicacionControlPorIdEmpresaAndValorFrecuencia(ByVal idEmpresa As Integer, ByVal valorFrecuencia As Integer) As DsFrecuenciaAplicacionControl Implements IDaoFrecuenciaAplicacionControl.ConsultarDatosFrecuenciaAplicacionControlPorIdEmpresaAndValorFrecuencia
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' Looks up frequencies by numeric value within one company. An empty table means the value
        ' is not used by that company.
        Dim sql As String = "SELECT * FROM FrecuenciaAplicacionControl WHERE idEmpresa = @idEmpresa AND valorFrecuencia = @valorFrecuencia"

        Dim frecuenciaAplicacion As DsFrecuenciaAplicacionControl = New DsFrecuenciaAplicacionControl()

        Dim dataSet As DataSet = New DataSet()

        Dim params(1) As CmdParameter

        params(0) = New CmdParameter("@idEmpresa", idEmpresa)
        params(1) = New CmdParameter("@valorFrecuencia", valorFrecuencia)

        db.ExecuteQuery(dataSet, sql, CommandType.Text, params)

        frecuenciaAplicacion.TblFrecuenciaAplicacionControl.Merge(dataSet.Tables(0))

        Return frecuenciaAplicacion

    End Function

    Public Function ConsultarFrecuenciaAplicacionControlPorAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idControl As Integer, ByVal db As IDataBase) As LogicaNegocio.DsFrecuenciaAplicacionControl Implements IDaoFrecuenciaAplicacionControl.ConsultarFrecuenciaAplicacionControlPorAmenaza

        ' Returns the highest frequency value assigned to the given control in any scenario of the
        ' given study, counting only frequencies that belong to the study's company. Example: the
        ' control appears in two scenarios with values 2 and 5, so the single row holds 5. If the
        ' control is not linked to the study, GROUP BY produces no group and the table is empty.
        Dim sql As String = "SELECT max(fac.valorFrecuencia) as valorFrecuencia, fac.idEmpresa FROM EstudioEscenarioAmenazaControl eeac, EstudioAmenazaEscenario eae, EstudioAmenaza ea, FrecuenciaAplicacionControl fac WHERE ea.idEstudioAmenaza = @idEstudioAmenaza AND eeac.idControl = @idControl AND ea.idEstudioAmenaza = eae.idEstudioAmenaza AND eae.idEstudioAmenazaEscenario = eeac.idEstudioAmenazaEscenario AND eeac.idFrecuenciaAplicacion = fac.idFrecuenciaAplicacion AND ea.idEmpresa = fac.idEmpresa GROUP BY fac.idEmpresa"

        Dim frecuenciaAplicacion As DsFrecuenciaAplicacionControl = New DsFrecuenciaAplicacionControl()
        Dim dataSet As DataSet = New DataSet()

        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
        params(1) = New CmdParameter("@idControl", idControl)
        db.ExecuteQuery(dataSet, sql, CommandType.Text, params)
        frecuenciaAplicacion.TblFrecuenciaAplicacionControl.Merge(dataSet.Tables(0))

        Return frecuenciaAplicacion

    End Function

    Public Function ConsultarUltimoValorDeFrecuenciaAlmacenadoEnBD(ByVal idEmpresa As Integer) As Integer Implements IDaoFrecuenciaAplicacionControl.ConsultarUltimoValorDeFrecuenciaAlmacenadoEnBD
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' MAX without GROUP BY always returns exactly one row, and its value is NULL when the
        ' company has no frequencies.
        Dim sql As String = "SELECT MAX(valorFrecuencia) as valorFrecuencia FROM FrecuenciaAplicacionControl WHERE idEmpresa = @idEmpresa"

        Dim frecuenciaAplicacion As DsFrecuenciaAplicacionControl = New DsFrecuenciaAplicacionControl()

        Dim dataSet As DataSet = New DataSet()

        Dim params(0) As CmdParameter

        params(0) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(dataSet, sql, CommandType.Text, params)

        frecuenciaAplicacion.TblFrecuenciaAplicacionControl.Merge(dataSet.Tables(0))

        ' Maps that NULL to 0. Example: stored values 1, 2 and 4 return 4, and a company with none
        ' returns 0. The result is the largest value, not the most recently inserted one.
        If frecuenciaAplicacion.TblFrecuenciaAplicacionControl(0).IsvalorFrecuenciaNull Then Return 0
        Return frecuenciaAplicacion.TblFrecuenciaAplicacionControl(0).valorFrecuencia

    End Function

End Class
End Namespace
