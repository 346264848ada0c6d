' Stand-in for Sync Framework's server side (not to be had here): a provider over any ADO.NET connection whose sync
' adapters hold the commands that select a table's changes since an anchor and apply a client's changes. Their
' parameters named @sync_... get the session's values, the others the row's column of the same name.

Namespace Microsoft.Synchronization.Data.Server
    ''' <summary>The commands of one table (written for the server: SQL Server change tracking in 007's adapters).</summary>
    Public Class SyncAdapter
        Public Property TableName As String
        Public Property InsertCommand As IDbCommand
        Public Property UpdateCommand As IDbCommand
        Public Property DeleteCommand As IDbCommand
        Public Property SelectIncrementalInsertsCommand As IDbCommand
        Public Property SelectIncrementalUpdatesCommand As IDbCommand
        Public Property SelectIncrementalDeletesCommand As IDbCommand
        Public Property SelectConflictUpdatedRowsCommand As IDbCommand
        Public Property SelectConflictDeletedRowsCommand As IDbCommand
    End Class

    Public Class DbServerSyncProvider
        Inherits ServerSyncProvider
        Public Property Connection As IDbConnection
        Public ReadOnly Property SyncAdapters As New List(Of SyncAdapter)
        ''' <summary>Sets the output parameter @sync_new_received_anchor to the server's current anchor.</summary>
        Public Property SelectNewAnchorCommand As IDbCommand
        Public Event SyncProgress As EventHandler(Of SyncProgressEventArgs)

        Friend Overrides Function GetNewAnchor() As Long
            Using Open()
                SelectNewAnchorCommand.Connection = Connection
                SelectNewAnchorCommand.ExecuteNonQuery()
                Return Convert.ToInt64(CType(SelectNewAnchorCommand.Parameters("@sync_new_received_anchor"), IDataParameter).Value)
            End Using
        End Function

        ''' <summary>The server's changes since the session's last anchor (all rows before the first download).</summary>
        Friend Overrides Function GetChanges(tableName As String, session As SyncSession) As SyncChanges
            Dim adapter = Find(tableName)
            Dim changes As New SyncChanges()
            Dim progress As New SyncTableProgress()
            Using Open()
                Dim run = Sub(command As IDbCommand, target As DataTable)
                              Bind(command, session, Nothing)
                              Using reader = command.ExecuteReader()
                                  target.Load(reader)
                              End Using
                          End Sub
                run(adapter.SelectIncrementalInsertsCommand, changes.Inserts)
                progress.Inserts = changes.Inserts.Rows.Count
                RaiseEvent SyncProgress(Me, New SyncProgressEventArgs(SyncStage.DownloadingInserts, tableName, progress))
                run(adapter.SelectIncrementalUpdatesCommand, changes.Updates)
                progress.Updates = changes.Updates.Rows.Count
                RaiseEvent SyncProgress(Me, New SyncProgressEventArgs(SyncStage.DownloadingUpdates, tableName, progress))
                run(adapter.SelectIncrementalDeletesCommand, changes.Deletes)
                progress.Deletes = changes.Deletes.Rows.Count
                RaiseEvent SyncProgress(Me, New SyncProgressEventArgs(SyncStage.DownloadingDeletes, tableName, progress))
            End Using
            Return changes
        End Function

        ''' <summary>Applies the client's changes with the adapter's commands. A row the server changed since the
        ''' client's anchor is left as the server has it (@sync_row_count 0): the download brings it to the client.
        ''' A row the server refuses (a foreign key, say) is passed over, as the library's default action Continue
        ''' does, and the session goes on with the other rows.</summary>
        Friend Overrides Sub ApplyChanges(tableName As String, changes As SyncChanges, session As SyncSession)
            Dim adapter = Find(tableName)
            Dim progress As New SyncTableProgress()
            Using Open()
                Dim run = Sub(command As IDbCommand, rows As DataTable)
                              For Each row As DataRow In rows.Rows
                                  Bind(command, session, row)
                                  Try
                                      command.ExecuteNonQuery()
                                  Catch ex As Common.DbException
                                  End Try
                              Next
                          End Sub
                run(adapter.InsertCommand, changes.Inserts)
                progress.Inserts = changes.Inserts.Rows.Count
                RaiseEvent SyncProgress(Me, New SyncProgressEventArgs(SyncStage.UploadingInserts, tableName, progress))
                run(adapter.UpdateCommand, changes.Updates)
                progress.Updates = changes.Updates.Rows.Count
                RaiseEvent SyncProgress(Me, New SyncProgressEventArgs(SyncStage.UploadingUpdates, tableName, progress))
                run(adapter.DeleteCommand, changes.Deletes)
                progress.Deletes = changes.Deletes.Rows.Count
                RaiseEvent SyncProgress(Me, New SyncProgressEventArgs(SyncStage.UploadingDeletes, tableName, progress))
            End Using
        End Sub

        Private Function Find(tableName As String) As SyncAdapter
            Dim adapter = SyncAdapters.FirstOrDefault(Function(a) String.Equals(a.TableName, tableName, StringComparison.OrdinalIgnoreCase))
            If adapter Is Nothing Then Throw New InvalidOperationException("No SyncAdapter for the table " & tableName & ".")
            Return adapter
        End Function

        ''' <summary>Opens the connection; disposing the result closes it again.</summary>
        Private Function Open() As IDisposable
            Connection.Open()
            Return New Closer(Connection)
        End Function

        Private Class Closer
            Implements IDisposable
            Private ReadOnly _connection As IDbConnection

            Public Sub New(connection As IDbConnection)
                _connection = connection
            End Sub

            Public Sub Dispose() Implements IDisposable.Dispose
                _connection.Close()
            End Sub
        End Class

        ''' <summary>The session's values into the @sync_ parameters, the row's columns into the others.</summary>
        Private Sub Bind(command As IDbCommand, session As SyncSession, row As DataRow)
            command.Connection = Connection
            For Each p As IDataParameter In command.Parameters
                If p.Direction = ParameterDirection.Output Then Continue For
                Dim name = p.ParameterName.TrimStart("@"c)
                Select Case name.ToLowerInvariant()
                    Case "sync_initialized" : p.Value = session.LastReceivedAnchor.HasValue
                    Case "sync_last_received_anchor" : p.Value = If(session.LastReceivedAnchor.HasValue, CObj(session.LastReceivedAnchor.Value), DBNull.Value)
                    Case "sync_new_received_anchor" : p.Value = session.NewAnchor
                    Case "sync_client_id" : p.Value = session.ClientId
                    Case "sync_client_id_binary" : p.Value = session.ClientId.ToByteArray()
                    Case "sync_force_write" : p.Value = False
                    Case Else : p.Value = If(row.Table.Columns.Contains(name), row(name), DBNull.Value)
                End Select
            Next
        End Sub
    End Class
End Namespace
