Imports System.Data.SqlClient
Imports System.IO

''' <summary>013 SMOs on the SMO stand-in and the SQL Server stand-in (started by run.sh test).</summary>
Public Class Part013Tests
    Private Const Instance = ".\SQLEXPRESS"

    ''' <summary>
    ''' Every test starts from a form whose server box already names the local SQLEXPRESS instance.
    ''' </summary>
    Private Shared Function Start() As Form
        Dim f = Ui.Show(New SMOs.Form1())
        Ui.Find(Of TextBox)(f, "TextBox1").Text = Instance
        Return f
    End Function

    Private Shared Function Lines(f As Form) As List(Of String)
        ' Items are turned into text with ToString, because the list may hold objects that are not
        ' strings.
        Return Ui.Find(Of ListBox)(f, "ListBox1").Items.Cast(Of Object).Select(Function(x) x.ToString()).ToList()
    End Function

    <Fact>
    Public Sub Button2_ListsThisMachinesInstances()
        Using f = Start()
            Ui.Click(f, "Button2")
            Assert.NotEmpty(Lines(f))
            ' Each listed instance is named "machine\instance", starting with this machine's name.
            Assert.All(Lines(f), Sub(s) Assert.StartsWith(Environment.MachineName & "\", s))
        End Using
    End Sub

    <Fact>
    Public Sub Button1_ListsSystemDatabasesMarkedAndUserDatabasesWithTables()
        Using f = Start()
            Ui.Click(f, "Button1")
            Dim all = Lines(f)
            ' System databases carry the "(System) " prefix.
            Assert.Contains("(System) master", all)
            Dim firma = all.IndexOf("FirmaSQL---------------------")
            ' A user database is a line of its name followed by dashes; its tables follow,
            ' indented by four spaces and in name order.
            Assert.Equal({"    Artikel", "    Bestellungen", "    Kunden"}, all.Skip(firma + 1).Take(3))
        End Using
    End Sub

    <Fact>
    Public Sub Button3_CreatesBuchBeispielWithErsteTabelle()
        Part004Tests.Fresh("BuchBeispiel")
        Using f = Start()
            Ui.Click(f, "Button3")
            Ui.Click(f, "Button1")
            Dim all = Lines(f)
            ' The new database's only table is listed directly under its header line.
            Assert.Equal("    ErsteTabelle", all(all.IndexOf("BuchBeispiel---------------------") + 1))
        End Using
        Using c As New SqlConnection("Data Source=" & Instance & ";Initial Catalog=BuchBeispiel;Integrated Security=True")
            c.Open()
            Dim insert As New SqlCommand("INSERT INTO ErsteTabelle (Nachname) VALUES ('Huber'); INSERT INTO ErsteTabelle (Nachname) VALUES ('Vogt')", c)
            insert.ExecuteNonQuery()
            ' Ids are assigned by the server in insert order: Huber gets 1 and Vogt 2.
            Assert.Equal(2L, Convert.ToInt64(New SqlCommand("SELECT Id FROM ErsteTabelle WHERE Nachname = 'Vogt'", c).ExecuteScalar()))
            ' Naming the Id column in an INSERT is refused, so the column is generated by the
            ' server.
            Assert.Throws(Of SqlException)(Sub() Call New SqlCommand("INSERT INTO ErsteTabelle (Id, Nachname) VALUES (1, 'Lange')", c).ExecuteNonQuery())
        End Using
        ' Fresh is called again at the end, so the database the test created is handled the same
        ' way before and after it.
        Part004Tests.Fresh("BuchBeispiel")
    End Sub

    <Fact>
    Public Sub Button4_ListsTheUsersOfEachDatabase()
        Using f = Start()
            Ui.Click(f, "button4")
            Dim all = Lines(f)
            Dim firma = all.IndexOf("FirmaSQL---------------------")
            ' The six users of the database follow its header in name order, each indented by four
            ' spaces.
            Assert.Equal({"    Buchhalter", "    dbo", "    guest", "    INFORMATION_SCHEMA", "    sys", "    Vertrieb"}, all.Skip(firma + 1).Take(6))
            Assert.Contains("(System) master", all)
        End Using
    End Sub

    ''' <summary>The backup file of c:\temp\Sicherung.bak in the stand-in's folder.</summary>
    Private Shared ReadOnly BackupFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/SqlServer/bin/Debug/net48/c/temp/Sicherung.bak")

    <Fact>
    Public Sub Button5_BacksUpNorthwindWithProgressAndFertig()
        ' The old file is removed first, so the Exists check at the end can only pass if this
        ' backup wrote it.
        File.Delete(BackupFile)
        Using f = Start()
            Ui.Click(f, "button5")
            Assert.Equal({"Fertig !"}, Ui.Messages)
            ' After the backup has finished, the progress bar is back at 0.
            Assert.Equal(0, Ui.Find(Of ProgressBar)(f, "progressBar1").Value)
        End Using
        Assert.True(File.Exists(BackupFile))
    End Sub

    <Fact>
    Public Sub Button6_RestoresNorthwindFromTheBackup()
        Dim northwind = "Data Source=" & Instance & ";Initial Catalog=Northwind;Integrated Security=True"
        Dim count = "SELECT COUNT(*) FROM sys.tables WHERE name = 'NachDerSicherung'"
        Using f = Start()
            Ui.Click(f, "button5")
            Using c As New SqlConnection(northwind)
                c.Open()
                ' A table created after the backup is the marker: it exists now, and restoring the
                ' backup must remove it.
                Call New SqlCommand("CREATE TABLE NachDerSicherung (Nr int)", c).ExecuteNonQuery()
                Assert.Equal(1, CInt(New SqlCommand(count, c).ExecuteScalar()))
            End Using
            Ui.Click(f, "button6")
            ' Backup and restore each end with their own "Fertig !" message, so two are recorded.
            Assert.Equal({"Fertig !", "Fertig !"}, Ui.Messages)
        End Using
        Using c As New SqlConnection(northwind)
            c.Open()
            Assert.Equal(0, CInt(New SqlCommand(count, c).ExecuteScalar()))
        End Using
    End Sub

    <Fact>
    Public Sub CheckBox1_ShowsTheLoginFieldsAndSignsInWithThem()
        Using f = Start()
            Dim box = Ui.Find(Of CheckBox)(f, "checkBox1")
            box.Checked = True
            Assert.True(Ui.Find(Of GroupBox)(f, "groupBox1").Visible)
            ' With the login fields shown but no login name entered, listing users fails with a
            ' SqlException from the server.
            Assert.Throws(Of SqlException)(Sub() Ui.Click(f, "button4"))   ' no login name: refused
            Ui.Find(Of TextBox)(f, "textBox2").Text = "Buchhalter"
            Ui.Find(Of TextBox)(f, "textBox3").Text = "geheim"
            Ui.Click(f, "button4")
            Assert.Contains("FirmaSQL---------------------", Lines(f))
            ' Unchecking hides the login fields again.
            box.Checked = False
            Assert.False(Ui.Find(Of GroupBox)(f, "groupBox1").Visible)
        End Using
    End Sub
End Class
