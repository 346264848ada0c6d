''' <summary>
''' Plain data holder pairing a Name string with six Integer properties, each zero until assigned.
''' </summary>
Public Class CVerkäufer
    Public Property Name As String
    Public Property Mercedes As Integer
    Public Property BMW As Integer
    Public Property Opel As Integer
    Public Property Ford As Integer
    Public Property Mazda As Integer
    Public Property Toyota As Integer
End Class
