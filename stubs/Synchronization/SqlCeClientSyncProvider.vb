' Stand-in for Sync Framework's SQL Server Compact client provider (SQL Server Compact can't be had here). The local
' store is a database on SQL Server (on this machine the SQL Server stand-in), named by the client connection string;
' its tables have SQL Server change tracking, from which the local changes are read, as the Compact file tracks them.
' The client's id and its anchors per table are kept in the tables __syncClient and __syncAnchors of that database;
' a row the sync inserts carries the client's id in the Compact file's tracking column __sysTrackingContext.

Namespace Microsoft.Synchronization.Data.SqlServerCe
    Public Class SqlCeClientSyncProvider
        Inherits ClientSyncProvider
        Private ReadOnly _connectionString As String
        Private _clientId As Guid?

        Public Sub New(connectionString As String)
            _connectionString = connectionString
        End Sub

        ''' <summary>The client's id, made with its bookkeeping tables on first use.</summary>
        Friend Overrides ReadOnly Property ClientId As Guid
            Get
                If Not _clientId.HasValue Then
                    _clientId = CType(Query("IF OBJECT_ID(N'__syncAnchors') IS NULL CREATE TABLE [__syncAnchors] ([TableName] nvarchar(128) NOT NULL PRIMARY KEY, [ReceivedAnchor] bigint NULL, [SentAnchor] bigint NULL) " &
                                            "IF OBJECT_ID(N'__syncClient') IS NULL BEGIN CREATE TABLE [__syncClient] ([ClientId] uniqueidentifier NOT NULL) INSERT INTO [__syncClient] ([ClientId]) VALUES (@p0) END " &
                                            "SELECT [ClientId] FROM [__syncClient]", Guid.NewGuid()).Rows(0)(0), Guid)
                End If
                Return _clientId.Value
            End Get
        End Property

        Friend Overrides Function GetReceivedAnchor(tableName As String) As Long?
            Return Anchor(tableName, "ReceivedAnchor")
        End Function

        Private Function Anchor(tableName As String, column As String) As Long?
            Dim rows = Query("SELECT [" & column & "] FROM [__syncAnchors] WHERE [TableName] = @p0", tableName).Rows
            If rows.Count = 0 OrElse IsDBNull(rows(0)(0)) Then Return Nothing
            Return Convert.ToInt64(rows(0)(0))
        End Function

        Friend Overrides Sub SetSentAnchor(tableName As String, sent As Long)
            SetAnchor(tableName, "SentAnchor", sent)
        End Sub

        Private Sub SetAnchor(tableName As String, column As String, value As Long)
            Query("UPDATE [__syncAnchors] SET [" & column & "] = @p1 WHERE [TableName] = @p0 " &
                  "IF @@ROWCOUNT = 0 INSERT INTO [__syncAnchors] ([TableName], [" & column & "]) VALUES (@p0, @p1)", tableName, value)
        End Sub

        ''' <summary>The rows changed here (not by a sync) since the last upload; deleted ones with their key only.</summary>
        Friend Overrides Function GetChanges(tableName As String, ByRef sent As Long) As SyncChanges
            sent = Convert.ToInt64(Query("SELECT CHANGE_TRACKING_CURRENT_VERSION()").Rows(0)(0))
            Dim tracked = Query("SELECT CT.* FROM CHANGETABLE(CHANGES [" & tableName & "], @p0) CT WHERE CT.SYS_CHANGE_VERSION <= @p1 " &
                                "AND (CT.SYS_CHANGE_CONTEXT IS NULL OR CT.SYS_CHANGE_CONTEXT <> @p2)",
                                If(Anchor(tableName, "SentAnchor"), CObj(DBNull.Value)), sent, ClientId.ToByteArray())
            Dim keys = KeyColumns(tracked)
            Dim rows = Query("SELECT * FROM [" & tableName & "]")
            rows.PrimaryKey = keys.Select(Function(k) rows.Columns(k)).ToArray()
            Dim changes As New SyncChanges With {.Inserts = rows.Clone(), .Updates = rows.Clone(), .Deletes = tracked.DefaultView.ToTable(False, keys)}
            changes.Deletes.Clear()
            For Each change As DataRow In tracked.Rows
                Dim key = keys.Select(Function(k) change(k)).ToArray()
                If CStr(change("SYS_CHANGE_OPERATION")) = "D" Then
                    changes.Deletes.Rows.Add(key)
                Else
                    Dim row = rows.Rows.Find(key)
                    ' A row that the sync inserted here is on the server already: a change of it goes up as an update.
                    Dim target = If(CStr(change("SYS_CHANGE_OPERATION")) = "I" AndAlso Not ClientId.Equals(row?("__sysTrackingContext")), changes.Inserts, changes.Updates)
                    If row IsNot Nothing Then target.ImportRow(row)
                End If
            Next
            Return changes
        End Function

        ''' <summary>The server's changes into the local table (all of it anew on the first download), marked as the
        ''' sync's own so that they are not uploaded again; then the table's received anchor.</summary>
        Friend Overrides Sub ApplyChanges(tableName As String, changes As SyncChanges, session As SyncSession)
            Dim context = ClientId.ToByteArray()
            Dim prefix = ";WITH CHANGE_TRACKING_CONTEXT (@p0) "
            If Not session.LastReceivedAnchor.HasValue Then Query(prefix & "DELETE FROM [" & tableName & "]", context)
            Dim keys = KeyColumns(Query("SELECT CT.* FROM CHANGETABLE(CHANGES [" & tableName & "], CHANGE_TRACKING_CURRENT_VERSION()) CT"))
            For Each rows In {changes.Inserts, changes.Updates}
                Dim columns = rows.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToList()
                Dim parameter = Function(c As String) "@p" & (columns.IndexOf(c) + 1)
                Dim update = prefix & "UPDATE [" & tableName & "] SET " & String.Join(", ", columns.Except(keys).Select(Function(c) "[" & c & "] = " & parameter(c))) &
                             " WHERE " & String.Join(" AND ", keys.Select(Function(k) "[" & k & "] = " & parameter(k)))
                Dim insert = prefix & "INSERT INTO [" & tableName & "] (" & String.Join(", ", columns.Select(Function(c) "[" & c & "]")) & ", [__sysTrackingContext]) VALUES (" &
                             String.Join(", ", columns.Select(parameter)) & ", @p" & (columns.Count + 1) & ")"
                For Each row As DataRow In rows.Rows
                    Dim values = {CObj(context)}.Concat(row.ItemArray).Concat({CObj(ClientId)}).ToArray()
                    If Execute(update, values) = 0 Then Execute(insert, values)
                Next
            Next
            For Each row As DataRow In changes.Deletes.Rows
                Execute(prefix & "DELETE FROM [" & tableName & "] WHERE " & String.Join(" AND ", keys.Select(Function(k, i) "[" & k & "] = @p" & (i + 1))),
                        {CObj(context)}.Concat(keys.Select(Function(k) row(k))).ToArray())
            Next
            SetAnchor(tableName, "ReceivedAnchor", session.NewAnchor)
        End Sub

        ''' <summary>The key columns of a table: the columns of its change table besides SYS_CHANGE_...</summary>
        Private Shared Function KeyColumns(tracked As DataTable) As String()
            Return tracked.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).Where(Function(n) Not n.StartsWith("SYS_CHANGE_", StringComparison.OrdinalIgnoreCase)).ToArray()
        End Function

        Private Function Query(sql As String, ParamArray values As Object()) As DataTable
            Dim result As New DataTable()
            Run(sql, values, Sub(command) result.Load(command.ExecuteReader()))
            Return result
        End Function

        Private Function Execute(sql As String, values As Object()) As Integer
            Dim count = 0
            Run(sql, values, Sub(command) count = command.ExecuteNonQuery())
            Return count
        End Function

        Private Sub Run(sql As String, values As Object(), action As Action(Of SqlCommand))
            Using connection As New SqlConnection(_connectionString), command As New SqlCommand(sql, connection)
                For i = 0 To values.Length - 1
                    command.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
                Next
                connection.Open()
                action(command)
            End Using
        End Sub
    End Class
End Namespace
