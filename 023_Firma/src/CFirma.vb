''' <summary>The firm: its customers, stored as a whole in Bestellungen.dat by CPersistent.</summary>
<Serializable()> _
Public Class CFirma
    Public Property Kunden As New System.ComponentModel.BindingList(Of CKunde)
End Class
