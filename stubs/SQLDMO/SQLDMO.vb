' Stand-in for SQL-DMO, the COM library through which Enterprise Manager managed SQL Server (not to be had here).
' Only the classes and members part 004 calls. Each works through SqlClient against the server named in Connect
' (on this machine the SQL Server stand-in): the collections read the server's catalog, Add creates on the server.

''' <summary>The SQL-DMO Application: the server groups and servers registered on this machine.
''' The setting "SQLDMO.ServerGroups" in the program's config lists them as "Group=Server;Server|Group=...";
''' without it, this machine's instance SQLEXPRESS stands in one group.</summary>
Public Class Application
    Public ReadOnly Property ServerGroups As New DmoCollection(Of ServerGroup)

    Public Sub New()
        Dim setting = Configuration.ConfigurationManager.AppSettings("SQLDMO.ServerGroups")
        If setting Is Nothing Then setting = "SQL Server-Gruppe=" & Environment.MachineName & "\SQLEXPRESS"
        For Each entry In setting.Split("|"c)
            Dim parts = entry.Split("="c)
            Dim group As New ServerGroup With {.Name = parts(0).Trim()}
            For Each server In parts(1).Split(";"c)
                group.RegisteredServers.Append(New RegisteredServer With {.Name = server.Trim()})
            Next
            ServerGroups.Append(group)
        Next
    End Sub
End Class

Public Class ServerGroup
    Public Property Name As String
    Public ReadOnly Property RegisteredServers As New DmoCollection(Of RegisteredServer)
End Class

Public Class RegisteredServer
    Public Property Name As String
End Class

''' <summary>A connection to one SQL Server instance.</summary>
Public Class SQLServer
    Public Property LoginSecure As Boolean
    Public Property LoginTimeout As Integer = 60
    Friend ConnectionString As String
    Private _databases As Databases

    ''' <summary>Opens a connection once, so a server that can't be reached fails here as in SQL-DMO.</summary>
    Public Sub Connect(Optional ServerName As Object = Nothing, Optional Login As Object = Nothing, Optional Password As Object = Nothing)
        Dim b As New SqlConnectionStringBuilder With {
            .DataSource = If(ServerName, "(local)").ToString(), .ConnectTimeout = LoginTimeout, .IntegratedSecurity = LoginSecure}
        If Not LoginSecure Then
            b.UserID = If(Login, "").ToString()
            b.Password = If(Password, "").ToString()
        End If
        Using c As New SqlConnection(b.ConnectionString)
            c.Open()
        End Using
        ConnectionString = b.ConnectionString
        _databases = Nothing
    End Sub

    Public Sub DisConnect()
        ConnectionString = Nothing
        _databases = Nothing
    End Sub

    ''' <summary>The databases of the server, read from sys.databases on first use.</summary>
    Public ReadOnly Property Databases As Databases
        Get
            If _databases Is Nothing Then
                If ConnectionString Is Nothing Then Throw New InvalidOperationException("[SQL-DMO]Not connected.")
                _databases = New Databases(Me)
                For Each row As DataRow In Query(ConnectionString, "SELECT name FROM sys.databases ORDER BY name").Rows
                    _databases.Append(New Database With {.Name = CStr(row(0)), .Server = Me})
                Next
            End If
            Return _databases
        End Get
    End Property

    Friend Shared Function Query(connectionString As String, sql As String) As DataTable
        Dim t As New DataTable
        Using a As New SqlDataAdapter(sql, connectionString)
            a.Fill(t)
        End Using
        Return t
    End Function

    Friend Shared Sub Execute(connectionString As String, sql As String)
        Using c As New SqlConnection(connectionString), cmd As New SqlCommand(sql, c)
            c.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>A name as a bracketed T-SQL identifier.</summary>
    Friend Shared Function Quote(name As String) As String
        Return "[" & name.Replace("]", "]]") & "]"
    End Function
End Class

''' <summary>A database; New Database with a Name, handed to Databases.Add, creates it.</summary>
Public Class Database
    Public Property Name As String
    Friend Server As SQLServer
    Private _tables As Tables
    Private _users As DmoCollection(Of User)

    Friend ReadOnly Property ConnectionString As String
        Get
            Return New SqlConnectionStringBuilder(Server.ConnectionString) With {.InitialCatalog = Name}.ConnectionString
        End Get
    End Property

    ''' <summary>All tables of the database, system tables with SystemObject set (sys.tables, is_ms_shipped).</summary>
    Public ReadOnly Property Tables As Tables
        Get
            If _tables Is Nothing Then
                _tables = New Tables(Me)
                For Each row As DataRow In SQLServer.Query(ConnectionString, "SELECT name, is_ms_shipped FROM sys.tables ORDER BY name").Rows
                    _tables.Append(New Table With {.Name = CStr(row(0)), .SystemObject = CBool(row(1))})
                Next
            End If
            Return _tables
        End Get
    End Property

    ''' <summary>The database users (sys.database_principals of type SQL user, Windows user or group).</summary>
    Public ReadOnly Property Users As DmoCollection(Of User)
        Get
            If _users Is Nothing Then
                _users = New DmoCollection(Of User)
                For Each row As DataRow In SQLServer.Query(ConnectionString,
                        "SELECT name FROM sys.database_principals WHERE type IN ('S', 'U', 'G') ORDER BY name").Rows
                    _users.Append(New User With {.Name = CStr(row(0))})
                Next
            End If
            Return _users
        End Get
    End Property
End Class

Public Class Table
    Public Property Name As String
    Public Property SystemObject As Boolean
    Public ReadOnly Property Columns As New DmoCollection(Of Column)
End Class

Public Class Column
    Public Property Name As String
    Public Property Datatype As String
    ''' <summary>For the character and binary types, the maximum length.</summary>
    Public Property Length As Integer
End Class

Public Class User
    Public Property Name As String
End Class

''' <summary>A SQL-DMO collection: Count, and Item by 1-based index or by name (as the server compares names, ignoring case).</summary>
Public Class DmoCollection(Of T)
    Implements IEnumerable
    Protected ReadOnly List As New List(Of T)

    Public ReadOnly Property Count As Integer
        Get
            Return List.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(index As Object) As T
        Get
            If TypeOf index Is String Then
                For Each x In List
                    If String.Equals(CallByName(x, "Name", CallType.Get), CStr(index), StringComparison.OrdinalIgnoreCase) Then Return x
                Next
                Throw New ArgumentException("[SQL-DMO]'" & CStr(index) & "' was not found in the collection.")
            End If
            Return List(CInt(index) - 1)
        End Get
    End Property

    Public Overridable Sub Add(obj As T)
        List.Add(obj)
    End Sub

    Friend Sub Append(obj As T)
        List.Add(obj)
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return List.GetEnumerator()
    End Function
End Class

''' <summary>The server's databases; Add creates the database on the server.</summary>
Public Class Databases
    Inherits DmoCollection(Of Database)
    Private ReadOnly Server As SQLServer

    Friend Sub New(server As SQLServer)
        Me.Server = server
    End Sub

    Public Overrides Sub Add(obj As Database)
        SQLServer.Execute(Server.ConnectionString, "CREATE DATABASE " & SQLServer.Quote(obj.Name))
        obj.Server = Server
        List.Add(obj)
    End Sub
End Class

''' <summary>A database's tables; Add creates the table with its columns in the database.</summary>
Public Class Tables
    Inherits DmoCollection(Of Table)
    Private ReadOnly Database As Database

    Friend Sub New(database As Database)
        Me.Database = database
    End Sub

    Public Overrides Sub Add(obj As Table)
        Dim columns As New List(Of String)
        For Each c As Column In obj.Columns
            Dim type = c.Datatype
            If c.Length > 0 AndAlso {"char", "varchar", "nchar", "nvarchar", "binary", "varbinary"}.Contains(type.ToLowerInvariant()) Then
                type &= "(" & c.Length & ")"
            End If
            columns.Add(SQLServer.Quote(c.Name) & " " & type)
        Next
        SQLServer.Execute(Database.ConnectionString, "CREATE TABLE " & SQLServer.Quote(obj.Name) & " (" & String.Join(", ", columns) & ")")
        List.Add(obj)
    End Sub
End Class
