''' <summary>Part 019 serves NWService through the data-service host as its start does (the Northwind model on the SQL
''' Server stand-in, started by ./run.sh test); each job is one GET of the service's address.</summary>
Public Class Part019Tests
    Implements IDisposable

    Private ReadOnly _root As String
    Private ReadOnly _host As Data.Services.DataServiceHost

    ''' <summary>Serves NWService on a free port of this machine (other test runs may be going on).</summary>
    Public Sub New()
        ' Register runs before the host is created, so the model's resources are available when
        ' the service starts.
        EdmResources.EdmResources.Register()
        ' Listening on port 0 makes the system pick a free port; it is read, and the listener is
        ' stopped, so the host can bind to that port.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        _root = String.Format("http://localhost:{0}/NWService.svc/", CType(probe.LocalEndpoint, Net.IPEndPoint).Port)
        probe.Stop()
        _host = New Data.Services.DataServiceHost(GetType(Server.NWService), New Uri(_root))
        ' Each test gets its own host on its own port, and Dispose closes it again.
        _host.Open()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _host.Close()
    End Sub

    ''' <summary>The status code of GET path (relative to the root) and its JSON answer.</summary>
    Private Function Fetch(ByVal path As String) As Tuple(Of Integer, Dictionary(Of String, Object))
        Dim response As Net.HttpWebResponse
        Try
            ' WebRequest throws WebException for 4xx and 5xx answers; the When filter takes the
            ' response from the exception, so status codes such as 404 and 500 can be checked too.
            response = CType(Net.WebRequest.Create(New Uri(New Uri(_root), path)).GetResponse(), Net.HttpWebResponse)
        Catch ex As Net.WebException When ex.Response IsNot Nothing
            response = CType(ex.Response, Net.HttpWebResponse)
        End Try
        ' Disposing the response closes its stream and the connection, which the next request of
        ' the test needs.
        Using response
            Dim json = New IO.StreamReader(response.GetResponseStream()).ReadToEnd()
            ' JavaScriptSerializer returns JSON objects as Dictionary(Of String, Object) and JSON
            ' arrays as ArrayList, which the callers cast to.
            Return Tuple.Create(CInt(response.StatusCode), New Web.Script.Serialization.JavaScriptSerializer().Deserialize(Of Dictionary(Of String, Object))(json))
        End Using
    End Function

    Private Shared Function Names(ByVal answer As Tuple(Of Integer, Dictionary(Of String, Object))) As IEnumerable(Of String)
        ' A collection answer has the form {"d": {"results": [...]}}; each entry is one product's
        ' dictionary of properties.
        Dim results = CType(CType(answer.Item2("d"), Dictionary(Of String, Object))("results"), ArrayList)
        Return results.Cast(Of Dictionary(Of String, Object)).Select(Function(p) CStr(p("Product_Name")))
    End Function

    ''' <summary>The service's address without the trailing slash is its root too.</summary>
    <Fact>
    Public Sub Root_WithoutSlash_ListsTheEntitySets()
        Dim answer = Fetch("/NWService.svc")
        Assert.Equal(200, answer.Item1)
        Assert.Contains("Products", CType(CType(answer.Item2("d"), Dictionary(Of String, Object))("EntitySets"), ArrayList).Cast(Of String))
    End Sub

    <Fact>
    Public Sub Products_ListsTheProducts()
        Dim products = Fetch("Products")
        Assert.Equal(200, products.Item1)
        Assert.Contains("Apfelschorle", Names(products))
        Assert.Contains("Butter", Names(products))
    End Sub

    <Fact>
    Public Sub ProductByKey_ReturnsThatProduct_UnknownKeyIsNotFound()
        Dim product = Fetch("Products(1)")
        Assert.Equal(200, product.Item1)
        Dim d = CType(product.Item2("d"), Dictionary(Of String, Object))
        ' Numbers come back as Integer, so they compare with 1 and 42 directly.
        Assert.Equal(1, d("Product_ID"))
        Assert.Equal("Apfelschorle", d("Product_Name"))

        ' An unknown key gives 404 Not Found and not an empty product.
        Assert.Equal(404, Fetch("Products(999)").Item1)
    End Sub

    <Fact>
    Public Sub ServiceOperation1_AnswersTheNumber()
        ' The parameter is a string literal in quotes; the operation answers it as a number under
        ' its own name.
        Dim answer = Fetch("ServiceOperation1?param1='42'")
        Assert.Equal(200, answer.Item1)
        Assert.Equal(42, CType(answer.Item2("d"), Dictionary(Of String, Object))("ServiceOperation1"))
    End Sub

    <Fact>
    Public Sub ServiceOperation1_WithNoNumber_AnswersTheServiceError()
        Dim answer = Fetch("ServiceOperation1?param1='zweiundvierzig'")
        Assert.Equal(500, answer.Item1)
        Dim message = CType(CType(answer.Item2("error"), Dictionary(Of String, Object))("message"), Dictionary(Of String, Object))
        ' A value that is not a number gives status 500 with the service's error text in
        ' error.message.value, returned as is.
        Assert.Equal("An error occured: {0}", message("value"))
    End Sub

    <Fact>
    Public Sub ServiceOperation2_ListsTheProductsWithMoreInStock()
        Dim answer = Fetch("ServiceOperation2?anz=20")
        Assert.Equal(200, answer.Item1)
        ' The names are sorted before comparing, because the service does not guarantee the order
        ' of the products.
        Assert.Equal({"Apfelschorle", "Kräutertee", "Senf mittelscharf"}, Names(answer).OrderBy(Function(n) n))
    End Sub
End Class
