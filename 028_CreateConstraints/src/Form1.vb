' Fills one DataSet with four tables from a Jet database as the form loads, then on a button click
' joins them with three relations and lists each customer's orders, with article names and
' quantities, in the list box. OnLoad must run first, since the click handler reads the tables it
' fills.
Imports System.Data.OleDb

Public Class Form1

    ''' <summary>
    ''' Shared by both methods; stays Nothing until OnLoad runs.
    ''' </summary>
    Dim ds As DataSet = Nothing

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

        ' The database file is given as a relative path, so it is looked up from the process's
        ' current directory.
        Dim conStr As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=Nordwind.mdb;"

        Dim con As New OleDbConnection(conStr)
        Dim selKundenStr As String = "SELECT KundenCode, Firma, Kontaktperson, Telefon FROM Kunden"
        Dim adpKunden As OleDbDataAdapter
        adpKunden = New OleDbDataAdapter(selKundenStr, con)

        ds = New DataSet
        ' Fill opens and closes the connection itself and creates the Kunden table from the
        ' query's columns.
        adpKunden.Fill(ds, "Kunden")

        Dim selBestellungenStr As String = _
                "SELECT Bestellungen.BestellNr, Bestellungen.KundenCode, Bestellungen.Bestelldatum, Bestellungen.Versanddatum FROM Bestellungen"
        Dim adpBestellungen As New OleDbDataAdapter(selBestellungenStr, con)
        ' Only this fill is caught; on failure the message is shown, the table is not created, and
        ' loading goes on.
        Try
            adpBestellungen.Fill(ds, "Bestellungen")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


        Dim selBestelldetailsStr As String = _
                "SELECT Bestelldetails.BestellNr, Bestelldetails.ArtikelNr, Bestelldetails.Anzahl FROM Bestelldetails"
        Dim adpBestelldetails As New OleDbDataAdapter(selBestelldetailsStr, con)
        adpBestelldetails.Fill(ds, "Bestelldetails")

        Dim selArtikelStr As String = _
                "SELECT Artikel.ArtikelNr, Artikel.Artikelname FROM Artikel"
        Dim adpArtikel As New OleDbDataAdapter(selArtikelStr, con)
        adpArtikel.Fill(ds, "Artikel")


        ' The base call raises the Load event only after all tables are filled.
        MyBase.OnLoad(e)
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Relations can be added only once per name. A second click returns here and does not fill
        ' the list again; so does a click after Bestellungen could not be loaded.
        If ds.Relations.Contains("KundenBestellungen") OrElse Not ds.Tables.Contains("Bestellungen") Then
            Return
        End If

        Dim kundenBestellungenRel, bestellDetailRel, artikelBestellungRel As DataRelation

        ' By default this also adds a unique constraint on Kunden.KundenCode and a foreign key on
        ' Bestellungen.KundenCode, so Add throws if an order names a customer code missing from
        ' Kunden.
        kundenBestellungenRel = ds.Relations.Add("KundenBestellungen", ds.Tables("Kunden").Columns("KundenCode"), ds.Tables("Bestellungen").Columns("KundenCode"))
        ' False creates no constraints here, so detail rows whose order number is absent from
        ' Bestellungen are accepted.
        bestellDetailRel = ds.Relations.Add("BestellDetail", ds.Tables("Bestellungen").Columns("BestellNr"), _
                                            ds.Tables("Bestelldetails").Columns("BestellNr"), False)
        artikelBestellungRel = ds.Relations.Add("BestellungArtikel", ds.Tables("Artikel").Columns("ArtikelNr"), ds.Tables("Bestelldetails").Columns("ArtikelNr"))

        Dim rowKunde, rowBest, rowBestDetail As DataRow
        For Each rowKunde In ds.Tables("Kunden").Rows
            ListBox1.Items.Add("Kunden Code:" + rowKunde("KundenCode").ToString())
            ListBox1.Items.Add(" ------------------------------")
            For Each rowBest In rowKunde.GetChildRows(kundenBestellungenRel)
                With ListBox1.Items
                    .Add("  ")
                    .Add("Bestell Nr: " + rowBest("BestellNr").ToString())
                    .Add("Bestelldatum: " + rowBest("Bestelldatum").ToString())
                    For Each rowBestDetail In rowBest.GetChildRows(bestellDetailRel)
                        ' Each detail row looks up its article through the third relation to show
                        ' the name instead of the number.
                        .Add("Artikel: " + rowBestDetail.GetParentRow(artikelBestellungRel)("Artikelname").ToString())
                        .Add("Anzahl: " + rowBestDetail("Anzahl").ToString())
                    Next
                End With
            Next
        Next

    End Sub
End Class
