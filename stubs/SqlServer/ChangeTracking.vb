' Stand-in for SQL Server: change tracking, which the sync adapters of part 007 read and write through (on Northwind,
' and on its local cache). ALTER TABLE T ENABLE CHANGE_TRACKING (in a database's script) makes the table
' sys_change_tracking (the database's current version; the context of the statement running) and for T the
' table sys_change_tracking_T (per key its last change: version, version of its insert, deleted, context), kept by
' triggers on T. WITH CHANGE_TRACKING_CONTEXT (@c) <statement> runs the statement with that context (Session.Statement
' hands it here). Rewritten in queries (Rewrite, among TSql's rewrites): CHANGETABLE(CHANGES T, @anchor),
' CHANGETABLE(VERSION T, (keys), (values)), CHANGE_TRACKING_CURRENT_VERSION(), CHANGE_TRACKING_MIN_VALID_VERSION(id),
' OBJECT_ID(name), T-SQL's joined UPDATE T SET ... FROM ... and DELETE T FROM ... (as WHERE rowid IN (SELECT ...)),
' and DELETE T WHERE ... (as DELETE FROM T WHERE ...).

Friend Module ChangeTracking
    ''' <summary>Whether Session.Statement hands the statement to Run.</summary>
    Public Function Applies(s As List(Of Token)) As Boolean
        If s.Count < 4 Then Return False
        If s(0).Is("WITH") AndAlso s(1).Is("CHANGE_TRACKING_CONTEXT") Then Return True
        Return s(0).Is("ALTER") AndAlso s(1).Is("TABLE") AndAlso s.Any(Function(t) t.Is("ENABLE")) AndAlso s.Any(Function(t) t.Is("CHANGE_TRACKING"))
    End Function

    Public Sub Run(db As SQLiteConnection, s As List(Of Token), evaluate As Func(Of List(Of Token), Object), statement As Action(Of List(Of Token)))
        If s(0).Is("ALTER") Then
            Execute(db, "CREATE TABLE IF NOT EXISTS sys_change_tracking (version INTEGER NOT NULL, context BLOB);" &
                        "INSERT INTO sys_change_tracking SELECT 0, NULL WHERE NOT EXISTS (SELECT 1 FROM sys_change_tracking)")
            Enable(db, s(s.FindIndex(Function(t) t.Is("ENABLE")) - 1).Identifier)
            Return
        End If
        Dim close = TSql.Close(s, 2)
        Execute(db, "SAVEPOINT change_tracking_context; UPDATE sys_change_tracking SET context = @context", evaluate(s.GetRange(3, close - 3)))
        Try
            statement(s.Skip(close + 1).ToList())
            Execute(db, "UPDATE sys_change_tracking SET context = NULL; RELEASE change_tracking_context")
        Catch
            Execute(db, "ROLLBACK TO change_tracking_context; RELEASE change_tracking_context")
            Throw
        End Try
    End Sub

    Private Sub Execute(db As SQLiteConnection, sql As String, Optional context As Object = Nothing)
        Using command As New SQLiteCommand(sql, db)
            command.Parameters.AddWithValue("@context", context)
            command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The change table of T and the triggers that keep it.</summary>
    Private Sub Enable(db As SQLiteConnection, table As String)
        Dim keys As New List(Of String()) ' name, declared type
        Using command As New SQLiteCommand("SELECT name, type FROM pragma_table_info(@context) WHERE pk > 0 ORDER BY pk", db)
            command.Parameters.AddWithValue("@context", table)
            Using reader = command.ExecuteReader()
                While reader.Read()
                    keys.Add({reader.GetString(0), reader.GetString(1)})
                End While
            End Using
        End Using
        If keys.Count = 0 Then Throw New SqlError(4997, "Cannot enable change tracking on table '" & table & "'. Change tracking requires a primary key on the table.")
        Dim ct = "[sys_change_tracking_" & table & "]", names = String.Join(", ", keys.Select(Function(k) "[" & k(0) & "]"))
        Dim sql As New StringBuilder()
        sql.AppendFormat("CREATE TABLE {0} ({1}, SYS_CHANGE_VERSION INTEGER, SYS_CHANGE_INSERT_VERSION INTEGER, SYS_CHANGE_DELETED INTEGER, SYS_CHANGE_CONTEXT BLOB, PRIMARY KEY ({2}));",
                         ct, String.Join(", ", keys.Select(Function(k) "[" & k(0) & "] " & k(1))), names)
        For Each change In {"INSERT", "UPDATE", "DELETE"}
            Dim row = If(change = "DELETE", "OLD", "NEW")
            Dim inserted = If(change = "INSERT", "v.version", "(SELECT SYS_CHANGE_INSERT_VERSION FROM " & ct & " WHERE " &
                              String.Join(" AND ", keys.Select(Function(k) "[" & k(0) & "] = " & row & ".[" & k(0) & "]")) & ")")
            sql.AppendFormat("CREATE TRIGGER [sys_change_tracking_{0}_{1}] AFTER {1} ON [{0}] BEGIN UPDATE sys_change_tracking SET version = version + 1; " &
                             "INSERT OR REPLACE INTO {2} ({3}, SYS_CHANGE_VERSION, SYS_CHANGE_INSERT_VERSION, SYS_CHANGE_DELETED, SYS_CHANGE_CONTEXT) " &
                             "SELECT {4}, v.version, {5}, {6}, v.context FROM sys_change_tracking v; END;",
                             table, change, ct, names, String.Join(", ", keys.Select(Function(k) row & ".[" & k(0) & "]")), inserted, If(change = "DELETE", 1, 0))
        Next
        Execute(db, sql.ToString())
    End Sub

    Private Function Word(text As String, before As String) As Token
        Return New Token With {.Kind = TokenKind.Word, .Text = text, .Before = before}
    End Function

    ''' <summary>The rewrites of this file (after the schema prefixes are gone).</summary>
    Public Sub Rewrite(tokens As List(Of Token))
        For i = tokens.Count - 2 To 0 Step -1
            If tokens(i).Kind <> TokenKind.Word OrElse Not tokens(i + 1).Is("(") Then Continue For
            Dim close = TSql.Close(tokens, i + 1)
            Dim inner = tokens.GetRange(i + 2, close - i - 2)
            Dim text As String
            Select Case tokens(i).Text.ToUpperInvariant()
                Case "CHANGE_TRACKING_CURRENT_VERSION"
                    text = "(SELECT version FROM sys_change_tracking)"
                Case "OBJECT_ID"
                    text = "(SELECT rowid FROM sqlite_master WHERE type IN ('table', 'view') AND name = replace(" & TSql.Join(inner.TakeWhile(Function(t) Not t.Is(","))) & ", 'dbo.', '') COLLATE NOCASE)"
                Case "CHANGE_TRACKING_MIN_VALID_VERSION" ' no clean-up here: every version of a tracked table stays valid
                    text = "(SELECT 0 FROM sqlite_master m WHERE m.rowid = (" & TSql.Join(inner) & ") AND EXISTS (SELECT 1 FROM sqlite_master WHERE name = 'sys_change_tracking_' || m.name))"
                Case "CHANGETABLE"
                    text = ChangeTable(inner)
                Case Else
                    Continue For
            End Select
            Dim before = tokens(i).Before
            tokens.RemoveRange(i, close - i + 1)
            tokens.Insert(i, Word(text, before))
        Next
        JoinedChange(tokens)
    End Sub

    ''' <summary>CHANGES T, anchor: each key changed after the anchor (all with NULL), its operation seen from the
    ''' anchor; VERSION T, (keys), (values): the given key with its last change's version and context.</summary>
    Private Function ChangeTable(inner As List(Of Token)) As String
        Dim ct = "[sys_change_tracking_" & inner(1).Identifier & "]"
        If inner(0).Is("CHANGES") Then
            Dim anchor = "ifnull((" & TSql.Join(inner.Skip(3)) & "), -1)"
            Return "(SELECT *, CASE WHEN SYS_CHANGE_INSERT_VERSION > " & anchor & " THEN SYS_CHANGE_INSERT_VERSION END AS SYS_CHANGE_CREATION_VERSION, " &
                   "CASE WHEN SYS_CHANGE_DELETED = 1 THEN 'D' WHEN SYS_CHANGE_INSERT_VERSION > " & anchor & " THEN 'I' ELSE 'U' END AS SYS_CHANGE_OPERATION, " &
                   "NULL AS SYS_CHANGE_COLUMNS FROM " & ct & " WHERE SYS_CHANGE_VERSION > " & anchor & ")"
        End If
        Dim keysEnd = TSql.Close(inner, 3)
        Dim keys = inner.GetRange(4, keysEnd - 4).Where(Function(t) Not t.Is(",")).Select(Function(t) "[" & t.Identifier & "]").ToList()
        Dim values = inner.GetRange(keysEnd + 3, TSql.Close(inner, keysEnd + 2) - keysEnd - 3).Where(Function(t) Not t.Is(",")).Select(Function(t) t.Text).ToList()
        Return "(SELECT k.*, c.SYS_CHANGE_VERSION, c.SYS_CHANGE_CONTEXT FROM (SELECT " & String.Join(", ", keys.Select(Function(k, n) values(n) & " AS " & k)) &
               ") k LEFT JOIN " & ct & " c ON " & String.Join(" AND ", keys.Select(Function(k) "c." & k & " = k." & k)) & ")"
    End Function

    ''' <summary>UPDATE T SET ... FROM ... and DELETE T FROM ...: T's rows that the FROM clause finds; DELETE T WHERE ...
    ''' gets its FROM.</summary>
    Private Sub JoinedChange(tokens As List(Of Token))
        If tokens.Count < 4 OrElse Not tokens(0).Is("UPDATE", "DELETE") OrElse tokens(1).Is("FROM") Then Return
        Dim depth = 0, from = -1
        For i = 2 To tokens.Count - 1
            If tokens(i).Is("(") Then depth += 1
            If tokens(i).Is(")") Then depth -= 1
            If depth = 0 AndAlso tokens(i).Is("FROM") Then from = i : Exit For
        Next
        If from < 0 Then
            If tokens(0).Is("DELETE") Then tokens.Insert(1, Word("FROM", " ")) ' DELETE T WHERE ...: SQLite needs the FROM
            Return
        End If
        Dim target = tokens(1).ToString().Trim()
        Dim rows = Word("WHERE rowid IN (SELECT " & target & ".rowid " & TSql.Join(tokens.Skip(from)) & ")", " ")
        tokens.RemoveRange(from, tokens.Count - from)
        If tokens(0).Is("DELETE") Then tokens.Insert(1, Word("FROM", " "))
        tokens.Add(rows)
    End Sub
End Module
