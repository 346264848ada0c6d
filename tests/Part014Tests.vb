Imports System.IO

Public Class Part014Tests
    Implements IDisposable
    ''' <summary>
    ''' A fixed folder under the system temp path that each test empties and makes again.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "Part014Tests")
    ''' <summary>
    ''' Captured when the test instance is created, before the constructor changes it, so Dispose
    ''' can put it back.
    ''' </summary>
    Private ReadOnly Before As String = Environment.CurrentDirectory

    Public Sub New()
        ' The form reads and writes Belege.dat in the current folder.
        If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only the working directory is restored; the folder and its files stay until the next
        ' test deletes them.
        Environment.CurrentDirectory = Before
    End Sub

    ''' <summary>Belege.dat in the form's layout: count, then Nr, date text, KuNr, total, remark.</summary>
    Private Shared Sub WriteBelege(ParamArray totals As Decimal())
        ' BinaryWriter writes each Integer as 4 bytes, each String with a length prefix and each
        ' Decimal as 16 bytes, which is how the form reads the file back.
        Using w As New BinaryWriter(File.Create("Belege.dat"))
            w.Write(totals.Length)
            For i = 0 To totals.Length - 1
                ' Row i gets Nr i + 1, a date of 1 December 2026 plus i days at 9:30 as text, KuNr
                ' 4711 + i, the given total and the remark "Beleg i+1".
                w.Write(i + 1) : w.Write(CStr(New Date(2026, 12, 1 + i, 9, 30, 0))) : w.Write(4711 + i) : w.Write(totals(i)) : w.Write("Beleg " & (i + 1))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Load_ShowsRowsWithShortDateAndCurrency()
        WriteBelege(1234.5D, 99D)
        Using f = Ui.Show(New DataTableBinaryFile.Form1())
            Ui.Click(f, "Button1")
            Dim g = Ui.Find(Of DataGridView)(f, "DataGridView1")
            Dim dt = DirectCast(g.DataSource, DataTable)
            Assert.Equal({4711, 4712}, dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("KuNr"))))
            ' The formatted columns are bound by DataPropertyName and carry no Name.
            Dim cell = Function(name As String) g.Rows(0).Cells.Cast(Of DataGridViewCell).Single(Function(c) c.OwningColumn.DataPropertyName = name).FormattedValue
            Assert.Equal("01.12.2026", cell("EingangsDatum"))
            ' 1234.5 shows as "1.234,50 €", which is German grouping, decimal comma and euro
            ' currency, the same culture that gives the date "01.12.2026".
            Assert.Equal("1.234,50 €", cell("GesamtNetto"))
            Assert.Equal("Beleg 1", cell("Bemerkung"))
            Assert.Equal(2, g.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            ' The columns are taken in display order, so the check covers the order shown to the
            ' user and not the order they were added in.
            Assert.Equal({"Nr", "EingangsDatum", "KuNr", "GesamtNetto", "Bemerkung"}, g.Columns.Cast(Of DataGridViewColumn).OrderBy(Function(c) c.DisplayIndex).Select(Function(c) c.DataPropertyName))
        End Using
    End Sub

    <Fact>
    Public Sub Save_WritesTheRowsBackAsRead()
        WriteBelege(1234.5D, 99D)
        Dim before = File.ReadAllBytes("Belege.dat")
        Using f = Ui.Show(New DataTableBinaryFile.Form1())
            Ui.Click(f, "Button1")
            ' The file is deleted after loading, so the bytes compared below can only come from
            ' the save.
            File.Delete("Belege.dat")
            Ui.Click(f, "Button2")
        End Using
        ' Byte equality means the save writes the same layout, field order and date text that it
        ' read.
        Assert.Equal(before, File.ReadAllBytes("Belege.dat"))
    End Sub

    <Fact>
    Public Sub RowsTypedIntoGrid_AreSavedToTheFile()
        Using f = Ui.Show(New DataTableBinaryFile.Form1())
            Dim g = Ui.Find(Of DataGridView)(f, "DataGridView1")
            ' Fields are named by DataPropertyName; any field not given stays empty in the new
            ' row.
            Ui.TypeNewRow(g, "KuNr=4711", "GesamtNetto=12,50", "Bemerkung=erste")
            Ui.TypeNewRow(g, "KuNr=4712", "Bemerkung=zweite")
            Ui.TypeNewRow(g, "Bemerkung=dritte", "KuNr=4713")
            ' Moving the current cell back to row 0 commits the last typed row before saving.
            g.CurrentCell = g.Rows(0).Cells(0)
            Ui.Click(f, "Button2")
        End Using
        Using r As New BinaryReader(File.OpenRead("Belege.dat"))
            Assert.Equal(3, r.ReadInt32())
            ' Typed rows get Nr 0, 1, 2 in order; a missing total is saved as 0, and the order in
            ' which the fields were typed does not matter.
            For Each row In {"0 4711 12,50 erste", "1 4712 0 zweite", "2 4713 0 dritte"}
                ' The date text is read only to move past it, because the rows get the current
                ' date, which the test cannot predict.
                Dim nr = r.ReadInt32(), datum = r.ReadString()
                Assert.Equal(row, String.Join(" ", nr, r.ReadInt32(), r.ReadDecimal(), r.ReadString()))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub WrongValueInNewRow_IsRefusedAndTheRightOneSavedOnce()
        Using f = Ui.Show(New DataTableBinaryFile.Form1())
            Dim g = Ui.Find(Of DataGridView)(f, "DataGridView1")
            Ui.TypeNewRow(g, "Bemerkung=erste")
            g.CurrentCell = g.Rows(g.CurrentCell.RowIndex).Cells.Cast(Of DataGridViewCell).Single(Function(c) c.OwningColumn.DataPropertyName = "KuNr")
            ' BeginEdit(True) selects the cell's text, so setting the editing control's Text
            ' replaces it.
            g.BeginEdit(True)
            g.EditingControl.Text = "abc"
            ' "abc" is not a number for KuNr, so EndEdit fails and the cell stays in edit mode.
            Assert.False(g.EndEdit())
            Application.DoEvents()
            Assert.True(g.IsCurrentCellInEditMode)
            ' The refused value has not added a row to the table, so nothing can be saved twice.
            Assert.Equal(0, DirectCast(g.DataSource, DataTable).Rows.Count)
            g.EditingControl.Text = "4711"
            Assert.True(g.EndEdit())
            Application.DoEvents()
            ' Moving to the new-row line commits the corrected row as the one row in the table.
            g.CurrentCell = g.Rows(g.NewRowIndex).Cells(0)
            Application.DoEvents()
            Ui.Click(f, "Button2")
        End Using
        Using r As New BinaryReader(File.OpenRead("Belege.dat"))
            Assert.Equal(1, r.ReadInt32())
            Dim nr = r.ReadInt32(), datum = r.ReadString()
            ' One row with KuNr 4711, total 0 because none was entered, and the remark typed
            ' first.
            Assert.Equal("4711 0 erste", String.Join(" ", r.ReadInt32(), r.ReadDecimal(), r.ReadString()))
        End Using
    End Sub

    <Fact>
    Public Sub Load_AppendsToTheRowsShown()
        WriteBelege(10D)
        Using f = Ui.Show(New DataTableBinaryFile.Form1())
            Ui.Click(f, "Button1")
            Ui.Click(f, "Button1")
            Dim dt = DirectCast(Ui.Find(Of DataGridView)(f, "DataGridView1").DataSource, DataTable)
            ' Loading again adds the file's row a second time, so 1 row in the file gives 2 rows
            ' in the table.
            Assert.Equal(2, dt.Rows.Count)
            ' The date read back as text is turned into a Date value again, including the time of
            ' 9:30.
            Assert.Equal(New Date(2026, 12, 1, 9, 30, 0), dt.Rows(1)("EingangsDatum"))
        End Using
    End Sub

    <Fact>
    Public Sub Clear_EmptiesTheTable()
        WriteBelege(10D, 20D)
        Using f = Ui.Show(New DataTableBinaryFile.Form1())
            Ui.Click(f, "Button1")
            Ui.Click(f, "Button3")
            Dim g = Ui.Find(Of DataGridView)(f, "DataGridView1")
            Assert.Equal(0, DirectCast(g.DataSource, DataTable).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Load_WithoutFile_LoadsNothing()
        Using f = Ui.Show(New DataTableBinaryFile.Form1())
            Ui.Click(f, "Button1")
            Assert.Equal(0, DirectCast(Ui.Find(Of DataGridView)(f, "DataGridView1").DataSource, DataTable).Rows.Count)
        End Using
        ' Loading without a file leaves behind an empty Belege.dat of length 0.
        Assert.Equal(0, New FileInfo("Belege.dat").Length)
    End Sub

    <Fact>
    Public Sub Save_WithRemarkAndTotalCleared_WritesThemEmpty()
        WriteBelege(1234.5D, 99D)
        Using f = Ui.Show(New DataTableBinaryFile.Form1())
            Ui.Click(f, "Button1")
            ' A cell cleared in .NET's grid holds DBNull (Mono's grid keeps "" or refuses the empty number).
            Dim row = DirectCast(Ui.Find(Of DataGridView)(f, "DataGridView1").DataSource, DataTable).Rows(0)
            ' DBNull is set on the table directly, as .NET's grid does when a cell is cleared.
            row("Bemerkung") = DBNull.Value
            row("GesamtNetto") = DBNull.Value
            Ui.Click(f, "Button2")
        End Using
        Using r As New BinaryReader(File.OpenRead("Belege.dat"))
            Assert.Equal(2, r.ReadInt32())
            Dim nr = r.ReadInt32(), datum = r.ReadString()
            ' A cleared total is written as 0 and a cleared remark as an empty string, so the line
            ' ends in a space after the join.
            Assert.Equal("4711 0 ", String.Join(" ", r.ReadInt32(), r.ReadDecimal(), r.ReadString()))
        End Using
    End Sub
End Class
