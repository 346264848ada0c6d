Public Class Part001Tests
    Private Shared Function Open() As DataBindingManuell.Form1
        JetFiles.Fresh("Nordwind.mdb")
        Return Ui.Show(New DataBindingManuell.Form1())
    End Function

    <Fact>
    Public Sub Navigator_BrowsesStaffWithDateAndCurrency()
        Using f = Open()
            Assert.Equal("1", Ui.Find(Of Label)(f, "Label1").Text)
            Assert.Equal("8.12.1968", Ui.Find(Of TextBox)(f, "TextBox3").Text)
            Assert.Equal("4.850,00 €", Ui.Find(Of TextBox)(f, "TextBox5").Text)
            JetFiles.ClickItem(f, "BindingNavigator1", "BindingNavigatorMoveNextItem")
            Assert.Equal("Krause", Ui.Find(Of TextBox)(f, "TextBox2").Text)
            Assert.Equal("5.3.1975", Ui.Find(Of TextBox)(f, "TextBox3").Text)
            Assert.Equal("3.120,50 €", Ui.Find(Of TextBox)(f, "TextBox5").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Save_WritesEditedAddedAndDeletedRowsToTheFile()
        Using f = Open()
            ' Edit the first row's salary and birth date, as typed and left by the user.
            JetFiles.Type(f, "TextBox5", "5.000,50 €")
            JetFiles.Type(f, "TextBox3", "9.12.1968")
            JetFiles.ClickItem(f, "BindingNavigator1", "BindingNavigatorMoveNextItem")
            JetFiles.ClickItem(f, "BindingNavigator1", "BindingNavigatorDeleteItem")
            JetFiles.ClickItem(f, "BindingNavigator1", "BindingNavigatorAddNewItem")
            JetFiles.Type(f, "TextBox1", "Lena")
            JetFiles.Type(f, "TextBox2", "Neumann")
            JetFiles.Type(f, "TextBox3", "1.2.1990")
            JetFiles.ClickItem(f, "BindingNavigator1", "ToolStripButton1")
        End Using
        Using f = Ui.Show(New DataBindingManuell.Form1())
            Assert.Equal("5.000,50 €", Ui.Find(Of TextBox)(f, "TextBox5").Text)
            Assert.Equal("9.12.1968", Ui.Find(Of TextBox)(f, "TextBox3").Text)
            Dim names As New List(Of String)
            For i = 1 To 4
                names.Add(Ui.Find(Of TextBox)(f, "TextBox2").Text)
                JetFiles.ClickItem(f, "BindingNavigator1", "BindingNavigatorMoveNextItem")
            Next
            Assert.Equal({"Berger", "Lindner", "Ostrowski", "Neumann"}, names)
            Assert.Equal("5", Ui.Find(Of Label)(f, "Label1").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Undo_DropsTheCurrentRowsEdit()
        Using f = Open()
            JetFiles.Type(f, "TextBox4", "Chefin")
            JetFiles.ClickItem(f, "BindingNavigator1", "ToolStripButton2")
            Assert.Equal("Vertriebsleiterin", Ui.Find(Of TextBox)(f, "TextBox4").Text)
            ' Also on a row moved to.
            JetFiles.ClickItem(f, "BindingNavigator1", "BindingNavigatorMoveNextItem")
            Dim before = Ui.Find(Of TextBox)(f, "TextBox4").Text
            JetFiles.Type(f, "TextBox4", "Chefin")
            JetFiles.ClickItem(f, "BindingNavigator1", "ToolStripButton2")
            Assert.Equal(before, Ui.Find(Of TextBox)(f, "TextBox4").Text)
        End Using
    End Sub
End Class

''' <summary>Test helper for the parts on Access files (Jet stand-in), also used by the tests of 012, 015, 027 to 030.</summary>
Public Module JetFiles
    ''' <summary>Runs in the tests' folder, where the build puts the data/ scripts and photos, and removes the
    ''' named databases so that they are made anew from their scripts.</summary>
    Public Sub Fresh(ParamArray files() As String)
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        For Each file In files
            IO.File.Delete(file)
        Next
    End Sub

    Public Sub ClickItem(form As Form, strip As String, item As String)
        Ui.Find(Of ToolStrip)(form, strip).Items(item).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Types the text into the box and leaves it, so that its binding writes the value.</summary>
    Public Sub Type(form As Form, box As String, text As String)
        Dim tb = Ui.Find(Of TextBox)(form, box)
        tb.Text = text
        tb.DataBindings("Text").WriteValue()
    End Sub
End Module
