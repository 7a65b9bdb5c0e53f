' Reads and updates the effectiveness values of a company's treatment actions, whose wording is
' stored in DescripcionModificada and linked by idDescripcion. The two queries get the database
' from LocalizadorAccesoDatos, fill an untyped DataSet and merge its first table into
' TblEfectividadTratamiento. The update takes the caller's IDataBase and writes the row's
' Efectividad value back as the description text.
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports System.Data

Namespace ConfiguracionElementoSGR
Public Class DaoEfectividadTratamiento
    Implements IDaoEfectividadTratamiento

    ''' <summary>
    ''' Consulta todos los escenarios por el Id de la empresa
    ''' </summary>
    ''' <param name="idEmpresa">idEmpresa</param>
    ''' <returns>DsEfectividadTratamiento</returns>
    Public Function ConsultarEfectividadPorIdEmpresa(ByVal idEmpresa As Integer) As DsEfectividadTratamiento Implements IDaoEfectividadTratamiento.ConsultarEfectividadPorIdEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Aliasing d.texto as Efectividad lets Merge, which matches columns by name, put the text
        ' into the typed Efectividad column that ActualizarEfectividadAccionTratamiento later
        ' reads.
        Dim sql As String = "SELECT e.idEfectividad, e.idDescripcion, d.texto As Efectividad FROM EfectividadTratamiento e, DescripcionModificada d WHERE e.idEmpresa = @idEmpresa AND e.idDescripcion = d.idDescripcion"

        Dim ds As New DsEfectividadTratamiento
        Dim dsTemp As New DataSet
        Dim args(0) As CmdParameter
        args(0) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(dsTemp, sql, CommandType.Text, args)
        ds.TblEfectividadTratamiento.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Consulta los escenarios por id de empresa y la descripcion de la efectividad
    ''' </summary>
    ''' <param name="idEmpresa">idEmpresa</param>
    ''' <param name="descripcion">descripcion</param>
    ''' <returns>DsEfectividadTratamiento</returns>
    Public Function ConsultarEfectividadPorIdEmpresaAndDescripcion(
    ByVal idEmpresa As Integer, ByVal descripcion As String) As DsEfectividadTratamiento Implements IDaoEfectividadTratamiento.ConsultarEfectividadPorIdEmpresaAndDescripcion

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Here texto keeps its own name, so the Efectividad column of the returned rows is not
        ' filled by this query; rows come back only when the company has an effectiveness whose
        ' text equals the argument exactly, so an empty table means no match.
        Dim sql As String = "SELECT e.idEfectividad, d.texto FROM EfectividadTratamiento e, DescripcionModificada d WHERE e.idEmpresa = @idEmpresa AND e.idDescripcion = d.idDescripcion AND d.texto = @Efectividad"

        Dim ds As New DsEfectividadTratamiento
        Dim dsTemp As New DataSet
        Dim args(1) As CmdParameter
        args(0) = New CmdParameter("@idEmpresa", idEmpresa)
        args(1) = New CmdParameter("@Efectividad", descripcion)

        db.ExecuteQuery(dsTemp, sql, CommandType.Text, args)
        ds.TblEfectividadTratamiento.Merge(dsTemp.Tables(0))
        Return ds

    End Function

    ''' <summary>
    ''' Metodo para actualizarEfectividadAccionTratamiento
    ''' </summary>
    ''' <param name="fila">fila</param>
    ''' <param name="db">db</param>
    ''' <returns>fila</returns>
    Public Function ActualizarEfectividadAccionTratamiento(ByVal fila As DsEfectividadTratamiento.TblEfectividadTratamientoRow, ByVal db As IDataBase) As Object Implements IDaoEfectividadTratamiento.ActualizarEfectividadAccionTratamiento
        ' Updates by idDescripcion alone, so every record sharing that description sees the new
        ' text; EfectividadTratamiento itself is unchanged, and the row is returned as passed.
        Dim strSQL As String = "UPDATE DescripcionModificada " & _
        "SET texto = @texto " & _
        "WHERE idDescripcion = @idDescripcion"

        Dim args(1) As CmdParameter
        args(0) = New CmdParameter("@idDescripcion", fila.idDescripcion)
        args(1) = New CmdParameter("@texto", fila.Efectividad)

        db.ExecuteCommand(strSQL, CommandType.Text, args)

        Return fila
    End Function

End Class
End Namespace
