''' <summary>
''' Checks that three ways of filtering the same car list give the same three cars priced over
''' 10000, in the same order, and that Button4 unbinds the grid. Shown turns each grid row into
''' "Header=value" pairs joined by spaces, using the formatted cell text.
''' </summary>
Public Class Part018Tests
    Private Shared Function Shown(g As DataGridView) As String()
        Return g.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.OwningColumn.HeaderText & "=" & CStr(c.FormattedValue)))).ToArray()
    End Function

    <Theory>
    <InlineData("Button1")>
    <InlineData("Button2")>
    <InlineData("Button3")>
    Public Sub Variant_ShowsTheCarsOver10000(button As String)
        Using f = Ui.Show(New WindowsFormsApplication1.Form1())
            Ui.Click(f, button)
            ' The cars keep their list order, which also means ascending price here: 12000, 17500,
            ' 21700.
            Assert.Equal({"Typ=Ford Preis=12000 Baujahr=2005",
                          "Typ=Opel Preis=17500 Baujahr=2007",
                          "Typ=Ford Preis=21700 Baujahr=2008"}, Shown(Ui.Find(Of DataGridView)(f, "DataGridView1")))
        End Using
    End Sub

    <Fact>
    Public Sub Button4_ClearsTheGrid()
        Using f = Ui.Show(New WindowsFormsApplication1.Form1())
            Ui.Click(f, "Button1")
            Ui.Click(f, "Button4")
            Dim g = Ui.Find(Of DataGridView)(f, "DataGridView1")
            ' Button4 removes the data source, so the grid has no rows left, not even the new-row
            ' line.
            Assert.Null(g.DataSource)
            Assert.Empty(Shown(g))
        End Using
    End Sub
End Class
