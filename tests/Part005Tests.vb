''' <summary>
''' Tests a form that creates a mail database with three mails (button1) and runs the SQL typed into
''' textBox1 (button2). Results are read by their Betreff column in the two grids. Column skips the
''' grid's new-row placeholder and returns one column's values as strings.
''' </summary>
Public Class Part005Tests
    Private Shared Function Column(grid As DataGridView, name As String) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(name).Value)).ToArray()
    End Function

    <Fact>
    Public Sub Erstellen_ShowsTheThreeMails()
        Using f = Ui.Show(New Volltextsuche.Form1())
            Ui.Click(f, "button1")
            Assert.Equal({"Buch fertig", "Rechung schreiben", "Zwei Tage Zeit"}, Column(Ui.Find(Of DataGridView)(f, "dataGridView1"), "Betreff"))
        End Using
    End Sub

    <Fact>
    Public Sub Erstellen_Twice_StartsFromAFreshFile()
        Using f = Ui.Show(New Volltextsuche.Form1())
            Ui.Click(f, "button1")
            Ui.Click(f, "button1")
            Assert.Equal(3, Column(Ui.Find(Of DataGridView)(f, "dataGridView1"), "Betreff").Length)
        End Using
    End Sub

    <Fact>
    Public Sub Volltextabfrage_ShowsMatchingMails()
        Using f = Ui.Show(New Volltextsuche.Form1())
            Ui.Click(f, "button1")
            ' MATCH restricts the search to Body, so only "Zwei Tage Zeit" is returned, not the
            ' mail whose subject "Buch fertig" contains the word.
            Ui.Find(Of TextBox)(f, "textBox1").Text = "SELECT * FROM EMails WHERE Body MATCH 'fertig'"
            Ui.Click(f, "button2")
            Assert.Equal({"Zwei Tage Zeit"}, Column(Ui.Find(Of DataGridView)(f, "dataGridView2"), "Betreff"))
            Assert.Empty(Ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Volltextabfrage_FailingSql_ShowsTheError()
        Using f = Ui.Show(New Volltextsuche.Form1())
            Ui.Click(f, "button1")
            Ui.Find(Of TextBox)(f, "textBox1").Text = "SELECT * FROM Nix"
            Ui.Click(f, "button2")
            ' The engine's error is not thrown but shown as exactly one message.
            Assert.Contains("no such table: Nix", Assert.Single(Ui.Messages))
        End Using
    End Sub
End Class
