Imports System.Data.SqlClient

Public Class Form1

    Private Sub Button1_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Button1.Click

        Dim DataOrdersConnection As String = _
        "Data Source=.\SQLEXPRESS; Initial Catalog=Northwind; " & _
        "Integrated Security=True"
        Dim DataOrdersConnect As New _
        SqlConnection(DataOrdersConnection)

        Dim DataOrdersCommand As New _
        SqlCommand("Sales by Year", DataOrdersConnect)
        DataOrdersCommand.CommandType = CommandType.StoredProcedure

        Dim BeginningDateParam As New _
        SqlParameter("@Beginning_Date", SqlDbType.DateTime)
        BeginningDateParam.Direction = ParameterDirection.Input
        ' Parses with the current culture, so the dotted default text depends on it; empty or
        ' unparsable text throws before any connection opens.
        BeginningDateParam.Value = Convert.ToDateTime(TextBox1.Text)
        DataOrdersCommand.Parameters.Add(BeginningDateParam)

        Dim EndingDateParam As New _
        SqlParameter("@Ending_Date", SqlDbType.DateTime)
        EndingDateParam.Direction = ParameterDirection.Input
        EndingDateParam.Value = Convert.ToDateTime(TextBox2.Text)
        DataOrdersCommand.Parameters.Add(EndingDateParam)

        Dim DataOrdersAdapter As New _
        SqlDataAdapter(DataOrdersCommand)
        Dim DataOrdersDataset As New DataSet

        DataOrdersConnect.Open()
        Try
            DataOrdersAdapter.Fill(DataOrdersDataset, "SalesByDate")
        Finally
            DataOrdersConnect.Close()
        End Try

        ' Mono keeps a column added by Button2 while the rows get one cell fewer, and its painting fails.
        Me.DataGridView1.Columns.Clear()
        Me.DataGridView1.DataSource = DataOrdersDataset
        ' Must match the table name given to Fill.
        Me.DataGridView1.DataMember = "SalesByDate"

    End Sub

    ''' <summary>
    ''' Does nothing until Button1 has bound the grid with its Subtotal column; the replacement
    ''' takes the same Name, so a second click replaces it again.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Button2.Click

        If Not DataGridView1.Columns.Contains("Subtotal") Then Return
        ' Remove the textbox column.
        DataGridView1.Columns.Remove("Subtotal")

        ' Add a column of DataGridViewTextBoxColumn and set its 
        ' data property to Subtotal.
        Dim Column1 As DataGridViewTextBoxColumn = _
          New DataGridViewTextBoxColumn()
        ' Binds to the same Subtotal field of the bound table.
        Column1.DataPropertyName = "Subtotal"
        Column1.Name = "Subtotal"
        Column1.HeaderText = "Subtotal"
        Column1.Width = 80

        ' Set the various column display and data format options.
        Column1.DefaultCellStyle.Format = "c"
        Column1.DefaultCellStyle.Alignment = _
        DataGridViewContentAlignment.MiddleRight

        ' Specify the display order in the DataGridView.
        Column1.DisplayIndex = 2

        ' Add the column, at its place: Mono's grid puts a column added with a taken DisplayIndex behind the one there.
        DataGridView1.Columns.Insert(2, Column1)

    End Sub

End Class
