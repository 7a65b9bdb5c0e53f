Imports System.Collections.Generic
Imports System.Configuration
Imports System.Data.Common
Imports Com.Alvozo.AccesoDatos

''' <summary>
''' The IDataBase that LocalizadorAccesoDatos hands out under the name "DataBase" (one new instance
''' per lookup). It reads the connection string named "DataBase" from the application's config and
''' creates its connection through the ADO.NET provider named there (ProviderName, through
''' DbProviderFactories; System.Data.SqlClient when none is named).
''' The connection opens on the first statement. Without a transaction it is closed again after
''' each statement; after BeginTran it stays open, and every statement runs in that transaction,
''' until CommitTran, RollbackTran or Close. Each statement is logged through DatabaseLogger.
''' </summary>
Public Class DataBase
    Implements IDataBase

    Private Const NombreCadenaConexion As String = "DataBase"
    Private Const ProveedorPorDefecto As String = "System.Data.SqlClient"

    Private ReadOnly fabrica As DbProviderFactory
    Private ReadOnly cadenaConexion As String
    Private conexion As DbConnection
    Private transaccion As DbTransaction

    Public Sub New()
        Dim configuracion As ConnectionStringSettings = ConfigurationManager.ConnectionStrings(NombreCadenaConexion)
        If configuracion Is Nothing Then
            Throw New ConfigurationErrorsException("No hay una cadena de conexión llamada '" & NombreCadenaConexion & "' en la configuración.")
        End If
        Dim proveedor As String = configuracion.ProviderName
        If String.IsNullOrEmpty(proveedor) Then
            proveedor = ProveedorPorDefecto
        End If
        fabrica = DbProviderFactories.GetFactory(proveedor)
        cadenaConexion = configuracion.ConnectionString
    End Sub

    Public Sub ExecuteQuery(ByVal Results As DataSet, ByVal SQLTxt As String, ByVal CmdType As CommandType) Implements IDataBase.ExecuteQuery
        ExecuteQuery(Results, SQLTxt, CmdType, Nothing)
    End Sub

    ''' <summary>
    ''' Each result set of SQLTxt becomes a table of Results, named Table, Table1, Table2...
    ''' </summary>
    Public Sub ExecuteQuery(ByVal Results As DataSet, ByVal SQLTxt As String, ByVal CmdType As CommandType, ByVal ParamArray params() As CmdParameter) Implements IDataBase.ExecuteQuery
        Ejecutar(SQLTxt, CmdType, params, _
            Function(cmd As DbCommand)
                Dim adaptador As DbDataAdapter = fabrica.CreateDataAdapter()
                adaptador.SelectCommand = cmd
                Return adaptador.Fill(Results)
            End Function)
    End Sub

    Public Sub ExecuteCommand(ByVal SQLTxt As String, ByVal CmdType As CommandType) Implements IDataBase.ExecuteCommand
        ExecuteCommand(SQLTxt, CmdType, Nothing)
    End Sub

    Public Sub ExecuteCommand(ByVal SQLTxt As String, ByVal CmdType As CommandType, ByVal ParamArray params() As CmdParameter) Implements IDataBase.ExecuteCommand
        Ejecutar(SQLTxt, CmdType, params, Function(cmd As DbCommand) cmd.ExecuteNonQuery())
    End Sub

    ''' <summary>
    ''' The first column of the first row, or Nothing when there is no row.
    ''' </summary>
    Public Function ExecuteScalar(ByVal SQLTxt As String, ByVal CmdType As CommandType, ByVal ParamArray params() As CmdParameter) As Object Implements IDataBase.ExecuteScalar
        Return Ejecutar(SQLTxt, CmdType, params, Function(cmd As DbCommand) cmd.ExecuteScalar())
    End Function

    Public Function ExecuteScalar(ByVal SQLTxt As String, ByVal CmdType As CommandType) As Object Implements IDataBase.ExecuteScalar
        Return ExecuteScalar(SQLTxt, CmdType, Nothing)
    End Function

    ''' <summary>
    ''' The number of rows the statement affected.
    ''' </summary>
    Public Function ExecuteNonQuery(ByVal SQLText As String, ByVal CmdType As CommandType, ByVal ParamArray params() As CmdParameter) As Integer Implements IDataBase.ExecuteNonQuery
        Return CInt(Ejecutar(SQLText, CmdType, params, Function(cmd As DbCommand) cmd.ExecuteNonQuery()))
    End Function

    Public Sub BeginTran() Implements IDataBase.BeginTran
        Abrir()
        transaccion = conexion.BeginTransaction()
    End Sub

    Public Sub CommitTran() Implements IDataBase.CommitTran
        If transaccion IsNot Nothing Then
            transaccion.Commit()
            transaccion.Dispose()
            transaccion = Nothing
        End If
        Close()
    End Sub

    ''' <summary>
    ''' Undoes the open transaction, if any, and closes the connection. A transaction that the
    ''' server already ended (its Connection is Nothing) is only let go.
    ''' </summary>
    Public Sub RollbackTran() Implements IDataBase.RollbackTran
        If transaccion IsNot Nothing Then
            Try
                If transaccion.Connection IsNot Nothing Then
                    transaccion.Rollback()
                End If
            Finally
                transaccion.Dispose()
                transaccion = Nothing
            End Try
        End If
        Close()
    End Sub

    ''' <summary>
    ''' Closes the connection. A transaction still open is rolled back with it.
    ''' </summary>
    Public Sub Close() Implements IDataBase.Close
        If transaccion IsNot Nothing Then
            transaccion.Dispose()
            transaccion = Nothing
        End If
        If conexion IsNot Nothing Then
            conexion.Close()
            conexion.Dispose()
            conexion = Nothing
        End If
    End Sub

    Private Sub Abrir()
        If conexion Is Nothing Then
            conexion = fabrica.CreateConnection()
            conexion.ConnectionString = cadenaConexion
        End If
        If conexion.State <> ConnectionState.Open Then
            conexion.Open()
        End If
    End Sub

    ''' <summary>
    ''' Builds the command on the open connection (in the transaction, if one is open), runs it,
    ''' logs it, and closes the connection when no transaction is open.
    ''' </summary>
    Private Function Ejecutar(ByVal SQLTxt As String, ByVal CmdType As CommandType, ByVal params() As CmdParameter, _
                              ByVal accion As Func(Of DbCommand, Object)) As Object
        Dim parametros As New List(Of CmdParameter)
        If params IsNot Nothing Then
            For Each param As CmdParameter In params
                If param IsNot Nothing Then
                    ' Nothing goes to the database as NULL.
                    parametros.Add(New CmdParameter(param.Name.Trim(), If(param.Value Is Nothing, DBNull.Value, param.Value)))
                End If
            Next
        End If
        Dim tiempoInicial As Date = Date.Now
        Try
            Abrir()
            Using cmd As DbCommand = conexion.CreateCommand()
                cmd.CommandText = SQLTxt
                cmd.CommandType = CmdType
                cmd.Transaction = transaccion
                For Each param As CmdParameter In parametros
                    Dim parametro As DbParameter = cmd.CreateParameter()
                    parametro.ParameterName = param.Name
                    parametro.Value = param.Value
                    cmd.Parameters.Add(parametro)
                Next
                Return accion(cmd)
            End Using
        Finally
            DatabaseLogger.LogExecution(SQLTxt, parametros.ToArray(), tiempoInicial, Date.Now)
            If transaccion Is Nothing Then
                Close()
            End If
        End Try
    End Function

End Class
