' Loads the Kunden table from a Jet database into a DataTable and shows its default view in a
' grid. Button1 sorts the view by the chosen column and copies every row matching the text box
' into an empty clone of the table, which the grid then shows. Button2 sorts the same way and
' selects the first match in the view. Button3 rebinds the grid to the table. OnLoad fills the
' shared dv and dt, so it must run before any button.
Imports System.Data
Imports System.Data.OleDb

Public Class Form1
    Dim dv As DataView = Nothing
    Dim dt As DataTable = Nothing

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Dim cn As New OleDbConnection( _
        "Provider=Microsoft.Jet.OLEDB.4.0; " & _
        "Data Source=Nordwind.mdb;")

        Dim cmd As New OleDbCommand("SELECT * FROM Kunden", cn)
        Dim da As New OleDbDataAdapter(cmd)
        dt = New DataTable("Kundenliste")

        cn.Open()
        Try
            da.Fill(dt)
        Finally
            cn.Close()
        End Try
        dv = dt.DefaultView

        Dim dc As DataColumn
        For Each dc In dt.Columns
            ComboBox1.Items.Add(dc.ColumnName)
        Next dc

        ' Index 5 selects the sixth column name, so the table needs at least six columns; with
        ' "London" this prefills a first search.
        ComboBox1.SelectedIndex = 5
        TextBox1.Text = "London"
        DataGridView1.DataSource = dv

        MyBase.OnLoad(e)
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Button1.Click

        ' FindRows matches only against the Sort key, so the chosen column name becomes the key
        ' for the text-box value.
        dv.Sort = ComboBox1.Text

        Dim rows() As DataRowView = dv.FindRows(TextBox1.Text)
        ' Clone copies only the schema, so column j of each found row lands in the same column j
        ' of a new row.
        Dim table As DataTable = dt.Clone()

        Dim i As Integer
        For i = 0 To rows.Length - 1
            Dim row As DataRow = table.NewRow()

            Dim j As Integer
            For j = 0 To table.Columns.Count - 1
                row(j) = rows(i)(j)
            Next j
            table.Rows.Add(row)
        Next i

        DataGridView1.DataSource = table

    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Button2.Click

        dv.Sort = ComboBox1.Text

        Dim index As Integer = dv.Find(TextBox1.Text)

        If index < 0 Then
            MessageBox.Show("Keinen Datensatz gefunden!")
        Else
            ' Find returns a position in the sorted view, which matches grid rows only while the
            ' grid is bound to dv: after FindRows it shows dv again.
            DataGridView1.DataSource = dv
            DataGridView1.CurrentCell = _
              DataGridView1.Rows(index).Cells(0)
        End If

    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Button3.Click

        DataGridView1.DataSource = dt

    End Sub

End Class
