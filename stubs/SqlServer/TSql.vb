' Stand-in for SQL Server: T-SQL into SQLite. Only what this project sends is rewritten; a statement that SQLite
' still does not understand fails with SQLite's message, which reaches the client as a SqlException.
'
' How to add a rewrite:
'  - a T-SQL function: add an entry to Functions below (name -> the SQLite text built from the argument texts);
'  - another pattern: write a Sub over the statement's tokens (List(Of Token); Token.Is("WORD") matches words,
'    Before holds the white space in front) and add it to Rewrites; they run in their order on each statement;
'  - a statement that is not a query (SET options, transactions, USE, EXEC, PRINT, CREATE PROCEDURE, IF/BEGIN/END)
'    is run by Session.Statement, which looks at its first words; the statement splitting is Split below;
'  - a system procedure (sp_...) is answered in Session.CallProcedure, before the database's own procedures;
'  - a global variable @@NAME becomes the parameter @__NAME: give it a value in Session.Globals.

Friend Enum TokenKind
    Word        ' keyword or plain identifier
    Name        ' [quoted] or "quoted" identifier
    Text        ' 'string literal'
    Number
    Variable    ' @name or @@name
    Symbol
End Enum

Friend Class Token
    Public Kind As TokenKind
    Public Text As String
    Public Before As String = ""    ' white space (and comments, as a blank) in front of it

    Public Function [Is](ParamArray words As String()) As Boolean
        Return (Kind = TokenKind.Word OrElse Kind = TokenKind.Symbol) AndAlso words.Any(Function(w) String.Equals(w, Text, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>The identifier without its brackets or quotes.</summary>
    Public ReadOnly Property Identifier As String
        Get
            If Kind = TokenKind.Name Then Return Text.Substring(1, Text.Length - 2).Replace("]]", "]").Replace("""""", """")
            Return Text
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return Before & Text
    End Function
End Class

''' <summary>The collation DATETIME (bound on each database connection): datetime texts in SQL Server's order, where a
''' date alone is its midnight ('1996-06-20' = '1996-06-20 00:00:00', the form a DateTime parameter is bound in).</summary>
Friend Class DateTimeCollation
    Inherits SQLiteFunction

    Public Overrides Function Compare(param1 As String, param2 As String) As Integer
        Return String.CompareOrdinal(Full(param1), Full(param2))
    End Function

    Private Shared Function Full(value As String) As String
        Const Midnight = "0000-00-00 00:00:00.000"
        Return If(value.Length = 10 OrElse value.Length = 19, value & Midnight.Substring(value.Length), value)
    End Function
End Class

Friend Module TSql
    ''' <summary>T-SQL functions with their SQLite form, built from the arguments' texts.</summary>
    Public ReadOnly Functions As New Dictionary(Of String, Func(Of List(Of String), String))(StringComparer.OrdinalIgnoreCase) From {
        {"GETDATE", Function(a) "datetime('now','localtime')"},
        {"SCOPE_IDENTITY", Function(a) "last_insert_rowid()"},
        {"ISNULL", Function(a) "ifnull(" & String.Join(",", a) & ")"},
        {"LEN", Function(a) "length(rtrim(" & a(0) & "))"},
        {"YEAR", Function(a) "CAST(strftime('%Y'," & a(0) & ") AS INTEGER)"},
        {"MONTH", Function(a) "CAST(strftime('%m'," & a(0) & ") AS INTEGER)"},
        {"DAY", Function(a) "CAST(strftime('%d'," & a(0) & ") AS INTEGER)"},
        {"DATENAME", Function(a) DatePart(a, False)},
        {"DATEPART", Function(a) DatePart(a, True)}
    }

    Private Function DatePart(a As List(Of String), asNumber As Boolean) As String
        Dim format As String
        Select Case a(0).Trim().ToLowerInvariant()
            Case "yy", "yyyy", "year" : format = "%Y"
            Case "mm", "m", "month" : format = "%m"
            Case "dd", "d", "day" : format = "%d"
            Case "hh", "hour" : format = "%H"
            Case "mi", "n", "minute" : format = "%M"
            Case Else : Throw New NotSupportedException("Date part " & a(0) & " is not supported by this stand-in.")
        End Select
        Dim text = "strftime('" & format & "'," & a(1) & ")"
        Return If(asNumber, "CAST(" & text & " AS INTEGER)", text)
    End Function

    ''' <summary>The rewrites, in their order (see the note at the top).</summary>
    Private ReadOnly Rewrites As New List(Of Action(Of List(Of Token))) From {
        AddressOf NationalStrings, AddressOf SchemaPrefixes, AddressOf EntityFramework.Rewrite, AddressOf TableHints,
        AddressOf Session.BrokerRewrite, AddressOf Top,
        AddressOf Identity, AddressOf DateTimeColumns, AddressOf MaxLengths, AddressOf GlobalVariables, AddressOf FunctionCalls, AddressOf Concatenation,
        AddressOf ChangeTracking.Rewrite
    }

    ''' <summary>One statement's tokens as SQLite text.</summary>
    Public Function Rewrite(statement As List(Of Token)) As String
        Dim tokens = statement.Select(Function(t) New Token With {.Kind = t.Kind, .Text = t.Text, .Before = t.Before}).ToList()
        For Each r In Rewrites
            r(tokens)
        Next
        Return Join(tokens)
    End Function

    Public Function Join(tokens As IEnumerable(Of Token)) As String
        Return String.Concat(tokens.Select(Function(t) t.ToString())).Trim()
    End Function

    ' N'text' -> 'text'
    Private Sub NationalStrings(tokens As List(Of Token))
        For Each t In tokens
            If t.Kind = TokenKind.Text AndAlso (t.Text.StartsWith("N") OrElse t.Text.StartsWith("n")) Then t.Text = t.Text.Substring(1)
        Next
    End Sub

    ' [Northwind].[dbo].[Orders], Northwind..Orders, dbo.Orders -> Orders (each database is its own SQLite file)
    Private Sub SchemaPrefixes(tokens As List(Of Token))
        For i = tokens.Count - 2 To 0 Step -1
            If i >= tokens.Count - 1 Then Continue For
            Dim t = tokens(i)
            If (t.Kind = TokenKind.Word OrElse t.Kind = TokenKind.Name) AndAlso t.Identifier.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso tokens(i + 1).Is(".") Then
                Dim start = i
                If i >= 2 AndAlso tokens(i - 1).Is(".") AndAlso (tokens(i - 2).Kind = TokenKind.Word OrElse tokens(i - 2).Kind = TokenKind.Name) Then start = i - 2
                tokens(i + 2).Before = tokens(start).Before
                tokens.RemoveRange(start, i + 2 - start)
            ElseIf t.Is(".") AndAlso tokens(i + 1).Is(".") AndAlso i >= 1 Then
                tokens(i + 2).Before = tokens(i - 1).Before
                tokens.RemoveRange(i - 1, 3)
            End If
        Next
    End Sub

    ' WITH (NOLOCK) and other table hints: dropped
    Private Sub TableHints(tokens As List(Of Token))
        For i = tokens.Count - 3 To 0 Step -1
            If tokens(i).Is("WITH") AndAlso tokens(i + 1).Is("(") AndAlso tokens(i + 2).Is("NOLOCK", "READUNCOMMITTED", "ROWLOCK", "UPDLOCK", "HOLDLOCK", "TABLOCK") Then
                tokens.RemoveRange(i, Close(tokens, i + 1) - i + 1)
            End If
        Next
    End Sub

    ' SELECT TOP (n) ... -> SELECT ... LIMIT n, at the end of the query's own parentheses
    Private Sub Top(tokens As List(Of Token))
        For i = tokens.Count - 2 To 1 Step -1
            If Not tokens(i).Is("TOP") OrElse Not tokens(i - 1).Is("SELECT", "DISTINCT") Then Continue For
            Dim count As List(Of Token)
            If tokens(i + 1).Is("(") Then
                Dim c = Close(tokens, i + 1)
                count = tokens.GetRange(i + 2, c - i - 2)
                tokens.RemoveRange(i, c - i + 1)
            Else
                count = tokens.GetRange(i + 1, 1)
                tokens.RemoveRange(i, 2)
            End If
            Dim depth = 0, j = i
            While j < tokens.Count
                If tokens(j).Is("(") Then depth += 1
                If tokens(j).Is(")") Then depth -= 1
                If depth < 0 Then Exit While
                j += 1
            End While
            tokens.Insert(j, New Token With {.Kind = TokenKind.Word, .Text = "LIMIT " & Join(count), .Before = " "})
        Next
    End Sub

    ' CREATE TABLE: int IDENTITY(1,1) -> INTEGER (with PRIMARY KEY it is SQLite's row id, numbered on insert)
    Private Sub Identity(tokens As List(Of Token))
        For i = tokens.Count - 1 To 1 Step -1
            If Not tokens(i).Is("IDENTITY") OrElse tokens(i - 1).Kind <> TokenKind.Word Then Continue For
            Dim last = If(i + 1 < tokens.Count AndAlso tokens(i + 1).Is("("), Close(tokens, i + 1), i)
            tokens.RemoveRange(i, last - i + 1)
            tokens(i - 1).Text = "INTEGER"
        Next
    End Sub

    ' CREATE/ALTER TABLE: datetime -> datetime COLLATE DATETIME, so that its texts compare as dates (DateTimeCollation)
    Private Sub DateTimeColumns(tokens As List(Of Token))
        If tokens.Count < 2 OrElse Not tokens(0).Is("CREATE", "ALTER") OrElse Not tokens(1).Is("TABLE") Then Return
        For i = tokens.Count - 1 To 1 Step -1
            If {"datetime", "smalldatetime"}.Contains(tokens(i).Identifier, StringComparer.OrdinalIgnoreCase) AndAlso Not tokens(i - 1).Is("AS") Then
                tokens.Insert(i + 1, New Token With {.Kind = TokenKind.Word, .Text = "COLLATE DATETIME", .Before = " "})
            End If
        Next
    End Sub

    ' nvarchar(max) -> nvarchar
    Private Sub MaxLengths(tokens As List(Of Token))
        For i = tokens.Count - 3 To 0 Step -1
            If tokens(i).Is("(") AndAlso tokens(i + 1).Is("MAX") AndAlso tokens(i + 2).Is(")") Then tokens.RemoveRange(i, 3)
        Next
    End Sub

    ' @@ROWCOUNT -> @__ROWCOUNT, a parameter the session binds
    Private Sub GlobalVariables(tokens As List(Of Token))
        For Each t In tokens
            If t.Kind = TokenKind.Variable AndAlso t.Text.StartsWith("@@") Then t.Text = "@__" & t.Text.Substring(2).ToUpperInvariant()
        Next
    End Sub

    ' NAME(args) listed in Functions -> its SQLite form
    Private Sub FunctionCalls(tokens As List(Of Token))
        For i = tokens.Count - 2 To 0 Step -1
            If tokens(i).Kind <> TokenKind.Word OrElse Not tokens(i + 1).Is("(") OrElse Not Functions.ContainsKey(tokens(i).Text) Then Continue For
            Dim c = Close(tokens, i + 1)
            Dim args As New List(Of String), start = i + 2, depth = 0
            For j = i + 2 To c
                If tokens(j).Is("(") Then depth += 1
                If tokens(j).Is(")") Then depth -= 1
                If (depth = 0 AndAlso tokens(j).Is(",")) OrElse j = c Then
                    If j > start Then args.Add(Join(tokens.GetRange(start, j - start)))
                    start = j + 1
                End If
            Next
            Dim replacement = New Token With {.Kind = TokenKind.Word, .Text = Functions(tokens(i).Text)(args), .Before = tokens(i).Before}
            tokens.RemoveRange(i, c - i + 1)
            tokens.Insert(i, replacement)
        Next
    End Sub

    ' 'text' + x -> 'text' || x (a + beside a string literal)
    Private Sub Concatenation(tokens As List(Of Token))
        For i = 1 To tokens.Count - 2
            If tokens(i).Is("+") AndAlso (tokens(i - 1).Kind = TokenKind.Text OrElse tokens(i + 1).Kind = TokenKind.Text) Then tokens(i).Text = "||"
        Next
    End Sub

    ''' <summary>Index of the ")" closing the "(" at index open.</summary>
    Public Function Close(tokens As List(Of Token), open As Integer) As Integer
        Dim depth = 0
        For j = open To tokens.Count - 1
            If tokens(j).Is("(") Then depth += 1
            If tokens(j).Is(")") Then depth -= 1
            If depth = 0 Then Return j
        Next
        Throw New FormatException("Incorrect syntax: a parenthesis is not closed.")
    End Function

    Public Function Tokenize(sql As String) As List(Of Token)
        Dim tokens As New List(Of Token), i = 0, space As New StringBuilder()
        While i < sql.Length
            Dim c = sql(i), start = i, kind As TokenKind
            If Char.IsWhiteSpace(c) Then
                space.Append(c) : i += 1 : Continue While
            ElseIf c = "-"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "-"c Then
                While i < sql.Length AndAlso sql(i) <> vbLf : i += 1 : End While
                space.Append(" ") : Continue While
            ElseIf c = "/"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(e < 0, sql.Length, e + 2)
                space.Append(" ") : Continue While
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "'"c) Then
                kind = TokenKind.Text
                i = EndOfQuoted(sql, sql.IndexOf("'"c, i), "'"c)
            ElseIf c = "["c OrElse c = """"c Then
                kind = TokenKind.Name
                i = EndOfQuoted(sql, i, If(c = "["c, "]"c, """"c))
            ElseIf c = "@"c Then
                kind = TokenKind.Variable
                i += 1
                While i < sql.Length AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse "_@#$".IndexOf(sql(i)) >= 0) : i += 1 : End While
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                kind = TokenKind.Word
                While i < sql.Length AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse "_#$".IndexOf(sql(i)) >= 0) : i += 1 : End While
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < sql.Length AndAlso Char.IsDigit(sql(i + 1))) Then
                kind = TokenKind.Number
                While i < sql.Length AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
            Else
                kind = TokenKind.Symbol
                i += If(i + 1 < sql.Length AndAlso {"<=", ">=", "<>", "!=", "||"}.Contains(sql.Substring(i, 2)), 2, 1)
            End If
            tokens.Add(New Token With {.Kind = kind, .Text = sql.Substring(start, i - start), .Before = space.ToString()})
            space.Clear()
        End While
        Return tokens
    End Function

    Private Function EndOfQuoted(sql As String, open As Integer, close As Char) As Integer
        Dim i = open + 1
        While i < sql.Length
            If sql(i) = close Then
                If i + 1 < sql.Length AndAlso sql(i + 1) = close Then i += 2 : Continue While
                Return i + 1
            End If
            i += 1
        End While
        Throw New FormatException("Unclosed quotation mark after the character string '" & sql.Substring(open) & "'.")
    End Function

    Private ReadOnly Starters As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "INSERT", "UPDATE", "DELETE", "SET", "DECLARE", "IF", "ELSE", "BEGIN", "END", "RETURN", "EXEC", "EXECUTE",
        "USE", "CREATE", "DROP", "ALTER", "COMMIT", "ROLLBACK", "PRINT", "WHILE", "TRUNCATE", "SAVE", "RAISERROR", "GRANT"}

    ''' <summary>A batch's statements. T-SQL needs no semicolons: a new statement starts at a keyword that can only
    ''' start one there. CREATE PROCEDURE/FUNCTION/TRIGGER/VIEW takes the rest of the batch.</summary>
    Public Function Split(tokens As List(Of Token)) As List(Of List(Of Token))
        Dim result As New List(Of List(Of Token)), current As New List(Of Token)
        Dim depth = 0, caseDepth = 0
        For Each t In tokens
            If current.Count >= 2 AndAlso current(0).Is("CREATE", "ALTER") AndAlso current(1).Is("PROC", "PROCEDURE", "FUNCTION", "TRIGGER", "VIEW") Then
                current.Add(t) : Continue For
            End If
            If t.Is("(") Then depth += 1
            If t.Is(")") Then depth -= 1
            If t.Is("CASE") Then caseDepth += 1
            If t.Is(";") AndAlso depth = 0 Then
                If current.Count > 0 Then result.Add(current)
                current = New List(Of Token)
                Continue For
            End If
            If t.Is("END") AndAlso caseDepth > 0 Then
                caseDepth -= 1
            ElseIf depth = 0 AndAlso current.Count > 0 AndAlso t.Kind = TokenKind.Word AndAlso Starters.Contains(t.Text) AndAlso StartsHere(current, t) Then
                result.Add(current)
                current = New List(Of Token)
            End If
            current.Add(t)
        Next
        If current.Count > 0 Then result.Add(current)
        Return result
    End Function

    Private Function StartsHere(current As List(Of Token), t As Token) As Boolean
        ' WITH CHANGE_TRACKING_CONTEXT (...) belongs to the statement after it (ChangeTracking.vb).
        If current.Count >= 5 AndAlso current(0).Is("WITH") AndAlso current(1).Is("CHANGE_TRACKING_CONTEXT") Then
            Return current.Count > 5 AndAlso StartsHere(current.Skip(5).ToList(), t)
        End If
        Dim first = current(0), previous = current(current.Count - 1)
        If previous.Is("UNION", "ALL", "EXCEPT", "INTERSECT", "ON", "FOR", "OF", "AFTER", "AS", ",", "(") Then Return False
        If t.Is("SELECT") AndAlso (first.Is("INSERT") AndAlso Not current.Any(Function(x) x.Is("VALUES")) OrElse first.Is("WITH")) Then Return False
        If t.Is("SET") AndAlso first.Is("UPDATE") AndAlso Not current.Any(Function(x) x.Is("SET")) Then Return False
        Return True
    End Function
End Module
