' Stores and reads IncidenteSeguridad records through the IDataBase abstraction, using the typed
' DsIncidenteSeguridad to carry data both ways. Writes go through GuardarIncidenteSeguridad. It
' looks only at row 0 of TblIncidenteSeguridad and hands off to a private insert or update. Those
' two and the delete use the IDataBase the caller passes in. The three queries instead get their
' own IDataBase from LocalizadorAccesoDatos, run a parameterized SELECT into a plain DataSet, and
' merge its first table into a new typed dataset.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos
Public Class DaoIncidenteSeguridad
    Implements IDaoIncidenteSeguridad


    ''' <summary>
    ''' Picks insert or update from the key in row 0, so the dataset must hold at least one row. A
    ''' null key or a key of 0 or -3 inserts, while a key of 12 updates record 12. Both paths return
    ''' the key the row ends up with.
    ''' </summary>
    Public Function GuardarIncidenteSeguridad(ByVal incidenteSeguridad As DsIncidenteSeguridad, ByVal db As IDataBase) As Integer Implements IDaoIncidenteSeguridad.GuardarIncidenteSeguridad

        If Not incidenteSeguridad.TblIncidenteSeguridad(0).IsidIncidenteSeguridadNull Then
            If incidenteSeguridad.TblIncidenteSeguridad(0).idIncidenteSeguridad > 0 Then
                Return ActualizarIncidenteSeguridad(incidenteSeguridad, db)
            Else
                Return InsertarIncidenteSeguridad(incidenteSeguridad, db)
            End If
        Else
            Return InsertarIncidenteSeguridad(incidenteSeguridad, db)
        End If

    End Function

    ''' <summary>
    ''' Adds row 0's description and idEstudioAmenaza as a new record. The key column is not sent,
    ''' so the database generates it.
    ''' </summary>
    Private Function InsertarIncidenteSeguridad(ByVal incidenteSeguridad As DsIncidenteSeguridad, ByVal db As IDataBase) As Integer
        ' The batch ends with SELECT SCOPE_IDENTITY(), so ExecuteScalar returns the key made by
        ' this INSERT, not a row count.
        Dim sqlStmt As String = "INSERT INTO IncidenteSeguridad (" & _
            "	descripcionIncidente," & _
            "	idEstudioAmenaza" & _
            ") VALUES(" & _
            "	@descripcionIncidente," & _
            "	@idEstudioAmenaza" & _
            "); SELECT SCOPE_IDENTITY(); "

        Dim parameters As CmdParameter()
        ReDim parameters(1)
        parameters(0) = New CmdParameter("@descripcionIncidente", incidenteSeguridad.TblIncidenteSeguridad(0).descripcionIncidente)
        parameters(1) = New CmdParameter("@idEstudioAmenaza", incidenteSeguridad.TblIncidenteSeguridad(0).idEstudioAmenaza)

        Dim id As Integer = CType(db.ExecuteScalar(sqlStmt, CommandType.Text, parameters), Integer)
        ' Writing the new key back into row 0 matters for later saves. A second
        ' GuardarIncidenteSeguridad call on the same dataset sees a key above 0 and updates
        ' instead of inserting again.
        incidenteSeguridad.TblIncidenteSeguridad(0).idIncidenteSeguridad = id
        Return id
    End Function

    ''' <summary>
    ''' Overwrites both data columns of the record whose key is in row 0 and returns that same key.
    ''' If no record has that key, the statement changes nothing and the key is still returned.
    ''' </summary>
    Private Function ActualizarIncidenteSeguridad(ByVal incidenteSeguridad As DsIncidenteSeguridad, ByVal db As IDataBase) As Integer
        Dim sqlStmt As String = "UPDATE IncidenteSeguridad " & _
            "SET " & _
            "descripcionIncidente = @descripcionIncidente, " & _
            "idEstudioAmenaza = @idEstudioAmenaza " & _
            "WHERE idIncidenteSeguridad = @idIncidenteSeguridad"

        Dim parameters As CmdParameter()
        ReDim parameters(2)
        parameters(0) = New CmdParameter("@idIncidenteSeguridad", incidenteSeguridad.TblIncidenteSeguridad(0).idIncidenteSeguridad)
        parameters(1) = New CmdParameter("@descripcionIncidente", incidenteSeguridad.TblIncidenteSeguridad(0).descripcionIncidente)
        parameters(2) = New CmdParameter("@idEstudioAmenaza", incidenteSeguridad.TblIncidenteSeguridad(0).idEstudioAmenaza)

        db.ExecuteCommand(sqlStmt, CommandType.Text, parameters)
        Return incidenteSeguridad.TblIncidenteSeguridad(0).idIncidenteSeguridad
    End Function

    ''' <summary>
    ''' Returns a typed dataset holding the matching row, or an empty TblIncidenteSeguridad when no
    ''' record has that key.
    ''' </summary>
    Public Function ConsultarIncidenteSeguridadPoridIncidenteSeguridad(ByVal idIncidenteSeguridad As Integer) As DsIncidenteSeguridad Implements IDaoIncidenteSeguridad.ConsultarIncidenteSeguridadPoridIncidenteSeguridad
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Dim sqlStmt As String = "SELECT * " & _
            "FROM IncidenteSeguridad " & _
            "WHERE idIncidenteSeguridad = @idIncidenteSeguridad "

        Dim ds As New DsIncidenteSeguridad
        Dim data As New DataSet
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idIncidenteSeguridad", idIncidenteSeguridad)

        db.ExecuteQuery(data, sqlStmt, CommandType.Text, parameters)
        ' Merging data.Tables(0) copies the raw result rows into the typed table, matching columns
        ' by name.
        ds.TblIncidenteSeguridad.Merge(data.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Lists every incident of one EstudioAmenaza in ascending key order. An unknown parent gives
    ''' an empty table.
    ''' </summary>
    Public Function ConsultarIncidenteSeguridadPoridEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsIncidenteSeguridad Implements IDaoIncidenteSeguridad.ConsultarIncidenteSeguridadPoridEstudioAmenaza
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)


        Dim sqlStmt As String = "SELECT * " & _
            "FROM IncidenteSeguridad " & _
            "WHERE idEstudioAmenaza = @idEstudioAmenaza ORDER BY idIncidenteSeguridad"
        Dim ds As New DsIncidenteSeguridad
        Dim data As New DataSet
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)

        db.ExecuteQuery(data, sqlStmt, CommandType.Text, parameters)
        ds.TblIncidenteSeguridad.Merge(data.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Exact-match lookup on description within one EstudioAmenaza. An empty result means no
    ''' incident of that parent has exactly this text.
    ''' </summary>
    Public Function ConsultarIncidenteSeguridadPordescripcionIncidenteAndidEstudioAmenaza(ByVal descripcionIncidente As String, ByVal idEstudioAmenaza As Integer) As DsIncidenteSeguridad Implements IDaoIncidenteSeguridad.ConsultarIncidenteSeguridadPordescripcionIncidenteAndidEstudioAmenaza
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)


        Dim sqlStmt As String = "SELECT * " & _
            "FROM IncidenteSeguridad " & _
            "WHERE descripcionIncidente = @descripcionIncidente  AND idEstudioAmenaza = @idEstudioAmenaza "

        Dim ds As New DsIncidenteSeguridad
        Dim data As New DataSet
        Dim parameters(1) As CmdParameter
        parameters(0) = New CmdParameter("@descripcionIncidente", descripcionIncidente)
        parameters(1) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)

        db.ExecuteQuery(data, sqlStmt, CommandType.Text, parameters)
        ds.TblIncidenteSeguridad.Merge(data.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Deletes by key using the caller's IDataBase. An id that matches no record deletes nothing.
    ''' </summary>
    Public Sub EliminarIncidenteSeguridad(ByVal id As Integer, ByVal db As AccesoDatos.IDataBase) Implements IDaoIncidenteSeguridad.EliminarIncidenteSeguridad

        Dim sqlStmt As String = "DELETE " & _
        "FROM IncidenteSeguridad " & _
        "WHERE idIncidenteSeguridad = @idIncidenteSeguridad"

        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idIncidenteSeguridad", id)
        db.ExecuteCommand(sqlStmt, CommandType.Text, parameters)

    End Sub
End Class
End Namespace
