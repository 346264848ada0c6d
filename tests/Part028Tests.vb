''' <summary>
''' Checks that Button1 on the CreateConstraints form fills ListBox1 from a fresh copy of
''' Nordwind.mdb with a header for each customer followed by that customer's orders and articles. It
''' also checks that a second click leaves the item count unchanged.
''' </summary>
Public Class Part028Tests
    <Fact>
    Public Sub Start_ListsEveryCustomersOrdersOnce()
        JetFiles.Fresh("Nordwind.mdb")
        Using f = Ui.Show(New CreateConstraints.Form1())
            Dim list = Ui.Find(Of ListBox)(f, "ListBox1")
            Ui.Click(f, "Button1")
            Dim items = list.Items.Cast(Of String).ToList()
            Assert.Equal({"Kunden Code:ALPHA", " ------------------------------", "  ", "Bestell Nr: 10248", "Bestelldatum: 04.03.2024 00:00:00",
                          "Artikel: Apfelsaft", "Anzahl: 12", "Artikel: Honig", "Anzahl: 4", "  ", "Bestell Nr: 10250"}, items.Take(11))
            Assert.Equal(6, items.Where(Function(s) s.StartsWith("Kunden Code:")).Count())
            Assert.Equal(6, items.Where(Function(s) s.StartsWith("Artikel: ")).Count())
            Ui.Click(f, "Button1")
            ' items was copied by ToList before this click, so an equal count means the second
            ' click replaced the list instead of appending to it.
            Assert.Equal(items.Count, list.Items.Count)
        End Using
    End Sub
End Class
