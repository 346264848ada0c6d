' Creates a new SQLite database with a full-text indexed table of three sample e-mails and shows
' it in the first grid. It then runs the query typed into the text box against that file and shows
' the result in the second grid. Each handler opens and closes its own connection.
Imports System.Data.SQLite

Public Class Form1

    Private conn As SQLiteConnection
    Private ds As DataSet
    Private da As SQLiteDataAdapter

    Private Sub button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button1.Click
        ' Deleting the old file lets repeated clicks start empty instead of failing because the
        ' table already exists.
        If IO.File.Exists(AppDomain.CurrentDomain.BaseDirectory & "test.db3") Then
            IO.File.Delete(AppDomain.CurrentDomain.BaseDirectory & "test.db3")
        End If

        SQLiteConnection.CreateFile(AppDomain.CurrentDomain.BaseDirectory & "test.db3")
        Me.conn = New SQLiteConnection("Data Source=" & AppDomain.CurrentDomain.BaseDirectory & "test.db3")
        Me.conn.Open()
        Dim comm As SQLiteCommand = Me.conn.CreateCommand()
        ' FTS3 indexes both columns so queries can search words with MATCH.
        comm.CommandText = "CREATE VIRTUAL TABLE EMails USING FTS3(Betreff, Body);"
        comm.ExecuteNonQuery()

        comm.CommandText = "INSERT INTO EMails (Betreff, Body) values (@betreff, @body);"
        ' One command and its parameters are reused, changing only the values before each
        ' execution.
        comm.Parameters.Add("@betreff", DbType.AnsiString)
        comm.Parameters.Add("@body", DbType.AnsiString)
        comm.Parameters("@betreff").Value = "Buch fertig"
        comm.Parameters("@body").Value = "Nach ja, es sind noch zwei Wochen!"
        comm.ExecuteNonQuery()
        comm.Parameters("@betreff").Value = "Rechung schreiben"
        comm.Parameters("@body").Value = "Sehr geehrte Damen und Herrn, wie Sie vielleicht befürchtet haben ..."
        comm.ExecuteNonQuery()
        comm.Parameters("@betreff").Value = "Zwei Tage Zeit"
        comm.Parameters("@body").Value = "Bis Mittwoch sollten Sie fertig sein!"
        comm.ExecuteNonQuery()

        ' SQLite table names ignore case, so emails finds EMails.
        Me.da = New SQLiteDataAdapter("SELECT * FROM emails", Me.conn)
        Me.ds = New DataSet()
        Me.da.Fill(Me.ds, "emails")
        Me.dataGridView1.DataSource = Me.ds
        Me.dataGridView1.DataMember = "emails"

        Me.conn.Close()

    End Sub

    Private Sub button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button2.Click
        Me.conn = New SQLiteConnection("Data Source=" & AppDomain.CurrentDomain.BaseDirectory & "test.db3")
        Me.conn.Open()

        Try
            Me.da = New SQLiteDataAdapter(Me.textBox1.Text, Me.conn)
            Me.ds = New DataSet()
            Me.da.Fill(Me.ds, "emails")
            Me.dataGridView2.DataSource = Me.ds
            Me.dataGridView2.DataMember = "emails"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Me.conn.Close()
    End Sub

End Class
