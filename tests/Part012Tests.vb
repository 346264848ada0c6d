Public Class Part012Tests
    <Fact>
    Public Sub Navigator_ShowsEachRecordsPhoto()
        JetFiles.Fresh("Nordwind.mdb")
        Using f = Ui.Show(New PictureAccess.Form1())
            Dim box = Ui.Find(Of PictureBox)(f, "PictureBox1")
            Dim seen As New List(Of Image)
            For i = 1 To 4
                Assert.Equal(New Size(120, 150), box.Image.Size)
                Assert.DoesNotContain(box.Image, seen)
                seen.Add(box.Image)
                JetFiles.ClickItem(f, "BindingNavigator1", "BindingNavigatorMoveNextItem")
            Next
            Assert.Equal("Ostrowski", Ui.Find(Of TextBox)(f, "TextBox2").Text)
        End Using
    End Sub
End Class
