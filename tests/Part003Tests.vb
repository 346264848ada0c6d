''' <summary>Part 003 runs "Sales by Year" on the SQL Server stand-in (started by ./run.sh test, with NTLM_USER_FILE set).</summary>
Public Class Part003Tests
    <Fact>
    Public Sub Connect_FillsGridWithOrdersShippedInRange_ThenFormatsSubtotalAsCurrency()
        ' Button2 is clicked before any data is loaded, so formatting an empty grid must not
        ' throw. Button1 then fills the grid from the dates the form starts with, since the test
        ' leaves both text boxes untouched.
        Using f = Ui.Show(New StoredProcedure.Form1())
            ' Before the grid is loaded there is no Subtotal to format.
            Ui.Click(f, "Button2")
            Ui.Click(f, "Button1")
            Dim grid = Ui.Find(Of DataGridView)(f, "DataGridView1")
            Dim orders = grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CInt(r.Cells("OrderID").Value))
            Assert.Equal({2, 3, 4, 5, 6, 7}, orders)
            ' A precision of 6 compares the doubles after rounding to six decimals, so binary
            ' rounding in the stored subtotal does not fail the check.
            Assert.Equal(160.86, CDbl(grid.Rows(0).Cells("Subtotal").Value), 6)

            Ui.Click(f, "Button2")
            ' The Subtotal column is found by its DataPropertyName, not by its name or position.
            ' Single also fails if formatting has left two columns bound to Subtotal.
            Dim subtotal = grid.Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.DataPropertyName = "Subtotal")
            ' FormattedValue goes through the column's format and the current culture, hence the
            ' comma decimal separator and the euro sign.
            Assert.Equal("160,86 €", grid.Rows(0).Cells(subtotal.Index).FormattedValue)
            Assert.Equal(2, subtotal.DisplayIndex)
            ' Formatting again keeps one Subtotal column.
            Ui.Click(f, "Button2")
            Assert.Equal("160,86 €", grid.Rows(0).Cells(grid.Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.DataPropertyName = "Subtotal").Index).FormattedValue)

            ' Connecting again shows the orders as at first.
            Ui.Click(f, "Button1")
            grid.Refresh()
            Assert.Equal(160.86, CDbl(grid.Rows(0).Cells("Subtotal").Value), 6)
        End Using
    End Sub

    <Fact>
    Public Sub Connect_FromAnOrdersShippedDate_ListsThatOrder()
        Using f = Ui.Show(New StoredProcedure.Form1())
            ' Both dates are day.month.year. The range starts on an order's shipped date and must
            ' include that order.
            Ui.Find(Of TextBox)(f, "TextBox1").Text = "20.6.1996"
            Ui.Find(Of TextBox)(f, "TextBox2").Text = "12.11.1998"
            Ui.Click(f, "Button1")
            Dim grid = Ui.Find(Of DataGridView)(f, "DataGridView1")
            Assert.Equal({1, 2, 3, 4}, grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CInt(r.Cells("OrderID").Value)))
        End Using
    End Sub

    <Fact>
    Public Sub Connect_WithUnreadableDate_ThrowsBeforeConnecting()
        Using f = Ui.Show(New StoredProcedure.Form1())
            Ui.Find(Of TextBox)(f, "TextBox1").Text = "gestern"
            ' The FormatException surfaces through Ui.Click, so the date is read inside the click
            ' handler itself.
            Assert.Throws(Of FormatException)(Sub() Ui.Click(f, "Button1"))
        End Using
    End Sub
End Class
