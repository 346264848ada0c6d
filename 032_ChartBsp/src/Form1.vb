''' <summary>
''' Rebinds Chart1 to its data whenever DataSet1BindingSource's list changes, so the chart shows
''' current rows.
''' </summary>
Public Class Form1
    Private Sub DataSet1BindingSource_ListChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles DataSet1BindingSource.ListChanged
        Chart1.DataBind()
    End Sub
End Class
