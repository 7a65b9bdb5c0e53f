' Stand-in for SQL Server (which can't run here) over PostgreSQL: rewrites, per statement, only what PostgreSQL
' won't take of the program's T-SQL. What a function or operator can do instead is in compat.sql.
Imports System.Globalization
Imports System.Text

Namespace SqlServerStandIn

    Friend Enum TokenKind
        Space
        Comment
        Str
        QuotedName
        Num
        Word
        Param
        Var
        Sym
    End Enum

    Friend Class Token
        Public Kind As TokenKind
        Public Text As String
        Public Sub New(ByVal kind As TokenKind, ByVal text As String)
            Me.Kind = kind
            Me.Text = text
        End Sub
        Public Function IsWord(ByVal ParamArray words() As String) As Boolean
            If Kind <> TokenKind.Word Then Return False
            For Each w As String In words
                If String.Equals(Text, w, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function
        Public Function IsSym(ByVal s As String) As Boolean
            Return Kind = TokenKind.Sym AndAlso Text = s
        End Function
    End Class

    ''' <summary>T-SQL text to PostgreSQL text, statement by statement, leaving all else as written.</summary>
    Public NotInheritable Class SqlRewriter

        Private Sub New()
        End Sub

        ' T-SQL type names PostgreSQL does not know, in CONVERT and CAST.
        Private Shared ReadOnly TypeNames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"datetime", "timestamp"}, {"smalldatetime", "timestamp"}, {"bit", "boolean"},
            {"nvarchar", "varchar"}, {"nchar", "char"}, {"ntext", "text"}, {"money", "numeric"}, {"tinyint", "smallint"}}

        ' CONVERT styles for dates (the only one the program uses: 113, dd mon yyyy hh:mi:ss:mmm).
        Private Shared ReadOnly DateStyles As New Dictionary(Of String, String) From {{"113", "DD Mon YYYY HH24:MI:SS:MS"}}

        ''' <summary>
        ''' Rewrites one command text. identityColumn gives a table's identity column (or Nothing), for the
        ''' INSERT ...; SELECT SCOPE_IDENTITY() batches.
        ''' </summary>
        Public Shared Function Rewrite(ByVal sql As String, ByVal identityColumn As Func(Of String, String)) As String
            Dim t As List(Of Token) = Tokenize(sql)
            Dim i As Integer = 0
            While i < t.Count
                Dim tk As Token = t(i)
                Select Case tk.Kind
                    Case TokenKind.QuotedName
                        ' [name] and "name": plain names, folded like every other name of the schema.
                        t(i) = New Token(TokenKind.Word, tk.Text)
                    Case TokenKind.Param
                        ' SQL Server matches parameter names whatever their case.
                        tk.Text = tk.Text.ToLowerInvariant()
                    Case TokenKind.Word
                        If tk.IsWord("dbo") AndAlso NextSig(t, i) < t.Count AndAlso t(NextSig(t, i)).IsSym(".") Then
                            ' dbo.X is X: everything lives in PostgreSQL's default schema.
                            t.RemoveRange(i, NextSig(t, i) - i + 1)
                            Continue While
                        ElseIf tk.IsWord("LIKE") Then
                            ' LIKE ignores case under SQL Server's usual collation.
                            tk.Text = "ILIKE"
                        End If
                End Select
                i += 1
            End While
            i = 0
            While i < t.Count
                If t(i).IsWord("DELETE") Then
                    FixDelete(t, i)
                ElseIf t(i).IsWord("SELECT") Then
                    FixTop(t, i)
                ElseIf t(i).IsWord("CONVERT") AndAlso NextSig(t, i) < t.Count AndAlso t(NextSig(t, i)).IsSym("(") Then
                    FixConvert(t, i)
                ElseIf t(i).IsWord("CAST") AndAlso NextSig(t, i) < t.Count AndAlso t(NextSig(t, i)).IsSym("(") Then
                    FixCastType(t, NextSig(t, i))
                End If
                i += 1
            End While
            FixIdentity(t, identityColumn)
            FixUnionOrder(t)
            Return Join(t)
        End Function

        ''' <summary>A CommandType.StoredProcedure call: the PostgreSQL function (or procedure) of that name, arguments by name.</summary>
        Public Shared Function ProcedureCall(ByVal name As String, ByVal parameterNames As IList(Of String), ByVal isProcedure As Boolean) As String
            Dim args As New List(Of String)
            For Each p As String In parameterNames
                args.Add(p & " => @" & p)
            Next
            Dim target As String = ProcedureName(name) & "(" & String.Join(", ", args) & ")"
            Return If(isProcedure, "CALL " & target, "SELECT * FROM " & target)
        End Function

        ''' <summary>The procedure's name without brackets and dbo.</summary>
        Public Shared Function ProcedureName(ByVal name As String) As String
            Dim n As String = name.Trim().Replace("[", "").Replace("]", "")
            If n.StartsWith("dbo.", StringComparison.OrdinalIgnoreCase) Then n = n.Substring(4)
            Return n
        End Function

        ' DELETE t WHERE ...            -> DELETE FROM t WHERE ...
        ' DELETE t FROM t JOIN u ON c WHERE w -> DELETE FROM t USING u WHERE (c) AND (w)
        Private Shared Sub FixDelete(ByVal t As List(Of Token), ByVal i As Integer)
            Dim j As Integer = NextSig(t, i)
            If j >= t.Count OrElse t(j).Kind <> TokenKind.Word OrElse t(j).IsWord("FROM") Then Return
            Dim k As Integer = NextSig(t, j)
            If k >= t.Count OrElse Not t(k).IsWord("FROM") Then
                t.Insert(j, New Token(TokenKind.Word, "FROM "))
                Return
            End If
            ' The joined form: split what follows FROM into the first table, the joined tables with their
            ' conditions, and the WHERE clause.
            Dim stmtEnd As Integer = EndOfScope(t, k + 1)
            Dim first As New List(Of Token), joined As New List(Of String), conds As New List(Of String)
            Dim whereText As String = Nothing
            Dim part As List(Of Token) = first
            Dim cur As New List(Of Token)
            Dim depth As Integer = 0
            Dim inOn As Boolean = False
            For p As Integer = k + 1 To stmtEnd - 1
                Dim tk As Token = t(p)
                If tk.IsSym("(") Then depth += 1
                If tk.IsSym(")") Then depth -= 1
                If depth = 0 AndAlso tk.IsWord("INNER", "JOIN", "ON", "WHERE") Then
                    Dim text As String = Join(cur).Trim()
                    If text.Length > 0 Then
                        If part Is first Then
                            first.AddRange(cur)
                            part = Nothing
                        ElseIf inOn Then
                            conds.Add("(" & text & ")")
                        Else
                            joined.Add(text)
                        End If
                    End If
                    cur = New List(Of Token)
                    inOn = tk.IsWord("ON")
                    If tk.IsWord("WHERE") Then
                        whereText = Join(t.GetRange(p + 1, stmtEnd - p - 1)).Trim()
                        Exit For
                    End If
                    Continue For
                End If
                cur.Add(tk)
            Next
            If whereText Is Nothing AndAlso cur.Count > 0 Then
                If inOn Then
                    conds.Add("(" & Join(cur).Trim() & ")")
                ElseIf part Is first Then
                    first.AddRange(cur)
                End If
            End If
            If whereText IsNot Nothing Then conds.Add("(" & whereText & ")")
            Dim sb As New StringBuilder("FROM ")
            sb.Append(Join(first).Trim())
            If joined.Count > 0 Then sb.Append(" USING ").Append(String.Join(", ", joined))
            If conds.Count > 0 Then sb.Append(" WHERE ").Append(String.Join(" AND ", conds))
            sb.Append(" ")
            t.RemoveRange(j, stmtEnd - j)
            t.Insert(j, New Token(TokenKind.Word, sb.ToString()))
        End Sub

        ' SELECT [DISTINCT] TOP n ... -> SELECT [DISTINCT] ... LIMIT n, at the end of that query.
        Private Shared Sub FixTop(ByVal t As List(Of Token), ByVal i As Integer)
            Dim j As Integer = NextSig(t, i)
            If j < t.Count AndAlso t(j).IsWord("DISTINCT", "ALL") Then j = NextSig(t, j)
            If j >= t.Count OrElse Not t(j).IsWord("TOP") Then Return
            Dim n As Integer = NextSig(t, j)
            Dim last As Integer = n
            If n < t.Count AndAlso t(n).IsSym("(") Then
                n = NextSig(t, n)
                last = NextSig(t, n)
            End If
            If n >= t.Count OrElse t(n).Kind <> TokenKind.Num Then Return
            Dim count As String = t(n).Text
            t.RemoveRange(j, last - j + 1)
            Dim e As Integer = EndOfScope(t, j)
            t.Insert(e, New Token(TokenKind.Word, " LIMIT " & count & " "))
        End Sub

        ' CONVERT(type, x) -> CAST(x AS type); CONVERT(type, date, style) -> CAST(to_char(date, format) AS type).
        Private Shared Sub FixConvert(ByVal t As List(Of Token), ByVal i As Integer)
            Dim open As Integer = NextSig(t, i)
            Dim close As Integer = MatchingClose(t, open)
            If close < 0 Then Return
            Dim args As List(Of List(Of Token)) = SplitArgs(t, open, close)
            If args.Count < 2 Then Return
            Dim typeText As String = MapType(Join(args(0)).Trim())
            Dim expr As String = Join(args(1)).Trim()
            Dim style As String = If(args.Count > 2, Join(args(2)).Trim(), Nothing)
            If style IsNot Nothing AndAlso DateStyles.ContainsKey(style) Then
                expr = "to_char(" & expr & ", '" & DateStyles(style) & "')"
            End If
            Dim repl As List(Of Token) = Tokenize("CAST(" & expr & " AS " & typeText & ")")
            t.RemoveRange(i, close - i + 1)
            t.InsertRange(i, repl)
        End Sub

        ' CAST(x AS type): the T-SQL type names PostgreSQL lacks.
        Private Shared Sub FixCastType(ByVal t As List(Of Token), ByVal open As Integer)
            Dim close As Integer = MatchingClose(t, open)
            If close < 0 Then Return
            Dim depth As Integer = 0
            For p As Integer = open + 1 To close - 1
                If t(p).IsSym("(") Then depth += 1
                If t(p).IsSym(")") Then depth -= 1
                If depth = 0 AndAlso t(p).IsWord("AS") Then
                    Dim q As Integer = NextSig(t, p)
                    If q < close AndAlso t(q).Kind = TokenKind.Word AndAlso TypeNames.ContainsKey(t(q).Text) Then
                        t(q) = New Token(TokenKind.Word, TypeNames(t(q).Text))
                    End If
                End If
            Next
        End Sub

        Private Shared Function MapType(ByVal typeText As String) As String
            Dim name As String = typeText
            Dim rest As String = ""
            Dim paren As Integer = typeText.IndexOf("("c)
            If paren >= 0 Then
                name = typeText.Substring(0, paren).Trim()
                rest = typeText.Substring(paren)
            End If
            If TypeNames.ContainsKey(name) Then name = TypeNames(name)
            Return name & rest
        End Function

        ' INSERT ...; SELECT SCOPE_IDENTITY() (or @@IDENTITY), with or without the ';'
        ' -> INSERT ... RETURNING <the table's identity column>.
        Private Shared Sub FixIdentity(ByVal t As List(Of Token), ByVal identityColumn As Func(Of String, String))
            Dim depth As Integer = 0
            Dim insertAt As Integer = -1
            Dim i As Integer = 0
            While i < t.Count
                Dim tk As Token = t(i)
                If tk.IsSym("(") Then depth += 1
                If tk.IsSym(")") Then depth -= 1
                If depth = 0 AndAlso tk.IsWord("INSERT") Then insertAt = i
                If depth = 0 AndAlso tk.IsWord("SELECT") Then
                    Dim j As Integer = NextSig(t, i)
                    Dim last As Integer = -1
                    If j < t.Count AndAlso t(j).Kind = TokenKind.Var AndAlso t(j).Text.Equals("@@IDENTITY", StringComparison.OrdinalIgnoreCase) Then
                        last = j
                    ElseIf j < t.Count AndAlso t(j).IsWord("SCOPE_IDENTITY") Then
                        Dim o As Integer = NextSig(t, j)
                        If o < t.Count AndAlso t(o).IsSym("(") Then last = MatchingClose(t, o)
                    End If
                    If last >= 0 AndAlso insertAt >= 0 Then
                        Dim aliasText As String = ""
                        Dim a As Integer = NextSig(t, last)
                        If a < t.Count AndAlso t(a).IsWord("AS") AndAlso NextSig(t, a) < t.Count Then
                            last = NextSig(t, a)
                            aliasText = " AS " & t(last).Text
                        End If
                        Dim start As Integer = i
                        Dim prev As Integer = PrevSig(t, i)
                        If prev > insertAt AndAlso t(prev).IsSym(";") Then start = prev
                        Dim column As String = Nothing
                        Dim table As String = InsertTable(t, insertAt)
                        If table IsNot Nothing AndAlso identityColumn IsNot Nothing Then column = identityColumn(table)
                        t.RemoveRange(start, last - start + 1)
                        t.Insert(start, New Token(TokenKind.Word, " RETURNING " & If(column, "NULL") & aliasText))
                        insertAt = -1
                        i = start + 1
                        Continue While
                    End If
                End If
                If tk.IsWord("SCOPE_IDENTITY") Then tk.Text = "lastval"
                i += 1
            End While
        End Sub

        ' ... UNION ... ORDER BY a.col -> ORDER BY col: the ORDER BY of a UNION names the output columns.
        Private Shared Sub FixUnionOrder(ByVal t As List(Of Token))
            Dim depth As Integer = 0
            Dim union As Integer = -1
            Dim order As Integer = -1
            For p As Integer = 0 To t.Count - 1
                If t(p).IsSym("(") Then depth += 1
                If t(p).IsSym(")") Then depth -= 1
                If depth = 0 AndAlso t(p).IsWord("UNION") Then union = p
                If depth = 0 AndAlso union >= 0 AndAlso t(p).IsWord("ORDER") Then order = p
            Next
            If order < 0 Then Return
            Dim e As Integer = EndOfScope(t, order)
            For p As Integer = e - 1 To order + 1 Step -1
                If p + 2 < e AndAlso t(p).Kind = TokenKind.Word AndAlso t(p + 1).IsSym(".") AndAlso t(p + 2).Kind = TokenKind.Word Then
                    t.RemoveRange(p, 2)
                End If
            Next
        End Sub

        Private Shared Function InsertTable(ByVal t As List(Of Token), ByVal insertAt As Integer) As String
            Dim j As Integer = NextSig(t, insertAt)
            If j < t.Count AndAlso t(j).IsWord("INTO") Then j = NextSig(t, j)
            If j < t.Count AndAlso t(j).Kind = TokenKind.Word Then Return t(j).Text
            Return Nothing
        End Function

        ' Where the query that starts at i ends: a ')' closing its parenthesis, a ';', or the end.
        Private Shared Function EndOfScope(ByVal t As List(Of Token), ByVal i As Integer) As Integer
            Dim depth As Integer = 0
            For p As Integer = i To t.Count - 1
                If t(p).IsSym("(") Then depth += 1
                If t(p).IsSym(")") Then
                    If depth = 0 Then Return p
                    depth -= 1
                End If
                If depth = 0 AndAlso t(p).IsSym(";") Then Return p
            Next
            Return t.Count
        End Function

        Private Shared Function MatchingClose(ByVal t As List(Of Token), ByVal open As Integer) As Integer
            Dim depth As Integer = 0
            For p As Integer = open To t.Count - 1
                If t(p).IsSym("(") Then depth += 1
                If t(p).IsSym(")") Then
                    depth -= 1
                    If depth = 0 Then Return p
                End If
            Next
            Return -1
        End Function

        Private Shared Function SplitArgs(ByVal t As List(Of Token), ByVal open As Integer, ByVal close As Integer) As List(Of List(Of Token))
            Dim args As New List(Of List(Of Token))
            Dim cur As New List(Of Token)
            Dim depth As Integer = 0
            For p As Integer = open + 1 To close - 1
                If t(p).IsSym("(") Then depth += 1
                If t(p).IsSym(")") Then depth -= 1
                If depth = 0 AndAlso t(p).IsSym(",") Then
                    args.Add(cur)
                    cur = New List(Of Token)
                Else
                    cur.Add(t(p))
                End If
            Next
            args.Add(cur)
            Return args
        End Function

        Friend Shared Function NextSig(ByVal t As List(Of Token), ByVal i As Integer) As Integer
            Dim p As Integer = i + 1
            While p < t.Count AndAlso (t(p).Kind = TokenKind.Space OrElse t(p).Kind = TokenKind.Comment)
                p += 1
            End While
            Return p
        End Function

        Private Shared Function PrevSig(ByVal t As List(Of Token), ByVal i As Integer) As Integer
            Dim p As Integer = i - 1
            While p >= 0 AndAlso (t(p).Kind = TokenKind.Space OrElse t(p).Kind = TokenKind.Comment)
                p -= 1
            End While
            Return p
        End Function

        ''' <summary>The tokens back to text. A number glued to a word (1AND) gets the space PostgreSQL needs.</summary>
        Friend Shared Function Join(ByVal t As IEnumerable(Of Token)) As String
            Dim sb As New StringBuilder()
            Dim prev As Token = Nothing
            For Each tk As Token In t
                If prev IsNot Nothing AndAlso prev.Kind = TokenKind.Num AndAlso tk.Kind = TokenKind.Word Then sb.Append(" "c)
                sb.Append(tk.Text)
                prev = tk
            Next
            Return sb.ToString()
        End Function

        Friend Shared Function Tokenize(ByVal s As String) As List(Of Token)
            Dim t As New List(Of Token)
            Dim i As Integer = 0
            While i < s.Length
                Dim c As Char = s(i)
                Dim st As Integer = i
                If Char.IsWhiteSpace(c) Then
                    While i < s.Length AndAlso Char.IsWhiteSpace(s(i))
                        i += 1
                    End While
                    t.Add(New Token(TokenKind.Space, s.Substring(st, i - st)))
                ElseIf c = "-"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "-"c Then
                    While i < s.Length AndAlso s(i) <> ControlChars.Lf
                        i += 1
                    End While
                    t.Add(New Token(TokenKind.Comment, s.Substring(st, i - st)))
                ElseIf c = "/"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "*"c Then
                    Dim e As Integer = s.IndexOf("*/", i + 2, StringComparison.Ordinal)
                    i = If(e < 0, s.Length, e + 2)
                    t.Add(New Token(TokenKind.Comment, s.Substring(st, i - st)))
                ElseIf c = "'"c Then
                    i += 1
                    While i < s.Length
                        If s(i) = "'"c Then
                            If i + 1 < s.Length AndAlso s(i + 1) = "'"c Then
                                i += 2
                                Continue While
                            End If
                            i += 1
                            Exit While
                        End If
                        i += 1
                    End While
                    t.Add(New Token(TokenKind.Str, s.Substring(st, i - st)))
                ElseIf c = "["c OrElse c = """"c Then
                    Dim e As Integer = s.IndexOf(If(c = "["c, "]"c, """"c), i + 1)
                    If e < 0 Then e = s.Length - 1
                    t.Add(New Token(TokenKind.QuotedName, s.Substring(i + 1, e - i - 1)))
                    i = e + 1
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < s.Length AndAlso Char.IsDigit(s(i + 1)) AndAlso Not PrevIsName(t)) Then
                    While i < s.Length AndAlso (Char.IsDigit(s(i)) OrElse s(i) = "."c)
                        i += 1
                    End While
                    t.Add(New Token(TokenKind.Num, s.Substring(st, i - st)))
                ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                    While i < s.Length AndAlso (Char.IsLetterOrDigit(s(i)) OrElse s(i) = "_"c OrElse s(i) = "#"c OrElse s(i) = "$"c)
                        i += 1
                    End While
                    t.Add(New Token(TokenKind.Word, s.Substring(st, i - st)))
                ElseIf c = "@"c Then
                    i += 1
                    Dim kind As TokenKind = TokenKind.Param
                    If i < s.Length AndAlso s(i) = "@"c Then
                        kind = TokenKind.Var
                        i += 1
                    End If
                    While i < s.Length AndAlso (Char.IsLetterOrDigit(s(i)) OrElse s(i) = "_"c)
                        i += 1
                    End While
                    t.Add(New Token(kind, s.Substring(st, i - st)))
                Else
                    Dim two As String = If(i + 1 < s.Length, s.Substring(i, 2), "")
                    If two = "<>" OrElse two = "<=" OrElse two = ">=" OrElse two = "!=" OrElse two = "||" OrElse two = "::" OrElse two = "=>" Then
                        i += 2
                    Else
                        i += 1
                    End If
                    t.Add(New Token(TokenKind.Sym, s.Substring(st, i - st)))
                End If
            End While
            Return t
        End Function

        Private Shared Function PrevIsName(ByVal t As List(Of Token)) As Boolean
            Return t.Count > 0 AndAlso (t(t.Count - 1).Kind = TokenKind.Word OrElse t(t.Count - 1).Kind = TokenKind.QuotedName)
        End Function

    End Class

End Namespace
