''' <summary>An order of a customer.</summary>
<Serializable()> _
Public Class CBestellung
    Public Property Datum As Date
    Public Property Netto As Decimal
    Public Property Bemerkung As String
End Class
