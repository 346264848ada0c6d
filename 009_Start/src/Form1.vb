' Drives a SQLite database file named test.db3 in the application's base directory through button
' handlers. The buttons recreate the file, test a connection, create the kunden table, load it
' into the grid, save grid edits, vacuum the file, attach a second database, or build the same
' table in memory. The fields conn, da and ds hold whatever the last handler created. The save
' button works through the adapter and dataset left by the load or in-memory button, so one of
' those must run first.
Imports System.Data.SQLite
Public Class Form1

    ''' <summary>
    ''' Replaced by each handler. Button8 leaves its in-memory connection open here, and that open
    ''' connection is all that keeps the in-memory database alive.
    ''' </summary>
    Dim conn As SQLiteConnection
    Dim ds As DataSet
    Dim da As SQLiteDataAdapter

    Private Sub button1_Click(sender As Object, e As EventArgs) Handles button1.Click

        'Datei löschen
        If IO.File.Exists(AppDomain.CurrentDomain.BaseDirectory + "test.db3") Then
            ' CreateFile writes a new empty database, so deleting first discards every table and
            ' row.
            IO.File.Delete(AppDomain.CurrentDomain.BaseDirectory + "test.db3")


        End If


        SQLiteConnection.CreateFile(AppDomain.CurrentDomain.BaseDirectory + "test.db3")


    End Sub

    Private Sub button2_Click(sender As Object, e As EventArgs) Handles button2.Click


        conn = New SQLiteConnection("Data Source=" + AppDomain.CurrentDomain.BaseDirectory + "test.db3")
        conn.Open()

        conn.Close()
    End Sub


    Private Function TableExists(tblName As String) As Boolean
        ' Needs conn to be open. DataTable.Select compares case-insensitively by default, so
        ' "Kunden" also matches the table created as kunden.
        Return conn.GetSchema("Tables").[Select]([String].Format("Table_Name = '{0}'", tblName)).Length > 0
    End Function

    Private Sub button3_Click(sender As Object, e As EventArgs) Handles button3.Click
        conn = New SQLiteConnection("Data Source=" + AppDomain.CurrentDomain.BaseDirectory + "test.db3")
        conn.Open()

        ' Only informs the user. CREATE TABLE IF NOT EXISTS then leaves an existing table
        ' untouched.
        If (TableExists("Kunden")) Then

            MessageBox.Show("Tabelle ist vorhanden!")

        End If
        ' Table mit den Feldern ( Id, Vorname, Nachname, Telefon) anlegen
        Dim cmd As SQLiteCommand
        cmd = conn.CreateCommand()
        cmd.CommandText _
    = "CREATE TABLE IF NOT EXISTS kunden ( " + _
    "    Id INTEGER NOT NULL PRIMARY KEY AUTOINCREMENT, " + _
    "    Vorname VARCHAR(50) NOT NULL, " + _
    "    Nachname VARCHAR(50) NOT NULL, " + _
    "    Telefon VARCHAR(50) );"
        cmd.ExecuteNonQuery()

        cmd.Dispose()
        conn.Close()

    End Sub

    Private Sub button4_Click(sender As Object, e As EventArgs) Handles button4.Click
        conn = New SQLiteConnection("Data Source=" + AppDomain.CurrentDomain.BaseDirectory + "test.db3")
        conn.Open()
        da = New SQLiteDataAdapter("SELECT * FROM kunden", conn)

        ' AddWithKey copies the primary key Id into the DataTable, so the command builder in
        ' button5 can match rows by key when it generates UPDATE and DELETE commands.
        da.MissingSchemaAction = MissingSchemaAction.AddWithKey
        ds = New DataSet()
        da.Fill(ds, "Kunden")

        dataGridView1.DataSource = ds
        dataGridView1.DataMember = "Kunden"
        ' ds stays filled after the close, and grid edits collect in it until button5 writes them
        ' back.
        conn.Close()

    End Sub

    Private Sub button5_Click(sender As Object, e As EventArgs) Handles button5.Click
        ' Builds its commands from the SELECT of the adapter last filled; it saves the table
        ' Kunden, from the file or from memory.
        Dim cb As New SQLiteCommandBuilder(da)

        ' The in-memory database lives only while its connection stays open: that one is left open.
        Dim opened As Boolean = conn.State <> ConnectionState.Open
        If opened Then conn.Open()

        da.Update(ds, "Kunden")


        If opened Then conn.Close()
    End Sub


    Private Sub button6_Click(sender As Object, e As EventArgs) Handles button6.Click

        Dim cmd As SQLiteCommand
        conn = New SQLiteConnection("Data Source=" + AppDomain.CurrentDomain.BaseDirectory + "test.db3")
        conn.Open()
        cmd = conn.CreateCommand()
        ' VACUUM rebuilds the file to give back space freed by deleted rows.
        cmd.CommandText = "VACUUM;"
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        conn.Close()
    End Sub

    Private Sub button7_Click(sender As Object, e As EventArgs) Handles button7.Click
        conn = New SQLiteConnection("Data Source=" + AppDomain.CurrentDomain.BaseDirectory + "test.db3")
        conn.Open()
        MessageBox.Show("Jetzt wird die Datenbank angehängt!")
        Dim cmd As SQLiteCommand

        cmd = conn.CreateCommand()
        ' The alias XYZ prefixes that database's tables. The attachment lasts only while this
        ' connection is open.
        cmd.CommandText = "ATTACH DATABASE 'northwindef.db' AS XYZ;"
        cmd.ExecuteNonQuery()

        da = New SQLiteDataAdapter("SELECT * FROM XYZ.products", conn)

        ds = New DataSet()
        da.Fill(ds, "Produkte")

        dataGridView1.DataSource = ds
        dataGridView1.DataMember = "Produkte"

        conn.Close()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Each ":memory:" connection gets its own empty database, so this one is never closed.
        conn = New SQLiteConnection("Data Source=:memory:")
        conn.Open()


        ' Table mit den Feldern ( Id, Vorname, Nachname, Telefon) anlegen
        Dim cmd As SQLiteCommand
        cmd = conn.CreateCommand()
        cmd.CommandText _
    = "CREATE TABLE IF NOT EXISTS kunden ( " + _
    "    Id INTEGER NOT NULL PRIMARY KEY AUTOINCREMENT, " + _
    "    Vorname VARCHAR(50) NOT NULL, " + _
    "    Nachname VARCHAR(50) NOT NULL, " + _
    "    Telefon VARCHAR(50) );"
        cmd.ExecuteNonQuery()


        da = New SQLiteDataAdapter("SELECT * FROM kunden", conn)

        da.MissingSchemaAction = MissingSchemaAction.AddWithKey
        ds = New DataSet()
        da.Fill(ds, "Kunden")

        dataGridView1.DataSource = ds
        dataGridView1.DataMember = "Kunden"

    End Sub
End Class
