''' <summary>
''' Checks that Button1 shows one message giving the person's name and age.
''' </summary>
Public Class Part016Tests
    <Fact>
    Public Sub Button1_ShowsNameAndAge()
        Using f = Ui.Show(New WindowsApplication1.Form1())
            Ui.Click(f, "Button1")
            Assert.Equal({"Berger ist 45 Jahre alt!"}, Ui.Messages)
        End Using
    End Sub
End Class
