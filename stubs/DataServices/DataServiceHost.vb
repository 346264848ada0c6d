' Stand-in for the data-service host (System.Data.Services.DataServiceHost, a WCF web host): serves a DataService(Of T)
' over HTTP on this machine through System.Net.HttpListener. Open calls the service's InitializeService once; each
' request then gets a new object of the service, as the runtime does.
Namespace System.Data.Services

    Public Class DataServiceHost
        Implements IDisposable

        Private ReadOnly _serviceType As Type
        Private ReadOnly _listener As New HttpListener()
        Private ReadOnly _configuration As New DataServiceConfiguration()

        ''' <summary>The service's type and the addresses it answers on (e.g. http://localhost:8019/NWService.svc/).</summary>
        Public Sub New(ByVal serviceType As Type, ByVal ParamArray baseAddresses As Uri())
            _serviceType = serviceType
            For Each address In baseAddresses
                _listener.Prefixes.Add(address.GetLeftPart(UriPartial.Path).TrimEnd("/"c) & "/")
            Next
        End Sub

        Public Sub Open()
            Dim initialize = _serviceType.GetMethod("InitializeService", BindingFlags.Public Or BindingFlags.Static)
            ' The stub runs InitializeService in Open, before the listener starts, so an exception
            ' from it comes out of Open; the runtime calls it when the first request for the
            ' service arrives.
            If initialize IsNot Nothing Then initialize.Invoke(Nothing, {_configuration})
            _listener.Start()
            Dim listening As New Threading.Thread(AddressOf Listen) With {.IsBackground = True}
            listening.Start()
        End Sub

        Public Sub Close()
            _listener.Close()
        End Sub

        Private Sub Listen()
            Do
                Dim context As HttpListenerContext
                Try
                    context = _listener.GetContext()
                Catch ex As Exception When TypeOf ex Is HttpListenerException OrElse TypeOf ex Is ObjectDisposedException OrElse TypeOf ex Is InvalidOperationException
                    Return
                End Try
                Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(context))
            Loop
        End Sub

        Private Sub Serve(ByVal context As HttpListenerContext)
            Dim path = context.Request.Url.AbsolutePath
            Dim prefix = _listener.Prefixes.Select(Function(p) New Uri(p.Replace("://+", "://localhost").Replace("://*", "://localhost")).AbsolutePath).
                OrderByDescending(Function(p) p.Length).FirstOrDefault(Function(p) (path & "/").StartsWith(p, StringComparison.OrdinalIgnoreCase))
            Dim root = context.Request.Url.GetLeftPart(UriPartial.Authority) & If(prefix, "/")
            Try
                CType(Activator.CreateInstance(_serviceType), IRequestHandler).ProcessRequest(context, root, _configuration)
            Catch ex As Exception
                Console.WriteLine("{0}: {1}", context.Request.Url, ex.Message)
                context.Response.Abort()
            End Try
        End Sub

        Private Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

    End Class

End Namespace
