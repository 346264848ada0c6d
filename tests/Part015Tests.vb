''' <summary>
''' Tests a form that searches customers of a fresh copy of Nordwind.mdb with a DataView: Button1
''' puts every row whose value in the column chosen in ComboBox1 equals TextBox1 into the grid,
''' Button2 selects the grid row of an exact match or reports that none was found, and Button3 shows
''' all rows again. Open makes the fresh copy before each form is shown, so changes from one test do
''' not reach the next.
''' </summary>
Public Class Part015Tests
    Private Shared Function Open() As DataViewFindRows.Form1
        JetFiles.Fresh("Nordwind.mdb")
        Return Ui.Show(New DataViewFindRows.Form1())
    End Function

    <Fact>
    Public Sub FindRows_FillsGridWithTheMatches()
        Using f = Open()
            ' The form starts with Ort as the search column, so FindRows searches by city when
            ' nothing has been chosen.
            Assert.Equal("Ort", Ui.Find(Of ComboBox)(f, "ComboBox1").Text)
            Ui.Click(f, "Button1")
            Dim rows = CType(Ui.Find(Of DataGridView)(f, "DataGridView1").DataSource, DataTable).Rows.Cast(Of DataRow)()
            ' The codes are sorted before comparing, because the order of the rows found is not
            ' part of the check.
            Assert.Equal({"BRIDG", "CEDAR", "EAGLE"}, rows.Select(Function(r) CStr(r("KundenCode"))).OrderBy(Function(s) s))
        End Using
    End Sub

    <Fact>
    Public Sub Find_SelectsTheFoundRow_OrSaysNoneWasFound()
        Using f = Open()
            Dim grid = Ui.Find(Of DataGridView)(f, "DataGridView1")
            Ui.Find(Of ComboBox)(f, "ComboBox1").SelectedItem = "Firma"
            Ui.Find(Of TextBox)(f, "TextBox1").Text = "Delta Feinkost"
            Ui.Click(f, "Button2")
            Assert.Equal("DELTA", grid.CurrentRow.Cells("KundenCode").Value)
            ' Find needs the whole value: "Delta" alone matches no company, and a message box is
            ' shown.
            Ui.Find(Of TextBox)(f, "TextBox1").Text = "Delta"
            Ui.Click(f, "Button2")
            Assert.Equal({"Keinen Datensatz gefunden!"}, Ui.Messages)
            ' Find after FindRows selects the row found among all rows.
            Ui.Find(Of TextBox)(f, "TextBox1").Text = "Eagle Imports Ltd."
            Ui.Click(f, "Button1")
            Ui.Click(f, "Button2")
            ' Even with only the FindRows result shown, Find locates the company among all rows
            ' and selects its row.
            Assert.Equal("EAGLE", grid.CurrentRow.Cells("KundenCode").Value)
        End Using
    End Sub

    <Fact>
    Public Sub Reset_ShowsAllRowsAgain()
        Using f = Open()
            Ui.Click(f, "Button1")
            Ui.Click(f, "Button3")
            ' After the reset the grid holds all six customers again.
            Assert.Equal(6, CType(Ui.Find(Of DataGridView)(f, "DataGridView1").DataSource, DataTable).Rows.Count)
        End Using
    End Sub
End Class
