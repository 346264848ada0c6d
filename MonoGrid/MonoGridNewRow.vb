' MonoGridNewRow: lets a user type new rows into a bound DataGridView under Mono; on .NET it does nothing.
' Why: Mono's grid (6.8) adds a row through the CurrencyManager twice on entering the new row ("*") and commits the first
' empty, takes a new row as finished after its first edited cell, and shows a committed row twice. So under Mono the grid's
' own new row is switched off on entering "*": one AddNew on the grid's CurrencyManager, "*" shown again once the pending
' item's required values are set; a pending item left for another row is committed when complete, else cancelled.
' Each form hooks it with one line: MonoGridNewRow.Attach(grid).
Imports System.ComponentModel
Imports System.Reflection

Friend Class MonoGridNewRow
    Private ReadOnly Grid As DataGridView
    Private Pending As Object
    Private Busy As Boolean
    Private Entered As Integer = -1
    Private Typed As Boolean

    Public Shared Sub Attach(grid As DataGridView)
        If Type.GetType("Mono.Runtime") IsNot Nothing Then Dim hook As New MonoGridNewRow(grid)
    End Sub

    Private Sub New(grid As DataGridView)
        Me.Grid = grid
        AddHandler grid.RowEnter, AddressOf RowEnter
        AddHandler grid.CurrentCellChanged, AddressOf CurrentCellChanged
        AddHandler grid.RowLeave, AddressOf RowLeave
        AddHandler grid.DataError, AddressOf DataError
        AddHandler grid.CellEndEdit, Sub()
                                         Typed = True
                                         If Pending IsNot Nothing Then grid.AllowUserToAddRows = Complete()
                                     End Sub
        AddHandler grid.EditingControlShowing, Sub(s, e)
                                                   RemoveHandler e.Control.PreviewKeyDown, AddressOf KeyDown
                                                   AddHandler e.Control.PreviewKeyDown, AddressOf KeyDown
                                               End Sub
        AddHandler grid.DataSourceChanged, Sub() Drop()
        AddHandler grid.RowsRemoved, Sub() If Not Busy AndAlso Pending IsNot Nothing AndAlso (grid.DataSource Is Nothing OrElse Manager.List.IndexOf(Pending) < 0) Then Drop()
    End Sub

    ''' <summary>The pending item gone with the list (rebound, cleared): "*" back.</summary>
    Private Sub Drop()
        If Pending IsNot Nothing Then Grid.AllowUserToAddRows = True
        Pending = Nothing
    End Sub

    Private ReadOnly Property Manager As CurrencyManager
        Get
            Return CType(Grid.BindingContext(Grid.DataSource, Grid.DataMember), CurrencyManager)
        End Get
    End Property

    ''' <summary>Entering "*": noted for CurrentCellChanged. The pending item left for another row: the CurrencyManager committed
    ''' it if complete (shown once again after a Refresh), else it is cancelled.</summary>
    Private Sub RowEnter(sender As Object, e As DataGridViewCellEventArgs)
        If Busy OrElse Grid.DataSource Is Nothing Then Return
        If Grid.AllowUserToAddRows AndAlso e.RowIndex = Grid.NewRowIndex Then
            Entered = e.ColumnIndex
        ElseIf Pending IsNot Nothing AndAlso Manager.List.IndexOf(Pending) <> e.RowIndex Then
            If Complete() Then
                Grid.BeginInvoke(New MethodInvoker(Sub() Refresh(Grid.CurrentCellAddress)))
            ElseIf TypeOf Pending Is IEditableObject Then
                DirectCast(Pending, IEditableObject).CancelEdit()
            Else
                DirectCast(Manager.List, ICancelAddNew).CancelNew(Manager.List.IndexOf(Pending))
            End If
            Pending = Nothing
            Grid.AllowUserToAddRows = True
        End If
    End Sub

    ''' <summary>The add for "*" entered, done here: the grid's own add follows this event unless its new row is off, and its move
    ''' still needs the cell entered while RowEnter runs.</summary>
    Private Sub CurrentCellChanged(sender As Object, e As EventArgs)
        If Busy OrElse Entered < 0 Then Return
        Busy = True
        Try
            Grid.AllowUserToAddRows = False
            Manager.AddNew()
            Pending = Manager.Current
            Typed = False
            Manager.Refresh()
            Grid.CurrentCell = Grid.Rows(Manager.Position).Cells(Entered)
        Finally
            Busy = False
            Entered = -1
        End Try
    End Sub

    Private Sub Refresh(at As Point)
        Manager.Refresh()
        If at.Y >= 0 AndAlso at.Y < Grid.Rows.Count Then Grid.CurrentCell = Grid.Rows(at.Y).Cells(at.X)
    End Sub

    ''' <summary>An incomplete pending item left: Mono's CurrencyManager commits the current item on any change of position (which
    ''' would throw or save it empty), unless its position is -1; the item is cancelled in RowEnter instead.</summary>
    Private Sub RowLeave(sender As Object, e As DataGridViewCellEventArgs)
        If Busy OrElse Pending Is Nothing OrElse Complete() OrElse Manager.List.IndexOf(Pending) <> e.RowIndex Then Return
        ListPosition = -1
    End Sub

    ''' <summary>A value refused in the pending row: Mono's EndEdit then ends the current edit, which would commit the pending item
    ''' (throwing for a required value, else showing it twice), unless the position is -1 until that is done.</summary>
    Private Sub DataError(sender As Object, e As DataGridViewDataErrorEventArgs)
        If Pending Is Nothing OrElse Manager.List.IndexOf(Pending) <> e.RowIndex Then Return
        ListPosition = -1
        Grid.BeginInvoke(New MethodInvoker(Sub() If Pending IsNot Nothing AndAlso Manager.Position = -1 Then ListPosition = Manager.List.IndexOf(Pending)))
    End Sub

    Private WriteOnly Property ListPosition As Integer
        Set(value As Integer)
            GetType(CurrencyManager).GetField("listposition", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Manager, value)
        End Set
    End Property

    ''' <summary>Enter, Down, or Tab from the last column, in the pending row: the cell committed first (which detaches the editing
    ''' control and so ends the key), then on into "*" if that shows now, the row being complete.</summary>
    Private Sub KeyDown(sender As Object, e As PreviewKeyDownEventArgs)
        Dim last = Grid.CurrentCell.OwningColumn.DisplayIndex = Grid.Columns.Count - 1
        If Pending Is Nothing OrElse Not (e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Tab AndAlso last) Then Return
        Dim column = If(e.KeyCode = Keys.Tab, Grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DisplayIndex = 0).Index, Grid.CurrentCell.ColumnIndex)
        If Grid.EndEdit() AndAlso Grid.AllowUserToAddRows Then Grid.CurrentCell = Grid.Rows(Grid.NewRowIndex).Cells(column)
    End Sub

    ''' <summary>Whether a value was typed into the pending item and each one it requires (NOT NULL column, non-nullable entity
    ''' property) is set.</summary>
    Private Function Complete() As Boolean
        If Not Typed Then Return False
        Dim row = TryCast(Pending, DataRowView)
        If row IsNot Nothing Then Return row.Row.Table.Columns.Cast(Of DataColumn).All(Function(c) c.AllowDBNull OrElse Not row.Row.IsNull(c))
        Return Pending.GetType().GetProperties().All(Function(p) p.GetValue(Pending) IsNot Nothing OrElse
            Not p.GetCustomAttributes(True).Any(Function(a) a.GetType().Name = "EdmScalarPropertyAttribute" AndAlso Not CallByName(a, "IsNullable", CallType.Get)))
    End Function
End Class
