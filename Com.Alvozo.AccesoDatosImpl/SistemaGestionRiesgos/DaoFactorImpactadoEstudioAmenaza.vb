' Keeps the impacted-factor records of a threat study in FactorImpactadoEstudioAmenaza. The query
' lists every FactorImpactado of a company together with its saved record for a given study and
' monitoring, and it reports zero ids for factors that have no record yet. The save method uses
' that zero to choose between insert and update. A row read by the query and saved back therefore
' creates its record the first time and updates it afterwards. An insert writes the new identity
' back into the row, which keeps later saves of that row on the update path. The write methods
' take the caller's IDataBase.
Option Strict On
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports System.Data.Common


Namespace SistemaGestionRiesgos
Public Class DaoFactorImpactadoEstudioAmenaza
    Implements IDaoFactorImpactadoEstudioAmenaza

    ''' <summary>
    ''' The study and monitoring filters sit in the ON clause of the LEFT OUTER JOIN, not in WHERE,
    ''' so factors without a record still appear. Example: a company with 3 factors, one of them
    ''' assessed, returns 3 rows. The two unassessed rows carry idFactorImpactadoEstudioAmenaza 0,
    ''' idImpactoEmpresa 0 and comentario ' '. Moving those filters into WHERE would drop the
    ''' unassessed factors.
    ''' </summary>
    Public Function ConsultarAspectosImpactadosPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal idMonitoreo As Integer) As LogicaNegocio.DsFactorImpactadoEstudioAmenaza Implements IDaoFactorImpactadoEstudioAmenaza.ConsultarAspectosImpactadosPorIdEstudioAmenaza
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Dim sql As String = "SELECT fi.*, ISNULL(fiea.idFactorImpactadoEstudioAmenaza, 0) AS idFactorImpactadoEstudioAmenaza, ISNULL(fiea.idImpactoEmpresa, 0) as idImpactoEmpresa, ISNULL(fiea.comentario, ' ') as comentario FROM FactorImpactado fi LEFT OUTER JOIN FactorImpactadoEstudioAmenaza fiea ON fiea.idEstudioAmenaza = @idEstudioAmenaza AND fiea.idMonitoreo = @idMonitoreo AND fiea.idFactorI = fi.idFactorI WHERE fi.idEmpresa = @idEmpresa"

        Dim aspectosImpactados As DsFactorImpactadoEstudioAmenaza = New DsFactorImpactadoEstudioAmenaza()

        Dim dataSet As DataSet = New DataSet()

        Dim params(2) As CmdParameter

        params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
        params(1) = New CmdParameter("@idEmpresa", idEmpresa)
        params(2) = New CmdParameter("@idMonitoreo", idMonitoreo)

        db.ExecuteQuery(dataSet, sql, CommandType.Text, params)

        aspectosImpactados.TblFactorImpactadoEstudioAmenaza.Merge(dataSet.Tables(0))

        Return aspectosImpactados

    End Function

    ''' <summary>
    ''' Deletes a single record by its own identity; the filter does not look at the study or the
    ''' monitoring. An id that matches no row deletes nothing.
    ''' </summary>
    Public Sub EliminarAspectosImpactadosPorAmenaza(ByVal idFactorImpactadoEstudioAmenaza As Integer, ByVal db As IDataBase) Implements IDaoFactorImpactadoEstudioAmenaza.EliminarAspectosImpactadosPorAmenaza

        Dim sql As String = "DELETE FROM FactorImpactadoEstudioAmenaza WHERE idFactorImpactadoEstudioAmenaza = @idFactorImpactadoEstudioAmenaza"

        Dim params(0) As CmdParameter

        params(0) = New CmdParameter("@idFactorImpactadoEstudioAmenaza", idFactorImpactadoEstudioAmenaza)

        db.ExecuteCommand(sql, CommandType.Text, params)

    End Sub

    ''' <summary>
    ''' A null or non-positive id means the record does not exist yet, so the row is inserted; a
    ''' positive id updates that record. Example: id 0 from the query inserts, while id 57 updates
    ''' record 57. Both paths return the record id.
    ''' </summary>
    Public Function GuardarAspectosImpactadosPorAmenaza(ByVal aspecto As DsFactorImpactadoEstudioAmenaza.TblFactorImpactadoEstudioAmenazaRow, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer Implements IDaoFactorImpactadoEstudioAmenaza.GuardarAspectosImpactadosPorAmenaza

        If Not aspecto.IsidFactorImpactadoEstudioAmenazaNull Then
            If (aspecto.idFactorImpactadoEstudioAmenaza > 0) Then
                Return ActualizarAspectosImpactadosPorAmenaza(aspecto, db)
            Else
                Return InsertarAspectosImpactadosPorAmenaza(aspecto, db)
            End If
        Else
            Return InsertarAspectosImpactadosPorAmenaza(aspecto, db)
        End If

    End Function

    Private Function InsertarAspectosImpactadosPorAmenaza(ByVal aspecto As DsFactorImpactadoEstudioAmenaza.TblFactorImpactadoEstudioAmenazaRow, ByVal db As IDataBase) As Integer

        ' The batch selects SCOPE_IDENTITY() after the INSERT, so ExecuteScalar yields the
        ' identity created by this statement's scope. That value arrives as a decimal, which CInt
        ' converts.
        Dim sql As String = "INSERT INTO FactorImpactadoEstudioAmenaza (	idEstudioAmenaza,	idFactorI,	idImpactoEmpresa,	comentario, idMonitoreo) VALUES(	@idEstudioAmenaza,	@idFactorI,	@idImpactoEmpresa,	@comentario, @idMonitoreo); SELECT SCOPE_IDENTITY(); "

        Dim params(4) As CmdParameter

        params(0) = New CmdParameter("@idEstudioAmenaza", aspecto.idEstudioAmenaza)
        params(1) = New CmdParameter("@idFactorI", aspecto.idFactorI)
        params(2) = New CmdParameter("@idImpactoEmpresa", aspecto.idImpactoEmpresa)


        ' An empty comment is stored as NULL. The single space that the query supplies for missing
        ' comments is not empty, so it is saved as a space.
        If aspecto.comentario = "" Then
            params(3) = New CmdParameter("@comentario", DBNull.Value)
        Else
            params(3) = New CmdParameter("@comentario", aspecto.comentario)
        End If

        params(4) = New CmdParameter("@idMonitoreo", aspecto.idMonitoreo)

        Dim idFactorImpactadoEstudioAmenaza As Integer = CInt(db.ExecuteScalar(sql, CommandType.Text, params))
        ' Writing the id back lets a second save of the same row take the update path instead of
        ' inserting a duplicate.
        aspecto.idFactorImpactadoEstudioAmenaza = idFactorImpactadoEstudioAmenaza

        Return idFactorImpactadoEstudioAmenaza

    End Function

    Private Function ActualizarAspectosImpactadosPorAmenaza(ByVal aspecto As DsFactorImpactadoEstudioAmenaza.TblFactorImpactadoEstudioAmenazaRow, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer

        ' Overwrites every column, including the study and monitoring ids, from the row's current
        ' values.
        Dim sql As String = "UPDATE FactorImpactadoEstudioAmenaza SET idEstudioAmenaza = @idEstudioAmenaza, idFactorI = @idFactorI, idImpactoEmpresa = @idImpactoEmpresa, comentario = @comentario, idMonitoreo = @idMonitoreo WHERE idFactorImpactadoEstudioAmenaza = @idFactorImpactadoEstudioAmenaza "

        Dim params(5) As CmdParameter

        params(0) = New CmdParameter("@idFactorImpactadoEstudioAmenaza", aspecto.idFactorImpactadoEstudioAmenaza)
        params(1) = New CmdParameter("@idEstudioAmenaza", aspecto.idEstudioAmenaza)
        params(2) = New CmdParameter("@idFactorI", aspecto.idFactorI)
        params(3) = New CmdParameter("@idImpactoEmpresa", aspecto.idImpactoEmpresa)

        If aspecto.comentario = "" Then
            params(4) = New CmdParameter("@comentario", DBNull.Value)
        Else
            params(4) = New CmdParameter("@comentario", aspecto.comentario)
        End If

        params(5) = New CmdParameter("@idMonitoreo", aspecto.idMonitoreo)

        db.ExecuteCommand(sql, CommandType.Text, params)

        ' Returns the row's id, not the number of rows changed; if no record has that id, the
        ' update changes nothing.
        Return aspecto.idFactorImpactadoEstudioAmenaza

    End Function

End Class
End Namespace
