Imports System.Reflection

Public Class Part030Tests
    <Fact>
    Public Sub Button1_ListsTheCustomers_AClickShowsTheAddress()
        JetFiles.Fresh("Nordwind.mdb")
        Using f = Ui.Show(New DataReaderListView.Form1())
            Dim list = Ui.Find(Of ListView)(f, "ListView1")
            Ui.Click(f, "Button1")
            ' The second click checks that the list is rebuilt rather than appended to, since
            ' three columns and six items must remain afterwards.
            Ui.Click(f, "Button1")
            Assert.Equal(3, list.Columns.Count)
            Assert.Equal(6, list.Items.Count)
            Assert.Equal({"BRIDG", "Bridge Street Traders", "Einkäufer"}, list.Items(1).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
            list.Items(1).Selected = True
            ' ListView has no PerformClick, so the protected OnClick is invoked by reflection to
            ' raise the Click event the form handles for the selected item.
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
            Assert.Equal("Oliver Hunt" & vbCrLf & "14 Bridge Street SE1 9AA London", Ui.Find(Of Label)(f, "Label1").Text)
        End Using
    End Sub
End Class
