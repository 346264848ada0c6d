Public Class Part012Tests
    ''' <summary>Runs in a folder of its own, with a photo of its own colour for each file name that Personal.Foto
    ''' gives, so that a record showing another one's photo is seen.</summary>
    <Fact>
    Public Sub Navigator_ShowsEachRecordsPhoto()
        JetFiles.Fresh()
        Environment.CurrentDirectory = IO.Directory.CreateDirectory("Part012").FullName
        IO.File.Delete("Nordwind.mdb")
        Dim colours As New Dictionary(Of String, Color) From {
            {"Berger", Color.Red}, {"Krause", Color.Green}, {"Lindner", Color.Blue}, {"Ostrowski", Color.Yellow}}
        For Each photo In colours
            Using bmp As New Bitmap(120, 150), g = Graphics.FromImage(bmp)
                g.Clear(photo.Value)
                bmp.Save(photo.Key & ".png")
            End Using
        Next
        Using f = Ui.Show(New PictureAccess.Form1())
            Dim box = Ui.Find(Of PictureBox)(f, "PictureBox1")
            For Each name In colours.Keys
                Assert.Equal(name, Ui.Find(Of TextBox)(f, "TextBox2").Text)
                Assert.Equal(colours(name).ToArgb(), CType(box.Image, Bitmap).GetPixel(60, 75).ToArgb())
                JetFiles.ClickItem(f, "BindingNavigator1", "BindingNavigatorMoveNextItem")
            Next
        End Using
    End Sub
End Class
