' Stands in for Microsoft SQL Server: listens on 127.0.0.1 and speaks TDS 7.4 as System.Data.SqlClient does
' (PRELOGIN, LOGIN7, SQL batch, RPC sp_executesql, attention), handing the SQL to Engine (SQLite).
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Namespace SqlServerStandIn

    Public Class TdsServer
        Private Listener As TcpListener
        Private Eng As Engine
        Private ReadOnly Clients As New List(Of TcpClient)
        Private Running As Boolean

        ''' Opens (or on first start creates) the databases in dataDir and listens; returns once listening.
        Public Shared Function Start(port As Integer, dataDir As String, dbFolder As String) As TdsServer
            Dim s As New TdsServer
            s.Eng = New Engine(dataDir, dbFolder)
            ' Binds only to the loopback address, whereas SQL Server can accept connections from
            ' other hosts.
            s.Listener = New TcpListener(IPAddress.Loopback, port)
            s.Listener.Start()
            s.Running = True
            Dim th As New Thread(AddressOf s.AcceptLoop) With {.IsBackground = True}
            th.Start()
            Return s
        End Function

        Public Sub [Stop]()
            Running = False
            Listener.Stop()
            SyncLock Clients
                For Each c In Clients : c.Close() : Next
            End SyncLock
            ' This one lock also wraps every batch in Respond, so all sessions run their SQL
            ' strictly one at a time, unlike SQL Server, which executes sessions concurrently.
            SyncLock Eng
                Eng.Close()
            End SyncLock
        End Sub

        Private Sub AcceptLoop()
            While Running
                Dim c As TcpClient
                Try
                    c = Listener.AcceptTcpClient()
                Catch
                    Exit While
                End Try
                SyncLock Clients : Clients.Add(c) : End SyncLock
                Dim th As New Thread(Sub() Serve(c)) With {.IsBackground = True}
                th.Start()
            End While
        End Sub

        Private Sub Serve(c As TcpClient)
            Try
                Dim s As New Session With {.Net = c.GetStream(), .Eng = Eng}
                s.Run()
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is ObjectDisposedException OrElse TypeOf ex Is SocketException
            Finally
                c.Close()
                SyncLock Clients : Clients.Remove(c) : End SyncLock
            End Try
        End Sub
    End Class

    Friend Class Session
        Public Net As NetworkStream, Eng As Engine
        Private PacketSize As Integer = 4096, Db As String = "clinic"
        Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34} ' SQL_Latin1_General_CP1_CI_AS

        Public Sub Run()
            Do
                Dim type As Byte
                Dim data = ReadMessage(type)
                If data Is Nothing Then Exit Do
                Select Case type
                    Case &H12 : Send(Prelogin())
                    Case &H10 : Login(data)
                    Case 1
                        Dim h = BitConverter.ToInt32(data, 0)
                        Respond(Encoding.Unicode.GetString(data, h, data.Length - h), New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase), False)
                    Case 3 : Rpc(data)
                    ' Answers an attention with a DONE carrying the attention bit but cancels
                    ' nothing, because the previous request was already answered before this
                    ' message was read; SQL Server stops the request that is running.
                    Case 6
                        Dim w As New TdsWriter
                        w.Done(&HFD, &H20, 0, 0)
                        Send(w.ToArray)
                End Select
            Loop
        End Sub

        Private Sub ReadExact(buf As Byte(), n As Integer)
            Dim got = 0
            While got < n
                Dim r = Net.Read(buf, got, n - got)
                If r <= 0 Then Throw New IOException("closed")
                got += r
            End While
        End Sub

        ''' One message: packets up to the one marked end-of-message.
        Private Function ReadMessage(ByRef type As Byte) As Byte()
            Dim ms As New MemoryStream, head(7) As Byte
            Do
                Try
                    ReadExact(head, 8)
                Catch ex As IOException
                    Return Nothing
                End Try
                type = head(0)
                Dim len = head(2) * 256 + head(3) - 8, body(len - 1) As Byte
                If len > 0 Then ReadExact(body, len)
                ms.Write(body, 0, len)
                If (head(1) And 1) = 1 Then Return ms.ToArray
            Loop
        End Function

        Private Sub Send(data As Byte())
            Dim max = PacketSize - 8, p = 0, id As Byte = 1
            Do
                Dim n = Math.Min(max, data.Length - p), last = p + n >= data.Length
                ' The two SPID bytes of the header are always zero, whereas SQL Server puts the
                ' session's own SPID there.
                Dim head As Byte() = {4, If(last, 1, 0), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, 0, id, 0}
                Net.Write(head, 0, 8)
                Net.Write(data, p, n)
                p += n : id = CByte((id + 1) And &HFF)
                If last Then Exit Do
            Loop
        End Sub

        Private Function Prelogin() As Byte()
            ' options: version, encryption (2 = not supported), instance, thread id, MARS
            Dim opts = {New Byte() {11, 0, 12, 0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0, 0, 0, 0}, New Byte() {0}}
            Dim ms As New MemoryStream, off = opts.Length * 5 + 1
            For k = 0 To opts.Length - 1
                ms.Write({CByte(k), CByte(off >> 8), CByte(off And &HFF), 0, CByte(opts(k).Length)}, 0, 5)
                off += opts(k).Length
            Next
            ms.WriteByte(&HFF)
            For Each o In opts : ms.Write(o, 0, o.Length) : Next
            Return ms.ToArray
        End Function

        Private Sub Login(d As Byte())
            ' Only the packet size and database name are read from LOGIN7: user name and password
            ' are ignored and every login succeeds, unlike SQL Server, which authenticates the
            ' login and rejects bad credentials.
            Dim size = BitConverter.ToInt32(d, 8)
            Dim dbOff = BitConverter.ToUInt16(d, 68), dbLen = BitConverter.ToUInt16(d, 70)
            If dbLen > 0 Then Db = Encoding.Unicode.GetString(d, dbOff, dbLen * 2)
            Dim w As New TdsWriter
            w.EnvChange(1, Db, "master")
            w.Token(&HE3, Sub(b)
                              b.Write(CByte(7)) : b.Write(CByte(5)) : b.Write(Collation) : b.Write(CByte(0))
                          End Sub)
            w.Token(&HAD, Sub(b)
                              b.Write(CByte(1)) : b.Write(New Byte() {&H74, 0, 0, 4})
                              TdsWriter.BVarChar(b, "Microsoft SQL Server")
                              b.Write(New Byte() {11, 0, 12, 0})
                          End Sub)
            Dim newSize = If(size >= 512 AndAlso size <= 32767, size, 4096)
            w.EnvChange(4, newSize.ToString, PacketSize.ToString)
            w.Done(&HFD, 0, 0, 0)
            Send(w.ToArray)
            PacketSize = newSize
        End Sub

        Private Sub Rpc(d As Byte())
            Dim p = BitConverter.ToInt32(d, 0)
            Dim nameLen = BitConverter.ToUInt16(d, p), proc As String
            p += 2
            If nameLen = &HFFFF Then
                proc = If(BitConverter.ToUInt16(d, p) = 10, "sp_executesql", "#" & BitConverter.ToUInt16(d, p))
                p += 2
            Else
                proc = Encoding.Unicode.GetString(d, p, nameLen * 2)
                p += nameLen * 2
            End If
            p += 2 ' option flags
            Dim vars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase), sql As String = Nothing, idx = 0
            While p < d.Length
                Dim nl = d(p), name = Encoding.Unicode.GetString(d, p + 1, nl * 2)
                p += 1 + nl * 2 + 1 ' name, status
                Dim v = ReadValue(d, p)
                ' The second parameter, the declaration list, is skipped and values are taken by
                ' name alone, so nothing is checked against the declared types as sp_executesql
                ' does in SQL Server.
                If idx = 0 Then
                    sql = CStr(v)
                ElseIf idx > 1 Then
                    vars(name.ToLowerInvariant) = v
                End If
                idx += 1
            End While
            ' Only sp_executesql can be called, by name or by procedure ID 10; any other procedure
            ' is answered as not found, whereas SQL Server runs any stored procedure that exists.
            If Not proc.ToLowerInvariant.EndsWith("sp_executesql") Then
                Dim w As New TdsWriter
                w.ErrorToken("Could not find stored procedure '" & proc & "'.")
                w.Done(&HFD, 2, 0, 0)
                Send(w.ToArray)
                Return
            End If
            Respond(sql, vars, True)
        End Sub

        Private Shared Function ReadPlp(d As Byte(), ByRef p As Integer) As Byte()
            Dim total = BitConverter.ToUInt64(d, p)
            p += 8
            If total = UInt64.MaxValue Then Return Nothing
            Dim ms As New MemoryStream
            Do
                Dim n = BitConverter.ToInt32(d, p)
                p += 4
                If n = 0 Then Exit Do
                ms.Write(d, p, n) : p += n
            Loop
            Return ms.ToArray
        End Function

        ''' A parameter's TYPE_INFO and value as SqlClient writes them.
        Private Shared Function ReadValue(d As Byte(), ByRef p As Integer) As Object
            Dim t = d(p)
            p += 1
            Select Case t
                Case &H26, &H68, &H6D, &H6F, &H6E, &H24 ' intn bitn fltn datetimn moneyn guid
                    p += 1
                    Dim l = d(p)
                    p += 1
                    If l = 0 Then Return DBNull.Value
                    Dim v As Object
                    Select Case t
                        Case &H26 : v = If(l = 1, CLng(d(p)), If(l = 2, CLng(BitConverter.ToInt16(d, p)), If(l = 4, CLng(BitConverter.ToInt32(d, p)), BitConverter.ToInt64(d, p))))
                        Case &H68 : v = d(p) <> 0
                        Case &H6D : v = If(l = 4, CDbl(BitConverter.ToSingle(d, p)), BitConverter.ToDouble(d, p))
                        Case &H6F
                            If l = 4 Then
                                v = New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(d, p)).AddMinutes(BitConverter.ToUInt16(d, p + 2))
                            Else
                                v = New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(d, p)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(d, p + 4) * 10 / 3.0))
                            End If
                        Case &H6E : v = If(l = 4, BitConverter.ToInt32(d, p) / 10000D, CDec((CLng(BitConverter.ToInt32(d, p)) << 32) Or BitConverter.ToUInt32(d, p + 4)) / 10000D)
                        Case Else
                            Dim g(15) As Byte
                            Array.Copy(d, p, g, 0, 16)
                            v = New Guid(g).ToString
                    End Select
                    p += l
                    Return v
                Case &H6A, &H6C ' decimal, numeric
                    Dim scale = d(p + 2)
                    p += 3
                    Dim l = d(p)
                    p += 1
                    If l = 0 Then Return DBNull.Value
                    Dim m As Decimal = 0
                    For k = l - 1 To 1 Step -1 : m = m * 256 + d(p + k) : Next
                    For k = 1 To scale : m /= 10 : Next
                    Dim neg = d(p) = 0
                    p += l
                    Return If(neg, -m, m)
                Case &H28, &H2A ' date, datetime2
                    Dim scale = If(t = &H2A, d(p), 0)
                    If t = &H2A Then p += 1
                    Dim l = d(p)
                    p += 1
                    If l = 0 Then Return DBNull.Value
                    Dim ticks As Long = 0
                    For k = l - 4 To 0 Step -1 : ticks = ticks * 256 + d(p + k) : Next
                    For k = scale To 6 : ticks *= 10 : Next
                    Dim days = d(p + l - 3) Or (CInt(d(p + l - 2)) << 8) Or (CInt(d(p + l - 1)) << 16)
                    p += l
                    Return New DateTime(1, 1, 1).AddDays(days).AddTicks(If(t = &H2A, ticks, 0))
                Case &HE7, &HA7, &HEF, &HAF, &HA5, &HAD ' (n)(var)char, (var)binary
                    Dim max = BitConverter.ToUInt16(d, p)
                    p += 2
                    Dim isBin = t = &HA5 OrElse t = &HAD
                    If Not isBin Then p += 5
                    Dim b As Byte()
                    If max = &HFFFF Then
                        b = ReadPlp(d, p)
                    Else
                        Dim l = BitConverter.ToUInt16(d, p)
                        p += 2
                        If l = &HFFFF Then
                            b = Nothing
                        Else
                            b = New Byte(l - 1) {}
                            Array.Copy(d, p, b, 0, l) : p += l
                        End If
                    End If
                    If b Is Nothing Then Return DBNull.Value
                    If isBin Then Return b
                    Return If(t = &HE7 OrElse t = &HEF, Encoding.Unicode.GetString(b), Encoding.GetEncoding(1252).GetString(b))
                Case &H63, &H23, &H22 ' ntext, text, image
                    p += 4
                    If t <> &H22 Then p += 5
                    Dim l = BitConverter.ToInt32(d, p)
                    p += 4
                    If l < 0 Then Return DBNull.Value
                    Dim v As Object
                    If t = &H63 Then
                        v = Encoding.Unicode.GetString(d, p, l)
                    ElseIf t = &H23 Then
                        v = Encoding.GetEncoding(1252).GetString(d, p, l)
                    Else
                        Dim b(l - 1) As Byte
                        Array.Copy(d, p, b, 0, l)
                        v = b
                    End If
                    p += l
                    Return v
            End Select
            Throw New NotSupportedException("parameter type 0x" & t.ToString("X2"))
        End Function

        ''' Runs the SQL and answers with each statement's results, then an error if one stopped it.
        Private Sub Respond(sql As String, vars As Dictionary(Of String, Object), rpc As Boolean)
            Dim results As New List(Of Result), err As String = Nothing
            SyncLock Eng
                Try
                    Eng.Execute(sql, vars, results)
                Catch ex As Exception
                    ' The error text is SQLite's message with only its leading prefix removed, so
                    ' wording and meaning differ from the messages SQL Server would send.
                    err = Text.RegularExpressions.Regex.Replace(ex.Message, "^SQLite error\s*", "")
                End Try
            End SyncLock
            Dim w As New TdsWriter
            For Each r In results
                If r.Cols IsNot Nothing Then
                    w.ColMetadata(r.Cols)
                    For Each row In r.Rows : w.Row(r.Cols, row) : Next
                End If
                w.Done(If(rpc, &HFF, &HFD), If(r.Count >= 0, &H11, 1), If(r.Cols IsNot Nothing, &HC1, 0), Math.Max(r.Count, 0))
            Next
            If err IsNot Nothing Then w.ErrorToken(err)
            If rpc Then
                w.Token(&H79, Nothing, 0)
                w.Done(&HFE, If(err Is Nothing, 0, 2), &HE0, 0)
            Else
                w.Done(&HFD, If(err Is Nothing, 0, 2), 0, 0)
            End If
            Send(w.ToArray)
        End Sub
    End Class

    Friend Class TdsWriter
        Private ReadOnly Ms As New MemoryStream
        Private ReadOnly B As New BinaryWriter(Ms)

        Public Function ToArray() As Byte()
            B.Flush()
            Return Ms.ToArray
        End Function

        Public Shared Sub BVarChar(b As BinaryWriter, s As String)
            b.Write(CByte(s.Length)) : b.Write(Encoding.Unicode.GetBytes(s))
        End Sub

        ''' A token with a 2-byte length before its body; with no body writer, a RETURNSTATUS-style int.
        Public Sub Token(id As Byte, body As Action(Of BinaryWriter), Optional value As Integer = 0)
            B.Write(id)
            If body Is Nothing Then
                B.Write(value)
                Return
            End If
            Dim ms As New MemoryStream, bw As New BinaryWriter(ms)
            body(bw) : bw.Flush()
            B.Write(CUShort(ms.Length)) : B.Write(ms.ToArray)
        End Sub

        Public Sub EnvChange(type As Byte, newValue As String, oldValue As String)
            Token(&HE3, Sub(b)
                            b.Write(type) : BVarChar(b, newValue) : BVarChar(b, oldValue)
                        End Sub)
        End Sub

        Public Sub Done(id As Byte, status As Integer, cmd As Integer, count As Long)
            B.Write(id) : B.Write(CUShort(status)) : B.Write(CUShort(cmd)) : B.Write(count)
        End Sub

        Public Sub ErrorToken(msg As String)
            Token(&HAA, Sub(b)
                            b.Write(50000) : b.Write(CByte(1)) : b.Write(CByte(16))
                            b.Write(CUShort(msg.Length)) : b.Write(Encoding.Unicode.GetBytes(msg))
                            BVarChar(b, "SqlServer") : BVarChar(b, "") : b.Write(1)
                        End Sub)
        End Sub

        Public Sub ColMetadata(cols As List(Of ColInfo))
            B.Write(CByte(&H81)) : B.Write(CUShort(cols.Count))
            For Each c In cols
                ' Every column is described as nullable with user type 0, whatever the underlying
                ' column allows, whereas SQL Server reports each column's real nullability.
                B.Write(0) : B.Write(CUShort(1)) ' user type, flags: nullable
                Select Case c.Kind
                    Case "I1", "I2", "I4", "I8" : B.Write(CByte(&H26)) : B.Write(CByte(Size(c.Kind)))
                    Case "BIT" : B.Write(CByte(&H68)) : B.Write(CByte(1))
                    Case "F8" : B.Write(CByte(&H6D)) : B.Write(CByte(8))
                    Case "DT" : B.Write(CByte(&H6F)) : B.Write(CByte(8))
                    Case "DEC" : B.Write(CByte(&H6A)) : B.Write(CByte(17)) : B.Write(CByte(c.Prec)) : B.Write(CByte(c.Scale))
                    Case "BIN" : B.Write(CByte(&HA5)) : B.Write(CUShort(&HFFFF))
                    ' Any kind not listed above is described as nvarchar(max) with a fixed
                    ' collation, and binary data as varbinary(max), so clients see max-length
                    ' types where SQL Server would report the declared length.
                    Case Else : B.Write(CByte(&HE7)) : B.Write(CUShort(&HFFFF)) : B.Write(New Byte() {&H9, &H4, &HD0, &H0, &H34})
                End Select
                BVarChar(B, c.Name)
            Next
        End Sub

        Private Shared Function Size(kind As String) As Integer
            Return If(kind = "I1", 1, If(kind = "I2", 2, If(kind = "I4", 4, 8)))
        End Function

        Private Sub Plp(data As Byte())
            If data Is Nothing Then
                B.Write(UInt64.MaxValue)
                Return
            End If
            B.Write(CULng(data.Length))
            If data.Length > 0 Then B.Write(data.Length) : B.Write(data)
            B.Write(0)
        End Sub

        Public Sub Row(cols As List(Of ColInfo), row As Object())
            B.Write(CByte(&HD1))
            For i = 0 To cols.Count - 1
                Dim c = cols(i), v = row(i)
                If v IsNot Nothing AndAlso IsDBNull(v) Then v = Nothing
                Try
                    Select Case c.Kind
                        Case "I1", "I2", "I4", "I8", "BIT", "F8", "DT", "DEC"
                            Dim bytes = Fixed(c, v)
                            If bytes Is Nothing Then
                                B.Write(CByte(0))
                            Else
                                B.Write(CByte(bytes.Length)) : B.Write(bytes)
                            End If
                        Case "BIN" : Plp(If(v Is Nothing, Nothing, If(TypeOf v Is Byte(), CType(v, Byte()), Encoding.UTF8.GetBytes(CStr(v)))))
                        Case Else
                            If TypeOf v Is DateTime Then v = CDate(v).ToString(Engine.DateFmt, CultureInfo.InvariantCulture)
                            Plp(If(v Is Nothing, Nothing, Encoding.Unicode.GetBytes(Convert.ToString(v, CultureInfo.InvariantCulture))))
                    End Select
                Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                    B.Write(CByte(0))
                End Try
            Next
        End Sub

        ''' Bytes of a fixed-size value; Nothing for NULL (or a value the column's type cannot hold).
        Private Shared Function Fixed(c As ColInfo, v As Object) As Byte()
            If v Is Nothing Then Return Nothing
            Select Case c.Kind
                Case "I1" : Return {Convert.ToByte(v)}
                Case "I2" : Return BitConverter.GetBytes(Convert.ToInt16(v))
                Case "I4" : Return BitConverter.GetBytes(Convert.ToInt32(v))
                Case "I8" : Return BitConverter.GetBytes(Convert.ToInt64(v))
                Case "BIT" : Return {If(Convert.ToBoolean(If(TypeOf v Is String, Engine.ParseBool(CStr(v)), v)), CByte(1), CByte(0))}
                Case "F8" : Return BitConverter.GetBytes(Convert.ToDouble(v, CultureInfo.InvariantCulture))
                Case "DT"
                    Dim d As Object = v
                    If TypeOf v Is String Then d = Engine.ParseDate(CStr(v))
                    If Not TypeOf d Is DateTime Then Return Nothing
                    Dim dt = CDate(d), days = (dt.Date - New DateTime(1900, 1, 1)).Days
                    Dim ticks = CUInt(Math.Min(25919999, Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3)))
                    Return BitConverter.GetBytes(days).Concat(BitConverter.GetBytes(ticks)).ToArray
                Case Else ' decimal: sign, then the value times 10^scale as a 16-byte integer
                    Dim m = Math.Round(Convert.ToDecimal(v, CultureInfo.InvariantCulture), c.Scale)
                    Dim r(16) As Byte
                    r(0) = If(m < 0, CByte(0), CByte(1))
                    m = Math.Abs(m)
                    For k = 1 To c.Scale : m *= 10 : Next
                    Dim bits = Decimal.GetBits(Decimal.Truncate(m))
                    For k = 0 To 2 : Array.Copy(BitConverter.GetBytes(bits(k)), 0, r, 1 + k * 4, 4) : Next
                    Return r
            End Select
        End Function
    End Class

    Public Module Program
        Sub Main(args As String())
            Dim port = 14330, data = "data", db As String = Nothing
            For i = 0 To args.Length - 2
                Select Case args(i)
                    Case "--port" : port = CInt(args(i + 1))
                    Case "--data" : data = args(i + 1)
                    Case "--db" : db = args(i + 1)
                End Select
            Next
            Dim dir = AppDomain.CurrentDomain.BaseDirectory
            While db Is Nothing AndAlso dir IsNot Nothing
                If File.Exists(Path.Combine(dir, "db", "schema.sql")) Then db = Path.Combine(dir, "db")
                dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
            End While
            TdsServer.Start(port, data, db)
            Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & port & " (data " & data & ")")
            Thread.Sleep(Timeout.Infinite)
        End Sub
    End Module

End Namespace
