' Stand-in for SQL Server (which can't run here) over PostgreSQL: the rows as SQL Server's client gives them.
' PostgreSQL folds unquoted names to lower case and counts in bigint; the program merges the rows into typed
' DataSets, which match names and types strictly. So names get their spelling back (the statement's own, else the
' typed DataSets' column names embedded at build time) and bigint results (COUNT, SUM of int) come back as Int32.
Imports System.Collections
Imports System.IO
Imports System.Reflection

Namespace SqlServerStandIn

    Friend NotInheritable Class ColumnNames

        Private Sub New()
        End Sub

        Private Shared ReadOnly Known As Dictionary(Of String, String) = LoadKnown()

        Private Shared Function LoadKnown() As Dictionary(Of String, String)
            Dim names As New Dictionary(Of String, String)
            Using s As Stream = Assembly.GetExecutingAssembly().GetManifestResourceStream("SqlServerStandIn.columns.txt")
                If s Is Nothing Then Return names
                Using r As New StreamReader(s)
                    Dim line As String = r.ReadLine()
                    While line IsNot Nothing
                        line = line.Trim()
                        ' The most used spelling comes first.
                        If line.Length > 0 AndAlso Not names.ContainsKey(line.ToLowerInvariant()) Then names.Add(line.ToLowerInvariant(), line)
                        line = r.ReadLine()
                    End While
                End Using
            End Using
            Return names
        End Function

        ''' <summary>
        ''' Lower-case name to spelling for one statement: the names of its outer select list first, then the
        ''' typed DataSets' names, then the other names of the statement.
        ''' </summary>
        Public Shared Function ForStatement(ByVal sql As String) As Func(Of String, String)
            Dim selectList As New Dictionary(Of String, String)
            Dim others As New Dictionary(Of String, String)
            Dim tokens As List(Of Token) = SqlRewriter.Tokenize(If(sql, ""))
            Dim depth As Integer = 0
            Dim inSelect As Boolean = False
            Dim seenSelect As Boolean = False
            For Each tk As Token In tokens
                If tk.IsSym("(") Then depth += 1
                If tk.IsSym(")") Then depth -= 1
                If depth = 0 AndAlso tk.IsWord("SELECT") AndAlso Not seenSelect Then
                    inSelect = True
                    seenSelect = True
                ElseIf depth = 0 AndAlso tk.IsWord("FROM") Then
                    inSelect = False
                End If
                If tk.Kind = TokenKind.Word OrElse tk.Kind = TokenKind.QuotedName Then
                    Dim target As Dictionary(Of String, String) = If(inSelect AndAlso depth = 0, selectList, others)
                    ' A later spelling (an alias after AS) wins within the select list.
                    target(tk.Text.ToLowerInvariant()) = tk.Text
                End If
            Next
            Return Function(name As String) As String
                       Dim key As String = name.ToLowerInvariant()
                       Dim spelled As String = Nothing
                       If selectList.TryGetValue(key, spelled) Then Return spelled
                       If Known.TryGetValue(key, spelled) Then Return spelled
                       If others.TryGetValue(key, spelled) Then Return spelled
                       Return name
                   End Function
        End Function

    End Class

    ''' <summary>A reader over Npgsql's that gives names and types as SQL Server's would.</summary>
    Public Class StandInDataReader
        Inherits DbDataReader

        Private ReadOnly inner As DbDataReader
        Private ReadOnly spell As Func(Of String, String)
        Private ReadOnly onClose As Action
        Private closed As Boolean

        Friend Sub New(ByVal inner As DbDataReader, ByVal spell As Func(Of String, String), ByVal onClose As Action)
            Me.inner = inner
            Me.spell = spell
            Me.onClose = onClose
        End Sub

        Private Shared Function IsBig(ByVal t As Type) As Boolean
            Return t Is GetType(Long)
        End Function

        Private Function Fix(ByVal value As Object) As Object
            ' Every bigint value is narrowed, not only COUNT or SUM of int. A real bigint column,
            ' which SqlDataReader gives as Int64, comes back here as Int32, and CInt throws
            ' OverflowException for a value outside Int32's range.
            If TypeOf value Is Long Then Return CInt(DirectCast(value, Long))
            Return value
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            ' For an unnamed expression such as SELECT COUNT(*) FROM t, PostgreSQL names the
            ' column count, and the select list maps count to COUNT, so this returns COUNT;
            ' SqlDataReader gives an empty name for such a column.
            Return spell(inner.GetName(ordinal))
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Dim t As Type = inner.GetFieldType(ordinal)
            Return If(IsBig(t), GetType(Integer), t)
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return Fix(inner.GetValue(ordinal))
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Dim n As Integer = inner.GetValues(values)
            For i As Integer = 0 To n - 1
                values(i) = Fix(values(i))
            Next
            Return n
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Dim schema As DataTable = inner.GetSchemaTable()
            If schema Is Nothing Then Return Nothing
            For Each row As DataRow In schema.Rows
                If schema.Columns.Contains("ColumnName") AndAlso Not row.IsNull("ColumnName") Then row("ColumnName") = spell(CStr(row("ColumnName")))
                If schema.Columns.Contains("DataType") AndAlso Not row.IsNull("DataType") AndAlso IsBig(CType(row("DataType"), Type)) Then row("DataType") = GetType(Integer)
            Next
            Return schema
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return CInt(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return inner.GetInt64(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return inner.GetOrdinal(name)
        End Function

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Return inner.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return inner.NextResult()
        End Function

        Public Overrides Sub Close()
            If closed Then Return
            closed = True
            inner.Close()
            If onClose IsNot Nothing Then onClose()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return inner.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return inner.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return closed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return inner.RecordsAffected
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return inner.Depth
            End Get
        End Property

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return inner.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            ' Gives PostgreSQL's type name, such as bigint or text, so for a bigint column it
            ' disagrees with GetFieldType's Int32; SqlDataReader names SQL Server types such as
            ' int or nvarchar.
            Return inner.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return inner.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return inner.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return inner.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return inner.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return inner.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return inner.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return inner.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return inner.GetDouble(ordinal)
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return inner.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return inner.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return inner.GetInt16(ordinal)
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return inner.GetString(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me, False)
        End Function

    End Class

End Namespace
