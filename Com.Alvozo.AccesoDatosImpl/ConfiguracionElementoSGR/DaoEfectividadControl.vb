' Reads and updates control-effectiveness records of a company, each of which takes its display
' text from a DescripcionModificada row linked by idDescripcion. Every query method gets the
' database from LocalizadorAccesoDatos, runs parameterised SQL into an untyped DataSet and merges
' that DataSet's first table into TblEfectividadControl of a new DsEfectividadControl. The two
' update methods instead use the IDataBase the caller passes, so a caller can run both against the
' same database object. Each update method returns the row it was given, unchanged.
Imports System.Data.OleDb
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports System.Data

Namespace ConfiguracionElementoSGR
Public Class DaoEfectividadControl
    Implements IDaoEfectividadControl

    ''' <summary>
    ''' Consultar Efectividad Control por id
    ''' </summary>
    ''' <param name="idEfectividadControl"></param>
    ''' <returns></returns>
    Public Function ConsultarEfectividadControlPoridEfectividadControl(ByVal idEfectividadControl As Integer) As DsEfectividadControl Implements IDaoEfectividadControl.ConsultarEfectividadControlPoridEfectividadControl
        ' Each query call looks up its own database service, so queries never share a database
        ' object with the update methods.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The join requires the same idEmpresa on both tables, so the text is only taken from a
        ' description belonging to the same company as the control.
        Dim strSQL As String = "SELECT ec.*, dm.texto FROM EfectividadControl ec, DescripcionModificada dm WHERE idEfectividadControl = @idEfectividadControl AND ec.idDescripcion = dm.idDescripcion AND dm.idEmpresa = ec.idEmpresa "
        Dim ds As New DsEfectividadControl
        Dim dsTemp As New DataSet
        Dim args(0) As CmdParameter
        args(0) = New CmdParameter("@idEfectividadControl", idEfectividadControl)

        db.ExecuteQuery(dsTemp, strSQL, CommandType.Text, args)
        ' Merge matches columns by name, so dm.texto lands in the typed texto column; only
        ' Tables(0) of the result is copied.
        ds.TblEfectividadControl.Merge(dsTemp.Tables(0))
        Return ds

    End Function

    ''' <summary>
    ''' Consultar Efectividad Control por Id empresa
    ''' </summary>
    ''' <param name="idEmpresa"></param>
    ''' <returns></returns>
    Public Function ConsultarEfectividadControl(ByVal idEmpresa As Integer) As DsEfectividadControl Implements IDaoEfectividadControl.ConsultarEfectividadControl
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Rows come back with the highest valorEfectividad first, e.g. values 0.8, 0.5 and 0.2
        ' arrive in that order; the description is joined by idDescripcion alone.
        Dim strSQL As String = "SELECT    e.idEfectividadControl, d.texto, e.valorEfectividad, e.idDescripcion " & _
        "FROM  DescripcionModificada d, EfectividadControl e WHERE(e.idDescripcion = d.idDescripcion) AND e.idEmpresa = @idEmpresa ORDER BY e.valorEfectividad DESC"

        Dim ds As New DsEfectividadControl
        Dim dsTemp As New DataSet
        Dim args(0) As CmdParameter
        args(0) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(dsTemp, strSQL, CommandType.Text, args)
        ds.TblEfectividadControl.Merge(dsTemp.Tables(0))
        Return ds
    End Function


    ''' <summary>
    ''' Actualizar Efectividad Control
    ''' </summary>
    ''' <param name="fila"></param>
    ''' <returns></returns>
    Public Function ActualizarTextoEfectividadControl(ByVal fila As DsEfectividadControl.TblEfectividadControlRow, ByVal db As IDataBase) As Object Implements IDaoEfectividadControl.ActualizarTextoEfectividadControl
        ' The text lives in DescripcionModificada, so this changes the shared description row, and
        ' any other record pointing to the same idDescripcion shows the new text too; the
        ' EfectividadControl row itself is not touched.
        Dim strSQL As String = "UPDATE DescripcionModificada " & _
        "SET texto = @texto " & _
        "WHERE idDescripcion = @idDescripcion"

        Dim args(1) As CmdParameter
        args(0) = New CmdParameter("@idDescripcion", fila.idDescripcion)
        args(1) = New CmdParameter("@texto", fila.texto)

        ' Whatever ExecuteCommand reports is discarded; the method returns the row it received.
        db.ExecuteCommand(strSQL, CommandType.Text, args)

        Return fila
    End Function


    ''' <summary>
    ''' Actualizar Efectividad Control
    ''' </summary>
    ''' <param name="fila"></param>
    ''' <returns></returns>
    Public Function ActualizarValorEfectividadControl(ByVal fila As DsEfectividadControl.TblEfectividadControlRow, ByVal db As IDataBase) As Object Implements IDaoEfectividadControl.ActualizarValorEfectividadControl
        ' Only valorEfectividad changes here; the description text is saved separately by
        ' ActualizarTextoEfectividadControl.
        Dim strSQL As String = "UPDATE EfectividadControl " & _
        "SET valorEfectividad = @valorEfectividad " & _
        "WHERE idEfectividadControl = @idEfectividadControl"

        Dim args(1) As CmdParameter
        args(0) = New CmdParameter("@idEfectividadControl", fila.idEfectividadControl)
        args(1) = New CmdParameter("@valorEfectividad", fila.valorEfectividad)

        db.ExecuteCommand(strSQL, CommandType.Text, args)

        Return fila
    End Function


    ''' <summary>
    ''' METODO:             ConsultarEfectividadControlPorvalorEfectividadControlAndidEmpresa
    ''' DESCRIPCION:        Consulta la efectividad de control por el idEmpresa  y valor efectividad control
    ''' FECHA DE CREACION:  09 de Octubre de 2009
    ''' </summary>
    ''' <param name="idEmpresa">idEmpresa</param>
    ''' <param name="valor">valor</param>
    ''' <returns></returns>
    Public Function ConsultarEfectividadControlPorvalorEfectividadControlAndidEmpresa(ByVal idEmpresa As Integer, ByVal valor As Decimal) As DsEfectividadControl Implements IDaoEfectividadControl.ConsultarEfectividadControlPorvalorEfectividadControlAndidEmpresa

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Exact equality on a Decimal value within one company; no description is joined, so the
        ' texto column of the returned rows is not filled.
        Dim strSQL As String = "select ec.* from EfectividadControl ec " & _
                                "Where ec.idEmpresa = @idEmpresa and valorEfectividad = @valorEfectividad "

        Dim ds As New DsEfectividadControl
        Dim dsTemp As New DataSet
        Dim args(1) As CmdParameter
        args(0) = New CmdParameter("@idEmpresa", idEmpresa)
        args(1) = New CmdParameter("@valorEfectividad", valor)

        db.ExecuteQuery(dsTemp, strSQL, CommandType.Text, args)
        ds.TblEfectividadControl.Merge(dsTemp.Tables(0))
        Return ds

    End Function

    ''' <summary>
    ''' METODO:             ConsultarEfectividadControlPortextoEfectividadControlAndidEmpresa
    ''' DESCRIPCION:        Consulta la efectividad de control por el idEmpresa  y texto de la efectividad control
    ''' FECHA DE CREACION:  09 de Octubre de 2009
    ''' </summary>
    ''' <param name="idEmpresa">idEmpresa</param>
    ''' <param name="texto">texto</param>
    ''' <returns></returns>
    Public Function ConsultarEfectividadControlPortextoEfectividadControlAndidEmpresa(ByVal idEmpresa As Integer, ByVal texto As String) As DsEfectividadControl Implements IDaoEfectividadControl.ConsultarEfectividadControlPortextoEfectividadControlAndidEmpresa

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Matches the text exactly, as the database compares strings, within one company; dm.*
        ' also brings the description's own columns into the result.
        Dim strSQL As String = "SELECT ec.*, dm.* FROM  EfectividadControl ec, DescripcionModificada dm " & _
                                "Where ec.idEmpresa = @idEmpresa and ec.idDescripcion = dm.idDescripcion and dm.texto = @texto"

        Dim ds As New DsEfectividadControl
        Dim dsTemp As New DataSet
        Dim args(1) As CmdParameter
        args(0) = New CmdParameter("@idEmpresa", idEmpresa)
        args(1) = New CmdParameter("@texto", texto)

        db.ExecuteQuery(dsTemp, strSQL, CommandType.Text, args)
        ds.TblEfectividadControl.Merge(dsTemp.Tables(0))
        Return ds

    End Function

End Class
End Namespace
