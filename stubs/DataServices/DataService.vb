' Stand-in for the data-service runtime (WCF Data Services, System.Data.Services), whose Mono build is an empty shell:
' the configuration that a service's InitializeService fills, and DataService(Of T), which answers one GET request as
' OData v2 in JSON: the service document, each entity set of the data source (an Entity Framework ObjectContext), one
' entity by its key, and the [WebGet] service operations called with their query-string arguments, each as its access
' rule allows. Only reading is served; what is written (POST, PUT, MERGE, DELETE) and query options are not.
Namespace System.Data.Services.Common

    Public Enum DataServiceProtocolVersion
        V1
        V2
    End Enum

End Namespace

Namespace System.Data.Services

    <Flags()>
    Public Enum EntitySetRights
        None = 0
        ReadSingle = 1
        ReadMultiple = 2
        AllRead = 3
        ''' <summary>Reading and all writing (of which this stand-in serves the reading).</summary>
        All = 63
    End Enum

    ''' <summary>
    ''' Unlike the runtime's ServiceOperationRights, this enum has no All or OverrideEntitySetRights
    ''' member.
    ''' </summary>
    <Flags()>
    Public Enum ServiceOperationRights
        None = 0
        ReadSingle = 1
        ReadMultiple = 2
        AllRead = 3
    End Enum

    Public Class DataServiceBehavior
        ''' <summary>
        ''' MaxProtocolVersion is only stored in this stub; answers are always written as version
        ''' 2.0 ("results" arrays, the DataServiceVersion header), while the runtime keeps its
        ''' responses within the version set here.
        ''' </summary>
        Public Property MaxProtocolVersion As Common.DataServiceProtocolVersion = Common.DataServiceProtocolVersion.V1
    End Class

    ''' <summary>The access rules that InitializeService sets; a set or operation without a rule (or "*") is hidden.</summary>
    Public Class DataServiceConfiguration
        Private ReadOnly _entitySetRights As New Dictionary(Of String, EntitySetRights)
        Private ReadOnly _operationRights As New Dictionary(Of String, ServiceOperationRights)

        Public ReadOnly Property DataServiceBehavior As New DataServiceBehavior()

        Public Sub SetEntitySetAccessRule(ByVal name As String, ByVal rights As EntitySetRights)
            _entitySetRights(name) = rights
        End Sub

        Public Sub SetServiceOperationAccessRule(ByVal name As String, ByVal rights As ServiceOperationRights)
            _operationRights(name) = rights
        End Sub

        Friend Function RightsOf(ByVal entitySet As String) As EntitySetRights
            Dim rights As EntitySetRights
            If _entitySetRights.TryGetValue(entitySet, rights) OrElse _entitySetRights.TryGetValue("*", rights) Then Return rights
            Return EntitySetRights.None
        End Function

        Friend Function OperationRightsOf(ByVal operation As String) As ServiceOperationRights
            Dim rights As ServiceOperationRights
            If _operationRights.TryGetValue(operation, rights) OrElse _operationRights.TryGetValue("*", rights) Then Return rights
            Return ServiceOperationRights.None
        End Function
    End Class

    ''' <summary>What the host hands each request to.</summary>
    Friend Interface IRequestHandler
        Sub ProcessRequest(ByVal context As HttpListenerContext, ByVal serviceRoot As String, ByVal configuration As DataServiceConfiguration)
    End Interface

    ''' <summary>An answer other than 200, with its status code.</summary>
    Friend Class RequestException
        Inherits Exception
        Public ReadOnly Property StatusCode As Integer
        Public Sub New(ByVal statusCode As Integer, ByVal message As String)
            MyBase.New(message)
            Me.StatusCode = statusCode
        End Sub
    End Class

    ''' <summary>A data service over the entity sets of T; each request gets a new service object and data source.</summary>
    Public Class DataService(Of T)
        Implements IRequestHandler

        Private _root As String

        Protected ReadOnly Property CurrentDataSource As T

        Protected Overridable Function CreateDataSource() As T
            Return Activator.CreateInstance(Of T)()
        End Function

        Private Sub ProcessRequest(ByVal context As HttpListenerContext, ByVal serviceRoot As String, ByVal configuration As DataServiceConfiguration) Implements IRequestHandler.ProcessRequest
            _root = serviceRoot
            Dim status = 200
            Dim answer As Object
            Try
                If context.Request.HttpMethod <> "GET" Then Throw New RequestException(405, "This stand-in serves GET requests only.")
                _CurrentDataSource = CreateDataSource()
                Dim segment = Uri.UnescapeDataString((context.Request.Url.AbsolutePath & "/").Substring(New Uri(serviceRoot).AbsolutePath.Length)).Trim("/"c)
                answer = New Dictionary(Of String, Object) From {{"d", Resource(segment, context.Request.QueryString, configuration)}}
            Catch ex As Exception
                Dim inner = If(TypeOf ex Is TargetInvocationException AndAlso ex.InnerException IsNot Nothing, ex.InnerException, ex)
                status = If(TypeOf inner Is RequestException, CType(inner, RequestException).StatusCode, 500)
                If status = 500 Then Console.WriteLine("{0}: {1}", context.Request.Url, inner)
                answer = New Dictionary(Of String, Object) From {{"error", New Dictionary(Of String, Object) From {
                    {"code", ""}, {"message", New Dictionary(Of String, Object) From {{"lang", CultureInfo.CurrentCulture.Name}, {"value", inner.Message}}}}}}
            Finally
                If TypeOf CurrentDataSource Is IDisposable Then CType(CurrentDataSource, IDisposable).Dispose()
            End Try
            Dim body = Text.Encoding.UTF8.GetBytes(New Global.System.Web.Script.Serialization.JavaScriptSerializer().Serialize(answer))
            context.Response.StatusCode = status
            context.Response.ContentType = "application/json;charset=utf-8"
            context.Response.AddHeader("DataServiceVersion", "2.0;")
            context.Response.ContentLength64 = body.Length
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        End Sub

        ''' <summary>The service document, an entity set, Set(key) or a service operation.</summary>
        Private Function Resource(ByVal segment As String, ByVal query As Specialized.NameValueCollection, ByVal configuration As DataServiceConfiguration) As Object
            Dim sets = GetType(T).GetProperties().Where(Function(p) ElementType(p.PropertyType) IsNot Nothing AndAlso configuration.RightsOf(p.Name) <> EntitySetRights.None).ToDictionary(Function(p) p.Name)
            If segment = "" Then Return New Dictionary(Of String, Object) From {{"EntitySets", sets.Keys.ToList()}}
            ' Only a bare name or Name(key) matches, so a navigation URI such as
            ' Customers('ALFKI')/Orders, which Entry hands out as a deferred link, ends in 404
            ' here, while the runtime follows it and returns the related entities.
            Dim parts = Text.RegularExpressions.Regex.Match(segment, "^(\w+)(?:\((.*)\))?$")
            Dim name = parts.Groups(1).Value
            Dim entitySet As PropertyInfo = Nothing
            If parts.Success AndAlso sets.TryGetValue(name, entitySet) Then
                Dim entities = CType(entitySet.GetValue(CurrentDataSource), IQueryable)
                If Not parts.Groups(2).Success Then
                    If (configuration.RightsOf(name) And EntitySetRights.ReadMultiple) = 0 Then Throw New RequestException(403, "Forbidden")
                    Return Feed(entities)
                End If
                If (configuration.RightsOf(name) And EntitySetRights.ReadSingle) = 0 Then Throw New RequestException(403, "Forbidden")
                For Each found In CType(WithKey(entities, parts.Groups(2).Value), IEnumerable)
                    Return Entry(found)
                Next
                Throw New RequestException(404, String.Format("Resource not found for the segment '{0}'.", segment))
            End If
            Dim operation = Me.GetType().GetMethod(name)
            If Not parts.Success OrElse parts.Groups(2).Success OrElse operation Is Nothing OrElse operation.GetCustomAttribute(Of WebGetAttribute)() Is Nothing _
                OrElse configuration.OperationRightsOf(name) = ServiceOperationRights.None Then
                Throw New RequestException(404, String.Format("Resource not found for the segment '{0}'.", segment))
            End If
            Dim arguments = operation.GetParameters().Select(Function(p) Literal(query(p.Name), p.ParameterType)).ToArray()
            Dim result = operation.Invoke(Me, arguments)
            If TypeOf result Is IEnumerable AndAlso Not TypeOf result Is String Then Return Feed(CType(result, IEnumerable))
            ' An operation that returns a single entity reaches JsonValue unchanged and is
            ' serialized with all its public properties and no __metadata, where the runtime
            ' writes it as an entry like Entry does.
            Return New Dictionary(Of String, Object) From {{name, JsonValue(result)}}
        End Function

        Private Function Feed(ByVal entities As IEnumerable) As Object
            Return New Dictionary(Of String, Object) From {{"results", entities.Cast(Of Object)().Select(AddressOf Entry).ToList()}}
        End Function

        ''' <summary>The entity's scalar properties, its navigation properties as deferred links.</summary>
        Private Function Entry(ByVal entity As Object) As Object
            Dim type = entity.GetType()
            Dim edmType = type.GetCustomAttribute(Of EdmEntityTypeAttribute)()
            Dim entitySet = GetType(T).GetProperties().First(Function(p) ElementType(p.PropertyType) Is type).Name
            Dim uri = _root & entitySet & "(" & String.Join(",", KeyProperties(type).Select(Function(k) If(KeyProperties(type).Count > 1, k.Name & "=", "") & ToLiteral(k.GetValue(entity)))) & ")"
            Dim result As New Dictionary(Of String, Object) From {{"__metadata", New Dictionary(Of String, Object) From {{"uri", uri}, {"type", edmType.NamespaceName & "." & edmType.Name}}}}
            For Each p In type.GetProperties()
                If p.GetCustomAttribute(Of EdmScalarPropertyAttribute)() IsNot Nothing Then
                    result(p.Name) = JsonValue(p.GetValue(entity))
                ElseIf p.GetCustomAttribute(Of EdmRelationshipNavigationPropertyAttribute)() IsNot Nothing Then
                    result(p.Name) = New Dictionary(Of String, Object) From {{"__deferred", New Dictionary(Of String, Object) From {{"uri", uri & "/" & p.Name}}}}
                End If
            Next
            Return result
        End Function

        ''' <summary>The entities whose key is the literal given ("1", "'ALFKI'", or "Name=value,..." for several key properties).</summary>
        Private Function WithKey(ByVal entities As IQueryable, ByVal key As String) As IQueryable
            Dim element = ElementType(entities.GetType())
            Dim keys = KeyProperties(element)
            Dim values = key.Split(","c)
            If values.Length <> keys.Count Then Throw New RequestException(400, "Bad Request - Error in query syntax.")
            Dim e = Expressions.Expression.Parameter(element, "e")
            Dim test As Expressions.Expression = Nothing
            For i = 0 To keys.Count - 1
                Dim value = values(i)
                If keys.Count > 1 Then
                    Dim pair = value.Split("="c)
                    value = pair.Last()
                    keys(i) = keys.FirstOrDefault(Function(p) p.Name = pair(0).Trim())
                    If pair.Length <> 2 OrElse keys(i) Is Nothing Then Throw New RequestException(400, "Bad Request - Error in query syntax.")
                End If
                Dim equal = Expressions.Expression.Equal(Expressions.Expression.Property(e, keys(i)), Expressions.Expression.Constant(Literal(value, keys(i).PropertyType), keys(i).PropertyType))
                test = If(test Is Nothing, equal, Expressions.Expression.AndAlso(test, equal))
            Next
            Dim where = Expressions.Expression.Call(GetType(Queryable), "Where", {element}, entities.Expression, Expressions.Expression.Quote(Expressions.Expression.Lambda(test, e)))
            Return entities.Provider.CreateQuery(where)
        End Function

        Private Shared Function KeyProperties(ByVal type As Type) As List(Of PropertyInfo)
            Return type.GetProperties().Where(Function(p) If(p.GetCustomAttribute(Of EdmScalarPropertyAttribute)()?.EntityKeyProperty, False)).ToList()
        End Function

        Private Shared Function ElementType(ByVal type As Type) As Type
            Dim queryable = type.GetInterfaces().FirstOrDefault(Function(i) i.IsGenericType AndAlso i.GetGenericTypeDefinition() Is GetType(IQueryable(Of )))
            Return queryable?.GetGenericArguments()(0)
        End Function

        ''' <summary>A value from an OData literal: strings in single quotes, numbers as written; Nothing where none is given.</summary>
        Private Shared Function Literal(ByVal text As String, ByVal type As Type) As Object
            If text Is Nothing Then Return Nothing
            type = If(Nullable.GetUnderlyingType(type), type)
            Try
                If type Is GetType(String) Then
                    If text.Length < 2 OrElse Not text.StartsWith("'") OrElse Not text.EndsWith("'") Then Throw New FormatException()
                    Return text.Substring(1, text.Length - 2).Replace("''", "'")
                End If
                ' Typed literals such as guid'...' or datetime'...', which the runtime accepts in
                ' keys and operation arguments, are not parsed in this stub: ChangeType fails on
                ' them and the request gets 400.
                Return Convert.ChangeType(text.TrimEnd("L"c, "l"c, "M"c, "m"c, "D"c, "d"c, "F"c, "f"c), type, CultureInfo.InvariantCulture)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                Throw New RequestException(400, "Bad Request - Error in query syntax.")
            End Try
        End Function

        Private Shared Function ToLiteral(ByVal value As Object) As String
            If TypeOf value Is String Then Return "'" & CStr(value).Replace("'", "''") & "'"
            Return Convert.ToString(value, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>OData v2 JSON: Int64 and Decimal as strings, dates as \/Date(milliseconds)\/, binary as Base64.</summary>
        Private Shared Function JsonValue(ByVal value As Object) As Object
            If TypeOf value Is Decimal OrElse TypeOf value Is Long Then Return Convert.ToString(value, CultureInfo.InvariantCulture)
            If TypeOf value Is Date Then Return "/Date(" & CLng((CDate(value) - New Date(1970, 1, 1)).TotalMilliseconds) & ")/"
            If TypeOf value Is Byte() Then Return Convert.ToBase64String(CType(value, Byte()))
            If TypeOf value Is Guid Then Return value.ToString()
            Return value
        End Function

    End Class

End Namespace
