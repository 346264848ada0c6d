Imports System.Configuration
Imports System.Data.EntityClient
Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>020 Kapitel: the Entity Framework jobs of its form on VereinDB (SQL Server stand-in).</summary>
Public Class Part020Tests
    ''' <summary>
    ''' The shared constructor runs once, before the first test of the class touches a form, so the
    ''' resources are registered before any Kapitel.Form1 builds its context.
    ''' </summary>
    Shared Sub New()
        EdmResources.EdmResources.Register()
    End Sub

    ''' <summary>The form shown with its context opened (button1), as each job starts.</summary>
    Private Shared Function Open() As Kapitel.Form1
        ' Every test that uses Open gets a form whose button1 has already been clicked, so the
        ' later button handlers and Context(f) find the context in place.
        Dim f = Ui.Show(New Kapitel.Form1())
        Ui.Click(f, "button1")
        Return f
    End Function

    ''' <summary>A value read from VereinDB through SqlClient, past the program.</summary>
    Private Shared Function Scalar(sql As String, ParamArray values As Object()) As Object
        ' The config entry holds an Entity Framework connection string.
        ' EntityConnectionStringBuilder splits off its inner provider string, so SqlClient reaches
        ' the same database directly.
        Dim cs = New EntityConnectionStringBuilder(ConfigurationManager.ConnectionStrings("VereinDBEntities").ConnectionString).ProviderConnectionString
        Using c As New SqlConnection(cs), cmd As New SqlCommand(sql, c)
            ' Values bind by position as @p0, @p1 and so on. The call Scalar("... WHERE v.Id =
            ' @p0", id) therefore binds id to @p0.
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            c.Open()
            ' ExecuteScalar returns the first column of the first row. It gives Nothing when no
            ' row comes back and DBNull for a SQL NULL.
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function Count(sql As String, ParamArray values As Object()) As Integer
        ' Callers pass only the FROM/WHERE tail. For example, "FROM Mitglieder WHERE Nachname =
        ' @p0" runs as "SELECT COUNT(*) FROM Mitglieder WHERE Nachname = @p0", and CInt converts
        ' the Int32 that COUNT returns.
        Return CInt(Scalar("SELECT COUNT(*) " & sql, values))
    End Function

    Private Shared Function Context(f As Kapitel.Form1) As Kapitel.VereinDBEntities
        ' Reflection reads the form's non-public instance field ctx. Tests can then add, change or
        ' delete entities in the very context the form's buttons later save or list.
        Return CType(GetType(Kapitel.Form1).GetField("ctx", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Kapitel.VereinDBEntities)
    End Function

    Private Shared Function Cells(f As Kapitel.Form1, grid As String, column As String) As List(Of String)
        Dim g = Ui.Find(Of DataGridView)(f, grid)
        ' The grid's placeholder row for new entries is skipped, so it can't add a blank name to
        ' the result.
        Return g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(column).Value)).ToList()
    End Function

    Private Shared Function Items(f As Kapitel.Form1) As List(Of String)
        Return Ui.Find(Of ListBox)(f, "listBox1").Items.Cast(Of Object).Select(Function(o) o.ToString()).ToList()
    End Function

    <Fact>
    Public Sub ContextAndLoad_ListStateManagerEventsAndMembers()
        Using f = Open()
            Ui.Click(f, "button2")
            Dim names = Cells(f, "dataGridView1", "Nachname")
            Assert.Contains("Berger", names)
            Assert.Contains("Richter", names)
            Assert.True(names.Count >= 8)
            ' The list must hold one "Add: Kapitel.Mitglieder" line per loaded member. Eight rows
            ' in the grid therefore need exactly eight such lines.
            Assert.Equal(names.Count, Items(f).Where(Function(i) i = "Add: Kapitel.Mitglieder").Count())
        End Using
    End Sub

    <Fact>
    Public Sub LoadMembers_RemovesTheClubColumns()
        Using f = Open()
            Ui.Click(f, "button2")
            Dim names = Ui.Find(Of DataGridView)(f, "dataGridView1").Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name).ToList()
            Assert.Contains("Nachname", names)
            Assert.DoesNotContain("VereinsVorsitze", names)
            Assert.DoesNotContain("VereinsMitgliedschaften", names)
        End Using
    End Sub

    <Fact>
    Public Sub AddThreeAndSave_WritesTheMembers()
        ' The count is taken before the form runs, and only the difference is checked, so
        ' leftovers from earlier runs don't matter.
        Dim before = Count("FROM Mitglieder WHERE Nachname = @p0", "Wiesengrün")
        Using f = Open()
            Ui.Click(f, "button4")
            Ui.Click(f, "button11")
            ' Three Mitglieder are added, but the check after saving expects just one more row
            ' with the surname Wiesengrün.
            Assert.Equal(3, Items(f).Where(Function(i) i = "Hinzugefügt: VereinDBEntities.Mitglieder").Count())
            Ui.Click(f, "button3")
        End Using
        Assert.Equal(before + 1, Count("FROM Mitglieder WHERE Nachname = @p0", "Wiesengrün"))
    End Sub

    <Fact>
    Public Sub Save_RefusesANewPeterAndWritesNothing()
        Dim before = Count("FROM Mitglieder")
        Using f = Open()
            Ui.Click(f, "button4")
            ' This member is added straight to the form's context. The save in button3 then meets
            ' a Vorname of Peter and must throw.
            Context(f).AddToMitglieder(Kapitel.Mitglieder.CreateMitglieder(0, "Peter", "Pfeiffer"))
            Dim ex = Assert.Throws(Of InvalidOperationException)(Sub() Ui.Click(f, "button3"))
            Assert.Equal("Peter wollen wir nicht ...", ex.Message)
        End Using
        ' The total is unchanged, so nothing from button4 was written either when the save was
        ' refused.
        Assert.Equal(before, Count("FROM Mitglieder"))
    End Sub

    <Fact>
    Public Sub MembersTypedIntoGrid_PeterRefused_OthersSaved()
        Dim before = Count("FROM Mitglieder WHERE Nachname = @p0", "Ott")
        ' Each name gets a fresh form. The Peter save throws, so only Eva's row reaches the table,
        ' and the Ott count grows by exactly one.
        For Each name In {"Peter", "Eva"}
            Using f = Open()
                Ui.Click(f, "button2")
                Dim grid = Ui.Find(Of DataGridView)(f, "dataGridView1")
                Ui.TypeNewRow(grid, "Vorname=" & name, "Nachname=Ott")
                ' Moving the current cell off the typed row ends its edit, which commits it to the
                ' bound data. DoEvents lets the grid process that before button3 saves.
                grid.CurrentCell = grid.Rows(0).Cells(0)
                Application.DoEvents()
                If name = "Peter" Then
                    Assert.Equal("Peter wollen wir nicht ...", Assert.Throws(Of InvalidOperationException)(Sub() Ui.Click(f, "button3")).Message)
                Else
                    Ui.Click(f, "button3")
                End If
            End Using
        Next
        Assert.Equal(before + 1, Count("FROM Mitglieder WHERE Nachname = @p0", "Ott"))
        Assert.Equal(0, Count("FROM Mitglieder WHERE Vorname = @p0", "Peter"))
    End Sub

    <Fact>
    Public Sub Member_RefusesASurnameUnderThreeLetters()
        ' Surname "Bo" is refused while "Alt" passes, so a surname needs at least three letters.
        Dim ex = Assert.Throws(Of Exception)(Sub() Kapitel.Mitglieder.CreateMitglieder(0, "Al", "Bo"))
        Assert.Equal("Geben Sie einen Nachnamen ein!", ex.Message)
        Assert.Equal("Alt", Kapitel.Mitglieder.CreateMitglieder(0, "Al", "Alt").Nachname)
    End Sub

    <Fact>
    Public Sub Taubenzuechter_GetsGlueckAsChairmanAndMember()
        Using f = Open()
            Ui.Click(f, "button4")
            Ui.Click(f, "button3")
            ' The count is taken after the first save, so only the club added by button5 is
            ' expected to raise it.
            Dim clubs = Count("FROM Vereine WHERE Name = @p0", "Taubenzüchter")
            Ui.Click(f, "button5")
            Ui.Click(f, "button3")
            Assert.Equal(clubs + 1, Count("FROM Vereine WHERE Name = @p0", "Taubenzüchter"))
        End Using
        ' The highest Id among the Taubenzüchter clubs is taken as the club just saved.
        Dim id = Scalar("SELECT MAX(Id) FROM Vereine WHERE Name = @p0", "Taubenzüchter")
        Assert.Equal("Glück", Scalar("SELECT m.Nachname FROM Vereine v JOIN Mitglieder m ON m.Id = v.Vorsitzender WHERE v.Id = @p0", id))
        ' Mitgliedsliste links clubs to members through its Verein and Mitglied columns. Glück
        ' must therefore be both the chairman and a listed member of that club.
        Assert.Equal("Glück", Scalar("SELECT m.Nachname FROM Mitgliedsliste l JOIN Mitglieder m ON m.Id = l.Mitglied WHERE l.Verein = @p0", id))
    End Sub

    ''' <summary>VB-Freunde with its two members and chairman, saved (button6, button3).</summary>
    Private Shared Function AddVbFreunde() As Object
        ' The form is disposed before the query, and the highest VB-Freunde Id is returned as the
        ' club this call added.
        Using f = Open()
            Ui.Click(f, "button6")
            Ui.Click(f, "button3")
        End Using
        Return Scalar("SELECT MAX(Id) FROM Vereine WHERE Name = @p0", "VB-Freunde")
    End Function

    <Fact>
    Public Sub VbFreunde_IsSavedWithTwoMembersAndChairman()
        Dim id = AddVbFreunde()
        Assert.Equal(2, Count("FROM Mitgliedsliste WHERE Verein = @p0", id))
        Assert.Equal("Sonnleitner", Scalar("SELECT m.Nachname FROM Vereine v JOIN Mitglieder m ON m.Id = v.Vorsitzender WHERE v.Id = @p0", id))
    End Sub

    <Fact>
    Public Sub ApplyPropertyChanges_RenamesTheClubThroughANewContext()
        AddVbFreunde()
        ' Clubs that already carry the new name from earlier runs are counted first, so only this
        ' run's rename is measured.
        Dim renamed = Count("FROM Vereine WHERE Name = @p0", "VB-Freunde 2008 e.V.")
        Using f = Open()
            Ui.Click(f, "button7")
            ' The first message ends in the entity's state, Unchanged. The second begins with the
            ' name it has after the rename.
            Assert.Equal(2, Ui.Messages.Count)
            Assert.EndsWith(": Unchanged", Ui.Messages(0))
            Assert.StartsWith("VB-Freunde 2008 e.V.: ", Ui.Messages(1))
            ' The first VB club found may carry the new name from an earlier run already.
            Dim wasRenamed = Ui.Messages(0).StartsWith("VB-Freunde 2008 e.V.:")
            ' For example, with renamed = 2 and a first club still named VB-Freunde, the count
            ' must become 3. If that club was already renamed, it stays 2.
            Assert.Equal(renamed + If(wasRenamed, 0, 1), Count("FROM Vereine WHERE Name = @p0", "VB-Freunde 2008 e.V."))
        End Using
    End Sub

    <Fact>
    Public Sub SelectedMember_ShowsTheirClubs()
        Using f = Open()
            Ui.Click(f, "button2")
            Dim grid = Ui.Find(Of DataGridView)(f, "dataGridView1")
            ' Making a cell of Berger's row current is what tells button8 which member to show
            ' clubs for.
            grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Nachname").Value) = "Berger").Cells(0)
            Ui.Click(f, "button8")
            Assert.Equal({"Schachfreunde"}, Cells(f, "dataGridView2", "Name"))
        End Using
    End Sub

    <Fact>
    Public Sub VbClub_ShowsMembersAndChairman()
        AddVbFreunde()
        Using f = Open()
            Ui.Click(f, "button9")
            Dim names = Cells(f, "dataGridView2", "Nachname")
            Assert.Equal(2, names.Count)
            Assert.Contains("Sonnleitner", names)
            Assert.Contains("Brandauer", names)
            Ui.Click(f, "button10")
            Assert.Equal(2, Ui.Messages.Count)
            Assert.Equal("Bernd Sonnleitner", Ui.Messages(1))
        End Using
    End Sub

    <Fact>
    Public Sub StateManager_ListsChangedValues()
        Using f = Open()
            Ui.Click(f, "button2")
            ' ToList runs the query and yields entities tracked by the context. Setting Vorname
            ' then leaves a change for button11 to report.
            Dim m = Context(f).Mitglieder.ToList().First(Function(x) x.Nachname = "Lindner")
            m.Vorname = "Martha"
            Ui.Click(f, "button11")
            Dim lines = Items(f)
            Assert.Contains("Änderung für: VereinDBEntities.Mitglieder.Id = 3", lines)
            ' The change line shows the original value, then the current one.
            Assert.Contains("Vorname: Marta -> Martha", lines)
        End Using
    End Sub

    <Fact>
    Public Sub StateManager_ListsTheNewClubAndItsMembers()
        Using f = Open()
            Ui.Click(f, "button6")
            Ui.Click(f, "button11")
            Dim lines = Items(f)
            ' Assert.Single with a value demands exactly one line equal to it.
            Assert.Single(lines, "Hinzugefügt: VereinDBEntities.Vereine")
            Assert.Equal(2, lines.Where(Function(l) l = "Hinzugefügt: VereinDBEntities.Mitglieder").Count())
            Assert.Contains("Name: VB-Freunde", lines)
            Assert.Contains("Nachname: Sonnleitner", lines)
            Assert.Contains("Nachname: Brandauer", lines)
        End Using
    End Sub

    <Fact>
    Public Sub StateManager_ListsADeletedMemberWithoutItsClubLinks()
        Using f = Open()
            ' Include loads the member's club links with it, and NotEmpty proves they exist. The
            ' expected list still holds only the deletion line and an empty line.
            Dim m = Context(f).Mitglieder.Include("VereinsMitgliedschaften").Where(Function(x) x.Nachname = "Berger").First()
            Assert.NotEmpty(m.VereinsMitgliedschaften)
            Context(f).DeleteObject(m)
            Ui.Click(f, "button11")
            Assert.Equal({"Gelöscht: VereinDBEntities.Mitglieder.Id = 1", ""}, Items(f))
        End Using
    End Sub

    <Fact>
    Public Sub EntityClient_ReadsSurnamesSortedAndByParameter()
        Using f = Open()
            Ui.Click(f, "Button12")
            Dim names = Items(f)
            Assert.Contains("Berger", names)
            ' Comparing with an ordinal sort of the same list proves the names came back already
            ' in ordinal order.
            Assert.Equal(names.OrderBy(Function(n) n, StringComparer.Ordinal), names)
            ' The list is emptied between the two buttons, so the checks that follow see only what
            ' button17 added.
            Ui.Find(Of ListBox)(f, "listBox1").Items.Clear()
            Ui.Click(f, "button17")
            Assert.Contains("Gebhardt", Items(f))
            ' Every name from button17 must start with "Ge", and Gebhardt must be among them.
            Assert.All(Items(f), Sub(n) Assert.StartsWith("Ge", n))
        End Using
    End Sub

    <Fact>
    Public Sub EntityClientScalar_ShowsCountAndStoreSql()
        Using f = Open()
            Ui.Click(f, "button16")
            ' The first message must show the same count SqlClient reads directly. The second must
            ' contain the generated SQL, naming the table [dbo].[Mitglieder].
            Assert.Equal("Mitglieder: " & Count("FROM Mitglieder"), Ui.Messages(0))
            Assert.Contains("[dbo].[Mitglieder]", Ui.Messages(1))
        End Using
    End Sub

    <Fact>
    Public Sub Esql_FindsTheClubsChairedBySonnleitner()
        ' A VB-Freunde club chaired by Sonnleitner is saved first, so the query in Button13 has at
        ' least one club to find.
        AddVbFreunde()
        Using f = Open()
            Ui.Click(f, "Button13")
            Dim names = Cells(f, "dataGridView1", "Name")
            Assert.NotEmpty(names)
            Assert.All(names, Sub(n) Assert.StartsWith("VB-Freunde", n))
        End Using
    End Sub

    <Fact>
    Public Sub ServerFunction_JoinsTheNamesOnTheServer()
        Using f = Open()
            Ui.Click(f, "button14")
            Dim names = Cells(f, "dataGridView1", "Name")
            ' The server joins surname and first name as "Nachname, Vorname", for example "Berger,
            ' Anna".
            Assert.Contains("Berger, Anna", names)
        End Using
    End Sub

    <Fact>
    Public Sub WithoutLazyLoading_ShowsEachClubAndItsChairman()
        Dim clubs = Count("FROM Vereine")
        ' Ordered by Id descending, the first row that ExecuteScalar returns belongs to the club
        ' with the highest Id.
        Dim lastChairman = Scalar("SELECT m.Nachname FROM Vereine v JOIN Mitglieder m ON m.Id = v.Vorsitzender ORDER BY v.Id DESC")
        Using f = Open()
            Ui.Click(f, "button18")
        End Using
        ' The messages alternate between club name and chairman, two per club. The first four
        ' cover the first two clubs, there are 2 × clubs in all, and the last is the highest-Id
        ' club's chairman.
        Assert.Equal({"Schachfreunde", "Berger", "Kegelclub Alle Neune", "Ostrowski"}, Ui.Messages.Take(4))
        Assert.Equal(2 * clubs, Ui.Messages.Count)
        Assert.Equal(lastChairman, Ui.Messages.Last())
    End Sub

    <Fact>
    Public Sub ModelFirst_CreatesTheDatabaseAndShowsItsEmptySet()
        ' The database is deleted first, so button15 must create it anew. The check after the form
        ' closes proves it did.
        Using c As New Kapitel.ProbeModell()
            If c.DatabaseExists() Then c.DeleteDatabase()
        End Using
        Using f = Open()
            Ui.Click(f, "button15")
            Dim grid = Ui.Find(Of DataGridView)(f, "dataGridView1")
            Assert.Contains("Vorname", grid.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name))
            ' The created set has no rows. Only the grid's placeholder row for new entries may
            ' remain.
            Assert.Equal(0, grid.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        End Using
        Using c As New Kapitel.ProbeModell()
            Assert.True(c.DatabaseExists())
        End Using
    End Sub

    <Fact>
    Public Sub GetObjectByKey_ShowsMemberEight()
        Using f = Open()
            Ui.Click(f, "button19")
            Assert.Equal({"Richter"}, Ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ExecuteStoreCommand_InsertsPastTheContext()
        ' Counted before the form runs, so only the one row button20 inserts is measured.
        Dim before = Count("FROM Mitglieder WHERE Nachname = @p0", "Weinberger")
        Using f = Open()
            Ui.Click(f, "button20")
        End Using
        Assert.Equal(before + 1, Count("FROM Mitglieder WHERE Nachname = @p0", "Weinberger"))
    End Sub

    <Fact>
    Public Sub ExecuteStoreQuery_RenamesTheFirstGMemberOnSave()
        ' The G member with the lowest Id is the one expected to be renamed. Its original name is
        ' read first, so Finally can restore it even when the assertion fails.
        Dim id = Scalar("SELECT MIN(Id) FROM Mitglieder WHERE Nachname LIKE 'G%'")
        Dim name = Scalar("SELECT Nachname FROM Mitglieder WHERE Id = @p0", id)
        Try
            Using f = Open()
                Ui.Click(f, "button21")
            End Using
            Assert.Equal("Sonnleiiitner", Scalar("SELECT Nachname FROM Mitglieder WHERE Id = @p0", id))
        Finally
            Scalar("UPDATE Mitglieder SET Nachname = @p0 WHERE Id = @p1", name, id)
        End Try
    End Sub

    <Fact>
    Public Sub Mitgliederanzahl_ShowsTheCountTwice()
        Using f = Open()
            Ui.Click(f, "Button22")
            Dim n = Count("FROM Mitglieder").ToString()
            ' Both messages must equal the current count that SqlClient reads, as text.
            Assert.Equal({n, n}, Ui.Messages)
        End Using
    End Sub
End Class
