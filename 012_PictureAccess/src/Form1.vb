Imports System.Data
Imports System.Data.OleDb
Imports System.IO

Public Class Form1

    ''' <summary>
    ''' Loads all staff rows once, binds the text boxes, then shows the first photo directly,
    ''' because the position handler is attached only after that call.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

        ' 1. Verbindung
        Dim sConnectionString As String = ("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=Nordwind.mdb")
        ' A relative Data Source is resolved against the current working directory.
        Dim con As New OleDbConnection(sConnectionString)
        Dim sSQL As String = "SELECT PersonalNr, Nachname, Vorname, " & _
                    "Funktion, Foto FROM Personal"

        ' 2. Data Adapter anlegen
        Dim cmd As New OleDbCommand(sSQL, con)
        Dim da As New OleDbDataAdapter(cmd)

        'Instanzierung und Befüllung der DataTable
        Dim tbl As New DataTable("Personal")

        ' 3. Anwendungsdaten laden
        con.Open()
        Try
            da.Fill(tbl)
        Finally
            con.Close()
        End Try

        'Zuweisung der Datenquelle zur Formular-Bindingsource
        BindingSource1.DataSource = tbl

        'Binden der Textboxen an die Bindingsource
        TextBox1.DataBindings.Add("Text", BindingSource1, "PersonalNr")
        TextBox2.DataBindings.Add("Text", BindingSource1, "Nachname")
        TextBox3.DataBindings.Add("Text", BindingSource1, "Vorname")
        TextBox4.DataBindings.Add("Text", BindingSource1, "Funktion")

        ' 4. Bild anzeigen
        showFoto()

        ' Hinzufügen des Ereignishandlers
        AddHandler BindingSource1.PositionChanged, AddressOf bs_PositionChanged

        MyBase.OnLoad(e)
    End Sub

    Private Sub bs_PositionChanged(ByVal sender As Object, _
                                   ByVal e As System.EventArgs)
        showFoto()
    End Sub


    Private Sub showFoto()
        ' The previous bitmap is released first, so stepping through records does not pile up
        ' undisposed images.
        If PictureBox1.Image IsNot Nothing Then
            PictureBox1.Image.Dispose()
            PictureBox1.Image = Nothing
        End If

        ' Current is a DataRowView because the binding source wraps a DataTable; Nothing while
        ' it is empty.
        Dim drv As DataRowView = CType(BindingSource1.Current, DataRowView)
        If drv Is Nothing Then Return

        Dim sFotoname As String = drv("Foto").ToString
        If sFotoname = "" Then Return

        ' Instanzierung und Befüllung des Picturebox.Image; the copy needs no open stream.
        Using fs As New FileStream(sFotoname, FileMode.Open, FileAccess.Read), bmp As New Bitmap(fs)
            PictureBox1.Image = New Bitmap(bmp)
        End Using

    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, _
                                  ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                            Handles MyBase.FormClosing
        ' Releases the last photo shown.
        If PictureBox1.Image IsNot Nothing Then
            PictureBox1.Image.Dispose()
        End If
    End Sub

End Class
