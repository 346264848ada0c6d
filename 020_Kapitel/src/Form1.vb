' A Windows Forms demo that runs Entity Framework ObjectContext operations against a club database
' of members (Mitglieder) and clubs (Vereine): adding and linking entities, querying, saving, and
' listing tracked changes. Most buttons share the field ctx, which is only assigned in
' button1_Click, so button1 must be clicked before any of them. button1 also attaches two handlers
' to the context: one logs state-manager changes into listBox1, and one checks pending entries
' before each save. Other buttons create their own short-lived contexts, or open an
' EntityConnection to run Entity SQL, store SQL or a function import directly.
Imports System.Data.EntityClient
Imports System.Data.Objects

Public Class Form1
    ''' <summary>
    ''' Shared context, Nothing until button1 is clicked. Each later click replaces it with a fresh
    ''' instance, so unsaved changes tracked by the old instance are no longer reachable from the
    ''' form.
    ''' </summary>
    Dim ctx As VereinDBEntities

    ''' <summary>
    ''' Inserts at index 0 so the newest Add or Remove event is listed first. e.Element is the
    ''' entity or relationship whose tracking changed.
    ''' </summary>
    Private Sub ObjectStateManager_ObjectStateManagerChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        listBox1.Items.Insert(0, e.Action.ToString & ": " & e.Element.ToString)
    End Sub

    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        '/// Neuer Context
        ctx = New VereinDBEntities()

        '/// ObjectStateManager Events
        AddHandler ctx.SavingChanges, AddressOf ctx_SavingChanges
        AddHandler ctx.ObjectStateManager.ObjectStateManagerChanged, AddressOf ObjectStateManager_ObjectStateManagerChanged
    End Sub

    ''' <summary>
    ''' Runs inside SaveChanges before anything is written, and any exception thrown here aborts the
    ''' whole save. The three states are combined as flags, so one call returns every pending entry.
    ''' Example: a member added with Vorname "Peter" makes button3's SaveChanges throw
    ''' InvalidOperationException, which button3 does not catch.
    ''' </summary>
    Private Sub ctx_SavingChanges(ByVal sender As Object, ByVal e As System.EventArgs)
        '/// Prüfung vorm Schreiben der Daten
        For Each objEntry As System.Data.Objects.ObjectStateEntry In ctx.ObjectStateManager.GetObjectStateEntries(EntityState.Added Or EntityState.Deleted Or EntityState.Modified)
            ' Only entries of the Mitglieder set reach the cast on the next line, which needs a
            ' Mitglieder entity.
            If (objEntry.EntitySet.Name = "Mitglieder") Then
                Dim currentMitglieder As Mitglieder = objEntry.Entity
                If (currentMitglieder.EntityState = EntityState.Added) Then
                    '/// Neues Mitglied hinzugefügt
                    If currentMitglieder.Vorname = "Peter" Then
                        Throw New InvalidOperationException("Peter wollen wir nicht ...")
                    End If
                ElseIf (currentMitglieder.EntityState = EntityState.Modified) Then
                    '/// Mitglied geändert
                ElseIf (currentMitglieder.EntityState = EntityState.Deleted) Then
                    '/// Mitglied gelöscht
                End If
            End If
        Next
    End Sub

    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
        ' Binding the entity set runs the query. The empty Catch ignores a missing column; if the
        ' first Remove throws, the second one is skipped.
        dataGridView1.DataSource = ctx.Mitglieder
        Try
            dataGridView1.Columns.Remove("VereinsVorsitze")
            dataGridView1.Columns.Remove("VereinsMitgliedschaften")
        Catch
        End Try
    End Sub

    Private Sub button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button3.Click
        Try
            ' Writes all pending changes of the shared context in one call, after
            ' ctx_SavingChanges has checked them.
            ctx.SaveChanges()
        Catch ex As System.Data.OptimisticConcurrencyException
            '/// Was immer nötig ist, um das Problem zu lösen - hier gewinnt die Datenbank
            ctx.Refresh(RefreshMode.StoreWins, ctx.Mitglieder)
            ctx.SaveChanges()
        End Try
    End Sub

    Private Sub button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button4.Click
        ' The three members are only tracked as Added; nothing is written until button3 saves.
        Dim m1 As Mitglieder = Mitglieder.CreateMitglieder(0, "Hans", "Glück")
        ctx.AddToMitglieder(m1)
        ctx.AddToMitglieder(Mitglieder.CreateMitglieder(0, "Paul", "Waldner"))
        ctx.AddToMitglieder(Mitglieder.CreateMitglieder(0, "Werner", "Wiesengrün"))
    End Sub

    Private Sub button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button5.Click
        Dim v As New Vereine
        v.Name = "Taubenzüchter"
        v.Ort = "Bad Taubhausen"
        v.PLZ = "12345"
        v.Strasse = "Bienengasse 333"


        ' Needs a member with Nachname "Glück" in the database, for example after button4 and
        ' button3. First throws otherwise, because the query reads the store, not unsaved Added
        ' entities. Linking the new club to a tracked member brings it into the context, so
        ' AddToVereine is not called.
        v.Mitgliedsliste.Add( _
                (From m In ctx.Mitglieder _
                Where m.Nachname = "Glück").First)

        ' The second query returns the same tracked instance, which becomes chair as well as
        ' member. Call is needed because a VB statement cannot start with a parenthesis.
        Call (From m In ctx.Mitglieder _
         Where m.Nachname = "Glück").First.VereinsVorsitze.Add(v)
    End Sub

    Private Sub button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button6.Click
        Dim Verein As New Vereine
        Verein.Name = "VB-Freunde"
        Verein.Ort = "Frankfurt"
        Verein.PLZ = "54321"
        Verein.Strasse = "Programiererweg 5"

        ' Neither club nor members are tracked yet. AddToVereine below pulls the whole graph into
        ' the context as Added.
        Verein.Mitgliedsliste.Add(Mitglieder.CreateMitglieder(0, "Bernd", "Sonnleitner"))
        Verein.Mitgliedsliste.Add(Mitglieder.CreateMitglieder(0, "Klaus", "Brandauer"))

        ' LINQ to Objects over the in-memory list, so the unsaved member "Sonnleitner" is found.
        Verein.Vorsitzender = (From m In Verein.Mitgliedsliste
                               Where m.Nachname = "Sonnleitner").First

        ctx.AddToVereine(Verein)
    End Sub

    Private Sub button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button7.Click
        ' First throws if no club name contains "VB". The two message boxes show the entity state
        ' before and after the context is disposed and the name is changed.
        Dim Verein = (From v In ctx.Vereine
                     Where v.Name.Contains("VB")).First

        MessageBox.Show(Verein.Name & ": " & Verein.EntityState.ToString)
        ctx.Dispose()

        Verein.Name = "VB-Freunde 2008 e.V."

        MessageBox.Show(Verein.Name & ": " & Verein.EntityState.ToString)

        ' The entity read above is no longer tracked. It is matched by key in a new context, and
        ' ApplyPropertyChanges copies its values onto the reloaded copy, which marks the changed
        ' properties as Modified. If no row matches, nothing is saved. The new context gets
        ' button1's handlers.
        button1_Click(sender, e)
        Dim key = ctx.CreateEntityKey("Vereine", Verein)

        Dim ver As Object
        If (ctx.TryGetObjectByKey(key, ver)) Then
            ctx.ApplyPropertyChanges("Vereine", Verein)
        End If

        ctx.SaveChanges()
    End Sub

    Private Sub button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button8.Click
        ' Reads column 0 of the current row as the member Id, which assumes button2 has filled the
        ' grid. If the Id is unknown, FirstOrDefault returns Nothing and the property access
        ' throws.
        Dim id As Integer = Integer.Parse(dataGridView1.CurrentRow.Cells(0).Value.ToString)
        ' Include loads the memberships in the same query, so the collection is filled without
        ' lazy loading.
        Dim Vereine = (From m In ctx.Mitglieder.Include("VereinsMitgliedschaften")
                      Where m.Id = id).FirstOrDefault().VereinsMitgliedschaften

        dataGridView2.DataSource = Vereine
    End Sub

    Private Sub button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button9.Click
        Dim Mitglieder = (From v In ctx.Vereine.Include("Mitgliedsliste") _
                          Where v.Name.Contains("VB")).FirstOrDefault.Mitgliedsliste
        dataGridView2.DataSource = Mitglieder
    End Sub

    Private Sub button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button10.Click
        ' Include loads the chair in the same query. Verein is Nothing if no name contains "VB".
        Dim Verein = (From v In ctx.Vereine.Include("Vorsitzender") _
                      Where v.Name.Contains("VB")).FirstOrDefault()
        MessageBox.Show(Verein.Name)
        MessageBox.Show(Verein.Vorsitzender.Vorname & " " & Verein.Vorsitzender.Nachname)
    End Sub

    Private Sub button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button11.Click
        listBox1.Items.Clear()
        ' For each modified entity, shows its key and each field's type with its original and
        ' current values. Only the first key value is shown, so a composite key appears as its
        ' first part only.
        For Each oseM As System.Data.Objects.ObjectStateEntry In ctx.ObjectStateManager.GetObjectStateEntries(EntityState.Modified)
            listBox1.Items.Add("Änderung für: " & oseM.EntityKey.EntityContainerName & "." & oseM.EntityKey.EntitySetName & "." & oseM.EntityKey.EntityKeyValues.First.Key & " = " & oseM.EntityKey.EntityKeyValues.First.Value)
            For i As Integer = 0 To oseM.CurrentValues.FieldCount - 1
                listBox1.Items.Add(oseM.CurrentValues.DataRecordInfo.FieldMetadata(i).FieldType.ToString & ": " & oseM.OriginalValues(i) & " -> " & oseM.CurrentValues(i))
            Next
            listBox1.Items.Add("")
        Next

        ' Relationship entries have no entity key, so they are filtered out before the key text is
        ' built.
        For Each oseM As System.Data.Objects.ObjectStateEntry In ctx.ObjectStateManager.GetObjectStateEntries(EntityState.Deleted).Where(Function(o) Not o.IsRelationship)
            listBox1.Items.Add("Gelöscht: " & oseM.EntityKey.EntityContainerName & "." & oseM.EntityKey.EntitySetName & "." & oseM.EntityKey.EntityKeyValues.First.Key & " = " & oseM.EntityKey.EntityKeyValues.First.Value)
            listBox1.Items.Add("")
        Next

        For Each oseM As System.Data.Objects.ObjectStateEntry In ctx.ObjectStateManager.GetObjectStateEntries(EntityState.Added).Where(Function(o) Not o.IsRelationship)
            ' Added entities only have a temporary key without key values, so just the container
            ' and set names are shown.
            listBox1.Items.Add("Hinzugefügt: " & oseM.EntityKey.EntityContainerName & "." & oseM.EntityKey.EntitySetName)
            For i As Integer = 0 To oseM.CurrentValues.FieldCount - 1
                listBox1.Items.Add(oseM.CurrentValues.DataRecordInfo.FieldMetadata(i).FieldType.ToString & ": " & oseM.CurrentValues(i))
            Next
            listBox1.Items.Add("")
        Next

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' The connection comes from the named connection string. EntityCommand readers require
        ' SequentialAccess, so columns must be read in order.
        Using conn As New EntityConnection("Name=VereinDBEntities")
            conn.Open()
            Dim comm = conn.CreateCommand()
            ' Entity SQL: it names the entity container and entity set, not the database table.
            comm.CommandText = "SELECT VALUE m FROM VereinDBEntities.Mitglieder AS m " &
                               "ORDER BY m.Nachname"
            Dim reader As System.Data.Common.DbDataReader
            reader = comm.ExecuteReader(CommandBehavior.SequentialAccess)
            While reader.Read
                listBox1.Items.Add(reader("Nachname").ToString)
            End While
            reader.Close()
        End Using
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' This local ctx hides the shared field. The query runs only when the grid enumerates it,
        ' so this context must stay undisposed until then.
        Dim ctx As New VereinDBEntities
        Dim VereineQuery = _
         ctx.CreateQuery(Of Vereine)("SELECT VALUE v " & _
                                     "FROM VereinDBEntities.Vereine " & _
                                     "AS v " & _
                                     "WHERE v.Vorsitzender.Nachname == 'Sonnleitner'")

        ' The WHERE clause navigates the chair relationship inside Entity SQL.
        dataGridView1.DataSource = VereineQuery
    End Sub

    Private Sub button14_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button14.Click
        Dim ctx As New VereinDBEntities
        Dim MitgliederNamensAuswertung = _
            From m In ctx.Mitglieder _
            Select New With {.Name = ctx.TestFunktion(m.Vorname, m.Nachname), _
                             .Vorname = m.Vorname}

        ' The anonymous-type projection is evaluated when the grid binds it.
        dataGridView1.DataSource = MitgliederNamensAuswertung
    End Sub

    Private Sub button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button18.Click
        Dim c As New VereinDBEntities()
        ' With lazy loading off, Vorsitzender stays Nothing until Load runs one extra query per
        ' club. A club without a chair makes the Nachname access throw.
        c.ContextOptions.LazyLoadingEnabled = False

        For Each v As Vereine In c.Vereine
            MessageBox.Show(v.Name)
            v.VorsitzenderReference.Load()
            MessageBox.Show(v.Vorsitzender.Nachname)
        Next
    End Sub


    Private Sub button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button15.Click
        Dim c As New ProbeModell()
        c.CreateDatabase()

        Dim v = c.KundenMenge
        dataGridView1.DataSource = v
    End Sub

    Private Sub button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button16.Click
        Using conn As New EntityClient.EntityConnection("Name=VereinDBEntities")
            conn.Open()
            Dim comm = conn.CreateCommand()
            ' Counts members in Entity SQL. ToTraceString shows the store SQL generated from it.
            comm.CommandText = "SELECT VALUE COUNT(m.id) FROM VereinDBEntities.Mitglieder AS m"
            MessageBox.Show("Mitglieder: " & comm.ExecuteScalar().ToString)
            MessageBox.Show(comm.ToTraceString())
        End Using
    End Sub

    Private Sub button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button17.Click
        Using conn As New EntityConnection("Name=VereinDBEntities")
            conn.Open()
            Dim comm = conn.CreateCommand()
            comm.CommandText = "SELECT VALUE m FROM VereinDBEntities.Mitglieder AS m WHERE m.Nachname LIKE @Nachname"
            ' The name is given without "@". "Ge%" matches last names starting with "Ge".
            comm.Parameters.AddWithValue("Nachname", "Ge%")
            Dim reader As System.Data.Common.DbDataReader
            reader = comm.ExecuteReader(CommandBehavior.SequentialAccess)
            While reader.Read
                listBox1.Items.Add(reader("Nachname").ToString)
            End While
            reader.Close()
        End Using

    End Sub

    Private Sub button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button19.Click
        Dim ctx As New VereinDBEntities
        ctx.ContextOptions.LazyLoadingEnabled = False

        Dim m As Mitglieder = _
            ctx.GetObjectByKey(New System.Data.EntityKey("VereinDBEntities.Mitglieder", "Id", 8))
        MessageBox.Show(m.Nachname)
    End Sub

    Private Sub button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button20.Click
        Dim ctx As New VereinDBEntities
        ' Raw store SQL bypasses the context, so SavingChanges checks and change tracking do not
        ' apply.
        ctx.ExecuteStoreCommand("INSERT INTO mitglieder(Vorname, Nachname) VALUES ('Gunther', 'Weinberger');")
    End Sub

    Private Sub button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button21.Click
        Dim ctx As New VereinDBEntities
        Dim MitgliederNachname = _
            ctx.ExecuteStoreQuery(Of Mitglieder)("SELECT * FROM mitglieder WHERE nachname LIKE 'G%'", "Mitglieder", MergeOption.PreserveChanges)

        Dim Mitglied As Mitglieder
        Mitglied = MitgliederNachname.FirstOrDefault()
        Mitglied.Nachname = "Sonnleiiitner"
        ctx.SaveChanges()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Dim ctx As New VereinDBEntities
        ' Calls the function import. FirstOrDefault takes its first result, and w is Nothing if
        ' there is none, so ToString would throw.
        Dim c = ctx.Mitgliederanzahl()
        Dim w = c.FirstOrDefault()
        MessageBox.Show(w.ToString)
        MessageBox.Show(w.ToString)
    End Sub

End Class
