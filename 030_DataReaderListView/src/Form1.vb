' Fills a three-column details ListView with customer code, company and function from a Jet
' database when the button is clicked. Clicking a row then looks up that customer's contact person
' and address and shows them in a label. Each lookup opens its own connection and reads through a
' data reader. The reader is opened with CloseConnection, and both reader and connection are
' closed in Finally.
Imports System.Data.OleDb

Public Class Form1

  Private Const CONNSTR As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=Nordwind.mdb;"

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    ' Objekte initialisieren
    Dim Conn As New OleDbConnection(CONNSTR)
    Dim Cmd As New OleDbCommand("SELECT KundenCode, Firma, Funktion FROM Kunden", Conn)
    Dim dbRead As OleDbDataReader = Nothing

    ' Dient für die datensatzweise Ausgabe
    Dim lvwItem As ListViewItem

    ' ListView konfigurieren
    With ListView1
      ' Clearing both items and columns lets repeated clicks rebuild the list instead of appending
      ' duplicate columns and rows.
      .Items.Clear()
      .Columns.Clear()
      .View = View.Details
      .AllowColumnReorder = True
      .FullRowSelect = True
      .Columns.Add("KundenCode", 80, HorizontalAlignment.Center)
      .Columns.Add("Firma", 200, HorizontalAlignment.Left)
      .Columns.Add("Funktion", 120, HorizontalAlignment.Left)
    End With

    Try
      ' Datenbank öffnen und SQL-Anweisung ausführen
      Conn.Open()
      dbRead = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

      While dbRead.Read()
        ' für jede Spalte einen Eintrag bereitstellen
        lvwItem = New ListViewItem(dbRead("KundenCode").ToString())
        lvwItem.SubItems.Add(dbRead("Firma").ToString())
        lvwItem.SubItems.Add(dbRead("Funktion").ToString())
        ' ListView mit Einträgen füllen
        ListView1.Items.Add(lvwItem)
      End While

    Catch ex As Exception
      ' On an error, rows read before the failure stay in the list.
      MsgBox(ex.Message)

    Finally
      If dbRead IsNot Nothing Then dbRead.Close()
      ' Without a reader (the query failed) the connection is closed here.
      Conn.Close()
    End Try
  End Sub

  Private Sub loadAddressInfo(ByVal kuCode As String)
    ' OLE DB matches "?" placeholders by position, not by the name "@p", so parameters must be
    ' added in query order.
    Dim strSQL As String = "SELECT Kontaktperson, Strasse, PLZ, Ort" & _
                  " FROM Kunden" & _
                  " WHERE KundenCode = " & "?"
    Dim Conn As OleDbConnection = New OleDbConnection(CONNSTR)
    Dim Cmd As OleDbCommand = New OleDbCommand(strSQL, Conn)
    Dim p1 As OleDbParameter = New OleDbParameter("@p", OleDbType.Char)
    Dim dbRead As OleDbDataReader = Nothing

    ' Anlegen eines Parameters
    p1.Direction = ParameterDirection.Input
    p1.Value = kuCode
    Cmd.Parameters.Add(p1)

    Try
      Conn.Open()
      dbRead = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

      ' Only the first matching row is used; with no match the label keeps its previous text.
      If dbRead.Read() Then
        Label1.Text = dbRead("Kontaktperson").ToString & vbNewLine _
                    & dbRead("Strasse").ToString & " " _
                    & dbRead("PLZ").ToString & " " _
                    & dbRead("Ort").ToString

      End If
    Finally
      If dbRead IsNot Nothing Then dbRead.Close()
      Conn.Close()
    End Try
  End Sub

#Region "Neue Ereignisprozeduren am ListView"
  Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
    Dim lvwItem As ListViewItem

    lvwItem = ListView1.SelectedItems(0) ' ausgewählte Zeile ermitteln
    ' SubItems(0) holds the item's own text, which is the KundenCode column.
    loadAddressInfo(lvwItem.SubItems(0).Text) ' KundenCode übergeben
  End Sub
#End Region

End Class
