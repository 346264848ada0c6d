''' <summary>
''' Runs SQL typed into TextBox1 of the query form against a fresh copy of daten.mdb by clicking the
''' first toolbar button. The tests then check the grid, the status bar text and the message boxes
''' that the Ui helper records and closes. Run returns the shown form, so each test disposes of it
''' with Using.
''' </summary>
Public Class Part029Tests
    ''' <summary>
    ''' Each call starts from a fresh database file, so an UPDATE in one test cannot change the rows
    ''' that another test reads.
    ''' </summary>
    Private Shared Function Run(sql As String) As Abfrageprogramm.Form1
        JetFiles.Fresh("daten.mdb")
        Dim f = Ui.Show(New Abfrageprogramm.Form1())
        Ui.Find(Of TextBox)(f, "TextBox1").Text = sql
        JetFiles.ClickItem(f, "toolStrip1", "ToolStripButton1")
        Return f
    End Function

    <Fact>
    Public Sub Select_FillsTheGridAndCountsTheRows()
        Using f = Run("SELECT * FROM Personal")
            Assert.Equal(4, CType(Ui.Find(Of DataGridView)(f, "DataGridView1").DataSource, DataTable).Rows.Count)
            Assert.StartsWith("Datensätze: 4   (", Ui.Find(Of StatusStrip)(f, "StatusStrip1").Items(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub Update_ShowsTheAffectedRows()
        Using f = Run("UPDATE Personal SET Funktion = 'Vertrieb' WHERE Funktion = 'Vertriebsmitarbeiter'")
            Assert.Equal({"Betroffene Datensätze: 2"}, Ui.Messages)
            Assert.Equal("Betroffene Datensätze: 2", Ui.Find(Of StatusStrip)(f, "StatusStrip1").Items(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub FailingSql_ShowsItsError()
        Using f = Run("SELECT * FROM Kunden")
            ' Messages is cleared only in Ui.Show, so either click may have produced the two
            ' messages counted below.
            Ui.Find(Of TextBox)(f, "TextBox1").Text = "DELETE FROM Kunden"
            JetFiles.ClickItem(f, "toolStrip1", "ToolStripButton1")
            Assert.Equal(2, Ui.Messages.Count)
            Assert.All(Ui.Messages, Sub(m) Assert.Contains("Kunden", m))
        End Using
    End Sub

    <Fact>
    Public Sub EmptySql_ShowsTheCommandsError()
        Using f = Run("")
            Ui.Find(Of TextBox)(f, "TextBox1").Text = "  " & vbCrLf
            JetFiles.ClickItem(f, "toolStrip1", "ToolStripButton1")
            Assert.Equal({"ExecuteNonQuery: Die CommandText-Eigenschaft wurde nicht initialisiert.",
                          "Ungültige SQL-Anweisung; 'DELETE', 'INSERT', 'PROCEDURE', 'SELECT' oder 'UPDATE' erwartet."}, Ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Beenden_ClosesTheForm()
        Using f = Run("SELECT * FROM Personal")
            ' ToolStripButton2 is expected to close the form, and closing a form shown modelessly
            ' disposes it.
            JetFiles.ClickItem(f, "toolStrip1", "ToolStripButton2")
            Assert.True(f.IsDisposed)
        End Using
    End Sub
End Class
