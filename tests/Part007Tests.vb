Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>Part 007 keeps a local cache of Northwind (the database NorthwindCache on the SQL Server stand-in, started by
''' ./run.sh test) in sync with Northwind through its sync agent, and edits it through Entity Framework.</summary>
Public Class Part007Tests
    Implements IDisposable

    ''' <summary>
    ''' Both databases are read and written directly, so the tests can check what each sync and save
    ''' really did on either side.
    ''' </summary>
    Private Const Server = "Data Source=.\SQLEXPRESS;Initial Catalog=Northwind;Integrated Security=True"
    Private Const Client = "Data Source=.\SQLEXPRESS;Initial Catalog=NorthwindCache;Integrated Security=True"
    ''' <summary>
    ''' This is this process's own config entry. Its value is kept in _sharedValue and put back in
    ''' Dispose.
    ''' </summary>
    Private ReadOnly _shared As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("NorthwindEntities")
    Private ReadOnly _sharedValue As String = _shared.ConnectionString
    ''' <summary>
    ''' Each entry is {column, product id, old value}, written back to the server in Dispose.
    ''' </summary>
    Private ReadOnly _restore As New List(Of Object())

    ''' <summary>Part 007 reads its NorthwindEntities from its own config, where this test process has 010's: the part's
    ''' string stands in while its tests run. Each test starts from a cache that downloads all again (no anchors).</summary>
    Public Sub New()
        EdmResources.EdmResources.Register()
        ' With no stored anchors, the next sync downloads every table in full, which the INSERT
        ' counts of the first test rely on. The IF covers a cache where the anchor table does not
        ' exist yet.
        Run(Client, "IF OBJECT_ID(N'__syncAnchors') IS NOT NULL DELETE FROM __syncAnchors")
        SetShared(ConfigurationManager.OpenExeConfiguration(GetType(LokalerCache.Form1).Assembly.Location).ConnectionStrings.ConnectionStrings("NorthwindEntities").ConnectionString)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each change In _restore
            ' The column name is concatenated because a name cannot be a parameter. change(1) and
            ' change(2) bind to @p0 and @p1, matching the {column, id, value} order.
            Run(Server, "UPDATE Products SET [" & CStr(change(0)) & "] = @p1 WHERE ProductID = @p0", change(1), change(2))
        Next
        SetShared(_sharedValue)
    End Sub

    Private Sub SetShared(value As String)
        ' Loaded configuration elements are read-only, and setting ConnectionString would throw.
        ' Clearing the private readOnly field lets the setter take the new value.
        GetType(ConfigurationElement).GetField("readOnly", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(_shared, False)
        _shared.ConnectionString = value
    End Sub

    ''' <summary>A product's value on the server, set back after the test.</summary>
    Private Sub Remember(id As Integer, column As String)
        ' If the column is NULL, ExecuteScalar returns DBNull, which AddWithValue later writes
        ' back as NULL.
        _restore.Add({column, id, Scalar(Server, "SELECT [" & column & "] FROM Products WHERE ProductID = @p0", id)})
    End Sub

    ''' <summary>Changes a product on the server (past the program), undone after the test.</summary>
    Private Sub ChangeOnServer(id As Integer, column As String, value As Object)
        Remember(id, column)
        Run(Server, "UPDATE Products SET [" & column & "] = @p1 WHERE ProductID = @p0", id, value)
    End Sub

    Private Shared Function Scalar(database As String, sql As String, ParamArray values As Object()) As Object
        Using c As New SqlConnection(database), cmd As New SqlCommand(sql, c)
            For i = 0 To values.Length - 1
                ' Values become @p0, @p1 and so on, by their position in values.
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            c.Open()
            ' For UPDATE, INSERT or DELETE, ExecuteScalar yields Nothing, which Run discards.
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Sub Run(database As String, sql As String, ParamArray values As Object())
        Scalar(database, sql, values)
    End Sub

    Private Shared Function Items(f As Form) As List(Of String)
        Return Ui.Find(Of ListBox)(f, "listBox1").Items.Cast(Of Object).Select(Function(o) o.ToString()).ToList()
    End Function

    Private Shared Function Row(f As Form, id As Integer) As DataGridViewRow
        ' Single throws when the product has no row or more than one.
        Return Ui.Find(Of DataGridView)(f, "dataGridView1").Rows.Cast(Of DataGridViewRow).Single(Function(r) Not r.IsNewRow AndAlso CInt(r.Cells("ProductID").Value) = id)
    End Function

    ''' <summary>Selects the product's row and presses the Delete key on it, as a user deletes it.</summary>
    Private Shared Sub DeleteInGrid(f As Form, id As Integer)
        Dim grid = Ui.Find(Of DataGridView)(f, "dataGridView1")
        Row(f, id).Selected = True
        ' ProcessDeleteKey is the grid's non-public handler for the Delete key. Invoking it
        ' removes the selected row as a keystroke would, without needing focus or real input.
        grid.GetType().GetMethod("ProcessDeleteKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {Keys.Delete})
    End Sub

    Private Shared Function Names(f As Form) As List(Of String)
        Return Ui.Find(Of DataGridView)(f, "dataGridView1").Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("ProductName").Value)).ToList()
    End Function

    <Fact>
    Public Sub ServerToClient_DownloadsAllWithProgressAndCounts_ThenShowsTheProducts()
        ' Every expected count is read from the server, so the test follows the server's current
        ' data.
        Dim products = CInt(Scalar(Server, "SELECT COUNT(*) FROM Products"))
        Using f = Ui.Show(New LokalerCache.Form1())
            Ui.Click(f, "button1")
            ' The state change comes first, then one INSERT line per table with its row count, in
            ' the order Categories, Customers, Orders, Products, then Ready.
            Assert.Equal({"Synchronizing", "INSERT: Client <- Server Categories[" & CInt(Scalar(Server, "SELECT COUNT(*) FROM Categories")) & "]",
                          "INSERT: Client <- Server Customers[" & CInt(Scalar(Server, "SELECT COUNT(*) FROM Customers")) & "]",
                          "INSERT: Client <- Server Orders[" & CInt(Scalar(Server, "SELECT COUNT(*) FROM Orders")) & "]",
                          "INSERT: Client <- Server Products[" & products & "]", "Ready"}, Items(f))
            ' With four tables, SessionProgress reports (i+1)*100\4, giving 25, 50, 75 and then
            ' 100.
            Assert.Equal(100, Ui.Find(Of ProgressBar)(f, "progressBar1").Value)
            Assert.Equal(products, Names(f).Count)
            Assert.Contains("Apfelschorle", Names(f))
        End Using
        Assert.Equal(products, CInt(Scalar(Client, "SELECT COUNT(*) FROM Products")))
    End Sub

    <Fact>
    Public Sub Load_ShowsTheLocalProducts()
        Using f = Ui.Show(New LokalerCache.Form1())
            Ui.Click(f, "button1")
        End Using
        ' The cache is changed directly, so button3 must load from the cache and not from the
        ' server.
        Run(Client, "UPDATE Products SET ProductName = @p0 WHERE ProductID = 2", "Kräutertee (lokal)")
        Using f = Ui.Show(New LokalerCache.Form1())
            Ui.Click(f, "button3")
            Assert.Equal(CInt(Scalar(Client, "SELECT COUNT(*) FROM Products")), Names(f).Count)
            Assert.Contains("Kräutertee (lokal)", Names(f))
        End Using
    End Sub

    <Fact>
    Public Sub EditAndSaveChanges_StoresTheProductLocallyOnly()
        Using f = Ui.Show(New LokalerCache.Form1())
            Ui.Click(f, "button1")
            Row(f, 3).Cells("UnitPrice").Value = 10.25D
            Ui.Click(f, "button2")
        End Using
        Assert.Equal(10.25D, CDec(Scalar(Client, "SELECT UnitPrice FROM Products WHERE ProductID = 3")))
        ' button2 saves to the cache only. The server keeps its price until a bidirectional sync.
        Assert.NotEqual(10.25D, CDec(Scalar(Server, "SELECT UnitPrice FROM Products WHERE ProductID = 3")))
    End Sub

    <Fact>
    Public Sub ProductTypedIntoGrid_IsStoredInTheCache()
        Using f = Ui.Show(New LokalerCache.Form1())
            Ui.Click(f, "button1")
            Dim grid = Ui.Find(Of DataGridView)(f, "dataGridView1")
            Ui.TypeNewRow(grid, "ProductName=Gerstensaft", "UnitPrice=3,20")
            ' Moving to another row commits the typed new row. DoEvents lets the grid finish that
            ' before saving.
            grid.CurrentCell = grid.Rows(0).Cells(0)
            Application.DoEvents()
            Ui.Click(f, "button2")
        End Using
        Assert.Equal(3.2D, CDec(Scalar(Client, "SELECT UnitPrice FROM Products WHERE ProductName = @p0", "Gerstensaft")))
        ' The constructor clears only anchors, not rows, so the added product is removed here.
        Run(Client, "DELETE FROM Products WHERE ProductName = @p0", "Gerstensaft")
    End Sub

    <Fact>
    Public Sub Bidirectional_UploadsTheEdit_DownloadsNothingBack_AndReloads()
        ' Remembered before the upload changes the server, so Dispose can put the old price back.
        Remember(3, "UnitPrice")
        Using f = Ui.Show(New LokalerCache.Form1())
            Ui.Click(f, "button1")
            Row(f, 3).Cells("UnitPrice").Value = 10.5D
            Ui.Click(f, "button4")
            ' The last line reports the downloaded count. The uploaded edit does not come back
            ' down, so it is 0.
            Assert.Equal("TotalChangesDownloaded : 0", Items(f).Last())
            Assert.Equal(10.5D, CDec(Row(f, 3).Cells("UnitPrice").Value))
        End Using
        Assert.Equal(10.5D, CDec(Scalar(Server, "SELECT UnitPrice FROM Products WHERE ProductID = 3")))
    End Sub

    <Fact>
    Public Sub ServerChange_AppearsAfterTheNextSync()
        Using f = Ui.Show(New LokalerCache.Form1())
            Ui.Click(f, "button1")
        End Using
        ChangeOnServer(4, "QuantityPerUnit", "2 Stück")
        Using f = Ui.Show(New LokalerCache.Form1())
            Ui.Click(f, "button1")
            ' The first sync stored anchors, so only the one changed row comes down, as an UPDATE.
            Assert.Equal({"Synchronizing", "UPDATE: Client <- Server Products[1]", "Ready"}, Items(f))
            Assert.Equal("2 Stück", Row(f, 4).Cells("QuantityPerUnit").Value)
        End Using
    End Sub

    <Fact>
    Public Sub Bidirectional_BothChangedTheRow_TheServerWins()
        Using f = Ui.Show(New LokalerCache.Form1())
            Ui.Click(f, "button1")
            ' The server is changed after the download and before the local edit, so both sides
            ' have changed row 5.
            ChangeOnServer(5, "UnitPrice", 22D)
            Row(f, 5).Cells("UnitPrice").Value = 19.99D
            Ui.Click(f, "button4")
            ' The server's row is downloaded and replaces the local edit, both in the grid and in
            ' the cache.
            Assert.Equal("TotalChangesDownloaded : 1", Items(f).Last())
            Assert.Equal(22D, CDec(Row(f, 5).Cells("UnitPrice").Value))
        End Using
        Assert.Equal(22D, CDec(Scalar(Server, "SELECT UnitPrice FROM Products WHERE ProductID = 5")))
        Assert.Equal(22D, CDec(Scalar(Client, "SELECT UnitPrice FROM Products WHERE ProductID = 5")))
    End Sub

    <Fact>
    Public Sub ServerInsertAndDelete_ReachTheCache()
        Using f = Ui.Show(New LokalerCache.Form1())
            Ui.Click(f, "button1")
        End Using
        Run(Server, "INSERT INTO Products (ProductName, Discontinued) VALUES (@p0, 0)", "Probeartikel")
        Dim id = CInt(Scalar(Server, "SELECT ProductID FROM Products WHERE ProductName = @p0", "Probeartikel"))
        ' Finally removes the server row even when an assertion fails.
        Try
            Using f = Ui.Show(New LokalerCache.Form1())
                Ui.Click(f, "button1")
                Assert.Contains("INSERT: Client <- Server Products[1]", Items(f))
                Assert.Contains("Probeartikel", Names(f))
            End Using
        Finally
            Run(Server, "DELETE FROM Products WHERE ProductID = @p0", id)
        End Try
        Using f = Ui.Show(New LokalerCache.Form1())
            Ui.Click(f, "button1")
            Assert.Contains("DELETE: Client <- Server Products[1]", Items(f))
            Assert.DoesNotContain("Probeartikel", Names(f))
        End Using
    End Sub

    <Fact>
    Public Sub ProductDeletedInGrid_IsGoneFromTheCacheOnSave_ThenFromTheServer()
        Run(Server, "INSERT INTO Products (ProductName, Discontinued) VALUES (@p0, 0)", "Restposten")
        Dim id = CInt(Scalar(Server, "SELECT ProductID FROM Products WHERE ProductName = @p0", "Restposten"))
        Try
            Using f = Ui.Show(New LokalerCache.Form1())
                Ui.Click(f, "button1")
                DeleteInGrid(f, id)
                Ui.Click(f, "button2")
                ' Saving already removes the row from the cache, before any sync.
                Assert.Equal(0, CInt(Scalar(Client, "SELECT COUNT(*) FROM Products WHERE ProductID = @p0", id)))
                Ui.Click(f, "button4")
            End Using
            Assert.Equal(0, CInt(Scalar(Server, "SELECT COUNT(*) FROM Products WHERE ProductID = @p0", id)))
        Finally
            ' This is needed if the upload did not delete the row. Deleting an absent row changes
            ' nothing.
            Run(Server, "DELETE FROM Products WHERE ProductID = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub ProductWithOrdersDeletedInGrid_TheServerRefusesIt_AndTheSyncGoesOn()
        Using f = Ui.Show(New LokalerCache.Form1())
            Ui.Click(f, "button1")
            ' Product 1 has orders, so the server refuses its deletion. The sync is expected to
            ' finish and report 0 downloads, and the product stays on the server.
            DeleteInGrid(f, 1)
            Ui.Click(f, "button2")
            Ui.Click(f, "button4")
            Assert.Equal("TotalChangesDownloaded : 0", Items(f).Last())
        End Using
        Assert.Equal(1, CInt(Scalar(Server, "SELECT COUNT(*) FROM Products WHERE ProductID = 1")))
    End Sub

    <Fact>
    Public Sub SavedEdit_IsUploadedByABidirectionalSyncAfterADownloadOnlyOne()
        Remember(6, "UnitsInStock")
        Using f = Ui.Show(New LokalerCache.Form1())
            Ui.Click(f, "button1")
            Row(f, 6).Cells("UnitsInStock").Value = CShort(12)
            Ui.Click(f, "button2")
            ' A download-only sync between the save and the bidirectional one must not mark the
            ' saved edit as sent. button4 still has to upload it.
            Ui.Click(f, "button1")
            Ui.Click(f, "button4")
            Assert.Equal("TotalChangesDownloaded : 0", Items(f).Last())
        End Using
        Assert.Equal(12, CInt(Scalar(Server, "SELECT UnitsInStock FROM Products WHERE ProductID = 6")))
    End Sub
End Class
