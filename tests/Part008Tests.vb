Imports System.Data.SqlClient

''' <summary>Part 008 shows dbo.Customers and refreshes it through SqlDependency on the SQL Server stand-in (started by
''' ./run.sh test, with NTLM_USER_FILE set); the changes come from another connection, as from another program.</summary>
Public Class Part008Tests
    ''' <summary>
    ''' Built once with integrated security against the Northwind catalog of the local SQLEXPRESS
    ''' instance. Change uses it for its own connections, and SqlDependency.Stop is given the same
    ''' text so that it matches a listener the form would have started for it.
    ''' </summary>
    Private Shared ReadOnly Northwind As String = New SqlConnectionStringBuilder With {
        .DataSource = ".\SQLEXPRESS", .IntegratedSecurity = True, .InitialCatalog = "Northwind"}.ConnectionString

    Private Shared Sub Change(sql As String, ParamArray values As Object())
        Using connection As New SqlConnection(Northwind), command As New SqlCommand(sql, connection)
            For i = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            ' The parameters are added before the connection opens, and the connection is closed
            ' again at End Using, so no transaction is left open between the change and the test's
            ' waiting.
            connection.Open()
            command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Lets the form handle the notification (raised on a background thread) until the status shows the text.</summary>
    Private Shared Function StatusAfterWaiting(f As Form, text As String, Optional seconds As Integer = 10) As String
        ' The status label is looked up through the strip's item collection, because a
        ' ToolStripStatusLabel is not a child control of the form.
        Dim status = DirectCast(Ui.Find(Of StatusStrip)(f, "StatusStrip1").Items("ToolStripStatusLabel1"), ToolStripStatusLabel)
        Dim until = DateTime.Now.AddSeconds(seconds)
        ' Polls every 20 ms and pumps the message loop so the form can handle a notification
        ' passed to its UI thread. With seconds = 0 the deadline is already past, so the current
        ' text is read without waiting.
        While status.Text <> text AndAlso DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        ' Returns the text as it is when the wait ends, even if the expected text never came, so
        ' the caller's Assert shows what the form actually displayed.
        Return status.Text
    End Function

    ''' <summary>The column's values in the order the grid shows them.</summary>
    Private Shared Function Column(f As Form, name As String) As List(Of String)
        ' Skips the grid's empty new-row placeholder, so only rows that come from the query are
        ' listed.
        Return Ui.Find(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(name).Value)).ToList()
    End Function

    <Fact>
    Public Sub Connect_FillsGridWithCustomersByCompanyName_AndNoChanges()
        Using f = Ui.Show(New QueryNotifications.Form1())
            Ui.Click(f, "Button1")
            ' The five customers appear sorted by company name, which is how the first row's
            ' contact is found again in the next test.
            Assert.Equal({"Baumhaus Spielwaren", "Flussblick Gasthof", "Grünzeug Markt", "Seeblick Café", "Wiener Eck"}, Column(f, "CompanyName"))
            ' A zero wait checks the status at once: right after connecting, no notification has
            ' been counted yet.
            Assert.Equal("0 Änderungen sind aufgetreten.", StatusAfterWaiting(f, "0 Änderungen sind aufgetreten.", 0))
        End Using
    End Sub

    <Fact>
    Public Sub ChangesFromAnotherConnection_AreCountedListedAndShown()
        Using f = Ui.Show(New QueryNotifications.Form1())
            Ui.Click(f, "Button1")
            Try
                ' Changing the contact of the customer that sorts first must raise exactly one
                ' notification for the query the form registered.
                Change("UPDATE dbo.Customers SET ContactName = @p0 WHERE CustomerID = @p1", "Karla Ebert", "BAUMH")
                Assert.Equal("1 Änderungen sind aufgetreten.", StatusAfterWaiting(f, "1 Änderungen sind aufgetreten."))
                ' The list shows the three properties of the notification's event arguments, one
                ' line each.
                Assert.Equal({"Type: Change", "Source: Data", "Info: Update"}, Ui.Find(Of ListBox)(f, "ListBox1").Items.Cast(Of String))
                ' The grid has been filled again after the notification, so row 0 shows the new
                ' contact.
                Assert.Equal("Karla Ebert", Column(f, "ContactName")(0))

                Change("INSERT INTO dbo.Customers (CustomerID, CompanyName, ContactName) VALUES (@p0, @p1, @p2)", "ZTEST", "Zeitungskiosk", "Ida Kern")
                Assert.Equal("2 Änderungen sind aufgetreten.", StatusAfterWaiting(f, "2 Änderungen sind aufgetreten."))
                ' Index 2 is the new Info line, so the list holds only the latest notification's
                ' three lines and not those of both.
                Assert.Equal("Info: Insert", Ui.Find(Of ListBox)(f, "ListBox1").Items(2))
                ' The new company sorts after all five others by name, so it appears as the last
                ' row.
                Assert.Equal("Zeitungskiosk", Column(f, "CompanyName").Last())
            Finally
                ' Cleanup runs even when an assert fails, putting back the table's rows so the
                ' other tests see the original five customers.
                Change("DELETE FROM dbo.Customers WHERE CustomerID = @p0", "ZTEST")
                Change("UPDATE dbo.Customers SET ContactName = @p0 WHERE CustomerID = @p1", "Karl Ebert", "BAUMH")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ChangeOfATableTheQueryDidNotRead_IsNotCounted()
        Using f = Ui.Show(New QueryNotifications.Form1())
            Ui.Click(f, "Button1")
            ' The statement changes nothing in dbo.Customers, so the form's query must not be
            ' notified.
            Change("UPDATE dbo.Shippers SET Phone = Phone WHERE CompanyName = @p0", "Blitzkurier")
            ' Waits up to 2 seconds for a count of 1 that must not come, then requires the status
            ' to still read 0.
            Assert.Equal("0 Änderungen sind aufgetreten.", StatusAfterWaiting(f, "1 Änderungen sind aufgetreten.", 2))
        End Using
    End Sub

    <Fact>
    Public Sub Closing_StopsTheDependency()
        ' No Using block is used because closing the form is the action under test here.
        Dim f = Ui.Show(New QueryNotifications.Form1())
        Ui.Click(f, "Button1")
        f.Close()
        ' A listener still running for this connection string would be stopped here, and Stop would say so.
        Assert.False(SqlDependency.Stop(Northwind))
    End Sub
End Class
