' Loads the Personal table from a Jet database into a DataTable, exposes it through a
' BindingSource and binds a label and text boxes to its columns, so the BindingNavigator moves
' every control between rows together. The birth date and salary bindings use Format and Parse
' handlers to convert between stored values and displayed text in both directions. One toolbar
' button commits the pending edit and writes changes back through the same adapter, and the other
' cancels it. The adapter and table are kept as fields because the save handler reuses them after
' loading.
Imports System.Data.OleDb

Public Class Form1
    Inherits System.Windows.Forms.Form

    Private da As OleDbDataAdapter = Nothing
    Private dt As DataTable = Nothing
    Private WithEvents bs As New BindingSource()

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Dim con As New OleDbConnection( _
            "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=Nordwind.mdb;")
        Dim cmd As String = "SELECT * FROM Personal"

        da = New OleDbDataAdapter(cmd, con)
        ' Attaching the command builder lets da generate the insert, update and delete commands
        ' that da.Update needs later.
        Dim cb As New OleDbCommandBuilder(da)
        dt = New DataTable("Personal")

        con.Open()
        Try
            ' The Finally block closes the connection even if Fill throws.
            da.Fill(dt)
        Finally
            con.Close()
        End Try

        bs.DataSource = dt

        Label1.DataBindings.Add("Text", bs, "PersonalNr")
        TextBox1.DataBindings.Add("Text", bs, "Vorname")
        TextBox2.DataBindings.Add("Text", bs, "Nachname")
        TextBox4.DataBindings.Add("Text", bs, "Funktion")

        Dim bind1 As New Binding("Text", bs, "Geburtsdatum")
        AddHandler bind1.Format, AddressOf DateToDateString
        AddHandler bind1.Parse, AddressOf DateStringToDate
        TextBox3.DataBindings.Add(bind1)

        Dim bind2 As New Binding("Text", bs, "Monatsgehalt")
        AddHandler bind2.Format, AddressOf DecToCurrString
        AddHandler bind2.Parse, AddressOf CurrStringToDec
        TextBox5.DataBindings.Add(bind2)

        BindingNavigator1.BindingSource = bs

        MyBase.OnLoad(e)
    End Sub

    Private Sub DateToDateString(ByVal sender As Object, _
                                 ByVal e As ConvertEventArgs)
        Try
            ' A date of 3 July 1955 shows as "3.7.1955". A DBNull or non-date value throws here,
            ' and the empty Catch leaves the original value displayed.
            e.Value = Convert.ToDateTime(e.Value).ToString("d.M.yyyy")
        Catch
        End Try
    End Sub

    Private Sub DateStringToDate(ByVal sender As Object, _
                                 ByVal e As ConvertEventArgs)
        ' Text that does not parse as a date throws here, because there is no Catch.
        e.Value = Convert.ToDateTime(e.Value)
    End Sub

    Private Sub DecToCurrString(ByVal sender As Object, _
                                ByVal e As ConvertEventArgs)
        Try
            e.Value = Convert.ToDecimal(e.Value).ToString("c")
        Catch
        End Try
    End Sub

    Private Sub CurrStringToDec(ByVal sender As Object, _
                                ByVal e As ConvertEventArgs)
        ' NumberStyles.Currency accepts the symbol and separators that the "c" format writes, so
        ' text shown by DecToCurrString parses back.
        e.Value = Decimal.Parse(CStr(e.Value), Globalization.NumberStyles.Currency)
    End Sub

    Private Sub ToolStripButton1_Click( _
      ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles ToolStripButton1.Click
        ' EndEdit first pushes the pending control values into the row, so Update includes the
        ' last edit.
        bs.EndEdit()
        da.Update(dt)
    End Sub

    Private Sub ToolStripButton2_Click( _
      ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles ToolStripButton2.Click
        ' Reverts the current row to its values at the BeginEdit call in bs_CurrentChanged.
        bs.CancelEdit()
    End Sub

    Private Sub bs_CurrentChanged(ByVal sender As Object, ByVal e As EventArgs) Handles bs.CurrentChanged
        ' Mono's CurrencyManager begins the current row's edit only on the first row (.NET on every move), which the undo arrow needs.
        If TypeOf bs.Current Is DataRowView Then CType(bs.Current, DataRowView).BeginEdit()
    End Sub

    Private Sub bs_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles bs.ListChanged
        ' Mono's BindingSource.AddNew stays on the current row: go to the new one.
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then bs.Position = e.NewIndex
    End Sub
End Class
