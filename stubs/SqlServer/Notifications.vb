' Stand-in for SQL Server: query notifications, and of Service Broker only what SqlDependency uses. SqlDependency.Start
' creates a queue, a service on it and an activation procedure, opens a dialog and waits on the queue with
' WAITFOR(RECEIVE ...), TIMEOUT; Stop drops them. A command that carries a query-notification request (its TDS header)
' subscribes the tables its queries read; a later INSERT, UPDATE, DELETE or TRUNCATE on such a table, from any
' connection, posts a QueryNotification message to the subscriber's service queue, which SqlClient turns into OnChange.
' Queues, services and subscriptions live in this program's memory (server-wide); dialogs and timers are accepted only.

''' <summary>A query-notification request (MS-TDS ALL_HEADERS type 1) and the tables its queries read.</summary>
Friend Class Subscription
    Public Id As String             ' NotifyId: sent back in the message's Message element
    Public Service As String        ' from SSBDeployment "service=...;local database=..."
    Public Database As String
    Public ReadOnly Tables As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
End Class

Partial Friend Class Session
    Private Const QueryNotificationType = "http://schemas.microsoft.com/SQL/Notifications/QueryNotification"
    Private Shared ReadOnly BrokerLock As New Object()
    Private Shared ReadOnly Queues As New Dictionary(Of String, Queue(Of Object()))(StringComparer.OrdinalIgnoreCase)
    Private Shared ReadOnly Services As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private Shared ReadOnly Subscriptions As New List(Of Subscription)
    Private Shared _messageId As Integer
    Private _notificationRequest As Subscription

    ''' <summary>The query-notification request among the message's ALL_HEADERS, or Nothing.</summary>
    Private Shared Function NotificationRequest(message As Byte()) As Subscription
        If message.Length < 4 Then Return Nothing
        Dim total = BitConverter.ToInt32(message, 0)
        If total < 4 OrElse total > message.Length Then Return Nothing
        Dim r As New TdsReader(message, 4)
        While r.Position < total
            Dim start = r.Position, length = r.ReadInt32()
            If r.ReadUInt16() = 1 Then
                Dim request As New Subscription With {.Id = r.ReadUnicode(r.ReadUInt16() \ 2)}
                Dim options = r.ReadUnicode(r.ReadUInt16() \ 2)
                Dim service = RegularExpressions.Regex.Match(options, "service=([^;]*)", RegularExpressions.RegexOptions.IgnoreCase)
                request.Service = If(service.Success, service.Groups(1).Value, options).Trim().Trim(""""c)
                Return request
            End If
            r.Position = start + length
        End While
        Return Nothing
    End Function

    ''' <summary>The Service Broker statements SqlDependency sends; False for all others.</summary>
    Private Function Broker(s As List(Of Token), scope As Scope) As Boolean
        Dim first = s(0).Text.ToUpperInvariant(), second = If(s.Count > 1, s(1).Text.ToUpperInvariant(), "")
        Dim name = If(s.Count > 2, s(2).Identifier, "")
        Select Case True
            Case first = "SELECT" AndAlso second = "IS_BROKER_ENABLED"
                Dim columns As New List(Of TdsColumn) From {New TdsColumn With {.Name = "is_broker_enabled", .Type = New TdsType(&H68, 1)}}
                _out.ColumnMetadata(columns)
                _out.Row(columns, {True})
                Done(scope, &HC1, 1, 1)
            Case first = "CREATE" AndAlso second = "QUEUE"
                SyncLock BrokerLock
                    If Not Queues.ContainsKey(name) Then Queues(name) = New Queue(Of Object())
                End SyncLock
                Done(scope, 0, 0, -1)
            Case first = "CREATE" AndAlso second = "SERVICE"
                Dim onAt = s.FindIndex(Function(t) t.Is("QUEUE"))
                SyncLock BrokerLock
                    Services(name) = s(onAt + 1).Identifier
                End SyncLock
                Done(scope, 0, 0, -1)
            Case (first = "CREATE" OrElse first = "DROP") AndAlso second.StartsWith("PROC") AndAlso name.StartsWith("SqlQueryNotificationStoredProcedure-")
                ' the activation procedure: it would drop the queue when the dialog timer fires; no timer fires here
                Done(scope, 0, 0, -1)
            Case first = "DROP" AndAlso (second = "QUEUE" OrElse second = "SERVICE")
                SyncLock BrokerLock
                    If second = "QUEUE" Then Queues.Remove(name) Else Services.Remove(name)
                End SyncLock
                Done(scope, 0, 0, -1)
            Case first = "GRANT" AndAlso s.Any(Function(t) t.Is("SERVICE")),
                 first = "BEGIN" AndAlso second = "CONVERSATION", first = "END" AndAlso second = "CONVERSATION"
                Done(scope, 0, 0, -1)
            Case first = "BEGIN" AndAlso second = "DIALOG"
                scope.Variables(s(2).Text) = Guid.NewGuid()
                Done(scope, 0, 0, -1)
            Case first = "WAITFOR" AndAlso s.Count > 2 AndAlso s(2).Is("RECEIVE")
                Receive(s, scope)
            Case Else
                Return False
        End Select
        Return True
    End Function

    ''' <summary>WAITFOR(RECEIVE TOP (1) message_type_name, conversation_handle, message_body FROM queue), TIMEOUT ms:
    ''' the queue's first message, waiting for one up to the timeout (or until the client sends again: a cancel).</summary>
    Private Sub Receive(s As List(Of Token), scope As Scope)
        Dim queue = s(s.FindIndex(Function(t) t.Is("FROM")) + 1).Identifier
        Dim timeoutAt = s.FindIndex(Function(t) t.Is("TIMEOUT"))
        Dim timeout = If(timeoutAt < 0, -1, Convert.ToInt32(Evaluate(s.Skip(timeoutAt + 1).ToList(), scope)))
        Dim until = DateTime.UtcNow.AddMilliseconds(If(timeout < 0, Integer.MaxValue, timeout))
        Dim message As Object() = Nothing
        SyncLock BrokerLock
            Do
                Dim messages As Queue(Of Object()) = Nothing
                If Not Queues.TryGetValue(queue, messages) Then Throw New SqlError(208, "Invalid object name '" & queue & "'.")
                If messages.Count > 0 Then message = messages.Dequeue() : Exit Do
                Dim left = until - DateTime.UtcNow
                If left <= TimeSpan.Zero OrElse (_channel IsNot Nothing AndAlso _channel.DataAvailable) Then Exit Do
                Monitor.Wait(BrokerLock, CInt(Math.Min(left.TotalMilliseconds, 200)))
            Loop
        End SyncLock
        ' COLMETADATA: message_type_name nvarchar(256), conversation_handle uniqueidentifier, message_body xml
        Dim columns As New List(Of TdsColumn) From {
            New TdsColumn With {.Name = "message_type_name", .Type = New TdsType(&HE7, 512)},
            New TdsColumn With {.Name = "conversation_handle", .Type = New TdsType(&H24, 16)}}
        _out.WriteByte(&H81) : _out.WriteUInt16(3)
        For Each c In columns
            _out.WriteInt32(0) : _out.WriteUInt16(9) : c.Type.WriteInfo(_out) : _out.WriteBVarChar(c.Name)
        Next
        _out.WriteInt32(0) : _out.WriteUInt16(9) : _out.WriteByte(&HF1) : _out.WriteByte(0) : _out.WriteBVarChar("message_body")
        If message IsNot Nothing Then
            _out.Row(columns, message)
            Dim body = Encoding.Unicode.GetBytes(CStr(message(2)))
            _out.WriteInt64(body.Length) : _out.WriteInt32(body.Length) : _out.WriteBytes(body) : _out.WriteInt32(0)
        End If
        Dim count = If(message Is Nothing, 0, 1)
        Done(scope, &HC1, count, count)
    End Sub

    ''' <summary>Among TSql's rewrites, for the conditions SqlDependency's setup tests: OBJECT_ID(name, 'SQ') is the queue's
    ''' number or NULL; sys.services lists the services; sys.database_principals has none.</summary>
    Public Shared Sub BrokerRewrite(tokens As List(Of Token))
        SyncLock BrokerLock
            For i = tokens.Count - 1 To 0 Step -1
                If i + 5 < tokens.Count AndAlso tokens(i).Is("OBJECT_ID") AndAlso tokens(i + 1).Is("(") AndAlso tokens(i + 4).Kind = TokenKind.Text AndAlso tokens(i + 4).Text.ToUpperInvariant().EndsWith("'SQ'") Then
                    Dim name = tokens(i + 2).Text.TrimStart("N"c, "n"c).Trim("'"c).Replace("''", "'")
                    Dim number = Queues.Keys.ToList().FindIndex(Function(q) q.Equals(name, StringComparison.OrdinalIgnoreCase))
                    tokens.RemoveRange(i + 1, 5)
                    tokens(i) = New Token With {.Kind = TokenKind.Word, .Text = If(number < 0, "NULL", CStr(number + 1)), .Before = tokens(i).Before}
                ElseIf i + 2 < tokens.Count AndAlso tokens(i).Identifier.Equals("sys", StringComparison.OrdinalIgnoreCase) AndAlso tokens(i + 1).Is(".") AndAlso
                       {"services", "database_principals"}.Contains(tokens(i + 2).Identifier.ToLowerInvariant()) Then
                    Dim names = If(tokens(i + 2).Identifier.Equals("services", StringComparison.OrdinalIgnoreCase), Services.Keys.ToList(), New List(Of String))
                    Dim rows = names.Select(Function(n) "SELECT '" & n.Replace("'", "''") & "' AS name, 'S' AS type").Concat({"SELECT NULL AS name, NULL AS type WHERE 0"})
                    tokens.RemoveRange(i + 1, 2)
                    tokens(i) = New Token With {.Kind = TokenKind.Word, .Text = "(" & String.Join(" UNION ALL ", rows) & ")", .Before = tokens(i).Before}
                End If
            Next
        End SyncLock
    End Sub

    ''' <summary>After a statement ran: a query under a notification request subscribes the tables it read; a change
    ''' of a table fires (and ends) the subscriptions on it.</summary>
    Private Sub Notice(s As List(Of Token), verb As String)
        Dim tables As New List(Of String)
        For i = 0 To s.Count - 2
            If Not s(i).Is("FROM", "JOIN", "UPDATE", "INTO", "TABLE") AndAlso Not (s(i).Is("DELETE") AndAlso Not s(i + 1).Is("FROM")) Then Continue For
            Dim k = i + 1
            While k + 2 < s.Count AndAlso s(k + 1).Is(".") : k += 2 : End While
            If s(k).Kind = TokenKind.Word OrElse s(k).Kind = TokenKind.Name Then tables.Add(s(k).Identifier)
        Next
        If verb = "SELECT" AndAlso _notificationRequest IsNot Nothing Then
            _notificationRequest.Database = DatabaseName
            _notificationRequest.Tables.UnionWith(tables)
            SyncLock BrokerLock
                If Not Subscriptions.Contains(_notificationRequest) Then Subscriptions.Add(_notificationRequest)
            End SyncLock
        ElseIf {"INSERT", "UPDATE", "DELETE", "TRUNCATE"}.Contains(verb) AndAlso tables.Count > 0 Then
            SyncLock BrokerLock
                For Each fired In Subscriptions.Where(Function(x) x.Database.Equals(DatabaseName, StringComparison.OrdinalIgnoreCase) AndAlso x.Tables.Contains(tables(0))).ToList()
                    Subscriptions.Remove(fired)
                    Dim queue As String = Nothing, messages As Queue(Of Object()) = Nothing
                    If Not Services.TryGetValue(fired.Service, queue) OrElse Not Queues.TryGetValue(queue, messages) Then Continue For
                    _messageId += 1
                    Dim qn As XNamespace = QueryNotificationType
                    Dim body As New XElement(qn + "QueryNotification", New XAttribute(XNamespace.Xmlns + "qn", qn.NamespaceName),
                        New XAttribute("id", _messageId), New XAttribute("type", "change"), New XAttribute("source", "data"),
                        New XAttribute("info", verb.ToLowerInvariant()),
                        New XElement(qn + "Message", fired.Id))
                    messages.Enqueue({QueryNotificationType, Guid.NewGuid(), body.ToString(SaveOptions.DisableFormatting)})
                Next
                Monitor.PulseAll(BrokerLock)
            End SyncLock
        End If
    End Sub
End Class
