''' <summary>
''' These tests check an invoice form on a fresh Daten.mdb. Its toolbar combo box lists the orders,
''' and the grid ReportRows shows the rows of the chosen order. Invoice turns each row into
''' "BestellNr Artikelname Anzahl", for example "10248 Honig 4". The results are sorted before
''' comparing, so row order doesn't matter. The second test empties both order tables through SQLite
''' before opening the form.
''' </summary>
Public Class Part024Tests
    Private Shared Function Invoice(f As Form) As IEnumerable(Of String)
        Return Ui.Find(Of DataGridView)(f, "ReportRows").Rows.Cast(Of DataGridViewRow).
            Select(Function(r) r.Cells("BestellNr").Value.ToString() & " " & CStr(r.Cells("Artikelname").Value) & " " & r.Cells("Anzahl").Value.ToString())
    End Function

    <Fact>
    Public Sub Open_ShowsTheOrders_ChoosingOneShowsItsInvoiceRows()
        JetFiles.Fresh("Daten.mdb")
        Using f = Ui.Show(New Crystal_Report.Rechnungsdruck())
            Dim orders = CType(Ui.Find(Of ToolStrip)(f, "toolStrip1").Items("toolStripComboBox1"), ToolStripComboBox)
            Assert.Equal({10248, 10249, 10250}, orders.Items.Cast(Of DataRowView).Select(Function(r) CInt(r("BestellNr"))))
            Assert.Equal({"10248 Apfelsaft 12", "10248 Honig 4"}, Invoice(f).OrderBy(Function(s) s))
            ' Choosing index 2 selects order 10250. DoEvents lets the selection change reach the
            ' grid.
            orders.SelectedIndex = 2
            Application.DoEvents()
            Assert.Equal({"10250 Apfelsaft 6", "10250 Bergkäse 1", "10250 Kaffee 10"}, Invoice(f).OrderBy(Function(s) s))
        End Using
    End Sub

    <Fact>
    Public Sub Open_WithoutOrders_ShowsNoInvoice()
        JetFiles.Fresh("Daten.mdb")
        Ui.Show(New Crystal_Report.Rechnungsdruck()).Dispose()
        Using con As New Data.SQLite.SQLiteConnection("Data Source=Daten.mdb"), cmd = con.CreateCommand()
            con.Open()
            cmd.CommandText = "DELETE FROM Bestelldetails; DELETE FROM Bestellungen"
            cmd.ExecuteNonQuery()
        End Using
        Using f = Ui.Show(New Crystal_Report.Rechnungsdruck())
            Assert.Empty(Invoice(f))
        End Using
    End Sub
End Class
