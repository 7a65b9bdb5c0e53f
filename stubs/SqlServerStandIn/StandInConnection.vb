' Stand-in for SQL Server (which can't run here) over PostgreSQL: the connection and transaction, handing on to
' Npgsql's. The connection string is Npgsql's (Host=...;Database=...;Username=...;Password=...).
Imports System.Collections.Concurrent
Imports Npgsql

Namespace SqlServerStandIn

    Public Class StandInConnection
        Inherits DbConnection

        Friend ReadOnly Inner As New NpgsqlConnection()
        Friend CurrentTransaction As StandInTransaction

        ' Per database: a table's identity column (for the SCOPE_IDENTITY batches), and whether a name is a procedure.
        Private Shared ReadOnly IdentityColumns As New ConcurrentDictionary(Of String, String)
        Private Shared ReadOnly Procedures As New ConcurrentDictionary(Of String, Boolean)

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return Inner.ConnectionString
            End Get
            Set(ByVal value As String)
                Inner.ConnectionString = value
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return Inner.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Inner.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' Gives the PostgreSQL server's version string, not a SQL Server version, so code
                ' that compares it with SQL Server version numbers sees PostgreSQL's numbering.
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub Open()
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            CurrentTransaction = Nothing
            Inner.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Inner.ChangeDatabase(databaseName)
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            CurrentTransaction = New StandInTransaction(Me, Inner.BeginTransaction(isolationLevel))
            Return CurrentTransaction
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New StandInCommand() With {.Connection = Me}
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>The identity (or serial) column of a table, Nothing when it has none.</summary>
        Friend Function IdentityColumn(ByVal table As String) As String
            Return IdentityColumns.GetOrAdd(Inner.ConnectionString & "|" & table.ToLowerInvariant(),
                Function(k) CatalogScalar("SELECT a.attname::text FROM pg_attribute a WHERE a.attrelid = to_regclass(@t) AND a.attnum > 0 " &
                                          "AND NOT a.attisdropped AND (a.attidentity <> '' OR pg_get_serial_sequence(@t, a.attname) IS NOT NULL) " &
                                          "ORDER BY a.attnum LIMIT 1", table))
        End Function

        ''' <summary>Whether a stored procedure name is a PostgreSQL procedure (CALL) rather than a function.</summary>
        Friend Function IsProcedure(ByVal name As String) As Boolean
            Return Procedures.GetOrAdd(Inner.ConnectionString & "|" & name.ToLowerInvariant(),
                Function(k) CatalogScalar("SELECT 1 FROM pg_proc WHERE proname = lower(@t) AND prokind = 'p' LIMIT 1", name) IsNot Nothing)
        End Function

        Private Function CatalogScalar(ByVal sql As String, ByVal name As String) As String
            Using cmd As New NpgsqlCommand(sql, Inner)
                cmd.Parameters.AddWithValue("t", name)
                Dim value As Object = cmd.ExecuteScalar()
                Return If(value Is Nothing OrElse TypeOf value Is DBNull, Nothing, value.ToString())
            End Using
        End Function

    End Class

    Public Class StandInTransaction
        Inherits DbTransaction

        Private ReadOnly owner As StandInConnection
        Friend ReadOnly Inner As NpgsqlTransaction

        Friend Sub New(ByVal owner As StandInConnection, ByVal inner As NpgsqlTransaction)
            Me.owner = owner
            Me.Inner = inner
        End Sub

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return owner
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return Inner.IsolationLevel
            End Get
        End Property

        Public Overrides Sub Commit()
            Inner.Commit()
            If owner.CurrentTransaction Is Me Then owner.CurrentTransaction = Nothing
        End Sub

        Public Overrides Sub Rollback()
            Inner.Rollback()
            If owner.CurrentTransaction Is Me Then owner.CurrentTransaction = Nothing
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                Inner.Dispose()
                If owner.CurrentTransaction Is Me Then owner.CurrentTransaction = Nothing
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
