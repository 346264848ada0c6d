''' <summary>
''' These tests check a form that turns a DataSet into XML text and back again. Button1 writes the
''' data with its inline schema into TextBox1 and enables Button2. Button2 reads the box's text back
''' into a DataSet, binds it to DataGrid1, and lets the grid navigate from a person to that person's
''' orders. Every test clicks Button1 before Button2, because Button2 reads whatever text the box
''' then holds. When that text is not XML, the grid is left with no data source.
''' </summary>
Public Class Part021Tests
    <Fact>
    Public Sub Button1_ShowsTheDataSetAsXmlWithSchema()
        Using f = Ui.Show(New DataSetXml.Form1())
            Ui.Click(f, "Button1")
            Dim xml = Ui.Find(Of TextBox)(f, "TextBox1").Text
            Assert.StartsWith("<NewDataSet><xs:schema id=""NewDataSet""", xml)
            Assert.Contains("<Personen><Nr>0</Nr><Vorname>Klaus</Vorname><Nachname>Müller</Nachname>", xml)
            Assert.True(Ui.Find(Of Button)(f, "Button2").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Button2_ShowsTheTextAsDataSetWithItsRelation()
        Using f = Ui.Show(New DataSetXml.Form1())
            Ui.Click(f, "Button1")
            Ui.Click(f, "Button2")
            Dim g = Ui.Find(Of DataGrid)(f, "DataGrid1")
            Dim ds = DirectCast(g.DataSource, DataSet)
            ' The schema restores the column types, so the amount is a Decimal again.
            Assert.Equal({256.5D, 12.95D}, ds.Tables("Bestellungen").Rows.Cast(Of DataRow).Select(Function(r) r("Betrag")))
            ' As a user: open the table list, then Personen, then the first person's orders.
            g.Expand(0)
            g.NavigateTo(0, "Personen")
            ' Row 0 is the first person. Columns 1 to 3 hold first name, surname and birthday, and
            ' the date is formatted by the current culture.
            Assert.Equal({"Klaus", "Müller", "03.04.1975"}, {CStr(g(0, 1)), CStr(g(0, 2)), CDate(g(0, 3)).ToShortDateString()})
            g.NavigateTo(0, "Person_Bestellungen")
            Assert.Equal({"per Nachname", "per Scheck"}, {CStr(g(0, 4)), CStr(g(1, 4))})
        End Using
    End Sub

    <Fact>
    Public Sub Button2_WithTextThatIsNoXml_LeavesTheGridEmpty()
        Using f = Ui.Show(New DataSetXml.Form1())
            Ui.Click(f, "Button1")
            Ui.Click(f, "Button2")
            Ui.Find(Of TextBox)(f, "TextBox1").Text = "kein Xml"
            Ui.Click(f, "Button2")
            Assert.Null(Ui.Find(Of DataGrid)(f, "DataGrid1").DataSource)
        End Using
    End Sub

    <Fact>
    Public Sub Button1_UnderAnotherCulture_BuildsTheSameData()
        ' The thread culture is switched to en-US and restored in Finally. The amounts and dates
        ' must then come back equal to those read under the default culture.
        Dim before = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Using f = Ui.Show(New DataSetXml.Form1())
                Ui.Click(f, "Button1")
                Ui.Click(f, "Button2")
                Dim ds = DirectCast(Ui.Find(Of DataGrid)(f, "DataGrid1").DataSource, DataSet)
                Assert.Equal({256.5D, 12.95D}, ds.Tables("Bestellungen").Rows.Cast(Of DataRow).Select(Function(r) r("Betrag")))
                Assert.Equal({New Date(2006, 2, 20), New Date(2006, 3, 8)}, ds.Tables("Bestellungen").Rows.Cast(Of DataRow).Select(Function(r) r("Datum")))
                Assert.Equal(New Date(1975, 4, 3), ds.Tables("Personen").Rows(0)("Geburtstag"))
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = before
        End Try
    End Sub
End Class
