' Part of the SQL Server stand-in: one client connection, spoken to in TDS 7.4 (MS-TDS).

Public Class TdsSession
    Private Const PreloginMessage As Byte = &H12
    Private Const LoginMessage As Byte = &H10
    Private Const BatchMessage As Byte = &H1
    Private Const RpcMessage As Byte = &H3
    Private Const AttentionMessage As Byte = &H6
    Private Const TransactionMessage As Byte = &HE
    Private Const ReplyMessage As Byte = &H4

    Private Const DoneMore As UShort = &H1
    Private Const DoneError As UShort = &H2
    Private Const DoneCount As UShort = &H10
    Private Const DoneAttention As UShort = &H20

    ' SQL_Latin1_General_CP1_CI_AS: LCID 1033, case-insensitive, sort order 52.
    Private Shared ReadOnly Collation() As Byte = {&H9, &H4, &HD0, &H0, &H34}
    Private Shared ReadOnly BaseDate As New DateTime(1900, 1, 1)

    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private ReadOnly store As Database
    Private packetSize As Integer = 4096
    ' The descriptor of this connection's open transaction, 0 when there is none.
    Private transaction As Long
    Private Shared lastTransaction As Long

    Public Sub New(client As TcpClient, store As Database)
        Me.client = client
        Me.stream = client.GetStream()
        Me.store = store
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte
                Dim payload() As Byte = ReadMessage(type)
                If payload Is Nothing Then Exit Do
                Select Case type
                    Case PreloginMessage : Send(PreloginReply())
                    Case LoginMessage : Send(LoginReply(payload))
                    Case BatchMessage : Send(BatchReply(payload))
                    Case RpcMessage : Send(RpcReply(payload))
                    Case AttentionMessage : Send(Done(&HFD, DoneAttention, 0, 0))
                    Case TransactionMessage : Send(TransactionReply(payload))
                End Select
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Finally
            If transaction <> 0 Then store.EndTransaction(False)
            client.Close()
        End Try
    End Sub

    ' ---- packets ----

    Private Function ReadExactly(count As Integer) As Byte()
        Dim buffer(count - 1) As Byte
        Dim read As Integer = 0
        While read < count
            Dim n As Integer = stream.Read(buffer, read, count - read)
            If n = 0 Then Return Nothing
            read += n
        End While
        Return buffer
    End Function

    ''' <summary>Reads the packets of one message up to the one marked end of message.</summary>
    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim message As New MemoryStream
        Do
            Dim header() As Byte = ReadExactly(8)
            If header Is Nothing Then Return Nothing
            type = header(0)
            Dim length As Integer = header(2) * 256 + header(3)
            If length > 8 Then
                Dim body() As Byte = ReadExactly(length - 8)
                If body Is Nothing Then Return Nothing
                message.Write(body, 0, body.Length)
            End If
            If (header(1) And 1) = 1 Then Return message.ToArray()
        Loop
    End Function

    ''' <summary>Sends a reply, cut into packets of the size agreed at login.</summary>
    Private Sub Send(reply() As Byte)
        Dim offset As Integer = 0
        Dim packetId As Byte = 1
        Do
            Dim size As Integer = Math.Min(packetSize - 8, reply.Length - offset)
            Dim last As Boolean = offset + size >= reply.Length
            Dim packet(size + 7) As Byte
            packet(0) = ReplyMessage
            packet(1) = If(last, CByte(1), CByte(0))
            packet(2) = CByte((size + 8) >> 8)
            packet(3) = CByte((size + 8) And &HFF)
            packet(6) = packetId
            Array.Copy(reply, offset, packet, 8, size)
            stream.Write(packet, 0, packet.Length)
            offset += size
            packetId = CByte((packetId + 1) And &HFF)
            If last Then Exit Do
        Loop
        stream.Flush()
    End Sub

    ' ---- login ----

    Private Function PreloginReply() As Byte()
        ' VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS (off), terminator.
        Dim options()() As Byte = {New Byte() {11, 0, &HC, &H38, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
        Dim tokens() As Byte = {0, 1, 2, 3, 4}
        Dim reply As New MemoryStream
        Dim offset As Integer = options.Length * 5 + 1
        For i As Integer = 0 To options.Length - 1
            reply.WriteByte(tokens(i))
            reply.WriteByte(CByte(offset >> 8)) : reply.WriteByte(CByte(offset And &HFF))
            reply.WriteByte(0) : reply.WriteByte(CByte(options(i).Length))
            offset += options(i).Length
        Next
        reply.WriteByte(&HFF)
        For Each data() As Byte In options
            reply.Write(data, 0, data.Length)
        Next
        Return reply.ToArray()
    End Function

    Private Function LoginReply(login() As Byte) As Byte()
        ' User name and password are never read, so any login succeeds here, while SQL Server
        ' checks them and refuses a wrong one with error 18456.
        Dim requested As Integer = BitConverter.ToInt32(login, 8)
        If requested >= 512 AndAlso requested <= 32767 Then packetSize = requested
        Dim databaseOffset As Integer = BitConverter.ToUInt16(login, 68)
        Dim databaseLength As Integer = BitConverter.ToUInt16(login, 70)
        ' The requested database is only named back to the client and every statement runs on the
        ' one SQLite file, while SQL Server switches to that database or refuses the login when it
        ' does not exist.
        Dim databaseName As String = If(databaseLength > 0, Encoding.Unicode.GetString(login, databaseOffset, databaseLength * 2), "master")
        Dim reply As New TokenWriter
        reply.EnvChange(1, databaseName, "master")
        reply.EnvChangeBytes(7, Collation)
        reply.EnvChange(2, "us_english", "")
        ' LOGINACK: interface T-SQL, TDS 7.4, the server's name and version.
        Dim ack As New TokenWriter
        ack.Byte1(1)
        ack.Bytes({&H74, 0, 0, &H4})
        ack.BVarChar("SQL Server stand-in")
        ack.Bytes({11, 0, &HC, &H38})
        reply.Byte1(&HAD)
        reply.UShort2(CUShort(ack.Length))
        reply.Bytes(ack.ToArray())
        reply.EnvChange(4, packetSize.ToString(CultureInfo.InvariantCulture), "4096")
        reply.Bytes(Done(&HFD, 0, 0, 0))
        Return reply.ToArray()
    End Function

    ' ---- requests ----

    Private Shared Function SkipAllHeaders(payload() As Byte) As Integer
        Return CInt(BitConverter.ToUInt32(payload, 0))
    End Function

    Private Function BatchReply(payload() As Byte) As Byte()
        Dim start As Integer = SkipAllHeaders(payload)
        Dim sql As String = Encoding.Unicode.GetString(payload, start, payload.Length - start)
        ' Statements after a failed one are not run here, while SQL Server, with XACT_ABORT off,
        ' goes on after a statement-level error such as a duplicate key.
        Return Results(store.Execute(sql, New List(Of Parameter)), False)
    End Function

    Private Function RpcReply(payload() As Byte) As Byte()
        Dim reader As New TokenReader(payload, SkipAllHeaders(payload))
        Dim nameLength As Integer = reader.UShort2()
        Dim procedure As String
        If nameLength = &HFFFF Then
            procedure = If(reader.UShort2() = 10, "sp_executesql", "?")
        Else
            procedure = reader.Unicode(nameLength)
        End If
        reader.UShort2()
        Dim values As New List(Of Parameter)
        While reader.Position < payload.Length
            Dim name As String = reader.Unicode(reader.Byte1())
            ' The status byte is skipped, so OUTPUT parameters never come back, while SQL Server
            ' returns them in RETURNVALUE tokens.
            reader.Byte1()
            values.Add(New Parameter With {.Name = name, .Value = reader.TypedValue()})
        End While
        ' Only sp_executesql runs here; SQL Server runs any stored procedure the call names.
        If procedure <> "sp_executesql" OrElse values.Count = 0 Then
            Return Results({New StatementResult With {.ErrorMessage = "Could not find stored procedure '" & procedure & "'."}}.ToList(), True)
        End If
        Return Results(store.Execute(CStr(values(0).Value), values.Skip(2).ToList()), True)
    End Function

    ''' <summary>
    ''' A transaction manager request: begin (5), commit (7) or rollback (8) a local transaction.
    ''' The ENVCHANGE that answers it gives the client the transaction's descriptor, or ends it.
    ''' </summary>
    Private Function TransactionReply(payload() As Byte) As Byte()
        Dim request As UShort = BitConverter.ToUInt16(payload, SkipAllHeaders(payload))
        Dim reply As New TokenWriter
        ' Only one transaction per connection, and it holds the database's lock, so other
        ' connections wait until it ends; SQL Server lets other connections work beside it, counts
        ' a nested begin instead of refusing it, and supports the save request (9) that falls to
        ' the error here.
        If request = 5 AndAlso transaction = 0 Then
            store.BeginTransaction()
            transaction = Threading.Interlocked.Increment(lastTransaction)
            reply.EnvChangeBytes(8, BitConverter.GetBytes(transaction))
        ElseIf (request = 7 OrElse request = 8) AndAlso transaction <> 0 Then
            store.EndTransaction(request = 7)
            reply.Byte1(&HE3)
            reply.UShort2(11)
            reply.Byte1(CByte(If(request = 7, 9, 10)))
            reply.Byte1(0)
            reply.Byte1(8)
            reply.Bytes(BitConverter.GetBytes(transaction))
            transaction = 0
        Else
            reply.ErrorToken("The transaction request " & request & " is not supported here.")
            reply.Bytes(Done(&HFD, DoneError, 0, 0))
            Return reply.ToArray()
        End If
        reply.Bytes(Done(&HFD, 0, 0, 0))
        Return reply.ToArray()
    End Function

    ' ---- replies ----

    Private Shared Function Done(token As Byte, status As UShort, command As UShort, count As Long) As Byte()
        Dim w As New TokenWriter
        w.Byte1(token)
        w.UShort2(status)
        w.UShort2(command)
        w.Bytes(BitConverter.GetBytes(count))
        Return w.ToArray()
    End Function

    ''' <summary>
    ''' The tokens for the statements' results: a result set for a SELECT, a row count for the
    ''' others, an ERROR for the one that failed. In an RPC each statement ends in DONEINPROC and
    ''' the call in RETURNSTATUS and DONEPROC.
    ''' </summary>
    Private Function Results(statements As List(Of StatementResult), rpc As Boolean) As Byte()
        Dim w As New TokenWriter
        Dim failed As Boolean = False
        If statements.Count = 0 AndAlso Not rpc Then Return Done(&HFD, 0, 0, 0)
        For index As Integer = 0 To statements.Count - 1
            Dim result As StatementResult = statements(index)
            Dim last As Boolean = index = statements.Count - 1 AndAlso Not rpc
            Dim doneToken As Byte = If(rpc, CByte(&HFF), CByte(&HFD))
            If result.ErrorMessage IsNot Nothing Then
                w.ErrorToken(result.ErrorMessage)
                w.Bytes(Done(doneToken, If(last, DoneError, DoneError Or DoneMore), 0, 0))
                failed = True
                Continue For
            End If
            If result.Columns IsNot Nothing Then WriteResultSet(w, result)
            w.Bytes(Done(doneToken, If(last, DoneCount, DoneCount Or DoneMore), result.Command, result.RowCount))
        Next
        If rpc Then
            w.Byte1(&H79)
            w.Bytes(BitConverter.GetBytes(If(failed, -6, 0)))
            w.Bytes(Done(&HFE, If(failed, DoneError, CUShort(0)), 0, 0))
        End If
        Return w.ToArray()
    End Function

    Private Enum ColumnType
        Int
        BigInt
        Float
        DateTime
        NVarChar
        VarBinary
    End Enum

    ''' <summary>The wire type of a column: its declared type where the values fit it, else what the values are.</summary>
    Private Shared Function ChooseType(declared As String, rows As List(Of Object()), column As Integer) As ColumnType
        Dim values As List(Of Object) = rows.Select(Function(r) r(column)).Where(Function(v) v IsNot Nothing AndAlso Not TypeOf v Is DBNull).ToList()
        Dim numbers As Boolean = values.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Double)
        Dim integers As Boolean = values.All(Function(v) TypeOf v Is Long)
        Dim dates As Boolean = values.All(Function(v) TryParseDate(v, New DateTime()))
        Dim inferred As Boolean = declared Is Nothing OrElse {"INTEGER", "REAL", "TEXT", "BLOB"}.Contains(declared)
        If Not inferred Then
            Select Case declared.ToLowerInvariant()
                Case "int", "integer", "smallint", "tinyint", "bit"
                    ' smallint, tinyint and bit columns go out as int here, so the client reads
                    ' Int32 where SQL Server's types give it Int16, Byte or Boolean.
                    If integers AndAlso values.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue) Then Return ColumnType.Int
                Case "bigint"
                    If integers Then Return ColumnType.BigInt
                Case "float", "real", "money", "decimal", "numeric"
                    ' money, decimal and numeric go out as float, so the client reads a Double,
                    ' while SQL Server sends them so that it reads a Decimal.
                    If numbers Then Return ColumnType.Float
                Case "datetime", "smalldatetime", "date", "datetime2"
                    ' date, smalldatetime and datetime2 go out as datetime, in its steps of 1/300
                    ' second, while SQL Server sends each as its own type.
                    If dates Then Return ColumnType.DateTime
                Case "varbinary", "binary", "image"
                    If values.All(Function(v) TypeOf v Is Byte()) Then Return ColumnType.VarBinary
                Case Else
                    Return ColumnType.NVarChar
            End Select
        End If
        ' Without a declared type the wire type follows the values, so an expression column with
        ' no rows or only nulls goes out as nvarchar here, while SQL Server describes the
        ' expression's own type.
        If values.Count = 0 Then Return ColumnType.NVarChar
        If integers Then Return If(values.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue), ColumnType.Int, ColumnType.BigInt)
        If numbers Then Return ColumnType.Float
        If values.All(Function(v) IsStoredDate(v)) Then Return ColumnType.DateTime
        If values.All(Function(v) TypeOf v Is Byte()) Then Return ColumnType.VarBinary
        Return ColumnType.NVarChar
    End Function

    Private Shared Sub WriteResultSet(w As TokenWriter, result As StatementResult)
        Dim types As New List(Of ColumnType)
        Dim wide As New List(Of Boolean)
        w.Byte1(&H81)
        w.UShort2(CUShort(result.Columns.Count))
        For i As Integer = 0 To result.Columns.Count - 1
            Dim type As ColumnType = ChooseType(result.DeclaredTypes(i), result.Rows, i)
            Dim column As Integer = i
            Dim isWide As Boolean = result.Rows.Any(Function(r) TypeOf r(column) Is Byte() AndAlso CType(r(column), Byte()).Length > 8000 OrElse
                                                              (Not TypeOf r(column) Is Byte() AndAlso Not TypeOf r(column) Is DBNull AndAlso Convert.ToString(r(column), CultureInfo.InvariantCulture).Length > 4000))
            types.Add(type)
            wide.Add(isWide)
            w.Bytes({0, 0, 0, 0})
            ' Flags 9 set the nullable bit on every column, while SQL Server clears it for NOT
            ' NULL columns.
            w.UShort2(&H9)
            Select Case type
                Case ColumnType.Int : w.Bytes({&H26, 4})
                Case ColumnType.BigInt : w.Bytes({&H26, 8})
                Case ColumnType.Float : w.Bytes({&H6D, 8})
                Case ColumnType.DateTime : w.Bytes({&H6F, 8})
                Case ColumnType.VarBinary
                    w.Byte1(&HA5)
                    w.UShort2(If(isWide, &HFFFFUS, 8000US))
                Case Else
                    w.Byte1(&HE7)
                    w.UShort2(If(isWide, &HFFFFUS, 8000US))
                    w.Bytes(Collation)
            End Select
            w.BVarChar(result.Columns(i))
        Next
        For Each row() As Object In result.Rows
            w.Byte1(&HD1)
            For i As Integer = 0 To row.Length - 1
                WriteValue(w, types(i), wide(i), row(i))
            Next
        Next
    End Sub

    Private Shared Sub WriteValue(w As TokenWriter, type As ColumnType, wide As Boolean, value As Object)
        Dim isNull As Boolean = value Is Nothing OrElse TypeOf value Is DBNull
        Select Case type
            Case ColumnType.Int, ColumnType.BigInt, ColumnType.Float, ColumnType.DateTime
                If isNull Then
                    w.Byte1(0)
                ElseIf type = ColumnType.Int Then
                    w.Byte1(4) : w.Bytes(BitConverter.GetBytes(CInt(CLng(value))))
                ElseIf type = ColumnType.BigInt Then
                    w.Byte1(8) : w.Bytes(BitConverter.GetBytes(CLng(value)))
                ElseIf type = ColumnType.Float Then
                    w.Byte1(8) : w.Bytes(BitConverter.GetBytes(Convert.ToDouble(value, CultureInfo.InvariantCulture)))
                Else
                    Dim moment As DateTime
                    TryParseDate(value, moment)
                    Dim days As Integer = CInt((moment.Date - BaseDate).TotalDays)
                    Dim ticks As Long = CLng(Math.Round(moment.TimeOfDay.TotalMilliseconds * 0.3))
                    If ticks >= 25920000 Then
                        days += 1
                        ticks = 0
                    End If
                    w.Byte1(8) : w.Bytes(BitConverter.GetBytes(days)) : w.Bytes(BitConverter.GetBytes(CUInt(ticks)))
                End If
            Case Else
                Dim data() As Byte = Nothing
                If Not isNull Then
                    data = If(type = ColumnType.VarBinary, CType(value, Byte()), Encoding.Unicode.GetBytes(Convert.ToString(value, CultureInfo.InvariantCulture)))
                End If
                If wide Then
                    ' PLP: total length, one chunk, terminator.
                    If isNull Then
                        w.Bytes(BitConverter.GetBytes(ULong.MaxValue))
                    Else
                        w.Bytes(BitConverter.GetBytes(CULng(data.Length)))
                        If data.Length > 0 Then w.Bytes(BitConverter.GetBytes(data.Length)) : w.Bytes(data)
                        w.Bytes(BitConverter.GetBytes(0))
                    End If
                ElseIf isNull Then
                    w.UShort2(&HFFFFUS)
                Else
                    w.UShort2(CUShort(data.Length))
                    w.Bytes(data)
                End If
        End Select
    End Sub
End Class

''' <summary>Builds a token stream in TDS's byte order.</summary>
Public Class TokenWriter
    Private ReadOnly buffer As New MemoryStream

    Public ReadOnly Property Length As Integer
        Get
            Return CInt(buffer.Length)
        End Get
    End Property

    Public Function ToArray() As Byte()
        Return buffer.ToArray()
    End Function

    Public Sub Byte1(value As Byte)
        buffer.WriteByte(value)
    End Sub

    Public Sub UShort2(value As UShort)
        Bytes(BitConverter.GetBytes(value))
    End Sub

    Public Sub Bytes(data() As Byte)
        buffer.Write(data, 0, data.Length)
    End Sub

    Public Sub BVarChar(text As String)
        Byte1(CByte(text.Length))
        Bytes(Encoding.Unicode.GetBytes(text))
    End Sub

    Public Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        Byte1(&HE3)
        UShort2(CUShort(3 + 2 * (newValue.Length + oldValue.Length)))
        Byte1(type)
        BVarChar(newValue)
        BVarChar(oldValue)
    End Sub

    Public Sub EnvChangeBytes(type As Byte, newValue() As Byte)
        Byte1(&HE3)
        UShort2(CUShort(3 + newValue.Length))
        Byte1(type)
        Byte1(CByte(newValue.Length))
        Bytes(newValue)
        Byte1(0)
    End Sub

    ''' <summary>An ERROR token of class 16, the level of a statement that failed.</summary>
    Public Sub ErrorToken(message As String)
        If message.Length > 2000 Then message = message.Substring(0, 2000)
        Dim server As String = "stand-in"
        Byte1(&HAA)
        UShort2(CUShort(4 + 1 + 1 + 2 + 2 * message.Length + 1 + 2 * server.Length + 1 + 4))
        ' Every error carries number 50000 here, so code that checks SqlException.Number for SQL
        ' Server's own numbers, such as 2627 for a duplicate key, never matches.
        Bytes(BitConverter.GetBytes(50000))
        Byte1(1)
        Byte1(16)
        UShort2(CUShort(message.Length))
        Bytes(Encoding.Unicode.GetBytes(message))
        BVarChar(server)
        BVarChar("")
        Bytes(BitConverter.GetBytes(1))
    End Sub
End Class

''' <summary>Reads RPC parameters: their TYPE_INFO and value, as MS-TDS lays them out.</summary>
Public Class TokenReader
    Private ReadOnly data() As Byte
    Public Position As Integer

    Public Sub New(data() As Byte, position As Integer)
        Me.data = data
        Me.Position = position
    End Sub

    Public Function Byte1() As Byte
        Position += 1
        Return data(Position - 1)
    End Function

    Public Function UShort2() As Integer
        Position += 2
        Return BitConverter.ToUInt16(data, Position - 2)
    End Function

    Public Function Take(count As Integer) As Byte()
        Dim result(count - 1) As Byte
        Array.Copy(data, Position, result, 0, count)
        Position += count
        Return result
    End Function

    Public Function Unicode(chars As Integer) As String
        Return Encoding.Unicode.GetString(Take(chars * 2))
    End Function

    ''' <summary>Value of a PLP type: chunks up to a zero-length one.</summary>
    Private Function Plp() As Byte()
        Dim total As ULong = BitConverter.ToUInt64(Take(8), 0)
        If total = ULong.MaxValue Then Return Nothing
        Dim result As New MemoryStream
        Do
            Dim chunk As Integer = BitConverter.ToInt32(Take(4), 0)
            If chunk = 0 Then Exit Do
            result.Write(Take(chunk), 0, chunk)
        Loop
        Return result.ToArray()
    End Function

    Public Function TypedValue() As Object
        Dim type As Byte = Byte1()
        Select Case type
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 ' INTN, BITN, FLTN, MONEYN, DATETIMN, GUID
                Byte1()
                Dim length As Integer = Byte1()
                If length = 0 Then Return Nothing
                Dim bytes() As Byte = Take(length)
                Select Case type
                    Case &H26
                        Select Case length
                            Case 1 : Return CLng(bytes(0))
                            Case 2 : Return CLng(BitConverter.ToInt16(bytes, 0))
                            Case 4 : Return CLng(BitConverter.ToInt32(bytes, 0))
                            Case Else : Return BitConverter.ToInt64(bytes, 0)
                        End Select
                    Case &H68 : Return CLng(bytes(0))
                    Case &H6D : Return If(length = 4, CDbl(BitConverter.ToSingle(bytes, 0)), BitConverter.ToDouble(bytes, 0))
                    Case &H6E
                        If length = 4 Then Return BitConverter.ToInt32(bytes, 0) / 10000.0
                        Return ((CLng(BitConverter.ToInt32(bytes, 0)) << 32) Or BitConverter.ToUInt32(bytes, 4)) / 10000.0
                    Case &H6F
                        If length = 4 Then Return FormatDate(New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(bytes, 0)).AddMinutes(BitConverter.ToUInt16(bytes, 2)))
                        Return FormatDate(New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(bytes, 0)).AddMilliseconds(BitConverter.ToUInt32(bytes, 4) / 0.3))
                    Case Else : Return New Guid(bytes).ToString()
                End Select
            Case &H6A, &H6C ' DECIMALN, NUMERICN
                Byte1()
                Byte1()
                Dim scale As Integer = Byte1()
                Dim length As Integer = Byte1()
                If length = 0 Then Return Nothing
                Dim sign As Byte = Byte1()
                Dim magnitude As New BigInteger(Take(length - 1).Concat({CByte(0)}).ToArray())
                ' Decimal and numeric parameters become Double here, with about 15 significant
                ' digits, while SQL Server keeps them exact.
                Dim value As Double = CDbl(magnitude) / Math.Pow(10, scale)
                Return If(sign = 0, -value, value)
            Case &H28 ' DATEN
                Dim length As Integer = Byte1()
                If length = 0 Then Return Nothing
                Dim b() As Byte = Take(3)
                Return FormatDate(New DateTime(1, 1, 1).AddDays(b(0) Or (b(1) << 8) Or (b(2) << 16)))
            Case &H2A ' DATETIME2N
                Dim scale As Integer = Byte1()
                Dim length As Integer = Byte1()
                If length = 0 Then Return Nothing
                Dim b() As Byte = Take(length)
                Dim time As Long = 0
                For k As Integer = length - 4 To 0 Step -1
                    time = (time << 8) Or b(k)
                Next
                Dim days As Integer = b(length - 3) Or (b(length - 2) << 8) Or (b(length - 1) << 16)
                Return FormatDate(New DateTime(1, 1, 1).AddDays(days).AddTicks(time * CLng(Math.Pow(10, 7 - scale))))
            Case &HE7, &HA7, &HEF, &HAF, &HA5, &HAD ' NVARCHAR, VARCHAR, NCHAR, CHAR, VARBINARY, BINARY
                Dim maxLength As Integer = UShort2()
                Dim isText As Boolean = type <> &HA5 AndAlso type <> &HAD
                If isText Then Take(5)
                Dim bytes() As Byte
                If maxLength = &HFFFF Then
                    bytes = Plp()
                Else
                    Dim length As Integer = UShort2()
                    bytes = If(length = &HFFFF, Nothing, Take(length))
                End If
                If bytes Is Nothing Then Return Nothing
                If Not isText Then Return bytes
                ' Varchar and char bytes are read as Latin-1 here, while SQL Server reads them in
                ' the collation's code page, 1252 for this one, which differs from Latin-1 in
                ' bytes 0x80 to 0x9F.
                Dim text As String = If(type = &HE7 OrElse type = &HEF, Encoding.Unicode.GetString(bytes), Encoding.Latin1.GetString(bytes))
                Return TSqlTranslator.NormalizeDateText(text)
            Case &H63, &H23, &H22 ' NTEXT, TEXT, IMAGE
                Take(4)
                If type <> &H22 Then Take(5)
                Dim length As Integer = BitConverter.ToInt32(Take(4), 0)
                If length < 0 Then Return Nothing
                Dim bytes() As Byte = Take(length)
                If type = &H22 Then Return bytes
                Return If(type = &H63, Encoding.Unicode.GetString(bytes), Encoding.Latin1.GetString(bytes))
            Case Else
                ' Other types, among them time and datetimeoffset, throw here, while SQL Server
                ' accepts parameters of those types.
                Throw New NotSupportedException("parameter type 0x" & type.ToString("X2"))
        End Select
    End Function
End Class
