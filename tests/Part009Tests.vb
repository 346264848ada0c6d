Imports System.Data.SQLite

Public Class Part009Tests
    ''' <summary>
    ''' test.db3 lives in the test output folder, where the form works with it too.
    ''' </summary>
    Private Shared ReadOnly Db As String = AppDomain.CurrentDomain.BaseDirectory & "test.db3"

    ''' <summary>Runs one statement on test.db3 with its values as parameters @p0, @p1, ...; returns the first value.</summary>
    Private Shared Function Sql(text As String, ParamArray values As Object()) As Object
        ' Each call opens and closes its own connection, so nothing stays open on the file between
        ' the form's steps.
        Using conn As New SQLiteConnection("Data Source=" & Db), cmd = conn.CreateCommand()
            conn.Open()
            cmd.CommandText = text
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            ' The first column of the first row is returned; SQLite hands back COUNT(*) as a
            ' 64-bit integer, which is why the asserts compare with 1L and 0L.
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function Shown(f As Form) As DataTable
        Dim grid = Ui.Find(Of DataGridView)(f, "dataGridView1")
        ' The grid is bound to a DataSet, and DataMember names the table inside it that is being
        ' shown.
        Return CType(grid.DataSource, DataSet).Tables(grid.DataMember)
    End Function

    ''' <summary>The form with an empty test.db3 that holds kunden, and the given customers in it.</summary>
    Private Shared Function WithKunden(ParamArray names As String()) As Start.Form1
        ' button1 creates an empty test.db3 and button3 adds the kunden table; the rows then go in
        ' directly with Nachname "Muster". The caller owns the returned form and must dispose it.
        Dim f = Ui.Show(New Start.Form1())
        Ui.Click(f, "button1")
        Ui.Click(f, "button3")
        For Each n In names
            Sql("INSERT INTO kunden (Vorname, Nachname) VALUES (@p0, @p1)", n, "Muster")
        Next
        Return f
    End Function

    <Fact>
    Public Sub Erstellen_MakesAnEmptyFile()
        ' Leaves a file that already holds a table and a row, so the next step has to empty an
        ' existing file rather than make a new one.
        Using WithKunden("Anna")
        End Using
        Using f = Ui.Show(New Start.Form1())
            Ui.Click(f, "button1")
            ' Length 0 means a file with no pages at all: the earlier table and row are gone.
            Assert.Equal(0, New IO.FileInfo(Db).Length)
        End Using
    End Sub

    <Fact>
    Public Sub Verschluesseln_OpensAndClosesTheDatabase()
        Using f = WithKunden("Anna")
            Ui.Click(f, "button2")
            Assert.Equal(1L, Sql("SELECT COUNT(*) FROM kunden"))
            ' Ui.Messages records the message boxes shown; there are none, so the encrypted
            ' database was opened and closed without an error.
            Assert.Empty(Ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub TabelleErzeugen_CreatesKunden()
        Using f = WithKunden()
            Assert.Equal(0L, Sql("SELECT COUNT(*) FROM kunden"))
            Assert.Empty(Ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub TabelleErzeugen_Again_SaysItExistsAndKeepsTheRows()
        Using f = WithKunden("Anna")
            Ui.Click(f, "button3")
            ' The second attempt reports that the table exists and, as the count shows, does not
            ' recreate it or drop its rows.
            Assert.Equal({"Tabelle ist vorhanden!"}, Ui.Messages)
            Assert.Equal(1L, Sql("SELECT COUNT(*) FROM kunden"))
        End Using
    End Sub

    <Fact>
    Public Sub TabelleOeffnen_ShowsKunden()
        Using f = WithKunden("Anna", "Bert")
            Ui.Click(f, "button4")
            Assert.Equal({"Anna", "Bert"}, Shown(f).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Vorname"))))
            ' Counts grid rows without the new-row placeholder, so the two loaded rows are not
            ' mixed with the empty entry line.
            Assert.Equal(2, Ui.Find(Of DataGridView)(f, "dataGridView1").Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        End Using
    End Sub

    <Fact>
    Public Sub DatenSpeichern_WritesAddedChangedAndDeletedRows()
        Using f = WithKunden("Anna", "Bert")
            Ui.Click(f, "button4")
            Dim t = Shown(f)
            t.Rows(0)("Vorname") = "Anne"
            ' Delete only marks the row, so the save step has to send a DELETE for it.
            t.Rows(1).Delete()
            Dim grid = Ui.Find(Of DataGridView)(f, "dataGridView1")
            Ui.TypeNewRow(grid, "Vorname=Carl", "Nachname=Neu", "Telefon=040 123")
            Ui.TypeNewRow(grid, "Vorname=Dora", "Nachname=Dorn")
            ' Moving the current cell away from the last typed row commits it to the table before
            ' the save is clicked.
            grid.CurrentCell = grid.Rows(0).Cells(0)
            Ui.Click(f, "button5")
            ' Ordered by Id: Anna became Anne, Bert was deleted, and Carl and Dora follow as new
            ' rows, giving "Anne,Carl,Dora".
            Assert.Equal("Anne,Carl,Dora", Sql("SELECT group_concat(Vorname) FROM (SELECT Vorname FROM kunden ORDER BY Id)"))
            Assert.Equal("040 123", Sql("SELECT Telefon FROM kunden WHERE Nachname = @p0", "Neu"))
        End Using
    End Sub

    <Fact>
    Public Sub Komprimieren_ShrinksTheFile()
        Using f = WithKunden()
            ' A recursive CTE inserts 5000 rows in one statement, so the file grows by many pages.
            Sql("WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 5000) " &
                "INSERT INTO kunden (Vorname, Nachname) SELECT 'Vorname ' || i, 'Nachname ' || i FROM n")
            ' Deleting the rows leaves their pages free inside the file, so its length stays the
            ' same until it is compacted.
            Sql("DELETE FROM kunden")
            Dim before = New IO.FileInfo(Db).Length
            Ui.Click(f, "button6")
            ' The compacted file must be smaller than a quarter of its size after the delete.
            Assert.True(New IO.FileInfo(Db).Length < before / 4)
        End Using
    End Sub

    <Fact>
    Public Sub Attach_ShowsTheProductsOfNorthwindefInTheWorkingDirectory()
        ' The working directory decides where the form looks for the database it attaches.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Using f = WithKunden()
            Ui.Click(f, "button7")
            Assert.Equal({"Jetzt wird die Datenbank angehängt!"}, Ui.Messages)
            Assert.Equal({"Apfelsaft naturtrüb", "Bergkräutertee", "Feigensenf", "Nusskekse"},
                         Shown(f).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ProductName"))))
        End Using
    End Sub

    <Fact>
    Public Sub InMemory_ShowsAnEmptyKundenTableBesideTheFile()
        Using f = WithKunden("Anna")
            Ui.Click(f, "Button8")
            Dim t = Shown(f)
            ' Button8 gives a table with the same four columns as the file's kunden but no rows,
            ' even though the file holds one.
            Assert.Equal({"Id", "Vorname", "Nachname", "Telefon"}, t.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName))
            Assert.Empty(t.Rows)
        End Using
    End Sub

    <Fact>
    Public Sub DatenSpeichern_AfterKomprimierenOrInMemory_Saves()
        Using f = WithKunden("Anna")
            Ui.Click(f, "button4")
            Shown(f).Rows(0)("Vorname") = "Anne"
            ' Compacting between the edit and the save must not lose the edited row or leave the
            ' form unable to save.
            Ui.Click(f, "button6")
            Ui.Click(f, "button5")
            Assert.Equal("Anne", Sql("SELECT Vorname FROM kunden"))
            Ui.Click(f, "Button8")
            ' Nothing is passed for Id so that the database assigns it.
            Shown(f).Rows.Add(Nothing, "Carl", "Neu")
            Ui.Click(f, "button5")
            Shown(f).Rows.Add(Nothing, "Dora", "Dorn")
            Ui.Click(f, "button5")
            ' GetChanges returns Nothing only when no row is still added, modified or deleted, so
            ' both saves after Button8 were written and accepted.
            Assert.Null(Shown(f).GetChanges())
        End Using
    End Sub
End Class
