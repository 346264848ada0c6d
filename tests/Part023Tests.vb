''' <summary>
''' These tests check a customer form with orders that loads Bestellungen.dat from the current
''' directory at startup and saves it on close. xUnit creates a new instance for each test. The
''' constructor therefore points the process-wide current directory at a fresh temp folder, and
''' Dispose restores the old directory and deletes the folder, so each test starts with no file.
''' Type enters text the way a user does and then leaves the box. Press clicks a navigator button
''' and lets pending events run. Rows reads the order grid as text lines.
''' </summary>
Public Class Part023Tests
    Implements IDisposable

    ' Each test starts the form in its own empty folder, where it keeps Bestellungen.dat.
    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    ''' <summary>
    ''' The Guid in format "N" gives 32 hex digits without dashes, so each test's folder name is
    ''' unique.
    ''' </summary>
    Private ReadOnly dir As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "Part023_" & Guid.NewGuid().ToString("N"))).FullName

    Public Sub New()
        ' This is set before any form is shown, so the form's relative file name resolves inside
        ' the test folder.
        Environment.CurrentDirectory = dir
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = oldDir
        ' The recursive delete also removes a directory named Bestellungen.dat, which one test
        ' creates.
        IO.Directory.Delete(dir, True)
    End Sub

    ''' <summary>Types into a box and leaves it, as a user does.</summary>
    Private Shared Sub Type(f As Form, name As String, value As String)
        Dim box = Ui.Find(Of TextBox)(f, name)
        box.Focus()
        box.Text = value
        ' Moving focus to CheckBox1 makes the text box lose focus and validate. With the binding's
        ' default update mode, the typed value is written to the data only then.
        Ui.Find(Of CheckBox)(f, "CheckBox1").Focus()
        Application.DoEvents()
    End Sub

    Private Shared Sub Press(item As ToolStripItem)
        item.PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Function Rows(f As Form) As String()
        Return Ui.Find(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).
            Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.FormattedValue))).ToArray()
    End Function

    <Fact>
    Public Sub FirstStart_ShowsLoadErrorAndEmptyForm()
        Using f = Ui.Show(New Firma.Form1())
            Dim message = Assert.Single(Ui.Messages)
            Assert.Contains("Bestellungen.dat", message)
            Assert.Equal(0, Ui.Find(Of BindingNavigator)(f, "BNKunden").BindingSource.Count)
            Assert.Empty(Rows(f))
        End Using
    End Sub

    <Fact>
    Public Sub CustomerAndOrdersEntered_AreSavedOnCloseAndShownAtNextStart()
        Using f = Ui.Show(New Firma.Form1())
            Dim kunden = Ui.Find(Of BindingNavigator)(f, "BNKunden")
            Dim bestellungen = Ui.Find(Of BindingNavigator)(f, "BNBestellungen")
            Press(kunden.AddNewItem)
            Type(f, "TextBox1", "Anna")
            Type(f, "TextBox2", "Berg")
            Type(f, "TextBox3", "Am Hang 3")
            Ui.Find(Of CheckBox)(f, "CheckBox1").Checked = True
            Ui.Find(Of TextBox)(f, "TextBox1").Focus()
            Press(bestellungen.AddNewItem)
            Type(f, "TextBox4", "01.02.2024")
            Type(f, "TextBox5", "12,50")
            ' The grid shows the order's edit at once: it paints the row anew.
            Dim painted As New List(Of Object)
            AddHandler Ui.Find(Of DataGridView)(f, "DataGridView1").CellPainting, Sub(s, e) painted.Add(e.FormattedValue)
            Type(f, "TextBox6", "Tische")
            Assert.Contains("Tische", painted)
            Press(bestellungen.AddNewItem)
            Type(f, "TextBox4", "03.04.2024")
            Type(f, "TextBox6", "Stühle")
            ' Netto of the second order through the grid.
            Dim grid = Ui.Find(Of DataGridView)(f, "DataGridView1")
            grid.CurrentCell = grid.Rows(1).Cells("Netto")
            grid.BeginEdit(True)
            grid.EditingControl.Text = "7,25"
            grid.EndEdit()
            ' Making row 0's cell current ends the edit of row 1, so 7,25 is committed before the
            ' form closes.
            grid.CurrentCell = grid.Rows(0).Cells("Netto")
            f.Close()
        End Using
        ' The single message is the load error from the first start. The save on close adds none.
        Assert.Equal(1, Ui.Messages.Count)

        Using f = Ui.Show(New Firma.Form1())
            Assert.Empty(Ui.Messages)
            Assert.Equal({"Anna", "Berg", "Am Hang 3"}, {"TextBox1", "TextBox2", "TextBox3"}.Select(Function(n) Ui.Find(Of TextBox)(f, n).Text))
            Assert.True(Ui.Find(Of CheckBox)(f, "CheckBox1").Checked)
            Assert.Equal({"01.02.2024|12,50|Tische", "03.04.2024|7,25|Stühle"}, Rows(f))
        End Using
    End Sub

    <Fact>
    Public Sub MovingBetweenCustomers_ShowsEachOnesOrders()
        Using f = Ui.Show(New Firma.Form1())
            Dim kunden = Ui.Find(Of BindingNavigator)(f, "BNKunden")
            Dim bestellungen = Ui.Find(Of BindingNavigator)(f, "BNBestellungen")
            For Each name In {"Anna", "Bert"}
                Press(kunden.AddNewItem)
                Type(f, "TextBox1", name)
                Press(bestellungen.AddNewItem)
                Type(f, "TextBox6", "für " & name)
            Next
            Press(kunden.MoveFirstItem)
            Assert.Equal("Anna", Ui.Find(Of TextBox)(f, "TextBox1").Text)
            Assert.Equal("für Anna", Ui.Find(Of TextBox)(f, "TextBox6").Text)
            ' The order has neither a date nor a Netto, so its row shows an empty date, a 0 and
            ' the text.
            Assert.Equal({"|0|für Anna"}, Rows(f))
            Press(kunden.MoveNextItem)
            Assert.Equal("Bert", Ui.Find(Of TextBox)(f, "TextBox1").Text)
            Assert.Equal({"|0|für Bert"}, Rows(f))
        End Using
    End Sub

    <Fact>
    Public Sub SaveFailing_ShowsItsErrorAndTheFormStillCloses()
        Using f = Ui.Show(New Firma.Form1())
            ' A directory under the file's name makes the save on close fail. Messages are cleared
            ' first, so the single message left is the save error.
            IO.Directory.CreateDirectory("Bestellungen.dat")
            Ui.Messages.Clear()
            f.Close()
            Application.DoEvents()
            Assert.Single(Ui.Messages)
            Assert.True(f.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub UnreadableFile_IsNotOverwrittenOnClose()
        ' The text can't be loaded as customers. After one load error and a close, the file still
        ' holds its text unchanged.
        IO.File.WriteAllText("Bestellungen.dat", "keine Kunden")
        Using f = Ui.Show(New Firma.Form1())
            Assert.Single(Ui.Messages)
            f.Close()
        End Using
        Assert.Equal("keine Kunden", IO.File.ReadAllText("Bestellungen.dat"))
    End Sub
End Class
