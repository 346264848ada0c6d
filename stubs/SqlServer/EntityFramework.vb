' Stand-in for SQL Server: what Entity Framework 4's SqlClient provider sends beyond plain queries — INSERT without
' INTO, calls of a database's scalar functions (CREATE FUNCTION in its script) inside queries, and for
' CreateDatabase/DatabaseExists/DeleteDatabase: CREATE/DROP DATABASE, sys.databases and identity columns. Rewrite runs
' among TSql's rewrites (after the schema prefixes are gone); BindFunctions runs on each database connection.

Friend Module EntityFramework
    Private ReadOnly Evaluator As New SQLiteConnection("Data Source=:memory:")

    Private Function Word(text As String, before As String) As Token
        Return New Token With {.Kind = TokenKind.Word, .Text = text, .Before = before}
    End Function

    ''' <summary>The rewrites of this file, in their order.</summary>
    Public Sub Rewrite(tokens As List(Of Token))
        If tokens.Count < 2 Then Return
        ' insert [dbo].[T](...) values (...) -> INSERT INTO
        If tokens(0).Is("INSERT") AndAlso Not tokens(1).Is("INTO") Then tokens.Insert(1, Word("INTO", " "))
        ' [ID] [int] not null identity -> [ID] INTEGER not null: with the table's primary key (ID) SQLite's rowid
        For i = tokens.Count - 1 To 3 Step -1
            If tokens(i).Is("IDENTITY") AndAlso tokens(i - 1).Is("NULL") AndAlso tokens(i - 2).Is("NOT") Then
                tokens(i - 3) = Word("INTEGER", tokens(i - 3).Before)
                tokens.RemoveAt(i)
            End If
        Next
        ' create database [X] / drop database [X]: the SQLite file of X
        If tokens(0).Is("CREATE", "DROP") AndAlso tokens(1).Is("DATABASE") AndAlso tokens.Count > 2 Then
            Dim file = Path.Combine(Catalog.DatabaseFolder, tokens(2).Identifier & ".db3")
            If tokens(0).Is("CREATE") Then
                If Catalog.Databases().Contains(tokens(2).Identifier, StringComparer.OrdinalIgnoreCase) Then
                    Throw New SqlError(1801, "Database '" & tokens(2).Identifier & "' already exists. Choose a different database name.")
                End If
                Using c As New SQLiteConnection("Data Source=" & file)
                    c.Open()
                End Using
            Else
                If Not IO.File.Exists(file) Then Throw New SqlError(3701, "Cannot drop the database '" & tokens(2).Identifier & "', because it does not exist or you do not have permission.")
                SQLiteConnection.ClearAllPools()
                IO.File.Delete(file)
            End If
            tokens.Clear()
            tokens.Add(Word("SELECT 1 WHERE 0", ""))
        End If
        ' sys.databases -> the names of the databases
        For i = tokens.Count - 3 To 0 Step -1
            If tokens(i).Identifier.Equals("sys", StringComparison.OrdinalIgnoreCase) AndAlso tokens(i + 1).Is(".") AndAlso tokens(i + 2).Identifier.Equals("databases", StringComparison.OrdinalIgnoreCase) Then
                Dim names = Catalog.Databases().Select(Function(n) "SELECT '" & n.Replace("'", "''") & "' AS name")
                tokens.RemoveRange(i + 1, 2)
                tokens(i) = Word("(" & String.Join(" UNION ALL ", names) & ")", tokens(i).Before)
            End If
        Next
    End Sub

    ''' <summary>Makes the scalar functions of the database (CREATE FUNCTION ... RETURNS type ... RETURN expression)
    ''' callable in its queries.</summary>
    Public Sub BindFunctions(connection As SQLiteConnection)
        Dim definitions As New List(Of String)
        Try
            Using command As New SQLiteCommand("SELECT definition FROM sys_modules WHERE definition LIKE 'CREATE FUNCTION%'", connection), reader = command.ExecuteReader()
                While reader.Read()
                    definitions.Add(reader.GetString(0))
                End While
            End Using
        Catch ex As SQLiteException
            Return ' no sys_modules: no functions
        End Try
        For Each definition In definitions
            Dim tokens = TSql.Tokenize(definition)
            Dim nameAt = 2
            While nameAt + 1 < tokens.Count AndAlso tokens(nameAt + 1).Is(".") : nameAt += 2 : End While
            Dim open = nameAt + 1, close = TSql.Close(tokens, open)
            Dim parameters = tokens.GetRange(open, close - open).Where(Function(t) t.Kind = TokenKind.Variable).Select(Function(t) t.Text).ToList()
            Dim returnAt = tokens.FindLastIndex(Function(t) t.Is("RETURN"))
            Dim endAt = tokens.FindLastIndex(Function(t) t.Is("END"))
            If returnAt < 0 OrElse endAt < returnAt Then Continue For ' not a scalar function
            Dim expression = tokens.GetRange(returnAt + 1, endAt - returnAt - 1)
            Dim body = "SELECT " & TSql.Rewrite(expression)
            connection.BindFunction(New SQLiteFunctionAttribute(tokens(nameAt).Identifier, parameters.Count, FunctionType.Scalar), New ScalarFunction(body, parameters))
        Next
    End Sub

    ''' <summary>One T-SQL scalar function: its RETURN expression evaluated with the arguments as its parameters.</summary>
    Private Class ScalarFunction
        Inherits SQLiteFunction
        Private ReadOnly _body As String
        Private ReadOnly _parameters As List(Of String)

        Public Sub New(body As String, parameters As List(Of String))
            _body = body : _parameters = parameters
        End Sub

        Public Overrides Function Invoke(args As Object()) As Object
            SyncLock Evaluator
                If Evaluator.State <> ConnectionState.Open Then Evaluator.Open()
                Using command As New SQLiteCommand(_body, Evaluator)
                    For i = 0 To _parameters.Count - 1
                        command.Parameters.AddWithValue(_parameters(i), args(i))
                    Next
                    Return command.ExecuteScalar()
                End Using
            End SyncLock
        End Function
    End Class
End Module
