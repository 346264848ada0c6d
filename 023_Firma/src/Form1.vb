Public Class Form1
    Dim _firma As New CFirma
    Const PFAD As String = "Bestellungen.dat"
    ' True when PFAD exists but could not be read: closing then leaves the file as it is.
    Dim _unlesbar As Boolean

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Try
            ' If loading fails, _firma keeps the empty CFirma from its declaration, so the form
            ' still binds, and closing saves that object to PFAD unless the file is there unread.
            _firma = CPersistent.loadObject(PFAD)
        Catch ex As Exception
            _unlesbar = IO.File.Exists(PFAD)
            MessageBox.Show(ex.Message)
        End Try
        BSKunden.DataSource = _firma.Kunden
        TextBox1.DataBindings.Add(New Binding("Text", BSKunden, "Vorname", True))
        TextBox2.DataBindings.Add(New Binding("Text", BSKunden, "Nachname", True))
        TextBox3.DataBindings.Add(New Binding("Text", BSKunden, "Adresse", True))
        CheckBox1.DataBindings.Add(New Binding("Checked", BSKunden, "Stammkunde", True))

        DataGridView1.DataSource = BSBestellungen
        MyBase.OnLoad(e)
    End Sub
    Private Sub BSKunden_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSKunden.CurrentChanged
        Dim kunde As CKunde = BSKunden.Current
        ' Current is Nothing while the customer list is empty.
        If kunde Is Nothing Then Exit Sub
        BSBestellungen.DataSource = kunde.Bestellungen
        'Screen
        TextBox4.DataBindings.Clear()
        TextBox4.DataBindings.Add("Text", BSBestellungen, "Datum", True)
        TextBox5.DataBindings.Clear()
        TextBox5.DataBindings.Add("Text", BSBestellungen, "Netto", True)
        TextBox6.DataBindings.Clear()
        TextBox6.DataBindings.Add("Text", BSBestellungen, "Bemerkung", True)


    End Sub
    Private Sub BS_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BSKunden.ListChanged, BSBestellungen.ListChanged
        ' Mono's BindingSource.AddNew stays on the current item and raises no CurrentChanged for the first one: go to the new item.
        If e.ListChangedType <> System.ComponentModel.ListChangedType.ItemAdded Then Exit Sub
        sender.Position = e.NewIndex
        If sender Is BSKunden Then BSKunden_CurrentChanged(sender, e)
    End Sub
    Private Sub Bestellung_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Validated, TextBox5.Validated, TextBox6.Validated
        ' Mono's BindingSource does not watch the current order's properties: show the edit in the grid now.
        BSBestellungen.ResetCurrentItem()
    End Sub
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Not _unlesbar Then CPersistent.saveObject(_firma, PFAD)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        MyBase.OnClosing(e)
    End Sub
End Class
