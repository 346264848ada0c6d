''' <summary>The README's example of the typed DataSet1 (nothing in the program calls it).</summary>
Public Class Part025Tests
    <Fact>
    Public Sub DataSet1_HoldsEachPersonsOrders_RefusesATakenNr()
        Dim ds As New TypedUntypedDS.DataSet1
        Dim anna = ds.Personen.AddPersonenRow(1, "Anna", "Berger", #12/8/1968#)
        Dim paul = ds.Personen.AddPersonenRow(2, "Paul", "Ostrowski", #11/30/1979#)
        ds.Bestellungen.AddBestellungenRow(1, #3/1/2010#, 120.5D, anna, "Erstbestellung")
        ds.Bestellungen.AddBestellungenRow(2, #3/4/2010#, 80D, anna, "Nachbestellung")
        ds.Bestellungen.AddBestellungenRow(3, #3/5/2010#, 42D, paul, "Eilt")
        ' GetBestellungenRows follows the relation from a person row to its orders. Anna has
        ' orders 1 and 2, and Paul only order 3.
        Assert.Equal({1, 2}, anna.GetBestellungenRows().Select(Function(b) b.Nr))
        Assert.Equal(42D, paul.GetBestellungenRows().Single().Betrag)
        ' Nr 2 already belongs to Paul, so a second Personen row with it breaks the unique key and
        ' throws.
        Assert.Throws(Of ConstraintException)(Function() ds.Personen.AddPersonenRow(2, "Jonas", "Krause", #3/5/1975#))
    End Sub
End Class
