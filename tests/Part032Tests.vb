Imports System.Windows.Forms.DataVisualization.Charting

Public Class Part032Tests
    ''' <summary>Types the values into the row's cells as a user does, then leaves the row for the first one.</summary>
    Private Shared Sub Type(grid As DataGridView, row As Integer, ParamArray values As String())
        For i = 0 To values.Length - 1
            If values(i) Is Nothing Then Continue For
            grid.CurrentCell = grid.Rows(row).Cells(i)
            grid.BeginEdit(True)
            grid.EditingControl.Text = values(i)
            grid.EndEdit()
        Next
        grid.CurrentCell = grid.Rows(0).Cells(0)
        Application.DoEvents()
    End Sub

    Private Shared Function Points(chart As Chart, name As String) As String()
        Return chart.Series.Single(Function(s) s.Name = name).Points.Select(Function(p) p.XValue & ":" & p.YValues(0)).ToArray()
    End Function

    <Fact>
    Public Sub RowTypedIntoGrid_IsPointOfUmsatzAndGewinn_ReboundOnEveryChange()
        Using f = Ui.Show(New Chart_Bsp.Form1())
            Dim grid = Ui.Find(Of DataGridView)(f, "dataGridView1")
            Dim chart = Ui.Find(Of Chart)(f, "Chart1")
            ' Entering the new row makes it a row of the list; Mono's grid adds an empty row before it, which gives no point.
            grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells(0)
            Dim row = grid.CurrentCell.RowIndex
            Type(grid, row, "2007", "100", "10")
            Assert.Equal({"2007:100"}, Points(chart, "Umsatz"))
            Assert.Equal({"2007:10"}, Points(chart, "Gewinn"))

            Type(grid, row, "2008", "90")
            Assert.Equal({"2008:90"}, Points(chart, "Umsatz"))
            Assert.Equal({"2008:10"}, Points(chart, "Gewinn"))
        End Using
    End Sub
End Class
