''' <summary>
''' A Windows form that shows Products from one long-lived entity context in a grid and exchanges
''' changes between the local store and a server through a sync agent. Saving writes grid edits into
''' the local store. A plain sync creates a new agent, wires its progress and state events to the
''' list box and progress bar, runs Synchronize and rebinds the grid. The full round trip first
''' saves, then syncs Products in both directions, then refreshes the context from the store before
''' rebinding. The three handlers without Handles clauses are attached only to the agent and
''' provider created in button1.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' One context for the form's lifetime: grid edits stay tracked here until SaveChanges, and
    ''' every button reads and writes through it.
    ''' </summary>
    Dim db As New NorthwindEntities()

    Private Sub button3_Click(sender As System.Object, e As System.EventArgs) Handles button3.Click
        dataGridView1.DataSource = db.Products
    End Sub

    ''' <summary>
    ''' Logs row counts per sync stage. For example, stage UploadingInserts with 3 inserts on table
    ''' Products gives "INSERT: Client -&gt; Server Products[3]". A zero count or any other stage
    ''' leaves str empty, so nothing is added.
    ''' </summary>
    Private Sub Form1_SyncProgress(ByVal sender As Object, ByVal e As Microsoft.Synchronization.Data.SyncProgressEventArgs)
        Dim str As String = ""
        Select Case e.SyncStage
            Case Microsoft.Synchronization.SyncStage.UploadingInserts
                If e.TableProgress.Inserts > 0 Then
                    str = "INSERT: Client -> Server " + e.TableMetadata.TableName + "[" + e.TableProgress.Inserts.ToString() + "]"
                End If
            Case Microsoft.Synchronization.SyncStage.UploadingUpdates
                If e.TableProgress.Updates > 0 Then
                    str = "UPDATE: Client -> Server " + e.TableMetadata.TableName + "[" + e.TableProgress.Updates.ToString() + "]"
                End If
            Case Microsoft.Synchronization.SyncStage.UploadingDeletes
                If e.TableProgress.Deletes > 0 Then
                    str = "DELETE: Client -> Server " + e.TableMetadata.TableName + "[" + e.TableProgress.Deletes.ToString() + "]"
                End If
            Case Microsoft.Synchronization.SyncStage.DownloadingInserts
                If e.TableProgress.Inserts > 0 Then
                    str = "INSERT: Client <- Server " + e.TableMetadata.TableName + "[" + e.TableProgress.Inserts.ToString() + "]"
                End If
            Case Microsoft.Synchronization.SyncStage.DownloadingUpdates
                If e.TableProgress.Updates > 0 Then
                    str = "UPDATE: Client <- Server " + e.TableMetadata.TableName + "[" + e.TableProgress.Updates.ToString() + "]"
                End If
            Case Microsoft.Synchronization.SyncStage.DownloadingDeletes
                If e.TableProgress.Deletes > 0 Then
                    str = "DELETE: Client <- Server " + e.TableMetadata.TableName + "[" + e.TableProgress.Deletes.ToString() + "]"
                End If
        End Select

        If str <> "" Then
            listBox1.Items.Add(str)
        End If

        ' Synchronize runs on the UI thread, so pumping messages here lets the list box and
        ' progress bar repaint while the sync is still running.
        Application.DoEvents()
    End Sub

    Private Sub syncAgent_StateChanged(ByVal sender As Object, ByVal e As Microsoft.Synchronization.SessionStateChangedEventArgs)
        listBox1.Items.Add(e.SessionState.ToString())
    End Sub

    Private Sub syncAgent_SessionProgress(ByVal sender As Object, ByVal e As Microsoft.Synchronization.SessionProgressEventArgs)
        ' The ProgressBar setter throws for values outside Minimum..Maximum, so this relies on the
        ' bar keeping a range that covers the 0–100 percentages.
        progressBar1.Value = e.PercentCompleted
    End Sub

    Private Sub button1_Click(sender As System.Object, e As System.EventArgs) Handles button1.Click
        Dim syncAgent As NWCacheSyncAgent = Nothing
        ' A new agent on each click means the handlers below attach once to that agent and do not
        ' pile up across clicks.
        syncAgent = New NWCacheSyncAgent()
        AddHandler syncAgent.SessionProgress, New EventHandler(Of Microsoft.Synchronization.SessionProgressEventArgs)(AddressOf syncAgent_SessionProgress)
        AddHandler syncAgent.StateChanged, New EventHandler(Of Microsoft.Synchronization.SessionStateChangedEventArgs)(AddressOf syncAgent_StateChanged)


        ' Row-level progress comes from the remote provider, which must be a DbServerSyncProvider;
        ' otherwise TryCast yields Nothing and AddHandler throws before any sync starts.
        AddHandler TryCast(syncAgent.RemoteProvider, Microsoft.Synchronization.Data.Server.DbServerSyncProvider).SyncProgress, New EventHandler(Of Microsoft.Synchronization.Data.SyncProgressEventArgs)(AddressOf Form1_SyncProgress)

        Dim syncStats As Microsoft.Synchronization.Data.SyncStatistics = syncAgent.Synchronize()

        ' Rebinding runs a new query through the shared context; with the default merge behaviour,
        ' rows it already tracks keep their in-memory values.
        dataGridView1.DataSource = db.Products

    End Sub

    Private Sub button4_Click(sender As System.Object, e As System.EventArgs) Handles button4.Click
        '1. SAVE CHANGES ===> SQL CE 
        db.SaveChanges()

        '2 SYNCHRONISIEREN
        Dim syncAgent As NWCacheSyncAgent = Nothing
        syncAgent = New NWCacheSyncAgent()
        ' Both directions for Products on this agent, so the edits just saved locally are uploaded
        ' and server changes are downloaded in the same session.
        syncAgent.Products.SyncDirection = Microsoft.Synchronization.Data.SyncDirection.Bidirectional
        Dim syncStats As Microsoft.Synchronization.Data.SyncStatistics = syncAgent.Synchronize()
        ' Only the download total is reported; the refresh that follows is what brings those
        ' downloaded values into entities the context already tracks.
        listBox1.Items.Add("TotalChangesDownloaded : " + syncStats.TotalChangesDownloaded.ToString())

        '2b. REFRESH (einfachste Lösung)
        db.Refresh(System.Data.Objects.RefreshMode.StoreWins, db.Products)

        '3. db in grid einlesen
        dataGridView1.DataSource = db.Products
    End Sub

    ''' <summary>
    ''' Persists pending grid edits to the local store only; no exchange with the server happens
    ''' here.
    ''' </summary>
    Private Sub button2_Click(sender As System.Object, e As System.EventArgs) Handles button2.Click
        '1. SAVE CHANGES ===> SQL CE 
        db.SaveChanges()

    End Sub

End Class
