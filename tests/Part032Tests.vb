Imports System.Windows.Forms.DataVisualization.Charting

Public Class Part032Tests
    ''' <summary>
    ''' Formats each point of the named series as X:Y from its first Y value, so that a series can
    ''' be compared as a string array. Single throws if the name is missing or repeated.
    ''' </summary>
    Private Shared Function Points(chart As Chart, name As String) As String()
        Return chart.Series.Single(Function(s) s.Name = name).Points.Select(Function(p) p.XValue & ":" & p.YValues(0)).ToArray()
    End Function

    <Fact>
    Public Sub RowsTypedIntoGrid_ArePointsOfUmsatzAndGewinn()
        Using f = Ui.Show(New Chart_Bsp.Form1())
            Dim grid = Ui.Find(Of DataGridView)(f, "dataGridView1")
            Dim chart = Ui.Find(Of Chart)(f, "Chart1")
            Ui.TypeNewRow(grid, "Jahr=2007", "Umsatz=100", "Gewinn=10")
            Ui.TypeNewRow(grid, "Jahr=2008", "Umsatz=90", "Gewinn=12")
            Ui.TypeNewRow(grid, "Jahr=2009", "Umsatz=120", "Gewinn=15")
            ' Moving the current cell back to the first row commits the last typed row before the
            ' points are read.
            grid.CurrentCell = grid.Rows(0).Cells(0)
            Application.DoEvents()
            Assert.Equal({"2007:100", "2008:90", "2009:120"}, Points(chart, "Umsatz"))
            Assert.Equal({"2007:10", "2008:12", "2009:15"}, Points(chart, "Gewinn"))
            Assert.Equal(4, grid.Rows.Count)
        End Using
    End Sub
End Class
