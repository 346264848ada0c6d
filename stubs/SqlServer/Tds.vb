' Stand-in for SQL Server: the TDS protocol (MS-TDS 7.x) as SqlClient speaks it — packets, the tokens the server sends,
' and the data types of columns and RPC parameters. No SQL here: Session.vb decides what to send.

''' <summary>TDS packets on one TCP connection: reads whole messages, writes them split into packets. Under MARS the client
''' speaks the session multiplexing protocol [MC-SMP] after the login: each session (SID) carries its own TDS messages, and
''' the answer goes to the session of the request, within the window the client grants.</summary>
Friend Class TdsChannel
    ''' <summary>
    ''' Send cuts every response at this fixed size, whatever packet size the client asks for at
    ''' login; SQL Server cuts its packets at the size agreed during login.
    ''' </summary>
    Public Const PacketSize As Integer = 4096
    Private ReadOnly _stream As Stream
    ''' <summary>Set when a message asks for a connection reset (a pooled connection taken again).</summary>
    Public ResetRequested As Boolean
    Private _smp As Boolean
    Private ReadOnly _sessions As New Dictionary(Of Integer, SmpSession)
    Private _current As SmpSession

    ''' <summary>One SMP session: the TDS bytes received and not yet read, the packets the window holds back.</summary>
    Private Class SmpSession
        Public Id As UShort
        Public ReadOnly Received As New List(Of Byte)
        Public ReadOnly Waiting As New Queue(Of Byte())
        Public SeqSent, SeqReceived As UInteger, HighWaterForSend As UInteger = 4

        ''' <summary>The length of the first whole TDS message received (up to its end-of-message packet), else 0.</summary>
        Public Function MessageLength() As Integer
            Dim at = 0
            While at + 8 <= Received.Count AndAlso at + Received(at + 2) * 256 + Received(at + 3) <= Received.Count
                Dim last = (Received(at + 1) And 1) <> 0
                at += Received(at + 2) * 256 + Received(at + 3)
                If last Then Return at
            End While
            Return 0
        End Function
    End Class

    Public Sub New(stream As Stream)
        _stream = stream
    End Sub

    ''' <summary>True when the client has sent more (a cancel while the server waits).</summary>
    Public ReadOnly Property DataAvailable As Boolean
        Get
            Return TypeOf _stream Is NetworkStream AndAlso DirectCast(_stream, NetworkStream).DataAvailable
        End Get
    End Property

    ''' <summary>The next message (all its packets up to the end-of-message flag); Nothing when the client has gone.</summary>
    Public Function Receive(ByRef type As Byte) As Byte()
        Dim input = If(_smp, NextSmpMessage(Nothing), _stream)
        Dim body As New MemoryStream()
        Do
            Dim header = ReadExactly(input, 8)
            If header Is Nothing Then Return Nothing
            If Not _smp AndAlso header(0) = &H53 Then
                _smp = True
                input = NextSmpMessage(header)
                header = ReadExactly(input, 8)
                If header Is Nothing Then Return Nothing
            End If
            type = header(0)
            ' Both reset bits, 0x08 and 0x10, set this one flag, so the two kinds of reset are not
            ' told apart here; SQL Server keeps the open transaction when the reset comes with the
            ' 0x10 bit.
            If (header(1) And &H18) <> 0 Then ResetRequested = True
            Dim length = header(2) * 256 + header(3)
            Dim data = ReadExactly(input, length - 8)
            If data Is Nothing Then Return Nothing
            body.Write(data, 0, data.Length)
            If (header(1) And 1) <> 0 Then Return body.ToArray()
        Loop
    End Function

    Private Shared Function ReadExactly(input As Stream, count As Integer) As Byte()
        If input Is Nothing Then Return Nothing
        Dim buffer(count - 1) As Byte, read = 0
        While read < count
            Dim n = input.Read(buffer, read, count - read)
            If n <= 0 Then Return Nothing
            read += n
        End While
        Return buffer
    End Function

    ''' <summary>Reads SMP packets (the first one's first 8 bytes given, if read already) until a session holds a whole
    ''' TDS message; that session is the one answered. SYN opens a session, FIN closes it (answered with FIN), ACK and
    ''' DATA move the window for what the server sends; each DATA that leaves a message unfinished is acknowledged.</summary>
    Private Function NextSmpMessage(start As Byte()) As Stream
        Do
            For Each s In _sessions.Values
                Dim length = s.MessageLength()
                If length > 0 Then
                    _current = s
                    Dim message = s.Received.GetRange(0, length).ToArray()
                    s.Received.RemoveRange(0, length)
                    Return New MemoryStream(message)
                End If
            Next
            Dim header = If(start, ReadExactly(_stream, 8)) : start = Nothing
            Dim rest = ReadExactly(_stream, 8)
            If header Is Nothing OrElse rest Is Nothing Then Return Nothing
            header = header.Concat(rest).ToArray()
            Dim data = ReadExactly(_stream, BitConverter.ToInt32(header, 4) - 16)
            If data Is Nothing Then Return Nothing
            Dim flags = header(1), id = BitConverter.ToUInt16(header, 2)
            If flags = 1 Then _sessions(id) = New SmpSession With {.Id = id}
            Dim session As SmpSession = Nothing
            If Not _sessions.TryGetValue(id, session) Then Continue Do
            If flags = 4 Then
                SendSmp(session, 4, {})
                _sessions.Remove(id)
            ElseIf flags = 2 OrElse flags = 8 Then
                session.HighWaterForSend = BitConverter.ToUInt32(header, 12)
                If flags = 8 Then
                    session.SeqReceived = BitConverter.ToUInt32(header, 8)
                    session.Received.AddRange(data)
                    If session.MessageLength() = 0 Then SendSmp(session, 2, {})
                End If
                Flush(session)
            End If
        Loop
    End Function

    ''' <summary>Sends the session's held-back TDS packets as far as its window allows.</summary>
    Private Sub Flush(session As SmpSession)
        While session.Waiting.Count > 0 AndAlso session.SeqSent < session.HighWaterForSend
            SendSmp(session, 8, session.Waiting.Dequeue())
        End While
        _stream.Flush()
    End Sub

    ''' <summary>An SMP packet: SYN 1, ACK 2, FIN 4, DATA 8 (which alone counts up the sequence number); the window
    ''' granted to the client is four packets past the last one received.</summary>
    Private Sub SendSmp(session As SmpSession, flags As Byte, data As Byte())
        If flags = 8 Then session.SeqSent += 1UI
        Dim w As New TdsWriter()
        w.WriteByte(&H53) : w.WriteByte(flags) : w.WriteUInt16(session.Id) : w.WriteInt32(16 + data.Length)
        w.WriteBytes(BitConverter.GetBytes(session.SeqSent)) : w.WriteBytes(BitConverter.GetBytes(session.SeqReceived + 4UI))
        w.WriteBytes(data)
        _stream.Write(w.Buffer.ToArray(), 0, CInt(w.Buffer.Length))
    End Sub

    Public Sub Send(type As Byte, payload As Byte())
        Dim offset = 0, packetId As Byte = 1
        Do
            Dim size = Math.Min(PacketSize - 8, payload.Length - offset)
            Dim last = offset + size >= payload.Length
            ' Header bytes 4 and 5 (the SPID) and byte 7 (the window) stay zero in this stub,
            ' whereas SQL Server writes the connection's process id into the SPID bytes.
            Dim packet(size + 7) As Byte
            packet(0) = type : packet(1) = If(last, CByte(1), CByte(0))
            packet(2) = CByte((size + 8) >> 8) : packet(3) = CByte((size + 8) And 255)
            packet(6) = packetId : packetId = CByte((packetId + 1) And 255)
            Array.Copy(payload, offset, packet, 8, size)
            If _smp Then _current.Waiting.Enqueue(packet) Else _stream.Write(packet, 0, packet.Length)
            offset += size
            If last Then Exit Do
        Loop
        If _smp Then Flush(_current) Else _stream.Flush()
    End Sub
End Class

''' <summary>Reads the little-endian fields of a client message.</summary>
Friend Class TdsReader
    Public ReadOnly Data As Byte()
    Public Position As Integer

    Public Sub New(data As Byte(), Optional position As Integer = 0)
        Me.Data = data : Me.Position = position
    End Sub

    Public ReadOnly Property AtEnd As Boolean
        Get
            Return Position >= Data.Length
        End Get
    End Property

    Public Function ReadByte() As Byte
        Position += 1
        Return Data(Position - 1)
    End Function

    Public Function ReadUInt16() As Integer
        Position += 2
        Return BitConverter.ToUInt16(Data, Position - 2)
    End Function

    Public Function ReadInt32() As Integer
        Position += 4
        Return BitConverter.ToInt32(Data, Position - 4)
    End Function

    Public Function ReadInt64() As Long
        Position += 8
        Return BitConverter.ToInt64(Data, Position - 8)
    End Function

    Public Function ReadBytes(count As Integer) As Byte()
        Dim result(count - 1) As Byte
        Array.Copy(Data, Position, result, 0, count)
        Position += count
        Return result
    End Function

    Public Function ReadUnicode(chars As Integer) As String
        Position += chars * 2
        Return Encoding.Unicode.GetString(Data, Position - chars * 2, chars * 2)
    End Function

    ''' <summary>B_VARCHAR: one byte of length in characters, then UTF-16.</summary>
    Public Function ReadBVarChar() As String
        Return ReadUnicode(ReadByte())
    End Function

    ''' <summary>A 7.2+ request starts with ALL_HEADERS (transaction descriptor, notification request): skipped.</summary>
    Public Sub SkipAllHeaders()
        Dim total = BitConverter.ToInt32(Data, Position)
        If total >= 4 AndAlso total <= Data.Length - Position Then Position += total
    End Sub
End Class

''' <summary>Builds the server's tokens (MS-TDS 2.2.7) into one response message.</summary>
Friend Class TdsWriter
    Public ReadOnly Buffer As New MemoryStream()

    Public Sub WriteByte(value As Byte)
        Buffer.WriteByte(value)
    End Sub

    Public Sub WriteBytes(value As Byte())
        Buffer.Write(value, 0, value.Length)
    End Sub

    Public Sub WriteUInt16(value As Integer)
        WriteBytes(BitConverter.GetBytes(CUShort(value)))
    End Sub

    Public Sub WriteInt32(value As Integer)
        WriteBytes(BitConverter.GetBytes(value))
    End Sub

    Public Sub WriteInt64(value As Long)
        WriteBytes(BitConverter.GetBytes(value))
    End Sub

    Public Sub WriteBVarChar(value As String)
        WriteByte(CByte(value.Length))
        WriteBytes(Encoding.Unicode.GetBytes(value))
    End Sub

    Public Sub WriteUsVarChar(value As String)
        WriteUInt16(value.Length)
        WriteBytes(Encoding.Unicode.GetBytes(value))
    End Sub

    ''' <summary>A token with a 2-byte length before its body.</summary>
    Private Sub WriteSized(token As Byte, body As Action(Of TdsWriter))
        Dim inner As New TdsWriter()
        body(inner)
        WriteByte(token)
        WriteUInt16(CInt(inner.Buffer.Length))
        WriteBytes(inner.Buffer.ToArray())
    End Sub

    ''' <summary>ENVCHANGE with string values (1 database, 2 language, 4 packet size).</summary>
    Public Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        WriteSized(&HE3, Sub(w)
                             w.WriteByte(type) : w.WriteBVarChar(newValue) : w.WriteBVarChar(oldValue)
                         End Sub)
    End Sub

    ''' <summary>ENVCHANGE with binary values (7 collation, 8 begin, 9 commit, 10 rollback transaction).</summary>
    Public Sub EnvChange(type As Byte, newValue As Byte(), oldValue As Byte())
        WriteSized(&HE3, Sub(w)
                             w.WriteByte(type)
                             w.WriteByte(CByte(newValue.Length)) : w.WriteBytes(newValue)
                             w.WriteByte(CByte(oldValue.Length)) : w.WriteBytes(oldValue)
                         End Sub)
    End Sub

    ''' <summary>ERROR (class 11 and up: a SqlException on the client) or INFO message.</summary>
    Public Sub Message(number As Integer, severity As Byte, text As String, server As String, Optional procedure As String = "", Optional line As Integer = 1)
        WriteSized(If(severity > 10, CByte(&HAA), CByte(&HAB)),
                   Sub(w)
                       ' The state byte is always 1 here, while SQL Server sends the state that
                       ' belongs to each error.
                       w.WriteInt32(number) : w.WriteByte(1) : w.WriteByte(severity)
                       w.WriteUsVarChar(text) : w.WriteBVarChar(server) : w.WriteBVarChar(procedure)
                       w.WriteInt32(line)
                   End Sub)
    End Sub

    Public Sub LoginAck(tdsVersion As Byte(), programName As String)
        WriteSized(&HAD, Sub(w)
                             w.WriteByte(1) : w.WriteBytes(tdsVersion)
                             ' The program version after the name is the same four bytes on every
                             ' login, not the version of a running server as SQL Server reports
                             ' it.
                             w.WriteBVarChar(programName) : w.WriteBytes({10, 50, 6, 64})
                         End Sub)
    End Sub

    ''' <summary>SSPI token: the server's step of the Windows sign-in.</summary>
    Public Sub Sspi(token As Byte())
        WriteByte(&HED) : WriteUInt16(token.Length) : WriteBytes(token)
    End Sub

    Public Const DoneMore As Integer = 1, DoneError As Integer = 2, DoneCount As Integer = &H10, DoneAttention As Integer = &H20

    ''' <summary>DONE (&amp;HFD), DONEPROC (&amp;HFE) or DONEINPROC (&amp;HFF); the count is sent when status has DoneCount.</summary>
    Public Sub Done(token As Byte, status As Integer, command As Integer, count As Long)
        WriteByte(token) : WriteUInt16(status) : WriteUInt16(command) : WriteInt64(count)
    End Sub

    Public Sub ColumnMetadata(columns As IList(Of TdsColumn))
        WriteByte(&H81) : WriteUInt16(columns.Count)
        For Each c In columns
            ' User type is always 0 and the flags differ only in the nullable bit, so identity or
            ' computed columns are never marked as SQL Server marks them.
            WriteInt32(0) : WriteUInt16(If(c.Nullable, 9, 8))
            c.Type.WriteInfo(Me)
            WriteBVarChar(c.Name)
        Next
    End Sub

    Public Sub Row(columns As IList(Of TdsColumn), values As Object())
        WriteByte(&HD1)
        For i = 0 To columns.Count - 1
            columns(i).Type.WriteValue(Me, values(i))
        Next
    End Sub

    Public Sub ReturnStatus(value As Integer)
        WriteByte(&H79) : WriteInt32(value)
    End Sub

    ''' <summary>RETURNVALUE: an output parameter's value after the call.</summary>
    Public Sub ReturnValue(ordinal As Integer, name As String, type As TdsType, value As Object)
        WriteByte(&HAC) : WriteUInt16(ordinal) : WriteBVarChar(name) : WriteByte(1)
        WriteInt32(0) : WriteUInt16(9)
        type.WriteInfo(Me)
        type.WriteValue(Me, value)
    End Sub
End Class

Friend Class TdsColumn
    Public Name As String
    Public Type As TdsType
    Public Nullable As Boolean = True
End Class

''' <summary>A TDS data type: reads it (with its value) from RPC parameters, writes it for columns and output parameters.
''' The server always answers in the nullable variable-length forms (INTN, FLTN, NVARCHAR ...).</summary>
Friend Class TdsType
    Public Code As Byte          ' the type written: &H26 INTN, &H68 BITN, &H6D FLTN, &H6E MONEYN, &H6A DECIMALN, &H6F DATETIMN, &HE7 NVARCHAR, &HA5 VARBINARY, &H24 GUID
    Public Size As Integer       ' bytes; -1 = MAX (PLP)
    Public Precision As Byte = 18, Scale As Byte = 0
    Private _wire As Byte        ' the type as the client sent it
    ''' <summary>
    ''' Every NVARCHAR column and output parameter is described with this one fixed collation,
    ''' whatever collation SQL Server would report for the column.
    ''' </summary>
    Private Shared ReadOnly Collation As Byte() = {9, 4, &HD0, 0, &H34}
    Private Shared ReadOnly Epoch As New DateTime(1900, 1, 1)

    Public Sub New(code As Byte, size As Integer)
        Me.Code = code : Me.Size = size : _wire = code
    End Sub

    ''' <summary>The type of a result column from its declared SQL type, else from its values.</summary>
    Public Shared Function ForColumn(declared As String, values As IEnumerable(Of Object)) As TdsType
        Dim m = RegularExpressions.Regex.Match(If(declared, "").ToLowerInvariant(), "^\s*([a-z0-9_ ]*?)\s*(?:\(\s*(\w+)\s*(?:,\s*(\d+)\s*)?\))?\s*$")
        Dim name = m.Groups(1).Value, n = -1
        If Not Integer.TryParse(m.Groups(2).Value, n) Then n = -1
        Select Case name
            Case "int", "integer" : Return New TdsType(&H26, 4)
            Case "bigint" : Return New TdsType(&H26, 8)
            Case "smallint" : Return New TdsType(&H26, 2)
            Case "tinyint" : Return New TdsType(&H26, 1)
            Case "bit", "boolean" : Return New TdsType(&H68, 1)
            Case "float", "double" : Return New TdsType(&H6D, 8)
            Case "real" : Return New TdsType(&H6D, 4)
            ' smallmoney goes out here as 8-byte money, where SQL Server sends it with 4 bytes.
            Case "money", "smallmoney" : Return New TdsType(&H6E, 8)
            Case "decimal", "numeric"
                Return New TdsType(&H6A, 17) With {.Precision = CByte(If(n > 0, Math.Min(n, 38), 18)), .Scale = CByte(Val(m.Groups(3).Value))}
            ' date and datetime2 go out as DATETIMN, so the client reads them with datetime's
            ' precision and range; SQL Server sends them as its own date and datetime2 types.
            Case "datetime", "smalldatetime", "date", "datetime2" : Return New TdsType(&H6F, 8)
            ' char, varchar, text and xml also go out as NVARCHAR here, where SQL Server sends
            ' non-Unicode, text and xml columns as types of their own.
            Case "char", "varchar", "nchar", "nvarchar", "text", "ntext", "sysname", "xml"
                Return New TdsType(&HE7, If(n > 0 AndAlso n <= 4000, n * 2, -1))
            ' timestamp and rowversion, which carry no length, go out as VARBINARY(MAX) here; SQL
            ' Server sends them as an 8-byte binary type.
            Case "binary", "varbinary", "image", "timestamp", "rowversion"
                Return New TdsType(&HA5, If(n > 0 AndAlso n <= 8000, n, -1))
            Case "uniqueidentifier" : Return New TdsType(&H24, 16)
        End Select
        Dim sample = values.FirstOrDefault(Function(v) v IsNot Nothing AndAlso Not TypeOf v Is DBNull)
        Select Case True
            Case sample Is Nothing : Return New TdsType(&H26, 4)
            Case TypeOf sample Is Long, TypeOf sample Is Integer, TypeOf sample Is Short, TypeOf sample Is Byte
                Dim wide = values.Any(Function(v) TypeOf v Is Long AndAlso (CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue))
                Return New TdsType(&H26, If(wide, 8, 4))
            Case TypeOf sample Is Double, TypeOf sample Is Single : Return New TdsType(&H6D, 8)
            Case TypeOf sample Is Decimal : Return New TdsType(&H6A, 17) With {.Precision = 38, .Scale = 4}
            Case TypeOf sample Is Boolean : Return New TdsType(&H68, 1)
            Case TypeOf sample Is DateTime : Return New TdsType(&H6F, 8)
            Case TypeOf sample Is Guid : Return New TdsType(&H24, 16)
            Case TypeOf sample Is Byte() : Return New TdsType(&HA5, -1)
            Case Else : Return New TdsType(&HE7, -1)
        End Select
    End Function

    Public Sub WriteInfo(w As TdsWriter)
        w.WriteByte(Code)
        Select Case Code
            Case &HE7, &HA5
                w.WriteUInt16(If(Size < 0, &HFFFF, Size))
                If Code = &HE7 Then w.WriteBytes(Collation)
            Case &H6A
                w.WriteByte(17) : w.WriteByte(Precision) : w.WriteByte(Scale)
            Case Else
                w.WriteByte(CByte(Size))
        End Select
    End Sub

    Public Sub WriteValue(w As TdsWriter, value As Object)
        Dim isNull = value Is Nothing OrElse TypeOf value Is DBNull
        If Code = &HE7 OrElse Code = &HA5 Then
            Dim bytes As Byte() = Nothing
            If Not isNull Then bytes = If(Code = &HA5, AsBytes(value), Encoding.Unicode.GetBytes(AsText(value)))
            If Size >= 0 Then
                If isNull Then w.WriteUInt16(&HFFFF) Else w.WriteUInt16(bytes.Length) : w.WriteBytes(bytes)
            ElseIf isNull Then
                w.WriteInt64(-1)
            Else
                w.WriteInt64(bytes.Length)
                If bytes.Length > 0 Then w.WriteInt32(bytes.Length) : w.WriteBytes(bytes)
                w.WriteInt32(0)
            End If
            Return
        End If
        If isNull Then w.WriteByte(0) : Return
        Select Case Code
            Case &H26
                w.WriteByte(CByte(Size))
                Dim bytes = BitConverter.GetBytes(Convert.ToInt64(value))
                w.Buffer.Write(bytes, 0, Size)
            Case &H68 : w.WriteByte(1) : w.WriteByte(If(Convert.ToBoolean(value), CByte(1), CByte(0)))
            Case &H6D
                w.WriteByte(CByte(Size))
                w.WriteBytes(If(Size = 4, BitConverter.GetBytes(Convert.ToSingle(value)), BitConverter.GetBytes(Convert.ToDouble(value))))
            Case &H6E
                Dim money = CLng(Math.Round(Convert.ToDecimal(value) * 10000D))
                w.WriteByte(8) : w.WriteInt32(CInt(money >> 32)) : w.WriteInt32(CInt(money And &HFFFFFFFFL))
            Case &H6A
                Dim d = Convert.ToDecimal(value)
                Dim bits = Decimal.GetBits(Decimal.Truncate(Math.Abs(Math.Round(d, Math.Min(CInt(Scale), 28))) * CDec(Math.Pow(10, Scale))))
                w.WriteByte(17) : w.WriteByte(If(d < 0, CByte(0), CByte(1)))
                w.WriteInt32(bits(0)) : w.WriteInt32(bits(1)) : w.WriteInt32(bits(2)) : w.WriteInt32(0)
            Case &H6F
                Dim t = AsDate(value)
                w.WriteByte(8) : w.WriteInt32((t.Date - Epoch).Days)
                w.WriteInt32(CInt(Math.Round(t.TimeOfDay.TotalMilliseconds * 0.3)))
            Case &H24
                w.WriteByte(16) : w.WriteBytes(If(TypeOf value Is Guid, CType(value, Guid), New Guid(AsText(value))).ToByteArray())
        End Select
    End Sub

    Private Shared Function AsText(value As Object) As String
        If TypeOf value Is DateTime Then Return CDate(value).ToString("yyyy-MM-dd HH:mm:ss")
        Return Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Function AsBytes(value As Object) As Byte()
        If TypeOf value Is Byte() Then Return CType(value, Byte())
        If TypeOf value Is Guid Then Return CType(value, Guid).ToByteArray()
        Return Encoding.UTF8.GetBytes(AsText(value))
    End Function

    Private Shared Function AsDate(value As Object) As DateTime
        If TypeOf value Is DateTime Then Return CDate(value)
        Return DateTime.Parse(AsText(value), Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>TYPE_INFO of an RPC parameter; the value follows and is read by ReadValue.</summary>
    Public Shared Function ReadInfo(r As TdsReader) As TdsType
        Dim wire = r.ReadByte()
        Dim t As TdsType
        Select Case wire
            Case &H30 : t = New TdsType(&H26, 1)            ' fixed-length types: no length byte
            Case &H34 : t = New TdsType(&H26, 2)
            Case &H38 : t = New TdsType(&H26, 4)
            Case &H7F : t = New TdsType(&H26, 8)
            Case &H32 : t = New TdsType(&H68, 1)
            Case &H3B : t = New TdsType(&H6D, 4)
            Case &H3E : t = New TdsType(&H6D, 8)
            Case &H3C, &H7A : t = New TdsType(&H6E, 8)
            Case &H3D, &H3A : t = New TdsType(&H6F, 8)
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                t = New TdsType(wire, r.ReadByte())
                If wire = &H6E OrElse wire = &H6F Then t.Size = 8
            Case &H6A, &H6C
                r.ReadByte()
                t = New TdsType(&H6A, 17) With {.Precision = r.ReadByte(), .Scale = r.ReadByte()}
            Case &H28 : t = New TdsType(&H6F, 8)
            Case &H29, &H2A, &H2B : t = New TdsType(&H6F, 8) : t.Scale = r.ReadByte()
            Case &HE7, &HEF, &HA7, &HAF
                ' The five collation bytes are skipped, and varchar text is later decoded as code
                ' page 1252 in ReadValue whatever collation the client sent; SQL Server decodes
                ' with the code page of that collation.
                Dim size = r.ReadUInt16() : r.ReadBytes(5)
                t = New TdsType(&HE7, If(size = &HFFFF, -1, If(wire = &HA7 OrElse wire = &HAF, Math.Min(size * 2, 8000), size)))
            Case &HA5, &HAD
                Dim size = r.ReadUInt16()
                t = New TdsType(&HA5, If(size = &HFFFF, -1, size))
            Case &H63, &H23
                r.ReadInt32() : r.ReadBytes(5)
                t = New TdsType(&HE7, -1)
            Case &H22
                r.ReadInt32()
                t = New TdsType(&HA5, -1)
            Case Else
                ' Parameter types not listed above throw here, where SQL Server accepts them, for
                ' example sql_variant or table-valued parameters.
                Throw New NotSupportedException("TDS type 0x" & Hex(wire) & " is not supported by this stand-in.")
        End Select
        t._wire = wire
        Return t
    End Function

    ''' <summary>The value of an RPC parameter (DBNull for NULL), in the form the client sent.</summary>
    Public Function ReadValue(r As TdsReader) As Object
        Select Case _wire
            Case &H30 : Return r.ReadByte()
            Case &H34 : Return CShort(r.ReadUInt16())
            Case &H38 : Return r.ReadInt32()
            Case &H7F : Return r.ReadInt64()
            Case &H32 : Return r.ReadByte() <> 0
            Case &H3B : Return CDbl(BitConverter.ToSingle(r.ReadBytes(4), 0))
            Case &H3E : Return BitConverter.ToDouble(r.ReadBytes(8), 0)
            Case &H3C : Return ReadMoney(r, 8)
            Case &H7A : Return ReadMoney(r, 4)
            Case &H3D : Return ReadDateTime(r, 8)
            Case &H3A : Return ReadDateTime(r, 4)
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD
                Dim bytes As Byte()
                If Size < 0 Then
                    bytes = ReadPlp(r)
                Else
                    Dim n = r.ReadUInt16()
                    bytes = If(n = &HFFFF, Nothing, r.ReadBytes(n))
                End If
                If bytes Is Nothing Then Return DBNull.Value
                If _wire = &HA5 OrElse _wire = &HAD Then Return bytes
                Return If(_wire = &HA7 OrElse _wire = &HAF, Encoding.GetEncoding(1252).GetString(bytes), Encoding.Unicode.GetString(bytes))
            Case &H63, &H23, &H22
                Dim n = r.ReadInt32()
                If n = -1 Then Return DBNull.Value
                Dim bytes = r.ReadBytes(n)
                If _wire = &H22 Then Return bytes
                Return If(_wire = &H23, Encoding.GetEncoding(1252).GetString(bytes), Encoding.Unicode.GetString(bytes))
        End Select
        Dim length = r.ReadByte()
        If length = 0 Then Return DBNull.Value
        Select Case _wire
            Case &H26
                Dim bytes = r.ReadBytes(length)
                Select Case length
                    Case 1 : Return bytes(0)
                    Case 2 : Return BitConverter.ToInt16(bytes, 0)
                    Case 4 : Return BitConverter.ToInt32(bytes, 0)
                    Case Else : Return BitConverter.ToInt64(bytes, 0)
                End Select
            Case &H68 : Return r.ReadByte() <> 0
            Case &H6D : Return If(length = 4, CDbl(BitConverter.ToSingle(r.ReadBytes(4), 0)), BitConverter.ToDouble(r.ReadBytes(8), 0))
            Case &H6E : Return ReadMoney(r, length)
            Case &H6F : Return ReadDateTime(r, length)
            Case &H24 : Return New Guid(r.ReadBytes(16))
            Case &H6A, &H6C
                Dim positive = r.ReadByte() = 1
                Dim bytes(15) As Byte
                Array.Copy(r.ReadBytes(length - 1), bytes, length - 1)
                Return New Decimal(BitConverter.ToInt32(bytes, 0), BitConverter.ToInt32(bytes, 4), BitConverter.ToInt32(bytes, 8), Not positive, Scale)
            Case &H28 : Return ReadDate(r.ReadBytes(3))
            Case &H2A
                Dim bytes = r.ReadBytes(length)
                Return ReadDate(bytes.Skip(length - 3).ToArray()).Add(ReadTime(bytes, length - 3))
            Case &H29 : Return New DateTime(1900, 1, 1).Add(ReadTime(r.ReadBytes(length), length))
            Case Else ' &H2B datetimeoffset: time, date, offset
                ' The two offset bytes at the end are not read into the value, so a datetimeoffset
                ' parameter arrives as its UTC date and time with the offset dropped, unlike SQL
                ' Server, which keeps the offset.
                Dim bytes = r.ReadBytes(length)
                Return ReadDate(bytes.Skip(length - 5).Take(3).ToArray()).Add(ReadTime(bytes, length - 5))
        End Select
    End Function

    Private Shared Function ReadMoney(r As TdsReader, length As Integer) As Decimal
        If length = 4 Then Return r.ReadInt32() / 10000D
        Dim high = CLng(r.ReadInt32()), low = CLng(CUInt(r.ReadInt32() And &HFFFFFFFFL))
        Return ((high << 32) Or low) / 10000D
    End Function

    Private Shared Function ReadDateTime(r As TdsReader, length As Integer) As DateTime
        If length = 4 Then Return Epoch.AddDays(r.ReadUInt16()).AddMinutes(r.ReadUInt16())
        Dim days = r.ReadInt32(), ticks = r.ReadInt32()
        Return Epoch.AddDays(days).AddMilliseconds(Math.Round(ticks / 0.3))
    End Function

    Private Shared Function ReadDate(bytes As Byte()) As DateTime
        Return New DateTime(1, 1, 1).AddDays(bytes(0) Or (bytes(1) << 8) Or (bytes(2) << 16))
    End Function

    Private Function ReadTime(bytes As Byte(), count As Integer) As TimeSpan
        Dim units As Long = 0
        For i = count - 1 To 0 Step -1
            units = (units << 8) Or bytes(i)
        Next
        Return TimeSpan.FromTicks(units * CLng(Math.Pow(10, 7 - Scale)))
    End Function

    Private Shared Function ReadPlp(r As TdsReader) As Byte()
        Dim total = r.ReadInt64()
        If total = -1 Then Return Nothing
        Dim result As New MemoryStream()
        Do
            Dim chunk = r.ReadInt32()
            If chunk = 0 Then Exit Do
            result.Write(r.ReadBytes(chunk), 0, chunk)
        Loop
        Return result.ToArray()
    End Function
End Class
