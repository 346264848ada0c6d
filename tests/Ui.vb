Imports System.Reflection
Imports System.Threading

''' <summary>Test helper: shows a part's form under the X server, finds its controls by name,
''' and records and closes the message boxes the form shows.</summary>
Public Module Ui
    Public ReadOnly Messages As New List(Of String)
    Private WithEvents Watch As Windows.Forms.Timer

    ''' <summary>Shows the form and starts watching for message boxes.</summary>
    Public Function Show(Of T As Form)(form As T) As T
        Messages.Clear()
        If Watch Is Nothing Then
            Watch = New Windows.Forms.Timer With {.Interval = 50}
            Watch.Start()
        End If
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Sub Watch_Tick(sender As Object, e As EventArgs) Handles Watch.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Dim text = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                Messages.Add(text)
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>The control of that name on the form, however deep.</summary>
    Public Function Find(Of T As Control)(form As Control, name As String) As T
        Return CType(form.Controls.Find(name, True).Single(), T)
    End Function

    Public Sub Click(form As Control, name As String)
        Find(Of Button)(form, name).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Types a new row as a user does: into the new row ("*"), then each cell given as "DataPropertyName=value" in turn.</summary>
    Public Sub TypeNewRow(grid As DataGridView, ParamArray cells As String())
        grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells(0)
        Application.DoEvents()
        Dim row = grid.CurrentCell.RowIndex
        For Each c In cells
            Dim nv = c.Split({"="c}, 2)
            grid.CurrentCell = grid.Rows(row).Cells.Cast(Of DataGridViewCell).Single(Function(x) x.OwningColumn.DataPropertyName = nv(0))
            grid.BeginEdit(True)
            grid.EditingControl.Text = nv(1)
            grid.EndEdit()
            Application.DoEvents()
        Next
    End Sub
End Module
