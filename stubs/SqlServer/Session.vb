' Stand-in for SQL Server: one client connection — sign-in (PRELOGIN, LOGIN7, SSPI), then SQL batches, RPC calls
' (sp_executesql, stored procedures by name) and transaction-manager requests, run on the session's SQLite database.
' Statements are split and rewritten by TSql.vb; the statements that are not queries are run here (Statement).

''' <summary>An error that reaches the client as an ERROR token (a SqlException with this number and message).</summary>
Friend Class SqlError
    Inherits Exception
    Public ReadOnly Number As Integer

    Public Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

''' <summary>A parameter of a procedure call: from an RPC request or an EXEC statement.</summary>
Friend Class Argument
    Public Name As String
    Public Value As Object = DBNull.Value
    Public Output As Boolean
    Public Type As TdsType
    Public Variable As String   ' EXEC ... @x OUTPUT: the caller's variable that receives the value
End Class

''' <summary>The variables of one batch or procedure call.</summary>
Friend Class Scope
    Public ReadOnly Variables As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    Public DoneToken As Byte = &HFD
    Public ReturnStatus As Integer
    Public Returned As Boolean
End Class

Friend Class Session
    Public Shared ServerName As String = Environment.MachineName
    Public Database As SQLiteConnection
    Public DatabaseName As String = "master"
    Private ReadOnly _channel As TdsChannel
    Private _out As New TdsWriter()
    Private _noCount As Boolean
    Private _rowCount As Long
    Private _transactions As Integer
    Private _transactionId As Long
    Private _loginDatabase As String

    Public Sub New(channel As TdsChannel)
        _channel = channel
    End Sub

    ''' <summary>Serves the connection until the client closes it.</summary>
    Public Sub Run()
        Try
            If Not Login() Then Return
            Do
                Dim type As Byte
                Dim message = _channel.Receive(type)
                If message Is Nothing Then Exit Do
                _out = New TdsWriter()
                If _channel.ResetRequested Then Reset()
                Select Case type
                    Case 1 : Batch(message)
                    Case 3 : Rpc(message)
                    Case 14 : TransactionManager(message)
                    Case 6 : _out.Done(&HFD, TdsWriter.DoneAttention, 0, 0)
                    Case Else
                        ' Any other client message type, bulk load (type 7) included, gets an
                        ' error with number 0 and the session stays open; SQL Server accepts bulk
                        ' load requests.
                        _out.Message(0, 16, "TDS message type " & type & " is not supported by this stand-in.", ServerName)
                        _out.Done(&HFD, TdsWriter.DoneError, 0, 0)
                End Select
                _channel.Send(4, _out.Buffer.ToArray())
            Loop
        Finally
            If Database IsNot Nothing Then Database.Close()
        End Try
    End Sub

    ''' <summary>A pooled connection taken again: back to the login's database and options, no transaction.</summary>
    Private Sub Reset()
        _channel.ResetRequested = False
        _noCount = False
        If _transactions > 0 Then EndTransaction(False)
        If Not DatabaseName.Equals(_loginDatabase, StringComparison.OrdinalIgnoreCase) Then UseDatabase(_loginDatabase)
    End Sub

    ' ---- sign-in ----

    Private Function Login() As Boolean
        Dim type As Byte
        Dim message = _channel.Receive(type)
        If message IsNot Nothing AndAlso type = &H12 Then
            ' PRELOGIN answer: VERSION, ENCRYPTION = not supported (no TLS), INSTOPT = ok, MARS as the client asks
            Dim mars As Byte = 0
            For at = 0 To message.Length - 5 Step 5
                If message(at) = &HFF Then Exit For
                If message(at) = 4 Then mars = message(message(at + 1) * 256 + message(at + 2))
            Next
            ' A client that insists on encryption cannot connect, because this answer says
            ' encryption is not supported; SQL Server can offer TLS.
            _channel.Send(4, {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF, 10, 50, 6, 64, 0, 0, 2, 0, mars})
            message = _channel.Receive(type)
        End If
        If message Is Nothing OrElse type <> &H10 Then Return False
        Dim field = Function(at As Integer) Encoding.Unicode.GetString(message, BitConverter.ToUInt16(message, at), BitConverter.ToUInt16(message, at + 2) * 2)
        Dim user = field(40), database = field(68)
        Dim sspiLength = BitConverter.ToUInt16(message, 80)
        If sspiLength > 0 Then
            ' Windows sign-in (Integrated Security): any account is accepted; the NTLM challenge only lets the client go on.
            Dim token(sspiLength - 1) As Byte
            Array.Copy(message, BitConverter.ToUInt16(message, 78), token, 0, sspiLength)
            _out.Sspi(NtlmChallenge(token))
            _channel.Send(4, _out.Buffer.ToArray())
            _out = New TdsWriter()
            ' The client's second SSPI message (the NTLM AUTHENTICATE) is read and discarded
            ' without any check. The session then runs under the account of this process, not the
            ' account the client signed in with.
            If _channel.Receive(type) Is Nothing Then Return False
            user = Environment.UserName
        End If
        If sspiLength = 0 AndAlso Refused(user) Then Return False
        Dim version = message.Skip(4).Take(4).Reverse().ToArray()
        If version(0) > &H74 Then version = {&H74, 0, 0, 4}
        Try
            _loginDatabase = If(database = "", "master", database)
            UseDatabase(_loginDatabase)
        Catch ex As Exception
            Console.WriteLine("login to {0}: {1}", database, ex.Message)
            _out.Message(4060, 11, "Cannot open database """ & database & """ requested by the login. The login failed.", ServerName)
            _out.Message(18456, 14, "Login failed for user '" & user & "'.", ServerName)
            _out.Done(&HFD, TdsWriter.DoneError, 0, 0)
            _channel.Send(4, _out.Buffer.ToArray())
            Return False
        End Try
        _out.EnvChange(7, New Byte() {9, 4, &HD0, 0, &H34}, New Byte() {})
        _out.EnvChange(2, "us_english", "")
        _out.EnvChange(4, TdsChannel.PacketSize.ToString(), TdsChannel.PacketSize.ToString())
        _out.LoginAck(version, "Microsoft SQL Server")
        _out.Done(&HFD, 0, 0, 0)
        _channel.Send(4, _out.Buffer.ToArray())
        Return True
    End Function

    ''' <summary>An NTLM CHALLENGE for the client's NEGOTIATE, wrapped in SPNEGO when the client's token was.</summary>
    Private Shared Function NtlmChallenge(token As Byte()) As Byte()
        Dim at = IndexOf(token, Encoding.ASCII.GetBytes("NTLMSSP" & vbNullChar))
        Dim clientFlags = If(at >= 0 AndAlso token.Length >= at + 16, BitConverter.ToUInt32(token, at + 12), 0UI)
        Dim flags = (clientFlags And &HE20882B5UI) Or &H810201UI Or &H10000UI   ' unicode, NTLM, target info, domain
        Dim host = Environment.MachineName.ToUpperInvariant()
        Dim info As New MemoryStream()
        For Each pair In {New KeyValuePair(Of Short, String)(2, "WORKGROUP"), New KeyValuePair(Of Short, String)(1, host),
                          New KeyValuePair(Of Short, String)(4, ""), New KeyValuePair(Of Short, String)(3, host.ToLowerInvariant())}
            Dim value = Encoding.Unicode.GetBytes(pair.Value)
            info.Write(BitConverter.GetBytes(pair.Key), 0, 2) : info.Write(BitConverter.GetBytes(CShort(value.Length)), 0, 2) : info.Write(value, 0, value.Length)
        Next
        info.Write({0, 0, 0, 0}, 0, 4)
        Dim target = Encoding.Unicode.GetBytes("WORKGROUP"), targetInfo = info.ToArray()
        Dim w As New TdsWriter()
        w.WriteBytes(Encoding.ASCII.GetBytes("NTLMSSP" & vbNullChar)) : w.WriteInt32(2)
        w.WriteUInt16(target.Length) : w.WriteUInt16(target.Length) : w.WriteInt32(56)
        w.WriteBytes(BitConverter.GetBytes(flags))
        Dim challenge(7) As Byte
        Call New Random().NextBytes(challenge)
        w.WriteBytes(challenge) : w.WriteInt64(0)
        w.WriteUInt16(targetInfo.Length) : w.WriteUInt16(targetInfo.Length) : w.WriteInt32(56 + target.Length)
        w.WriteBytes({6, 1, &HB1, &H1D, 0, 0, 0, 15})
        w.WriteBytes(target) : w.WriteBytes(targetInfo)
        Dim ntlm = w.Buffer.ToArray()
        If at = 0 Then Return ntlm
        ' SPNEGO NegTokenResp: negState accept-incomplete, supportedMech NTLMSSP, responseToken
        Dim mech = Der(&HA1, Der(6, {&H2B, 6, 1, 4, 1, &H82, &H37, 2, 2, 10}))
        Return Der(&HA1, Der(&H30, Der(&HA0, {10, 1, 1}).Concat(mech).Concat(Der(&HA2, Der(4, ntlm))).ToArray()))
    End Function

    Private Shared Function Der(tag As Byte, content As Byte()) As Byte()
        Dim length As Byte() = If(content.Length < 128, New Byte() {CByte(content.Length)},
                                  New Byte() {&H82, CByte(content.Length >> 8), CByte(content.Length And 255)})
        Return New Byte() {tag}.Concat(length).Concat(content).ToArray()
    End Function

    Private Shared Function IndexOf(data As Byte(), pattern As Byte()) As Integer
        For i = 0 To data.Length - pattern.Length
            Dim start = i
            If Enumerable.Range(0, pattern.Length).All(Function(k) data(start + k) = pattern(k)) Then Return i
        Next
        Return -1
    End Function

    ' ---- requests ----

    Private Sub Batch(message As Byte())
        _notificationRequest = NotificationRequest(message)
        Dim r As New TdsReader(message)
        r.SkipAllHeaders()
        Dim sql = Encoding.Unicode.GetString(message, r.Position, message.Length - r.Position)
        Try
            Run(sql, New Scope())
            _out.Done(&HFD, 0, 0, 0)
        Catch ex As Exception
            Fail(ex, &HFD)
        End Try
    End Sub

    ''' <summary>Sends the error as an ERROR token and ends the response.</summary>
    Private Sub Fail(ex As Exception, doneToken As Byte)
        Dim number = 50000, text = ex.Message
        If TypeOf ex Is SqlError Then
            number = DirectCast(ex, SqlError).Number
        ElseIf TypeOf ex Is SQLiteException Then
            text = text.Substring(text.IndexOf(vbLf) + 1).Trim()
            Dim m = RegularExpressions.Regex.Match(text, "no such table: (\S+)")
            If m.Success Then number = 208 : text = "Invalid object name '" & m.Groups(1).Value & "'."
            ' Every UNIQUE failure becomes 2627 with SQLite's text appended. SQL Server gives 2601
            ' for a duplicate in a unique index and names the constraint and table in its message.
            If text.StartsWith("UNIQUE constraint failed") Then number = 2627 : text = "Violation of PRIMARY KEY or UNIQUE KEY constraint: " & text
            If text.StartsWith("FOREIGN KEY constraint failed") Then number = 547 : text = "The statement conflicted with a REFERENCE or FOREIGN KEY constraint."
        End If
        Console.WriteLine("error {0}: {1}", number, text)
        ' The severity is always 16 here, while SQL Server sends each error with its own severity.
        _out.Message(number, 16, text, ServerName)
        _out.Done(doneToken, TdsWriter.DoneError, 0, 0)
    End Sub

    Private Sub Rpc(message As Byte())
        _notificationRequest = NotificationRequest(message)
        Dim r As New TdsReader(message)
        r.SkipAllHeaders()
        Do
            Dim name As String, length = r.ReadUInt16()
            If length = &HFFFF Then
                Dim id = r.ReadUInt16()
                ' Only procedure id 10 gets a name. sp_prepare (11), sp_execute (12), sp_prepexec
                ' (13) and the cursor procedures become "system procedure N", which CallProcedure
                ' then reports as not found (2812); SQL Server runs them all.
                name = If(id = 10, "sp_executesql", "system procedure " & id)
            Else
                name = r.ReadUnicode(length)
            End If
            r.ReadUInt16() ' option flags
            Dim args As New List(Of Argument)
            Try
                While Not r.AtEnd AndAlso r.Data(r.Position) <> &H80 AndAlso r.Data(r.Position) <> &HFF AndAlso r.Data(r.Position) <> &HFE
                    Dim a As New Argument With {.Name = r.ReadBVarChar()}
                    a.Output = (r.ReadByte() And 1) <> 0
                    a.Type = TdsType.ReadInfo(r)
                    a.Value = a.Type.ReadValue(r)
                    args.Add(a)
                End While
            Catch ex As Exception
                Fail(ex, &HFE)
                Return
            End Try
            Dim more = Not r.AtEnd
            Try
                Dim status = CallProcedure(name, args)
                _out.ReturnStatus(status)
                For i = 0 To args.Count - 1
                    If args(i).Output Then _out.ReturnValue(i, If(args(i).Name.StartsWith("@"), "", "@") & args(i).Name, args(i).Type, args(i).Value)
                Next
                _out.Done(&HFE, If(more, TdsWriter.DoneMore, 0), 0, 0)
            Catch ex As Exception
                Fail(ex, &HFE)
                Return
            End Try
            If Not more Then Exit Do
            r.ReadByte() ' batch separator
        Loop
    End Sub

    ''' <summary>sp_executesql @stmt, @params, values...: the statement runs with the values as its variables.</summary>
    Private Function ExecuteSql(args As List(Of Argument)) As Integer
        Dim scope As New Scope With {.DoneToken = &HFF}
        For Each a In args.Skip(2)
            scope.Variables(Variable(If(a.Name, ""))) = a.Value
        Next
        Run(CStr(args(0).Value), scope)
        For Each a In args.Skip(2).Where(Function(x) x.Output)
            a.Value = scope.Variables(Variable(If(a.Name, "")))
        Next
        Return scope.ReturnStatus
    End Function

    Private Shared Function Variable(name As String) As String
        Return If(name.StartsWith("@"), name, "@" & name)
    End Function

    ''' <summary>A stored procedure from sys_modules: its parameters bound from the arguments (by name, else by
    ''' position, else their defaults), its body run; output arguments receive their parameter's last value.</summary>
    Private Function CallProcedure(name As String, args As List(Of Argument)) As Integer
        If name.Contains("[") OrElse name.Contains(".") Then name = TSql.Tokenize(name).Last().Identifier ' [dbo].[Name]
        ' System procedures this project calls are answered here, before the database's own.
        If name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then Return ExecuteSql(args)
        Dim definition = Catalog.FindModule(Database, name)
        If definition Is Nothing Then Throw New SqlError(2812, "Could not find stored procedure '" & name & "'.")
        Dim tokens = TSql.Tokenize(definition)
        Dim asAt = tokens.FindIndex(Function(t) t.Is("AS"))
        Dim start = 3
        While tokens(start).Is(".") : start += 2 : End While
        Dim scope As New Scope With {.DoneToken = &HFF}
        Dim parameters = Parts(tokens.GetRange(start, asAt - start).Where(Function(t) Not t.Is("(", ")")).ToList())
        For p = 0 To parameters.Count - 1
            Dim param = parameters(p), pname = param(0).Text
            Dim arg = args.FirstOrDefault(Function(a) a.Name IsNot Nothing AndAlso Variable(a.Name).Equals(pname, StringComparison.OrdinalIgnoreCase))
            If arg Is Nothing AndAlso p < args.Count AndAlso String.IsNullOrEmpty(args(p).Name) Then arg = args(p)
            Dim equals = param.FindIndex(Function(t) t.Is("="))
            If arg IsNot Nothing Then
                scope.Variables(pname) = arg.Value
            ElseIf equals > 0 Then
                scope.Variables(pname) = Evaluate(param.Skip(equals + 1).Where(Function(t) Not t.Is("OUTPUT", "OUT", "READONLY")).ToList(), scope)
            Else
                Throw New SqlError(201, "Procedure or function '" & name & "' expects parameter '" & pname & "', which was not supplied.")
            End If
        Next
        Dim body = tokens.Skip(asAt + 1).ToList()
        RunStatements(TSql.Split(body), scope)
        For Each a In args.Where(Function(x) x.Output)
            Dim p = parameters.FirstOrDefault(Function(x) x(0).Text.Equals(Variable(If(a.Name, "")), StringComparison.OrdinalIgnoreCase))
            If p Is Nothing AndAlso String.IsNullOrEmpty(a.Name) Then p = parameters(args.IndexOf(a))
            If p IsNot Nothing Then a.Value = scope.Variables(p(0).Text)
        Next
        Return scope.ReturnStatus
    End Function

    Private Sub TransactionManager(message As Byte())
        Dim r As New TdsReader(message)
        r.SkipAllHeaders()
        Try
            ' Only the request type is read, so any isolation level or transaction name that
            ' follows it is ignored. Save, promote, propagate and DTC requests fall to the error
            ' below, where SQL Server handles them.
            Select Case r.ReadUInt16()
                Case 5 : BeginTransaction()
                Case 7 : EndTransaction(True)
                Case 8 : EndTransaction(False)
                Case Else : Throw New SqlError(0, "This transaction request is not supported by this stand-in.")
            End Select
            _out.Done(&HFD, 0, 0, 0)
        Catch ex As Exception
            Fail(ex, &HFD)
        End Try
    End Sub

    Private Sub BeginTransaction()
        _transactions += 1
        If _transactions > 1 Then Return
        Execute("BEGIN")
        _transactionId += 1
        _out.EnvChange(8, BitConverter.GetBytes(_transactionId), New Byte() {})
    End Sub

    Private Sub EndTransaction(commit As Boolean)
        If _transactions = 0 Then Throw New SqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        _transactions = If(commit, _transactions - 1, 0)
        If _transactions > 0 Then Return
        Execute(If(commit, "COMMIT", "ROLLBACK"))
        _out.EnvChange(If(commit, CByte(9), CByte(10)), New Byte() {}, BitConverter.GetBytes(_transactionId))
    End Sub

    Private Sub Execute(sqlite As String)
        Using command As New SQLiteCommand(sqlite, Database)
            command.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub UseDatabase(name As String)
        Dim connection = Catalog.Open(name)
        If connection Is Nothing Then Throw New SqlError(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        If Database IsNot Nothing Then Database.Close()
        Dim old = DatabaseName
        Database = connection
        DatabaseName = name
        _out.EnvChange(1, name, old)
        _out.Message(5701, 0, "Changed database context to '" & name & "'.", ServerName)
    End Sub

    ' ---- statements ----

    ''' <summary>A batch of a script in data/ (see Catalog).</summary>
    Public Sub RunScriptBatch(sql As String)
        Run(sql, New Scope())
    End Sub

    Private Sub Run(sql As String, scope As Scope)
        RunStatements(TSql.Split(TSql.Tokenize(sql)), scope)
    End Sub

    Private Sub RunStatements(statements As List(Of List(Of Token)), scope As Scope)
        Dim i = 0
        While i < statements.Count AndAlso Not scope.Returned
            i = RunOne(statements, i, scope)
        End While
    End Sub

    Private Shared Function IsBlockBegin(s As List(Of Token)) As Boolean
        Return s.Count = 1 AndAlso s(0).Is("BEGIN")
    End Function

    ''' <summary>Runs the statement at index i (with its body, for IF and BEGIN ... END); returns the index after it.</summary>
    Private Function RunOne(statements As List(Of List(Of Token)), i As Integer, scope As Scope) As Integer
        Dim s = statements(i)
        If IsBlockBegin(s) Then
            i += 1
            While i < statements.Count AndAlso Not (statements(i).Count = 1 AndAlso statements(i)(0).Is("END"))
                i = If(scope.Returned, SkipOne(statements, i), RunOne(statements, i, scope))
            End While
            Return i + 1
        End If
        If s(0).Is("IF") Then
            Dim condition = Evaluate(TSql.Tokenize("CASE WHEN " & TSql.Join(s.Skip(1)) & " THEN 1 ELSE 0 END"), scope)
            Dim yes = Convert.ToInt64(condition) = 1
            Dim k = If(yes, RunOne(statements, i + 1, scope), SkipOne(statements, i + 1))
            If k < statements.Count AndAlso statements(k)(0).Is("ELSE") Then
                k = If(yes OrElse scope.Returned, SkipOne(statements, k + 1), RunOne(statements, k + 1, scope))
            End If
            Return k
        End If
        Statement(s, scope)
        Return i + 1
    End Function

    Private Shared Function SkipOne(statements As List(Of List(Of Token)), i As Integer) As Integer
        Dim s = statements(i)
        If IsBlockBegin(s) Then
            Dim depth = 0
            Do
                If IsBlockBegin(statements(i)) Then depth += 1
                If statements(i).Count = 1 AndAlso statements(i)(0).Is("END") Then depth -= 1
                i += 1
            Loop Until depth = 0
            Return i
        End If
        If s(0).Is("IF") Then
            Dim k = SkipOne(statements, i + 1)
            If k < statements.Count AndAlso statements(k)(0).Is("ELSE") Then k = SkipOne(statements, k + 1)
            Return k
        End If
        Return i + 1
    End Function

    ''' <summary>One simple statement: the ones that are not queries by their first words, else a rewritten query.</summary>
    Private Sub Statement(s As List(Of Token), scope As Scope)
        If Broker(s, scope) Then Return
        If Administer(s, scope) Then Return ' CREATE USER, BACKUP/RESTORE DATABASE, sys.tables, sys.database_principals: Admin.vb
        Dim first = s(0).Text.ToUpperInvariant(), second = If(s.Count > 1, s(1).Text.ToUpperInvariant(), "")
        Select Case True
            Case first = "SET" AndAlso s.Count > 2 AndAlso s(1).Kind = TokenKind.Variable AndAlso s(2).Is("=")
                scope.Variables(s(1).Text) = Evaluate(s.Skip(3).ToList(), scope)
            Case first = "SET" AndAlso second = "NOCOUNT"
                _noCount = s(2).Is("ON")
            ' These options change nothing here: for example, SET XACT_ABORT ON or a new isolation
            ' level leaves SQLite's behaviour as it was, unlike on SQL Server.
            Case first = "SET" ' session options (ANSI_NULLS, DATEFORMAT, TRANSACTION ISOLATION LEVEL ...): accepted
            Case first = "DECLARE"
                For Each d In Parts(s.Skip(1).ToList())
                    Dim equals = d.FindIndex(Function(t) t.Is("="))
                    scope.Variables(d(0).Text) = If(equals > 0, Evaluate(d.Skip(equals + 1).ToList(), scope), DBNull.Value)
                Next
            Case first = "SELECT" AndAlso s.Count > 2 AndAlso s(1).Kind = TokenKind.Variable AndAlso s(2).Is("=")
                AssignFromSelect(s, scope)
            Case first = "PRINT"
                _out.Message(0, 0, Convert.ToString(Evaluate(s.Skip(1).ToList(), scope)), ServerName)
            Case first = "RETURN"
                If s.Count > 1 Then scope.ReturnStatus = Convert.ToInt32(Evaluate(s.Skip(1).ToList(), scope))
                scope.Returned = True
            Case first = "USE"
                UseDatabase(s(1).Identifier)
                Done(scope, 0, 0, -1)
            Case (first = "BEGIN" OrElse first = "COMMIT" OrElse first = "ROLLBACK") AndAlso (s.Count = 1 OrElse second.StartsWith("TRAN") OrElse second = "WORK")
                If first = "BEGIN" Then BeginTransaction() Else EndTransaction(first = "COMMIT")
                Done(scope, 0, 0, -1)
            Case first = "EXEC" OrElse first = "EXECUTE"
                Exec(s, scope)
            Case (first = "CREATE" OrElse first = "ALTER") AndAlso (second = "PROC" OrElse second = "PROCEDURE" OrElse second = "FUNCTION")
                Dim nameEnd = 2
                While nameEnd + 1 < s.Count AndAlso s(nameEnd + 1).Is(".") : nameEnd += 2 : End While
                Catalog.StoreModule(Database, s(nameEnd).Identifier, "CREATE " & TSql.Join(s.Skip(1)))
                Done(scope, 0, 0, -1)
            Case ChangeTracking.Applies(s)
                ChangeTracking.Run(Database, s, Function(e) Evaluate(e, scope), Sub(inner) Statement(inner, scope))
            Case Else
                Query(TSql.Rewrite(s), scope, first)
                Notice(s, first)
        End Select
    End Sub

    ''' <summary>The parts of a list between top-level commas (DECLARE lists, parameter lists).</summary>
    Private Shared Function Parts(tokens As List(Of Token)) As List(Of List(Of Token))
        Dim result As New List(Of List(Of Token)), current As New List(Of Token), depth = 0
        For Each t In tokens
            If t.Is("(") Then depth += 1
            If t.Is(")") Then depth -= 1
            If depth = 0 AndAlso t.Is(",") Then
                result.Add(current) : current = New List(Of Token)
            Else
                current.Add(t)
            End If
        Next
        If current.Count > 0 Then result.Add(current)
        Return result
    End Function

    ''' <summary>EXEC [@status =] procedure [@name =] value [OUTPUT], ...</summary>
    Private Sub Exec(s As List(Of Token), scope As Scope)
        Dim i = 1, statusVariable As String = Nothing
        If s(1).Kind = TokenKind.Variable AndAlso s(2).Is("=") Then statusVariable = s(1).Text : i = 3
        Dim nameEnd = i
        While nameEnd + 1 < s.Count AndAlso s(nameEnd + 1).Is(".") : nameEnd += 2 : End While
        Dim args As New List(Of Argument)
        For Each part In Parts(s.Skip(nameEnd + 1).ToList())
            Dim a As New Argument
            If part.Count > 2 AndAlso part(0).Kind = TokenKind.Variable AndAlso part(1).Is("=") Then a.Name = part(0).Text : part = part.Skip(2).ToList()
            a.Output = part(part.Count - 1).Is("OUTPUT", "OUT")
            If a.Output Then part = part.Take(part.Count - 1).ToList() : a.Variable = part(0).Text
            a.Value = Evaluate(part, scope)
            args.Add(a)
        Next
        Dim status = CallProcedure(s(nameEnd).Identifier, args)
        For Each a In args.Where(Function(x) x.Output)
            scope.Variables(a.Variable) = a.Value
        Next
        If statusVariable IsNot Nothing Then scope.Variables(statusVariable) = status
        _out.ReturnStatus(status)
        _out.Done(&HFE, TdsWriter.DoneMore, 0, 0)
    End Sub

    ''' <summary>SELECT @a = x, @b = y FROM ...: the variables take the last row's values.</summary>
    Private Sub AssignFromSelect(s As List(Of Token), scope As Scope)
        Dim targets As New List(Of String), kept As New List(Of Token) From {s(0)}, depth = 0
        For i = 1 To s.Count - 1
            If s(i).Is("(") Then depth += 1
            If s(i).Is(")") Then depth -= 1
            If depth = 0 AndAlso s(i).Kind = TokenKind.Variable AndAlso i + 1 < s.Count AndAlso s(i + 1).Is("=") AndAlso (s(i - 1).Is(",") OrElse i = 1) Then
                targets.Add(s(i).Text) : s(i + 1).Text = "" : i += 1
                Continue For
            End If
            kept.Add(s(i))
        Next
        Using cmd = Command(TSql.Rewrite(kept), scope), reader = cmd.ExecuteReader()
            Dim count = 0
            While reader.Read()
                count += 1
                For k = 0 To targets.Count - 1
                    scope.Variables(targets(k)) = reader.GetValue(k)
                Next
            End While
            _rowCount = count
        End Using
    End Sub

    ''' <summary>The value of a T-SQL expression (SELECT expression on SQLite).</summary>
    Private Function Evaluate(expression As List(Of Token), scope As Scope) As Object
        If expression.Count = 1 AndAlso expression(0).Kind = TokenKind.Variable AndAlso Not expression(0).Text.StartsWith("@@") Then
            Return Value(expression(0).Text, scope)
        End If
        Using cmd = Command("SELECT " & TSql.Rewrite(expression), scope)
            Return If(cmd.ExecuteScalar(), DBNull.Value)
        End Using
    End Function

    ''' <summary>A value of @@NAME (written @__NAME by TSql): add further ones here.</summary>
    Private Function Globals(name As String) As Object
        Select Case name
            Case "@__ROWCOUNT" : Return _rowCount
            Case "@__TRANCOUNT" : Return _transactions
            ' This is SQLite's last inserted rowid on this connection, 0 before any insert, and it
            ' is set by tables without an identity column too. SQL Server gives NULL when no
            ' identity value was generated.
            Case "@__IDENTITY" : Return Database.LastInsertRowId
            Case "@__SERVERNAME" : Return ServerName
            ' This is a fixed product line plus SQLite's version, not a SQL Server build string,
            ' so clients that parse @@VERSION see the same release always.
            Case "@__VERSION" : Return "Microsoft SQL Server 2008 R2 (stand-in on SQLite " & Database.ServerVersion & ")"
            ' Every session reports 51, while SQL Server gives each session its own id.
            Case "@__SPID" : Return 51
        End Select
        Throw New SqlError(137, "Must declare the scalar variable """ & name.Replace("@__", "@@") & """.")
    End Function

    Private Function Value(name As String, scope As Scope) As Object
        If name.StartsWith("@__") Then Return Globals(name.ToUpperInvariant())
        Dim v As Object = Nothing
        If Not scope.Variables.TryGetValue(name, v) Then Throw New SqlError(137, "Must declare the scalar variable """ & name & """.")
        Return v
    End Function

    ''' <summary>An SQLite command with the variables it names bound as its parameters.</summary>
    Private Function Command(sqlite As String, scope As Scope) As SQLiteCommand
        Dim result As New SQLiteCommand(sqlite, Database)
        For Each name In TSql.Tokenize(sqlite).Where(Function(t) t.Kind = TokenKind.Variable).Select(Function(t) t.Text).Distinct(StringComparer.OrdinalIgnoreCase)
            Dim v = Value(name, scope)
            If TypeOf v Is DateTime Then v = CDate(v).ToString(If(CDate(v).Millisecond = 0, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff"))
            ' A Decimal reaches SQLite as a Double, so it keeps only about 15 to 17 significant
            ' digits, unlike SQL Server's exact decimal arithmetic.
            If TypeOf v Is Decimal Then v = CDbl(v)
            result.Parameters.AddWithValue(name, v)
        Next
        Return result
    End Function

    ''' <summary>Runs a rewritten statement and sends its rows (COLMETADATA, ROW ...) or its row count.</summary>
    Private Sub Query(sqlite As String, scope As Scope, verb As String)
        Using cmd = Command(sqlite, scope), reader = cmd.ExecuteReader()
            If reader.FieldCount = 0 Then
                _rowCount = Math.Max(reader.RecordsAffected, 0)
                Done(scope, If(verb = "INSERT", &HC3, If(verb = "DELETE", &HC4, If(verb = "UPDATE", &HC5, 0))), _rowCount, reader.RecordsAffected)
                Return
            End If
            Dim rows As New List(Of Object())
            While reader.Read()
                Dim values(reader.FieldCount - 1) As Object
                reader.GetValues(values)
                rows.Add(values)
            End While
            Dim columns As New List(Of TdsColumn)
            For i = 0 To reader.FieldCount - 1
                Dim k = i
                columns.Add(New TdsColumn With {.Name = reader.GetName(i), .Type = TdsType.ForColumn(reader.GetDataTypeName(i), rows.Select(Function(r) r(k)))})
            Next
            If _channel Is Nothing Then Return ' a script: no client to answer
            _out.ColumnMetadata(columns)
            For Each row In rows
                _out.Row(columns, row)
            Next
            _rowCount = rows.Count
            Done(scope, &HC1, rows.Count, rows.Count)
        End Using
    End Sub

    Private Sub Done(scope As Scope, command As Integer, count As Long, affected As Integer)
        Dim status = TdsWriter.DoneMore Or If(affected >= 0 AndAlso Not _noCount, TdsWriter.DoneCount, 0)
        _out.Done(scope.DoneToken, status, command, count)
    End Sub
End Class
