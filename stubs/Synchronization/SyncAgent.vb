' Stand-in for Sync Framework (ADO.NET synchronization services, not to be had here): the agent that runs a session
' between a client provider (the local store) and a server provider, table by table, with its events.
' Only what part 007 calls. The work is done by the providers through ADO.NET; the agent hands the changes over.

Namespace Microsoft.Synchronization
    ''' <summary>The stages a server provider reports in its SyncProgress event (numbered as part 007 reads them).</summary>
    Public Enum SyncStage
        UploadingInserts = 8
        UploadingUpdates = 9
        UploadingDeletes = 10
        DownloadingInserts = 11
        DownloadingUpdates = 12
        DownloadingDeletes = 13
    End Enum

    Public Enum SyncSessionState
        Ready
        Synchronizing
    End Enum

    Public Class SessionStateChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property SessionState As SyncSessionState

        Public Sub New(state As SyncSessionState)
            SessionState = state
        End Sub
    End Class

    Public Class SessionProgressEventArgs
        Inherits EventArgs
        Public ReadOnly Property PercentCompleted As Integer

        Public Sub New(percent As Integer)
            PercentCompleted = percent
        End Sub
    End Class

    ''' <summary>Runs a session: for each sync table, in their order, uploads the client's changes (Bidirectional
    ''' tables) and downloads the server's since the anchors the client keeps.</summary>
    Public Class SyncAgent
        Public Property LocalProvider As Data.ClientSyncProvider
        Public Property RemoteProvider As Data.ServerSyncProvider
        Protected ReadOnly Property SyncTables As New List(Of Data.SyncTable)
        Public Event StateChanged As EventHandler(Of SessionStateChangedEventArgs)
        Public Event SessionProgress As EventHandler(Of SessionProgressEventArgs)

        Public Function Synchronize() As Data.SyncStatistics
            RaiseEvent StateChanged(Me, New SessionStateChangedEventArgs(SyncSessionState.Synchronizing))
            Dim statistics As New Data.SyncStatistics()
            Dim session As New Data.SyncSession With {.ClientId = LocalProvider.ClientId, .NewAnchor = RemoteProvider.GetNewAnchor()}
            For i = 0 To SyncTables.Count - 1
                Dim table = SyncTables(i)
                session.LastReceivedAnchor = LocalProvider.GetReceivedAnchor(table.TableName)
                If table.SyncDirection = Data.SyncDirection.Bidirectional Then
                    Dim sent As Long
                    RemoteProvider.ApplyChanges(table.TableName, LocalProvider.GetChanges(table.TableName, sent), session)
                    LocalProvider.SetSentAnchor(table.TableName, sent)
                End If
                Dim changes = RemoteProvider.GetChanges(table.TableName, session)
                LocalProvider.ApplyChanges(table.TableName, changes, session)
                statistics.TotalChangesDownloaded += changes.Count
                RaiseEvent SessionProgress(Me, New SessionProgressEventArgs((i + 1) * 100 \ SyncTables.Count))
            Next
            RaiseEvent StateChanged(Me, New SessionStateChangedEventArgs(SyncSessionState.Ready))
            Return statistics
        End Function
    End Class
End Namespace

Namespace Microsoft.Synchronization.Data
    Public Enum SyncDirection
        DownloadOnly
        Bidirectional
    End Enum

    ''' <summary>A table of the session: its name and the direction its changes go.</summary>
    Public Class SyncTable
        Public Property TableName As String
        Public Property SyncDirection As SyncDirection = SyncDirection.DownloadOnly

        Public Sub New(tableName As String)
            Me.TableName = tableName
        End Sub
    End Class

    Public Class SyncStatistics
        Public Property TotalChangesDownloaded As Integer
    End Class

    Public Class SyncTableMetadata
        Public Property TableName As String
    End Class

    ''' <summary>The changes of one table handled so far in the current stage.</summary>
    Public Class SyncTableProgress
        Public Property Inserts As Integer
        Public Property Updates As Integer
        Public Property Deletes As Integer
    End Class

    Public Class SyncProgressEventArgs
        Inherits EventArgs
        Public ReadOnly Property SyncStage As SyncStage
        Public ReadOnly Property TableMetadata As SyncTableMetadata
        Public ReadOnly Property TableProgress As SyncTableProgress

        Public Sub New(stage As SyncStage, tableName As String, progress As SyncTableProgress)
            SyncStage = stage
            TableMetadata = New SyncTableMetadata With {.TableName = tableName}
            TableProgress = progress
        End Sub
    End Class

    ''' <summary>What a session hands to the providers: the client's id, the table's last anchor (Nothing before
    ''' its first download) and the server's anchor of this session.</summary>
    Friend Class SyncSession
        Public ClientId As Guid
        Public LastReceivedAnchor As Long?
        Public NewAnchor As Long
    End Class

    ''' <summary>The changes of one table: inserted and updated rows with all their columns, deleted rows with their key.</summary>
    Friend Class SyncChanges
        Public Inserts As New DataTable()
        Public Updates As New DataTable()
        Public Deletes As New DataTable()

        Public ReadOnly Property Count As Integer
            Get
                Return Inserts.Rows.Count + Updates.Rows.Count + Deletes.Rows.Count
            End Get
        End Property
    End Class

    Public MustInherit Class ServerSyncProvider
        Friend MustOverride Function GetNewAnchor() As Long
        Friend MustOverride Function GetChanges(tableName As String, session As SyncSession) As SyncChanges
        Friend MustOverride Sub ApplyChanges(tableName As String, changes As SyncChanges, session As SyncSession)
    End Class

    Public MustInherit Class ClientSyncProvider
        Friend MustOverride ReadOnly Property ClientId As Guid
        Friend MustOverride Function GetReceivedAnchor(tableName As String) As Long?
        ''' <summary>The local changes not yet sent; sent is the anchor to keep once they are.</summary>
        Friend MustOverride Function GetChanges(tableName As String, ByRef sent As Long) As SyncChanges
        Friend MustOverride Sub SetSentAnchor(tableName As String, sent As Long)
        ''' <summary>Applies the server's changes and keeps the session's new anchor for the table.</summary>
        Friend MustOverride Sub ApplyChanges(tableName As String, changes As SyncChanges, session As SyncSession)
    End Class
End Namespace
