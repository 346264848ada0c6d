Option Strict On

Public Class Form1
    Public Class CAuto
        Public Typ As String
        Public Baujahr As Integer
        Public Preis As Decimal
    End Class

    ' eine nicht generische Collection:
    Private autoListe As New ArrayList(5)

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        With autoListe
            .Add(New CAuto() With {.Typ = "Ford", .Baujahr = 2005, .Preis = 12000})
            .Add(New CAuto() With {.Typ = "Opel", .Baujahr = 2007, .Preis = 17500})
            .Add(New CAuto() With {.Typ = "Mazda", .Baujahr = 2006, .Preis = 9600})
            .Add(New CAuto() With {.Typ = "Opel", .Baujahr = 2005, .Preis = 7200})
            .Add(New CAuto() With {.Typ = "Ford", .Baujahr = 2008, .Preis = 21700})
        End With

    End Sub

    ' Typ und Baujahr der Autos drei verschiedenen Varianten:
    Private Sub button1_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
        Handles Button1.Click

        ' Variante 1: Cast auf den richtigen Typ
        Dim abfrageMit1 = From auto In autoListe.Cast(Of CAuto)() _
                        Where auto.Preis > 10000 Select New With {auto.Typ, auto.Preis, auto.Baujahr}

        ' The grid binds to a list, not a lazy query, so ToList runs the query now. With the
        ' sample data it gives three rows (12000, 17500, 21700). Cast throws on the first element
        ' that is not a CAuto.
        DataGridView1.DataSource = abfrageMit1.ToList

    End Sub

    ''' <summary>
    ''' The CType in the Select also throws on any element that is not a CAuto, just like Cast.
    ''' </summary>
    Private Sub button2_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
        Handles Button2.Click

        ' Variante 2: Selektion mit Cast, um den richtigen Typ zu bekommen
        Dim abfrageMit2 = From auto In autoListe _
                      Select auto = CType(auto, CAuto) _
                      Where auto.Preis > 10000 Select New With {auto.Typ, auto.Preis, auto.Baujahr}

        DataGridView1.DataSource = abfrageMit2.ToList

    End Sub

    ''' <summary>
    ''' OfType skips elements that are not CAuto instead of throwing, so such an object only drops
    ''' out of the result.
    ''' </summary>
    Private Sub button3_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
        Handles Button3.Click

        ' Variante 3: Filtern der Elemente
        Dim abfrageMit3 = From auto In autoListe.OfType(Of CAuto) _
                      Where auto.Preis > 10000 Select New With {auto.Typ, auto.Preis, auto.Baujahr}

        DataGridView1.DataSource = abfrageMit3.ToList

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
            Handles Button4.Click
        DataGridView1.DataSource = Nothing
    End Sub

End Class
