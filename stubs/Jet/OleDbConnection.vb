' Stand-in for System.Data.OleDb.OleDbConnection with the Jet provider: the Data Source file is opened as an
' SQLite database. Where it is missing, it is made from the script of the same name (Nordwind.mdb -> Nordwind.sql)
' that the build puts in the program's folder (the scripts live in data/).
Imports System.Data.Common
Imports System.Data.SQLite
Imports System.IO

Namespace Global.System.Data.OleDb

    Friend Class OleDbConnection
        Inherits DbConnection

        Private connString As String = ""
        Friend ReadOnly Inner As New SQLiteConnection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString() As String
            Get
                Return connString
            End Get
            Set(ByVal value As String)
                ' The value is stored without parsing, and Provider is never read; the real
                ' OleDbConnection throws ArgumentException for a string that names no Provider.
                connString = If(value, "")
            End Set
        End Property

        ''' <summary>The Data Source as a path of this machine; |DataDirectory| is the program's folder.</summary>
        Public Overrides ReadOnly Property DataSource() As String
            Get
                Dim b As New DbConnectionStringBuilder()
                b.ConnectionString = connString
                Dim file As Object = Nothing
                If Not b.TryGetValue("Data Source", file) Then Return ""
                Dim dir As String = If(CStr(AppDomain.CurrentDomain.GetData("DataDirectory")), AppDomain.CurrentDomain.BaseDirectory)
                Return CStr(file).Replace("|DataDirectory|", dir).Replace("\"c, Path.DirectorySeparatorChar)
            End Get
        End Property

        Public Overrides ReadOnly Property Database() As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion() As String
            Get
                ' A fixed string, given even while the connection is closed; the real property
                ' asks the provider and throws InvalidOperationException when the connection is
                ' closed.
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State() As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub Open()
            Dim file As String = Path.GetFullPath(DataSource)
            ' The script's name as Windows matches file names: daten.mdb is made from Daten.sql.
            Dim name As String = Path.GetFileNameWithoutExtension(file)
            Dim script As String = Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.sql").FirstOrDefault( _
                Function(f) String.Equals(Path.GetFileNameWithoutExtension(f), name, StringComparison.OrdinalIgnoreCase))
            Dim create As Boolean = Not IO.File.Exists(file)
            If create AndAlso script Is Nothing Then
                Throw New FileNotFoundException("Die Datei '" & file & "' wurde nicht gefunden.", file)
            End If
            Inner.ConnectionString = "Data Source=" & file
            Inner.Open()
            If create Then
                Using cmd As New SQLiteCommand(IO.File.ReadAllText(script), Inner)
                    cmd.ExecuteNonQuery()
                End Using
            End If
        End Sub

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Return Inner.BeginTransaction(isolationLevel)
        End Function

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
