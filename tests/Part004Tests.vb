Imports System.Data.SqlClient
Imports System.IO

''' <summary>004 DMO on the SQL-DMO stand-in and the SQL Server stand-in (started by run.sh test).</summary>
Public Class Part004Tests
    ''' <summary>Drops what a test creates: closes the pooled connections and deletes the stand-in's files of these
    ''' databases (those with a script in data/ are made anew from it).</summary>
    Friend Shared Sub Fresh(ParamArray databases As String())
        ' Pooled connections stay open after Close, so they are cleared first. Otherwise the
        ' database files below could still be held open when they are deleted.
        SqlConnection.ClearAllPools()
        ' The server's data folder is reached from the test output folder by going four levels up.
        ' This holds only while both builds keep that folder layout.
        Dim folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/SqlServer/bin/Debug/net48")
        For Each name In databases
            ' File.Delete does nothing when the file is absent, so Fresh can run both before and
            ' after a test.
            File.Delete(Path.Combine(folder, name & ".db3"))
        Next
    End Sub

    Private Shared Function Lines(f As Form) As List(Of String)
        Return Ui.Find(Of ListBox)(f, "ListBox1").Items.Cast(Of Object).Select(Function(x) x.ToString()).ToList()
    End Function

    <Fact>
    Public Sub Button1_AppendsEachDatabaseWithItsUserTables()
        Using f = Ui.Show(New DMO.Form1())
            Ui.Click(f, "Button1")
            Dim once = Lines(f)
            ' FirmaSQL's block is located by its index, because the databases listed before it
            ' depend on the server.
            Dim firma = once.IndexOf("FirmaSQL")
            Assert.Equal({"Datenbanken auf dem Server", "--------------------------------------------"}, once.Take(2))
            Assert.Equal({"FirmaSQL", "---------", "     Artikel", "     Bestellungen", "     Kunden", ""}, once.Skip(firma).Take(6))
            Ui.Click(f, "Button1")
            ' A second click appends the same lines rather than clearing the list, so the whole
            ' list is the first output twice over.
            Assert.Equal(once.Concat(once), Lines(f))
        End Using
    End Sub

    <Fact>
    Public Sub Button2_CreatesBuchhaltung()
        ' Fresh runs both before and after the test, so it starts without Buchhaltung and leaves
        ' none behind.
        Fresh("Buchhaltung")
        Using f = Ui.Show(New DMO.Form1())
            Ui.Click(f, "Button2")
            ' Button5 lists the databases, which shows that Button2 created one.
            Ui.Click(f, "Button5")
            Assert.Contains("Buchhaltung", Lines(f))
            ' Creating the database a second time fails with SqlException because it now exists.
            Assert.Throws(Of SqlException)(Sub() Ui.Click(f, "Button2"))
        End Using
        Fresh("Buchhaltung")
    End Sub

    <Fact>
    Public Sub Button3_ListsTheUsersOfFirmaSql()
        Using f = Ui.Show(New DMO.Form1())
            Ui.Click(f, "Button3")
            Assert.Equal({"Buchhalter", "dbo", "guest", "INFORMATION_SCHEMA", "sys", "Vertrieb"}, Lines(f))
        End Using
    End Sub

    <Fact>
    Public Sub Button4_ListsTheServerGroupsWithTheirServers()
        Using f = Ui.Show(New DMO.Form1())
            Ui.Click(f, "Button4")
            ' One group line, followed by its server, named after the machine with the instance
            ' appended.
            Assert.Equal({"SQL Server-Gruppe", "       Server: " & Environment.MachineName & "\SQLEXPRESS"}, Lines(f))
        End Using
    End Sub

    <Fact>
    Public Sub Button5_ListsEveryDatabaseWithAllItsTables()
        Using f = Ui.Show(New DMO.Form1())
            Ui.Click(f, "Button5")
            Dim all = Lines(f)
            Dim firma = all.IndexOf("FirmaSQL")
            ' Button5 lists every table, system tables included, each prefixed with four spaces
            ' and ">".
            Assert.Equal({"FirmaSQL", "    > Artikel", "    > Bestellungen", "    > Kunden", "    > sqlite_master", "    > sys_principals"}, all.Skip(firma).Take(6))
            Assert.Contains("master", all)
        End Using
    End Sub

    <Fact>
    Public Sub Button6_OnlyConnectsAndDisconnects()
        Using f = Ui.Show(New DMO.Form1())
            Ui.Click(f, "Button6")
            ' Button6 writes nothing to the list and shows no message.
            Assert.Empty(Lines(f))
            Assert.Empty(Ui.Messages)
            ' An instance name that does not exist makes the connect throw SqlException.
            Ui.Find(Of ComboBox)(f, "ComboBox1").Text = "(local)\KeineInstanz"
            Assert.Throws(Of SqlException)(Sub() Ui.Click(f, "Button6"))
        End Using
    End Sub

    <Fact>
    Public Sub Button7_CreatesTestTableInFirmaSql()
        ' FirmaSQL is deleted so that it is rebuilt from its script without a TestTable left by an
        ' earlier run. It is deleted again at the end.
        Fresh("FirmaSQL")
        Using f = Ui.Show(New DMO.Form1())
            Ui.Click(f, "Button7")
            Ui.Click(f, "Button1")
            Assert.Contains("     TestTable", Lines(f))
        End Using
        ' A direct connection checks that the new table accepts a row and returns it.
        Using c As New SqlConnection("Data Source=(local)\VSDotNet;Initial Catalog=FirmaSQL;Integrated Security=True")
            c.Open()
            Call New SqlCommand("INSERT INTO TestTable (Nachnamen) VALUES ('Huber')", c).ExecuteNonQuery()
            Assert.Equal("Huber", New SqlCommand("SELECT Nachnamen FROM TestTable", c).ExecuteScalar())
        End Using
        Fresh("FirmaSQL")
    End Sub
End Class
