' Stand-in for SQL Server: the administration the SQL-DMO and SMO stand-ins (stubs/SQLDMO, stubs/Smo) send, and the
' catalog views they read (CREATE DATABASE and sys.databases: EntityFramework.vb). CREATE USER keeps the user in the
' table sys_principals of its database; BACKUP DATABASE and RESTORE DATABASE copy the database's file to or from the
' backup file through SQLite's backup API, page by page, sending "n percent processed." (STATS) as SQL Server does.
' sys.tables and sys.database_principals in a statement become subqueries on its database's catalog.
' A Windows path X:\dir\file lies in <DatabaseFolder>/x/dir/file.

Partial Friend Class Session
    ''' <summary>Runs the statements of this file (True), or puts in the sys views a statement names (False: it then runs as a query).</summary>
    Private Function Administer(s As List(Of Token), scope As Scope) As Boolean
        Dim first = s(0).Text.ToUpperInvariant(), second = If(s.Count > 1, s(1).Text.ToUpperInvariant(), "")
        If first = "CREATE" AndAlso second = "USER" Then
            CreateUser(s(2).Identifier)
        ElseIf (first = "BACKUP" OrElse first = "RESTORE") AndAlso second = "DATABASE" Then
            BackupOrRestore(first = "BACKUP", s, scope)
        Else
            SysViews(s)
            Return False
        End If
        Done(scope, 0, 0, -1)
        Return True
    End Function

    Private Sub CreateUser(name As String)
        Execute("CREATE TABLE IF NOT EXISTS sys_principals (name TEXT PRIMARY KEY COLLATE NOCASE, type TEXT)")
        Using command As New SQLiteCommand("INSERT INTO sys_principals (name, type) VALUES (@name, @type)", Database)
            command.Parameters.AddWithValue("@name", name)
            command.Parameters.AddWithValue("@type", If(name.Contains("\"), "U", "S"))
            Try
                command.ExecuteNonQuery()
            Catch ex As SQLiteException
                Throw New SqlError(15023, "User, group, or role '" & name & "' already exists in the current database.")
            End Try
        End Using
    End Sub

    ''' <summary>sys.tables and sys.database_principals in the statement become subqueries on this session's database:
    ''' its tables (its own catalog tables sqlite_* and sys_* are the system ones, is_ms_shipped), and its users (those
    ''' every database has, and those of sys_principals).</summary>
    Private Sub SysViews(s As List(Of Token))
        For i = s.Count - 3 To 0 Step -1
            If Not s(i).Identifier.Equals("sys", StringComparison.OrdinalIgnoreCase) OrElse Not s(i + 1).Is(".") Then Continue For
            Dim view As String
            Select Case s(i + 2).Identifier.ToLowerInvariant()
                Case "tables"
                    view = "SELECT name COLLATE NOCASE AS name, name LIKE 'sqlite\_%' ESCAPE '\' OR name LIKE 'sys\_%' ESCAPE '\' AS is_ms_shipped" &
                           " FROM (SELECT name FROM sqlite_master WHERE type = 'table' UNION ALL SELECT 'sqlite_master')"
                Case "database_principals"
                    view = "SELECT 'dbo' COLLATE NOCASE AS name, 'S' AS type UNION ALL SELECT 'guest', 'S' UNION ALL SELECT 'INFORMATION_SCHEMA', 'S'" &
                           " UNION ALL SELECT 'sys', 'S' UNION ALL SELECT 'public', 'R'"
                    Using command As New SQLiteCommand("SELECT count(*) FROM sqlite_master WHERE name = 'sys_principals'", Database)
                        If CLng(command.ExecuteScalar()) > 0 Then view &= " UNION ALL SELECT name, type FROM sys_principals"
                    End Using
                Case Else
                    Continue For
            End Select
            s(i) = New Token With {.Kind = TokenKind.Word, .Text = "(" & view & ")", .Before = s(i).Before}
            s.RemoveRange(i + 1, 2)
        Next
    End Sub

    ''' <summary>BACKUP DATABASE name TO DISK = path [WITH ... STATS [= n]], RESTORE DATABASE name FROM DISK = path [WITH ...].</summary>
    Private Sub BackupOrRestore(backup As Boolean, s As List(Of Token), scope As Scope)
        Dim name = s(2).Identifier, verb = If(backup, "BACKUP", "RESTORE")
        Dim withAt = s.FindIndex(Function(t) t.Is("WITH"))
        If withAt < 0 Then withAt = s.Count
        Dim diskAt = s.FindIndex(Function(t) t.Is("DISK"))
        If diskAt < 0 OrElse Not s(diskAt + 1).Is("=") Then Throw New SqlError(3206, verb & " DATABASE: only DISK = 'file' devices are supported by this stand-in.")
        Dim deviceEnd = s.FindIndex(diskAt, Function(t) t.Is(",") OrElse t.Is("WITH"))
        If deviceEnd < 0 Then deviceEnd = s.Count
        Dim device = CStr(Evaluate(s.GetRange(diskAt + 2, deviceEnd - diskAt - 2), scope))
        Dim stats = 0
        Dim statsAt = s.FindIndex(withAt, Function(t) t.Is("STATS"))
        If statsAt > 0 Then stats = If(statsAt + 2 < s.Count AndAlso s(statsAt + 1).Is("="), CInt(s(statsAt + 2).Text), 10)
        Dim file = LocalPath(device)
        Dim started = DateTime.Now, pages As Integer
        If backup Then
            Using source = Catalog.Open(name)
                If source Is Nothing Then Throw New SqlError(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
                Directory.CreateDirectory(Path.GetDirectoryName(file))
                If IO.File.Exists(file) Then IO.File.Delete(file)  ' the file holds this one backup
                Using target As New SQLiteConnection("Data Source=" & file)
                    target.Open()
                    pages = Copy(source, target, stats)
                End Using
            End Using
        Else
            If Not IO.File.Exists(file) Then
                Throw New SqlError(3201, "Cannot open backup device '" & device & "'. Operating system error 2(The system cannot find the file specified.).")
            End If
            Dim target = Catalog.Open(name)
            If target Is Nothing Then
                target = New SQLiteConnection("Data Source=" & Path.Combine(Catalog.DatabaseFolder, name & ".db3"))
                target.Open()
            End If
            Using source As New SQLiteConnection("Data Source=" & file & ";Read Only=True")
                source.Open()
                pages = Copy(source, target, stats)
            End Using
            target.Close()
        End If
        Dim seconds = Math.Max((DateTime.Now - started).TotalSeconds, 0.001)
        Dim c = Globalization.CultureInfo.InvariantCulture
        _out.Message(4035, 0, String.Format(c, "Processed {0} pages for database '{1}', file '{1}' on file 1.", pages, name), ServerName)
        _out.Message(3014, 0, String.Format(c, "{0} DATABASE successfully processed {1} pages in {2:0.000} seconds ({3:0.000} MB/sec).",
                                            verb, pages, seconds, pages * 4096 / 1048576 / seconds), ServerName)
    End Sub

    ''' <summary>Copies the database page by page; each time another stats percent is done, "n percent processed." (3211).</summary>
    Private Function Copy(source As SQLiteConnection, target As SQLiteConnection, stats As Integer) As Integer
        Dim reported = 0, total = 0
        Dim report = Sub(percent As Integer)
                         While stats > 0 AndAlso reported + stats <= percent
                             reported += stats
                             _out.Message(3211, 0, reported & " percent processed.", ServerName)
                         End While
                     End Sub
        source.BackupDatabase(target, "main", "main", 1,
                              Function(src, srcName, dst, dstName, pagesPerStep, remaining, pageCount, retry)
                                  total = pageCount
                                  report(If(pageCount = 0, 100, (pageCount - remaining) * 100 \ pageCount))
                                  Return True
                              End Function, 0)
        report(100)
        Return total
    End Function

    Private Shared Function LocalPath(device As String) As String
        Dim m = RegularExpressions.Regex.Match(device, "^([A-Za-z]):[\\/](.*)$")
        If Not m.Success Then Return Path.Combine(Catalog.DatabaseFolder, device)
        Return Path.Combine({Catalog.DatabaseFolder, m.Groups(1).Value.ToLowerInvariant()}.Concat(m.Groups(2).Value.Split("\"c, "/"c)).ToArray())
    End Function

    ''' <summary>A SQL Server login (not Windows sign-in) without a name is refused, as SQL Server refuses it (True).</summary>
    Private Function Refused(user As String) As Boolean
        If user <> "" Then Return False
        _out.Message(18456, 14, "Login failed for user ''.", ServerName)
        _out.Done(&HFD, TdsWriter.DoneError, 0, 0)
        _channel.Send(4, _out.Buffer.ToArray())
        Return True
    End Function
End Class
