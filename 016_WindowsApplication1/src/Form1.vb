''' <summary>
''' Shows a message box about the preset person whenever Button1 is clicked, routing the call
''' through a delegate.
''' </summary>
Public Class Form1
    Public person1 As New CPerson With {.Name = "Berger", .Alter = 45}

    Public Class CPerson
        Public Name As String
        Public Alter As Integer
    End Class

    Public Delegate Sub PDelegate(person As CPerson)

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' With person1 unchanged, the text reads "Berger ist 45 Jahre alt!".
        Dim del As New PDelegate(Sub(p) MessageBox.Show(p.Name & " ist " & p.Alter.ToString & " Jahre alt!"))
        del(person1)
    End Sub
End Class
