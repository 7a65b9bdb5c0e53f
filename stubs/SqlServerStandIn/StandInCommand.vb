' Stand-in for SQL Server (which can't run here) over PostgreSQL: the command, its parameters, the data adapter and
' the provider factory. Each execution hands the rewritten text (SqlRewriter) and the parameters on to Npgsql.
Imports System.Collections
Imports Npgsql
Imports NpgsqlTypes

Namespace SqlServerStandIn

    ''' <summary>The provider, registered under the invariant name "SqlServerStandIn" in the app's config.</summary>
    Public NotInheritable Class SqlServerStandInFactory
        Inherits DbProviderFactory

        Public Shared ReadOnly Instance As New SqlServerStandInFactory()

        Public Overrides Function CreateConnection() As DbConnection
            Return New StandInConnection()
        End Function

        Public Overrides Function CreateCommand() As DbCommand
            Return New StandInCommand()
        End Function

        Public Overrides Function CreateParameter() As DbParameter
            Return New StandInParameter()
        End Function

        Public Overrides Function CreateDataAdapter() As DbDataAdapter
            Return New StandInDataAdapter()
        End Function

    End Class

    ''' <summary>Fills through the command's reader, so a DataSet gets SQL Server's names and types.</summary>
    Public Class StandInDataAdapter
        Inherits DbDataAdapter
    End Class

    Public Class StandInCommand
        Inherits DbCommand

        Private conn As StandInConnection
        Private ReadOnly params As New StandInParameterCollection()
        Private Const SavepointName As String = "standin_statement"

        Public Overrides Property CommandText As String
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return conn
            End Get
            Set(ByVal value As DbConnection)
                conn = DirectCast(value, StandInConnection)
            End Set
        End Property

        ' The connection's open transaction is the one used, whatever is set here.
        Protected Overrides Property DbTransaction As DbTransaction

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return params
            End Get
        End Property

        ''' <summary>
        ''' Cancel does nothing here, so a running statement keeps going; SqlCommand.Cancel asks the
        ''' server to stop the command that is executing.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' Prepare does nothing here, so each execution sends the statement afresh;
        ''' SqlCommand.Prepare prepares the statement on the server.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New StandInParameter()
        End Function

        ''' <summary>The Npgsql command for this one: the text rewritten, the parameters by lower-case name.</summary>
        Friend Function BuildInner() As NpgsqlCommand
            Dim names As New List(Of String)
            Dim inner As New NpgsqlCommand() With {.Connection = conn.Inner, .CommandTimeout = CommandTimeout}
            ' Every parameter is sent as input and nothing is copied back after execution, so
            ' Output, InputOutput and ReturnValue parameters keep their old values, unlike
            ' SqlClient, which fills them in; DbType and Size are never read, and the Npgsql type
            ' follows the value alone.
            For Each p As StandInParameter In params
                Dim name As String = p.ParameterName.Trim().TrimStart("@"c).ToLowerInvariant()
                If names.Contains(name) Then Continue For
                names.Add(name)
                Dim np As New NpgsqlParameter() With {.ParameterName = name}
                Dim value As Object = p.Value
                If value Is Nothing OrElse TypeOf value Is DBNull Then
                    np.Value = DBNull.Value
                ElseIf TypeOf value Is String OrElse TypeOf value Is Char Then
                    ' Text goes untyped, so the server reads it as the column's type, as SQL Server converts it.
                    np.NpgsqlDbType = NpgsqlDbType.Unknown
                    np.Value = value.ToString()
                ElseIf TypeOf value Is [Enum] Then
                    ' An enum goes as its number, as SqlClient sends it.
                    np.Value = Convert.ChangeType(value, [Enum].GetUnderlyingType(value.GetType()))
                Else
                    np.Value = value
                End If
                inner.Parameters.Add(np)
            Next
            If CommandType = CommandType.StoredProcedure Then
                inner.CommandText = SqlRewriter.ProcedureCall(CommandText, names, conn.IsProcedure(SqlRewriter.ProcedureName(CommandText)))
            Else
                inner.CommandText = SqlRewriter.Rewrite(CommandText, AddressOf conn.IdentityColumn)
            End If
            ' The connection's current transaction is attached whatever the command's Transaction
            ' holds; SqlClient throws when a command on a connection with a pending local
            ' transaction has none or another one set.
            If conn.CurrentTransaction IsNot Nothing Then inner.Transaction = conn.CurrentTransaction.Inner
            Return inner
        End Function

        ' Inside a transaction a failed statement undoes only itself and the transaction goes on, as in SQL Server.
        Private Function Begin() As NpgsqlTransaction
            Dim tx As StandInTransaction = conn.CurrentTransaction
            If tx Is Nothing Then Return Nothing
            tx.Inner.Save(SavepointName)
            Return tx.Inner
        End Function

        Private Shared Sub Undo(ByVal tx As NpgsqlTransaction)
            If tx IsNot Nothing AndAlso Not tx.IsCompleted Then tx.Rollback(SavepointName)
        End Sub

        Private Shared Sub Done(ByVal tx As NpgsqlTransaction)
            If tx IsNot Nothing AndAlso Not tx.IsCompleted AndAlso tx.Connection IsNot Nothing AndAlso tx.Connection.State = ConnectionState.Open Then tx.Release(SavepointName)
        End Sub

        Public Overrides Function ExecuteNonQuery() As Integer
            Using inner As NpgsqlCommand = BuildInner()
                Dim tx As NpgsqlTransaction = Begin()
                Try
                    Dim n As Integer = inner.ExecuteNonQuery()
                    Done(tx)
                    Return n
                Catch
                    Undo(tx)
                    Throw
                End Try
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using reader As DbDataReader = ExecuteDbDataReader(CommandBehavior.Default)
                Do
                    If reader.FieldCount > 0 Then
                        Return If(reader.Read(), reader.GetValue(0), Nothing)
                    End If
                Loop While reader.NextResult()
                Return Nothing
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Dim inner As NpgsqlCommand = BuildInner()
            Dim tx As NpgsqlTransaction = Begin()
            Try
                Dim reader As DbDataReader = inner.ExecuteReader(behavior And Not CommandBehavior.CloseConnection)
                Return New StandInDataReader(reader, ColumnNames.ForStatement(CommandText),
                                             Sub()
                                                 inner.Dispose()
                                                 Done(tx)
                                                 If (behavior And CommandBehavior.CloseConnection) <> 0 Then conn.Close()
                                             End Sub)
            Catch
                Undo(tx)
                inner.Dispose()
                Throw
            End Try
        End Function

    End Class

    Public Class StandInParameter
        Inherits DbParameter

        Public Overrides Property DbType As DbType = DbType.Object
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub

    End Class

    Public Class StandInParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly items As New List(Of StandInParameter)

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return items
            End Get
        End Property

        Public Overrides ReadOnly Property IsFixedSize As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property IsSynchronized As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides Function Add(ByVal value As Object) As Integer
            ' Neither a null value nor a parameter already held by another collection is rejected
            ' here; SqlParameterCollection throws ArgumentNullException and ArgumentException for
            ' these.
            items.Add(DirectCast(value, StandInParameter))
            Return items.Count - 1
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            items.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return items.Contains(TryCast(value, StandInParameter))
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            DirectCast(items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return items.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return items(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            ' A name that is not present gives IndexOf -1, so the list throws
            ' ArgumentOutOfRangeException; the same holds for RemoveAt and SetParameter by name.
            ' SqlParameterCollection throws IndexOutOfRangeException for a missing name.
            Return items(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return items.IndexOf(TryCast(value, StandInParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return items.FindIndex(Function(p) String.Equals(p.ParameterName.TrimStart("@"c), parameterName.TrimStart("@"c), StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            items.Insert(index, DirectCast(value, StandInParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            items.Remove(DirectCast(value, StandInParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            items(index) = DirectCast(value, StandInParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            items(IndexOf(parameterName)) = DirectCast(value, StandInParameter)
        End Sub

    End Class

End Namespace
