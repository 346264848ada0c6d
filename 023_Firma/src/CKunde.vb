''' <summary>A customer and its orders.</summary>
<Serializable()> _
Public Class CKunde
    Public Property Vorname As String
    Public Property Nachname As String
    Public Property Adresse As String
    Public Property Stammkunde As Boolean
    ''' <summary>
    ''' Each customer starts with its own empty list; BindingList raises ListChanged so bound
    ''' controls follow added or removed orders.
    ''' </summary>
    Public Property Bestellungen As New System.ComponentModel.BindingList(Of CBestellung)
End Class
