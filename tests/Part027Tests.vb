Imports System.Data.SQLite

Public Class Part027Tests
    Private Shared Function Open() As DataSetUpdate.Form1
        ' Each test starts from a fresh Nordwind.mdb, then loads the articles through Button1.
        JetFiles.Fresh("Nordwind.mdb")
        Dim f = Ui.Show(New DataSetUpdate.Form1())
        Ui.Click(f, "Button1")
        Return f
    End Function

    Private Shared Function Artikel(f As Form) As DataTable
        Return CType(Ui.Find(Of DataGridView)(f, "DataGridView1").DataSource, DataSet).Tables("Artikel")
    End Function

    <Fact>
    Public Sub Load_ShowsArticlesWithPriceAsCurrency()
        Using f = Open()
            Dim grid = Ui.Find(Of DataGridView)(f, "DataGridView1")
            Assert.Equal(5, Artikel(f).Rows.Count)
            Dim price = grid.Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.DataPropertyName = "Einzelpreis")
            ' Einzelpreis is shown as currency, for example "2,50 €", and its column is displayed
            ' third.
            Assert.Equal("2,50 €", grid.Rows(0).Cells(price.Index).FormattedValue)
            Assert.Equal(2, price.DisplayIndex)
        End Using
    End Sub

    <Fact>
    Public Sub Save_WritesChangedAddedAndDeletedRows()
        Using f = Open()
            Dim t = Artikel(f)
            t.Select("Artikelname = 'Honig'")(0)("Einzelpreis") = 7.25D
            t.Select("Artikelname = 'Zwieback'")(0).Delete()
            Dim grid = Ui.Find(Of DataGridView)(f, "DataGridView1")
            Ui.TypeNewRow(grid, "Artikelname=Tee", "Einzelpreis=4,40", "Mindestbestand=12")
            ' Moving the current cell commits the typed Tee row before Button2 saves.
            grid.CurrentCell = grid.Rows(0).Cells(0)
            Ui.Click(f, "Button2")
            Assert.Equal({"Datenbank wurde aktualisiert!"}, Ui.Messages)
            Ui.Click(f, "Button1")
            t = Artikel(f)
            Assert.Equal({"Apfelsaft", "Bergkäse", "Honig", "Kaffee", "Tee"}, t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Artikelname"))))
            Assert.Equal(7.25D, t.Select("Artikelname = 'Honig'")(0)("Einzelpreis"))
            Assert.Equal(4.4D, t.Select("Artikelname = 'Tee'")(0)("Einzelpreis"))
            ' The new article gets ArtikelNr 6 from the database after the five loaded ones.
            Assert.Equal(6L, t.Select("Artikelname = 'Tee'")(0)("ArtikelNr"))
        End Using
    End Sub

    <Fact>
    Public Sub FailedSave_ShowsTheErrorAndDropsTheEdits()
        Using f = Open()
            ' Another user deletes the article in the file meanwhile: the UPDATE then matches no row.
            Using con As New SQLiteConnection("Data Source=Nordwind.mdb")
                con.Open()
                Call New SQLiteCommand("DELETE FROM Artikel WHERE Artikelname = 'Honig'", con).ExecuteNonQuery()
            End Using
            Dim t = Artikel(f)
            t.Select("Artikelname = 'Honig'")(0)("Einzelpreis") = 7.25D
            ' The first column is left empty, so the row goes in without an ArtikelNr of its own.
            t.Rows.Add(Nothing, "Tee", 4.4D, 12)
            Ui.Click(f, "Button2")
            Assert.Single(Ui.Messages)
            Assert.Contains("UpdateCommand", Ui.Messages(0))
            ' After the failure, Honig is back at 6,75 and Tee is gone, so the form drops all
            ' pending edits.
            Assert.Equal(6.75D, t.Select("Artikelname = 'Honig'")(0)("Einzelpreis"))
            Assert.Empty(t.Select("Artikelname = 'Tee'"))
        End Using
    End Sub
End Class
