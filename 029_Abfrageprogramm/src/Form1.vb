' A SQL query tool for a Jet database file. On load it opens one OleDb connection that stays open
' and is shared by every run. The run button classifies the text box's SQL, then either fills a
' grid through a data adapter or executes it as a command and reports affected rows.
Imports System.Data.OleDb

Public Class Form1

    Dim conn As OleDbConnection
    Dim da As OleDbDataAdapter
    Dim dt As DataTable

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim t1 As String, s, t2 As Double
        ' Start tick in milliseconds; elapsed seconds are (s - t2) / 1000, so 2500 ms shows as 2.5
        ' s.
        t2 = Environment.TickCount
        ' The uppercased copy only picks the branch; both branches execute the original-case text.
        t1 = TextBox1.Text.ToUpper()
        t1 = t1.Trim()

        ' Only SELECT without INTO, TRANSFORM and SHAPE fill the grid; any other text, even a
        ' SELECT with the word INTO anywhere in it, runs as a non-query.
        If (t1.StartsWith("SELECT") And Not System.Text.RegularExpressions.Regex.IsMatch(t1, "\bINTO\b")) OrElse t1.StartsWith("TRANSFORM") OrElse t1.StartsWith("SHAPE") Then

            Try
                da = New OleDbDataAdapter(TextBox1.Text.Trim, conn)
                dt = New DataTable
                da.Fill(dt)
                ' Each run binds a new table, replacing the previous result.
                DataGridView1.DataSource = dt
                s = Environment.TickCount
                ToolStripStatusLabel1.Text = "Datensätze: " & dt.Rows.Count.ToString & "   (" & ((s - t2) / 1000).ToString & " s)"
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Dim cmd As New OleDbCommand(TextBox1.Text, conn)
            Dim i As Integer
            Try
                i = cmd.ExecuteNonQuery()
                ToolStripStatusLabel1.Text = "Betroffene Datensätze: " & i.ToString
                MessageBox.Show("Betroffene Datensätze: " & i.ToString)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        'Beenden
        Close()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A relative Data Source resolves against the current working directory.
        conn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=daten.mdb")
        conn.Open()
        ToolStripStatusLabel1.Text = conn.ConnectionString
    End Sub

End Class
