''' <summary>
''' Checks that the form's picture box follows the record shown by its binding navigator, loading
''' each employee's photo from a file in the current folder. Each test works in a folder of its own,
''' deletes Nordwind.mdb there and writes its own image files, so results from the other test cannot
''' carry over. The first test gives every name a solid colour and compares the centre pixel of the
''' image shown; the second removes photo files and values and checks that the box is left empty,
''' including for an empty table.
''' </summary>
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
                ' Pixel (60, 75) is the centre of the 120 x 150 image, and ToArgb compares the
                ' colour exactly.
                Assert.Equal(colours(name).ToArgb(), CType(box.Image, Bitmap).GetPixel(60, 75).ToArgb())
                ' The names are visited in the dictionary's order, which must match the order in
                ' which the navigator steps through the records.
                JetFiles.ClickItem(f, "BindingNavigator1", "BindingNavigatorMoveNextItem")
            Next
        End Using
    End Sub

    ''' <summary>A photo file that is missing, a record without photo and an empty table leave the picture box empty.</summary>
    <Fact>
    Public Sub MissingOrNoPhoto_ShowsNoPicture()
        JetFiles.Fresh()
        Environment.CurrentDirectory = IO.Directory.CreateDirectory("Part012NoPhoto").FullName
        IO.File.Delete("Nordwind.mdb")
        Using bmp As New Bitmap(120, 150)
            ' Only the first employee has a photo file here; a new Bitmap is fully transparent,
            ' but it is still an image.
            bmp.Save("Berger.png")
        End Using
        ' Showing and disposing the form once creates Nordwind.mdb in this folder, so the SQL
        ' below has a table to change.
        Ui.Show(New PictureAccess.Form1()).Dispose()
        Dim sql = Sub(text As String)
                      Using con As New Data.SQLite.SQLiteConnection("Data Source=Nordwind.mdb"), cmd = con.CreateCommand()
                          con.Open()
                          cmd.CommandText = text
                          cmd.ExecuteNonQuery()
                      End Using
                  End Sub
        sql("UPDATE Personal SET Foto = NULL WHERE Nachname = 'Lindner'")
        Using f = Ui.Show(New PictureAccess.Form1())
            Dim box = Ui.Find(Of PictureBox)(f, "PictureBox1")
            Assert.NotNull(box.Image)
            ' The next record's photo file does not exist, so moving there throws
            ' FileNotFoundException out of the navigator click.
            Assert.Throws(Of IO.FileNotFoundException)(Sub() JetFiles.ClickItem(f, "BindingNavigator1", "BindingNavigatorMoveNextItem"))
            ' After the failed load the box holds no image, so the first record's photo is not
            ' left showing.
            Assert.Null(box.Image)
            JetFiles.ClickItem(f, "BindingNavigator1", "BindingNavigatorMoveNextItem")
            Assert.Equal("Lindner", Ui.Find(Of TextBox)(f, "TextBox2").Text)
            ' A record whose Foto is NULL shows no picture.
            Assert.Null(box.Image)
        End Using
        sql("DELETE FROM Personal")
        Using f = Ui.Show(New PictureAccess.Form1())
            ' With no rows at all there is no current record, so no picture is loaded.
            Assert.Null(Ui.Find(Of PictureBox)(f, "PictureBox1").Image)
        End Using
    End Sub
End Class
