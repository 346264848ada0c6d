' Stand-in for System.Data.OleDb.OleDbCommand and OleDbDataReader (Jet over SQLite). The SQL runs as it is;
' only its parameter markers ("?" or "@name", outside quotes) are bound by position, as OLE DB does.
Imports System.Data.Common
Imports System.Data.SQLite
Imports System.Text

Namespace Global.System.Data.OleDb

    Friend Class OleDbCommand
        Inherits DbCommand

        Private conn As OleDbConnection
        Private ReadOnly params As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            conn = connection
        End Sub

        Public Overrides Property CommandText() As String
        ''' <summary>
        ''' The timeout is kept but never passed to the SQLite command, while OleDbCommand hands it
        ''' to the provider.
        ''' </summary>
        Public Overrides Property CommandTimeout() As Integer = 30
        ''' <summary>
        ''' CommandType is kept but ignored: the text always runs as SQL, where OleDbCommand treats
        ''' StoredProcedure and TableDirect differently.
        ''' </summary>
        Public Overrides Property CommandType() As CommandType = CommandType.Text
        ''' <summary>
        ''' Defaults to False in this stub, while OleDbCommand's DesignTimeVisible defaults to True.
        ''' </summary>
        Public Overrides Property DesignTimeVisible() As Boolean
        Public Overrides Property UpdatedRowSource() As UpdateRowSource = UpdateRowSource.Both
        ''' <summary>
        ''' The transaction is stored but never used or checked; OleDbCommand throws when its
        ''' connection has a pending transaction that the command was not given.
        ''' </summary>
        Protected Overrides Property DbTransaction() As DbTransaction

        Public Shadows Property Connection() As OleDbConnection
            Get
                Return conn
            End Get
            Set(ByVal value As OleDbConnection)
                conn = value
            End Set
        End Property

        Protected Overrides Property DbConnection() As DbConnection
            Get
                Return conn
            End Get
            Set(ByVal value As DbConnection)
                conn = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return params
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection() As DbParameterCollection
            Get
                Return params
            End Get
        End Property

        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter()
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return CreateParameter()
        End Function

        ''' <summary>The SQLite command: the k-th marker becomes @Pk and gets the k-th parameter's value. An empty
        ''' CommandText is refused, as OLE DB does, naming the calling method; one of blanks as Jet does.</summary>
        Private Function ToSQLite(<Runtime.CompilerServices.CallerMemberName> Optional ByVal method As String = "") As SQLiteCommand
            If conn Is Nothing OrElse conn.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("Die Verbindung ist nicht geöffnet.")
            End If
            If String.IsNullOrEmpty(CommandText) Then
                Throw New InvalidOperationException(method & ": Die CommandText-Eigenschaft wurde nicht initialisiert.")
            ElseIf CommandText.Trim().Length = 0 Then
                Throw New InvalidOperationException("Ungültige SQL-Anweisung; 'DELETE', 'INSERT', 'PROCEDURE', 'SELECT' oder 'UPDATE' erwartet.")
            End If
            Dim sql As String = CommandText
            If params.Count > 0 Then
                Dim sb As New StringBuilder()
                Dim k As Integer = 0
                Dim quote As Char = Nothing
                Dim i As Integer = 0
                While i < sql.Length
                    Dim c As Char = sql(i)
                    If quote <> Nothing Then
                        If c = quote Then quote = Nothing
                        sb.Append(c)
                    ElseIf c = "'"c OrElse c = """"c Then
                        quote = c
                        sb.Append(c)
                    ElseIf c = "["c Then
                        quote = "]"c
                        sb.Append(c)
                    ElseIf c = "?"c OrElse c = "@"c Then
                        k += 1
                        sb.Append("@P").Append(k)
                        If c = "@"c Then
                            While i + 1 < sql.Length AndAlso (Char.IsLetterOrDigit(sql(i + 1)) OrElse sql(i + 1) = "_"c)
                                i += 1
                            End While
                        End If
                    Else
                        sb.Append(c)
                    End If
                    i += 1
                End While
                sql = sb.ToString()
            End If
            Dim cmd As New SQLiteCommand(sql, conn.Inner)
            For k As Integer = 1 To params.Count
                Dim v As Object = params(k - 1).Value
                ' A parameter whose Value is Nothing is bound as NULL here, whereas OLE DB fails
                ' for it with a "no default value" error and wants DBNull.Value.
                cmd.Parameters.AddWithValue("@P" & k, If(v Is Nothing, DBNull.Value, v))
            Next
            Return cmd
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using cmd As SQLiteCommand = ToSQLite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using cmd As SQLiteCommand = ToSQLite()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Return New OleDbDataReader(ToSQLite().ExecuteReader(behavior))
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        ''' <summary>
        ''' Does nothing in this stub; OleDbCommand prepares the statement on the provider and
        ''' throws when the connection is not open.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        ''' <summary>
        ''' Does nothing in this stub, while OleDbCommand asks the provider to cancel the running
        ''' command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub
    End Class

    ''' <summary>The rows of a command, read from SQLite.</summary>
    Friend Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly r As SQLiteDataReader

        Friend Sub New(ByVal reader As SQLiteDataReader)
            r = reader
        End Sub

        Public Overrides ReadOnly Property Depth() As Integer
            Get
                Return r.Depth
            End Get
        End Property
        Public Overrides ReadOnly Property FieldCount() As Integer
            Get
                Return r.FieldCount
            End Get
        End Property
        Public Overrides ReadOnly Property HasRows() As Boolean
            Get
                Return r.HasRows
            End Get
        End Property
        Public Overrides ReadOnly Property IsClosed() As Boolean
            Get
                Return r.IsClosed
            End Get
        End Property
        Public Overrides ReadOnly Property RecordsAffected() As Integer
            Get
                Return r.RecordsAffected
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return r(ordinal)
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return r(name)
            End Get
        End Property

        Public Overrides Sub Close()
            r.Close()
        End Sub
        Public Overrides Function Read() As Boolean
            Return r.Read()
        End Function
        Public Overrides Function NextResult() As Boolean
            Return r.NextResult()
        End Function
        Public Overrides Function GetSchemaTable() As DataTable
            Return r.GetSchemaTable()
        End Function
        Public Overrides Function GetEnumerator() As IEnumerator
            Return CType(r, IEnumerable).GetEnumerator()
        End Function
        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return r.GetName(ordinal)
        End Function
        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return r.GetOrdinal(name)
        End Function
        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return r.GetDataTypeName(ordinal)
        End Function
        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return r.GetFieldType(ordinal)
        End Function
        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return r.GetValue(ordinal)
        End Function
        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Return r.GetValues(values)
        End Function
        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return r.IsDBNull(ordinal)
        End Function
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return r.GetBoolean(ordinal)
        End Function
        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return r.GetByte(ordinal)
        End Function
        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return r.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return r.GetChar(ordinal)
        End Function
        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return r.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return r.GetDateTime(ordinal)
        End Function
        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return r.GetDecimal(ordinal)
        End Function
        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return r.GetDouble(ordinal)
        End Function
        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return r.GetFloat(ordinal)
        End Function
        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return r.GetGuid(ordinal)
        End Function
        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return r.GetInt16(ordinal)
        End Function
        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return r.GetInt32(ordinal)
        End Function
        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return r.GetInt64(ordinal)
        End Function
        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return r.GetString(ordinal)
        End Function
    End Class

End Namespace
