' Loads the Artikel table of an Access database through the Jet OLE DB provider into a DataSet
' shown in a grid, and writes the grid's edits back. The first button calls getArtikel, which also
' builds the shared adapter da. The second button passes only the changed rows to setArtikel,
' which attaches update, insert and delete commands to that same adapter, so getArtikel must have
' run first.
Imports System.Data.OleDb

Public Class Form1

    ' Datenbankverbindung
    Dim conn As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=Nordwind.mdb;")
    ' Datenadapter
    Dim da As OleDb.OleDbDataAdapter = Nothing
    ' Datenset
    Dim ds As DataSet = Nothing

    Public Function getArtikel() As DataSet
        ' SQL-Abfrage
        Dim selectSQL As String = "SELECT ArtikelNr, Artikelname, Einzelpreis, Mindestbestand FROM Artikel ORDER BY Artikelname"
        ' The adapter is kept in the field because setArtikel later adds its write commands to it.
        da = New OleDb.OleDbDataAdapter(selectSQL, conn)

        ' AddWithKey loads the primary key on ArtikelNr, which Merge in Button2_Click uses to
        ' match saved rows to existing ones instead of appending copies.
        da.MissingSchemaAction = MissingSchemaAction.AddWithKey

        conn.Open()
        ' This local shadows the field ds; Button1_Click stores the result in the field.
        Dim ds As New DataSet()
        da.Fill(ds, "Artikel")
        conn.Close()

        Return ds
    End Function

    Public Sub setArtikel(ByRef ds As DataSet)
        ' UPDATE-Befehl  
        Dim updateCMD As String = _
            "UPDATE Artikel SET Artikelname = @p1, Einzelpreis = @p2, Mindestbestand = @p3 WHERE ArtikelNr = @p4"

        Dim da_updateCmd As New OleDbCommand(updateCMD, conn)

        ' OleDb binds parameters by position, not by name, so the Add order must match the
        ' placeholder order in the SQL.
        da_updateCmd.Parameters.Add("@p1", OleDbType.VarChar, 40, "Artikelname")
        da_updateCmd.Parameters.Add("@p2", OleDbType.Currency, 8, "Einzelpreis")
        da_updateCmd.Parameters.Add("@p3", OleDbType.SmallInt, 4, "Mindestbestand")
        Dim param As OleDbParameter = _
            da_updateCmd.Parameters.Add("@p4", OleDbType.BigInt)
        param.SourceColumn = "ArtikelNr"
        ' The Original version makes the WHERE find the row by its key as loaded, even if the key
        ' cell was edited.
        param.SourceVersion = DataRowVersion.Original

        da.UpdateCommand = da_updateCmd

        ' INSERT-Befehl  
        Dim insertCMD As String = _
            "INSERT INTO Artikel (Artikelname, Einzelpreis, Mindestbestand) VALUES (@p1, @p2, @p3)"

        Dim da_insertCmd As New OleDbCommand(insertCMD, conn)

        da_insertCmd.Parameters.Add("@p1", OleDbType.VarChar, 40, "Artikelname")
        da_insertCmd.Parameters.Add("@p2", OleDbType.Currency, 8, "Einzelpreis")
        da_insertCmd.Parameters.Add("@p3", OleDbType.SmallInt, 4, "Mindestbestand")

        da.InsertCommand = da_insertCmd

        ' DELETE-Befehl  
        Dim deleteCMD As String = _
            "DELETE FROM Artikel WHERE ArtikelNr = @p5"

        Dim da_deleteCmd As New OleDbCommand(deleteCMD, conn)
        Dim param2 As OleDbParameter = _
            da_deleteCmd.Parameters.Add("@p5", OleDbType.BigInt, 4, "ArtikelNr")
        param2.SourceVersion = DataRowVersion.Original

        da.DeleteCommand = da_deleteCmd

        conn.Open()

        Try
            da.Update(ds, "Artikel")
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'erst Datenzuweisung löschen
        DataGridView1.DataSource = Nothing
        ' The currency column added below is not generated, so it would stay and come twice.
        DataGridView1.Columns.Clear()

        ds = getArtikel()

        DataGridView1.DataSource = ds
        DataGridView1.DataMember = "Artikel"

        formatDataGridView(DataGridView1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ds Is Nothing Then Return

        ' Prüfen, ob es Änderungen gibt
        Dim changes As DataSet = ds.GetChanges

        ' GetChanges returns Nothing when no row was added, edited or deleted, so nothing is sent.
        If Not changes Is Nothing Then
            Try
                ' Änderungen aus dem DataSet in die Datenbank schreiben
                setArtikel(changes)

                ds.Merge(changes)
                ' Marks all rows unchanged so the next GetChanges does not send rows already
                ' written.
                ds.AcceptChanges()

                MessageBox.Show("Datenbank wurde aktualisiert!", "Erfolg")

            Catch ex As Exception
                ' Discards every edit since the last load or successful save.
                ds.RejectChanges()
                MessageBox.Show(ex.Message, "Fehler")
            End Try
        End If
    End Sub

    Private Sub formatDataGridView(ByVal dgv As DataGridView)

        ' For example, the generated columns ArtikelNr, Artikelname, Einzelpreis and
        ' Mindestbestand drop to three here, and the Insert below puts the formatted price back at
        ' index 2, between Artikelname and Mindestbestand.
        dgv.Columns.Remove("Einzelpreis")

        ' Eigene DataGridViewSpalten hinzufügen
        Dim dgvtcPreis As New DataGridViewTextBoxColumn
        dgvtcPreis.DataPropertyName = "Einzelpreis"
        dgvtcPreis.HeaderText = "Einzelpreis"
        dgvtcPreis.Width = 80
        ' Formatierungsmerkmale der Spalte Einzelpreis  
        dgvtcPreis.DefaultCellStyle.Format = "c"        'Währungsformat (currency)
        dgvtcPreis.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvtcPreis.DefaultCellStyle.Font = New Font(DataGridView1.Font, FontStyle.Bold)
        dgvtcPreis.DisplayIndex = 2
        ' Inserted at its place: Mono's grid puts a column added with a taken DisplayIndex behind the one there.
        dgv.Columns.Insert(2, dgvtcPreis)

    End Sub

End Class
