' Reads and updates threat-evaluation data through IDataBase. Each read runs a parameterised query
' into a plain DataSet and merges its first table into the typed TblEvaluacionProteccionOfrecida.
' The two queries get their database from LocalizadorAccesoDatos. The save method uses the
' IDataBase passed by the caller, so it runs on whatever connection or transaction that caller
' holds. The save method and the protection-id lookup read only row 0 of the typed table.
Option Strict On
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports System.Data.Common

Namespace SistemaGestionRiesgos
Public Class DaoEvaluacionProteccionOfrecida
    Implements IDaoEvaluacionProteccionOfrecida

    ''' <summary>
    ''' Returns every Eficiencia row that matches both ids. When nothing matches, the typed table
    ''' comes back empty rather than raising an error; callers must check Count before reading a
    ''' row.
    ''' </summary>
    Public Function ConsultarEficienciaPorIdCostoAndIdBeneficio(ByVal idCosto As Integer, ByVal idBeneficio As Integer) As DsEvaluacionProteccionOfrecida Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEvaluacionProteccionOfrecida.ConsultarEficienciaPorIdCostoAndIdBeneficio
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Dim sql As String = "SELECT * FROM Eficiencia WHERE idCosto = @idCosto AND idBeneficio = @idBeneficio"

        Dim resultadoEvaluacion As DsEvaluacionProteccionOfrecida = New DsEvaluacionProteccionOfrecida()

        Dim dataSet As DataSet = New DataSet()

        Dim params(1) As CmdParameter

        params(0) = New CmdParameter("@idCosto", idCosto)
        params(1) = New CmdParameter("@idBeneficio", idBeneficio)

        db.ExecuteQuery(dataSet, sql, CommandType.Text, params)

        ' Merge copies the query rows into the typed table, matching columns by name.
        resultadoEvaluacion.TblEvaluacionProteccionOfrecida.Merge(dataSet.Tables(0))

        Return resultadoEvaluacion

    End Function

    ''' <summary>
    ''' Writes row 0's criteria, protection, efficiency and control flag onto the
    ''' EstudioAmenazaEscenario row keyed by the pair idEstudioAmenaza and idEstudioEscenario. Row 0
    ''' must exist or the indexer throws. The return value is row 0's idEstudioAmenaza boxed as
    ''' Object, not a count of affected rows. When no row has that key pair, nothing changes and the
    ''' id is still returned.
    ''' </summary>
    Public Function GuardarEvaluacionAmenaza(ByVal resultadoEvaluacion As DsEvaluacionProteccionOfrecida, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Object Implements IDaoEvaluacionProteccionOfrecida.GuardarEvaluacionAmenaza

        Dim sql As String = "UPDATE EstudioAmenazaEscenario SET criterio1 = @criterio1, criterio2 = @criterio2, criterio3 = @criterio3, criterio4 = @criterio4, idProteccionEmpresa = @idProteccionEmpresa, idEficiencia = @idEficiencia, promedioClaseControl = @promedioClaseControl, tieneControl = @tieneControl WHERE idEstudioAmenaza = @idEstudioAmenaza AND idEstudioEscenario = @idEstudioEscenario "

        Dim params(9) As CmdParameter

        params(0) = New CmdParameter("@criterio1", resultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).criterioUno)
        params(1) = New CmdParameter("@criterio2", resultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).criterioDos)
        params(2) = New CmdParameter("@criterio3", resultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).criterioTres)
        params(3) = New CmdParameter("@criterio4", resultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).criterioCuatro)
        params(4) = New CmdParameter("@idEstudioAmenaza", resultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).idEstudioAmenaza)
        params(5) = New CmdParameter("@idEstudioEscenario", resultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).idEstudioEscenario)
        params(6) = New CmdParameter("@idProteccionEmpresa", resultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).idProteccionEmpresa)
        params(7) = New CmdParameter("@promedioClaseControl", resultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).promedioClaseControl)
        params(8) = New CmdParameter("@idEficiencia", resultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).idEficiencia)
        params(9) = New CmdParameter("@tieneControl", resultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).tieneControl)


        db.ExecuteCommand(sql, CommandType.Text, params)

        Return resultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).idEstudioAmenaza

    End Function

    ''' <summary>
    ''' Joins the two protection tables on idProteccion and keeps the rows for the given company and
    ''' protection value. idEmpresa and valorProteccion are unqualified, so under SQL Server each
    ''' must exist in only one of the two tables or the query fails as ambiguous.
    ''' </summary>
    Public Function ConsultarIdentificadorDeProteccion(ByVal idEmpresa As Integer, ByVal valorProteccion As Integer) As Integer Implements IDaoEvaluacionProteccionOfrecida.ConsultarIdentificadorDeProteccion
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Dim sql As String = "SELECT perremp.* FROM ProtExistenteRiesgoResidualEmpresa perremp, ProtExistenteRiesgoResidual perr WHERE idEmpresa = @idEmpresa AND valorProteccion = @valorProteccion AND perremp.idProteccion = perr.idProteccion"

        Dim resultadoEvaluacion As DsEvaluacionProteccionOfrecida = New DsEvaluacionProteccionOfrecida()

        Dim dataSet As DataSet = New DataSet()

        Dim params(1) As CmdParameter

        params(0) = New CmdParameter("@idEmpresa", idEmpresa)
        params(1) = New CmdParameter("@valorProteccion", valorProteccion)

        db.ExecuteQuery(dataSet, sql, CommandType.Text, params)

        resultadoEvaluacion.TblEvaluacionProteccionOfrecida.Merge(dataSet.Tables(0))

        ' Only the first matching row is used. With no match, indexing row 0 throws instead of
        ' returning a default id.
        Return resultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).idProteccionEmpresa

    End Function
End Class
End Namespace
