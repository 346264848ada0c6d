' Stand-in for SQL Server: the databases. Each is an SQLite file <DatabaseFolder>/<Name>.db3, made from its T-SQL script
' <DataFolder>/<Name>.sql (batches split at GO lines, run through the same session code as a client's batches) when the
' file is missing or older than the script. "master" needs no script. Stored procedures and functions are kept as their
' CREATE text in the table sys_modules of their database. Catalog reads (sys.databases, sp_tables ...) belong here.

Friend Module Catalog
    Public DataFolder As String = "."
    Public DatabaseFolder As String = "."
    ' The scripts in DataFolder that are SQL Server databases (the others there are Access and SQLite files).
    Public Scripts As String() = {}
    Private ReadOnly CreateLock As New Object()

    ''' <summary>Names of all databases: the scripts and the SQLite files.</summary>
    Public Function Databases() As List(Of String)
        Dim names = ScriptFiles().Concat(Directory.GetFiles(DatabaseFolder, "*.db3")).
            Select(Function(f) Path.GetFileNameWithoutExtension(f)).Concat({"master"})
        Return names.Distinct(StringComparer.OrdinalIgnoreCase).OrderBy(Function(n) n).ToList()
    End Function

    ''' <summary>An open connection to the database, made from its script first where needed; Nothing if there is no such database.</summary>
    Public Function Open(name As String) As SQLiteConnection
        Dim script = ScriptFiles().FirstOrDefault(Function(f) Path.GetFileNameWithoutExtension(f).Equals(name, StringComparison.OrdinalIgnoreCase))
        Dim file = Directory.GetFiles(DatabaseFolder, "*.db3").FirstOrDefault(Function(f) Path.GetFileNameWithoutExtension(f).Equals(name, StringComparison.OrdinalIgnoreCase))
        If script Is Nothing AndAlso file Is Nothing AndAlso Not name.Equals("master", StringComparison.OrdinalIgnoreCase) Then Return Nothing
        SyncLock CreateLock
            If file Is Nothing Then file = Path.Combine(DatabaseFolder, If(script Is Nothing, name, Path.GetFileNameWithoutExtension(script)) & ".db3")
            If script IsNot Nothing AndAlso (Not IO.File.Exists(file) OrElse IO.File.GetLastWriteTimeUtc(file) < IO.File.GetLastWriteTimeUtc(script)) Then
                If IO.File.Exists(file) Then IO.File.Delete(file)
                Create(file, script)
            End If
        End SyncLock
        Return Connect(file)
    End Function

    Private Function ScriptFiles() As IEnumerable(Of String)
        Return Directory.GetFiles(DataFolder, "*.sql").Where(Function(f) Scripts.Contains(Path.GetFileNameWithoutExtension(f), StringComparer.OrdinalIgnoreCase))
    End Function

    Private Function Connect(file As String) As SQLiteConnection
        Dim connection As New SQLiteConnection("Data Source=" & file & ";Default Timeout=30")
        connection.Open()
        Using command As New SQLiteCommand("PRAGMA foreign_keys = ON", connection)
            command.ExecuteNonQuery()
        End Using
        connection.BindFunction(New SQLiteFunctionAttribute("DATETIME", 2, FunctionType.Collation), New DateTimeCollation())
        EntityFramework.BindFunctions(connection)
        Return connection
    End Function

    ''' <summary>Runs the script's batches into a new file; a failing batch stops it with its message.</summary>
    Private Sub Create(file As String, script As String)
        Dim temp = file & ".new"
        If IO.File.Exists(temp) Then IO.File.Delete(temp)
        Dim session As New Session(Nothing)
        session.Database = Connect(temp)
        Try
            For Each batch In RegularExpressions.Regex.Split(IO.File.ReadAllText(script), "^\s*GO\s*$", RegularExpressions.RegexOptions.Multiline Or RegularExpressions.RegexOptions.IgnoreCase)
                If batch.Trim().Length > 0 Then session.RunScriptBatch(batch)
            Next
        Finally
            session.Database.Close()
        End Try
        IO.File.Move(temp, file)
    End Sub

    ''' <summary>The CREATE text of a procedure or function, or Nothing.</summary>
    Public Function FindModule(connection As SQLiteConnection, name As String) As String
        Using command As New SQLiteCommand("SELECT definition FROM sys_modules WHERE name = @name", connection)
            command.Parameters.AddWithValue("@name", name)
            Try
                Return TryCast(command.ExecuteScalar(), String)
            Catch ex As SQLiteException
                Return Nothing  ' no sys_modules: a database without procedures
            End Try
        End Using
    End Function

    ''' <summary>Keeps a CREATE PROCEDURE/FUNCTION text (ALTER replaces it).</summary>
    Public Sub StoreModule(connection As SQLiteConnection, name As String, definition As String)
        Using command As New SQLiteCommand("CREATE TABLE IF NOT EXISTS sys_modules (name TEXT PRIMARY KEY COLLATE NOCASE, definition TEXT);" &
                                           "INSERT OR REPLACE INTO sys_modules (name, definition) VALUES (@name, @definition)", connection)
            command.Parameters.AddWithValue("@name", name)
            command.Parameters.AddWithValue("@definition", definition)
            command.ExecuteNonQuery()
        End Using
    End Sub
End Module
