' Stand-in for Microsoft SQL Server: a small TDS 7.4 server (as much as System.Data.SqlClient uses) that hands the SQL on to SQLite.
' Start: mono stubs/SqlServer/bin/Debug/net48/SqlServer.exe [port=1433] [dataDir=./data] [schemaDir]
' Listens on 127.0.0.1 only. Each database is the SQLite file dataDir/<name>.db; a missing one is made from schemaDir/<name>.sql.
' schemaDir defaults to the first src/schema found in the exe's folder or a parent of it, else in the current folder or a parent.
Imports System.Net
Imports System.Net.Sockets

Module SqlServer
    Sub Main(args As String())
        Dim port = If(args.Length > 0, CInt(args(0)), 1433)
        Session.DataDir = Path.GetFullPath(If(args.Length > 1, args(1), "data"))
        Session.SchemaDir = Path.GetFullPath(If(args.Length > 2, args(2), FindSchema()))
        Directory.CreateDirectory(Session.DataDir)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine($"SQL Server stand-in on 127.0.0.1:{port}, data {Session.DataDir}, schema {Session.SchemaDir}")
        Do
            Dim client = listener.AcceptTcpClient()
            Dim c As New Connection(client)
            Dim t As New Threading.Thread(AddressOf c.Serve) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Private Function FindSchema() As String
        For Each start In {AppDomain.CurrentDomain.BaseDirectory, Directory.GetCurrentDirectory()}
            Dim d = New DirectoryInfo(start)
            While d IsNot Nothing
                If Directory.Exists(Path.Combine(d.FullName, "src", "schema")) Then Return Path.Combine(d.FullName, "src", "schema")
                d = d.Parent
            End While
        Next
        Return Path.Combine("src", "schema")
    End Function
End Module

' One client connection: reads TDS messages, answers with token streams.
Class Connection
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private ReadOnly client As TcpClient, s As NetworkStream
    Private ReadOnly ses As New Session
    Private packetSize As Integer = 4096, tranId As Long

    Public Sub New(client As TcpClient)
        Me.client = client
        s = client.GetStream()
    End Sub

    Public Sub Serve()
        Try
            Do
                Dim type, status As Byte
                Dim msg = ReadMessage(type, status)
                If msg Is Nothing Then Exit Do
                If type = &H12 Then
                    Send(PreLogin())
                    Continue Do
                End If
                Dim w As New Tokens
                If (status And 8) <> 0 Then
                    If (status And &H10) = 0 Then ses.Tran("ROLLBACK")
                    w.EnvChange(18, New Byte() {}, New Byte() {})
                End If
                Select Case type
                    Case &H10 : Login(msg, w)
                    Case 1 : Results(w, ses.Execute(Encoding.Unicode.GetString(msg, Header(msg), msg.Length - Header(msg)), Nothing), False)
                    Case 3 : Rpc(msg, w)
                    Case &HE : TranManager(msg, w)
                    Case Else : w.Done(&HFD, &H20, 0, 0)
                End Select
                Send(w.ToArray())
                If type = &H10 Then packetSize = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(msg, 8)))
            Loop
        Catch ex As Exception ' a broken connection or request ends this connection, not the server
        Finally
            ses.Close()
            client.Close()
        End Try
    End Sub

    Private Shared Function Header(msg As Byte()) As Integer
        Return BitConverter.ToInt32(msg, 0)
    End Function

    Private Function PreLogin() As Byte()
        Dim opts = {New Byte() {11, 0, 8, &H34, 0, 0}, New Byte() {2}, New Byte() {0}, Nothing, New Byte() {0}}
        Dim head As New List(Of Byte), body As New List(Of Byte)
        For i = 0 To opts.Length - 1
            If opts(i) Is Nothing Then Continue For
            Dim off = 4 * 5 + 1 + body.Count
            head.AddRange({CByte(i), CByte(off >> 8), CByte(off And 255), 0, CByte(opts(i).Length)})
            body.AddRange(opts(i))
        Next
        head.Add(&HFF)
        head.AddRange(body)
        Return head.ToArray()
    End Function

    Private Sub Login(msg As Byte(), w As Tokens)
        ' Only the database name is read from the login record. The user name and password are
        ' never checked, so any login succeeds, unlike SQL Server, which authenticates the user.
        Dim off = BitConverter.ToUInt16(msg, 68), db = Encoding.Unicode.GetString(msg, off, BitConverter.ToUInt16(msg, 70) * 2)
        Try
            If db <> "" Then ses.Use(db)
        Catch ex As SqlError
            w.Err(ex.Number, ex.Message)
            w.Done(&HFD, 2, 0, 0)
            Return
        End Try
        ' When the login names no database, this reports an empty database name, where SQL Server
        ' reports the login's default database.
        w.EnvChange(1, db, "master")
        w.EnvChange(7, Collation, New Byte() {})
        Dim ack As New MemoryStream, b As New BinaryWriter(ack)
        b.Write(New Byte() {1, &H74, 0, 0, 4})
        Tokens.BVar(b, "Microsoft SQL Server")
        b.Write(New Byte() {11, 0, 8, &H34})
        w.Token(&HAD, ack.ToArray())
        w.EnvChange(4, Math.Max(512, Math.Min(32767, BitConverter.ToInt32(msg, 8))).ToString(), packetSize.ToString())
        w.Done(&HFD, 0, 0, 0)
    End Sub

    ' RPC: sp_executesql (by id 10 or by name) with @stmt, @params and the typed parameters.
    Private Sub Rpc(msg As Byte(), w As Tokens)
        Dim p = Header(msg), n = BitConverter.ToUInt16(msg, p), proc As String
        p += 2
        If n = &HFFFF Then
            proc = BitConverter.ToUInt16(msg, p).ToString()
            p += 2
        Else
            proc = Encoding.Unicode.GetString(msg, p, n * 2)
            p += n * 2
        End If
        p += 2
        Dim params As New List(Of KeyValuePair(Of String, Object))
        While p < msg.Length AndAlso msg(p) <> &H80 AndAlso msg(p) <> &HFF
            Dim name = Encoding.Unicode.GetString(msg, p + 1, msg(p) * 2)
            p += msg(p) * 2 + 2
            params.Add(New KeyValuePair(Of String, Object)(name, ReadValue(msg, p)))
        End While
        ' Only sp_executesql runs here. Any other procedure, including the system procedures SQL
        ' Server provides, gets error 2812 as if it did not exist.
        If proc <> "10" AndAlso Not proc.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            Results(w, New List(Of SqlResult) From {New SqlResult With {.Err = $"Could not find stored procedure '{proc}'.", .Number = 2812}}, True)
            Return
        End If
        Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        ' The first two parameters are taken to be @stmt and @params, and the declarations in
        ' @params are never read. OUTPUT parameters get no values back, unlike SQL Server.
        For Each kv In params.Skip(2)
            values(kv.Key) = If(TypeOf kv.Value Is DBNull, Nothing, kv.Value)
        Next
        Results(w, ses.Execute(CStr(params(0).Value), values), True)
    End Sub

    Private Shared Function ReadValue(m As Byte(), ByRef p As Integer) As Object
        Dim t = m(p), v As Object = DBNull.Value
        p += 1
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 ' INTN BITN FLTN MONEYN DATETIMN GUID
                Dim n = m(p + 1)
                p += 2
                If n = 0 Then Return v
                Select Case t * 100 + n
                    Case &H26 * 100 + 1 : v = m(p)
                    Case &H26 * 100 + 2 : v = BitConverter.ToInt16(m, p)
                    Case &H26 * 100 + 4 : v = BitConverter.ToInt32(m, p)
                    Case &H26 * 100 + 8 : v = BitConverter.ToInt64(m, p)
                    Case &H68 * 100 + 1 : v = m(p) <> 0
                    Case &H6D * 100 + 4 : v = CDbl(BitConverter.ToSingle(m, p))
                    Case &H6D * 100 + 8 : v = BitConverter.ToDouble(m, p)
                    Case &H6E * 100 + 4 : v = BitConverter.ToInt32(m, p) / 10000D
                    Case &H6E * 100 + 8 : v = ((CLng(BitConverter.ToInt32(m, p)) << 32) Or BitConverter.ToUInt32(m, p + 4)) / 10000D
                    Case &H6F * 100 + 4 : v = New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(m, p)).AddMinutes(BitConverter.ToUInt16(m, p + 2))
                    Case &H6F * 100 + 8 : v = New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(m, p)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(m, p + 4) / 0.3))
                    Case &H24 * 100 + 16 : v = New Guid(m.Skip(p).Take(16).ToArray())
                End Select
                p += n
            Case &H6A, &H6C ' DECIMALN NUMERICN
                Dim scale = m(p + 2), n = m(p + 3)
                p += 4
                If n = 0 Then Return v
                Dim b(15) As Byte
                Array.Copy(m, p + 1, b, 0, Math.Min(16, n - 1))
                v = New Decimal(BitConverter.ToInt32(b, 0), BitConverter.ToInt32(b, 4), BitConverter.ToInt32(b, 8), m(p) = 0, scale)
                p += n
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD ' NVARCHAR NCHAR VARCHAR CHAR VARBINARY BINARY
                Dim max = BitConverter.ToUInt16(m, p), data As New MemoryStream
                p += If(t = &HA5 OrElse t = &HAD, 2, 7)
                If max = &HFFFF Then ' PLP
                    If BitConverter.ToUInt64(m, p) = &HFFFFFFFFFFFFFFFFUL Then p += 8 : Return v
                    p += 8
                    Do
                        Dim n = BitConverter.ToInt32(m, p)
                        data.Write(m, p + 4, n)
                        p += 4 + n
                        If n = 0 Then Exit Do
                    Loop
                Else
                    Dim n = BitConverter.ToUInt16(m, p)
                    p += 2
                    If n = &HFFFF Then Return v
                    data.Write(m, p, n)
                    p += n
                End If
                Select Case t
                    Case &HE7, &HEF : v = Encoding.Unicode.GetString(data.ToArray())
                    ' VARCHAR and CHAR values are decoded as code page 1252 whatever collation the
                    ' parameter carries, while SQL Server decodes them by that collation.
                    Case &HA7, &HAF : v = Encoding.GetEncoding(1252).GetString(data.ToArray())
                    Case Else : v = data.ToArray()
                End Select
            Case Else
                ' Types not listed above, such as date, time, datetime2 or xml, throw here and end
                ' the connection, whereas SQL Server accepts them.
                Throw New NotSupportedException("TDS type 0x" & t.ToString("X2"))
        End Select
        Return v
    End Function

    ' Transaction manager request: 5 begin, 7 commit, 8 rollback (either may begin a new one).
    Private Sub TranManager(msg As Byte(), w As Tokens)
        Dim p = Header(msg), req = BitConverter.ToUInt16(msg, p)
        Try
            If req = 7 OrElse req = 8 Then
                ses.Tran(If(req = 7, "COMMIT", "ROLLBACK"))
                w.EnvChange(CByte(req + 2), New Byte() {}, BitConverter.GetBytes(tranId))
                If msg(p + 3 + msg(p + 2) * 2) = 0 Then req = 0 Else req = 5
            End If
            ' Only begin, commit and rollback do anything; other request types fall through to a
            ' plain DONE. A begin always opens the same SQLite transaction and ignores the
            ' isolation level the client asks for.
            If req = 5 Then
                ses.Tran("BEGIN IMMEDIATE")
                tranId += 1
                w.EnvChange(8, BitConverter.GetBytes(tranId), New Byte() {})
            End If
            w.Done(&HFD, 0, 0, 0)
        Catch ex As Exception
            ' Every failure is reported as error 50000 with the underlying message, not with SQL
            ' Server's own error numbers.
            w.Err(50000, ex.Message)
            w.Done(&HFD, 2, 0, 0)
        End Try
    End Sub

    ' Statement results as tokens: DONE per statement in a batch, DONEINPROC + RETURNSTATUS + DONEPROC in an RPC.
    Private Sub Results(w As Tokens, results As List(Of SqlResult), inProc As Boolean)
        For Each r In results
            If r.Err IsNot Nothing Then
                w.Err(r.Number, r.Err)
                w.Done(If(inProc, &HFE, &HFD), 2, 0, 0)
                Return
            End If
            If r.Cols IsNot Nothing Then
                w.ColMetadata(r.Cols, Collation)
                For Each row In r.Rows
                    w.Row(r.Cols, row)
                Next
            End If
            w.Done(If(inProc, &HFF, &HFD), If(r.Count >= 0, &H11, 1), r.CurCmd, Math.Max(0, r.Count))
        Next
        If inProc Then
            ' The RETURNSTATUS sent after sp_executesql is always 0.
            w.Token(&H79, BitConverter.GetBytes(0), False)
            w.Done(&HFE, 0, 0, 0)
        ElseIf results.Count = 0 Then
            w.Done(&HFD, 0, 0, 0)
        Else
            w.EndBatch()
        End If
    End Sub

    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim data As New MemoryStream, first = True
        Do
            Dim h = ReadExact(8)
            If h Is Nothing Then Return Nothing
            If first Then type = h(0) : status = h(1) : first = False
            Dim body = ReadExact((CInt(h(2)) << 8) + h(3) - 8)
            If body Is Nothing Then Return Nothing
            data.Write(body, 0, body.Length)
            If (h(1) And 1) = 1 Then Return data.ToArray()
        Loop
    End Function

    Private Function ReadExact(n As Integer) As Byte()
        Dim b(n - 1) As Byte, got = 0
        While got < n
            Dim k = s.Read(b, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        End While
        Return b
    End Function

    ' Sends a reply (packet type 4) split into packets of the negotiated size.
    Private Sub Send(data As Byte())
        Dim pos = 0, id = 1, last = False
        Do
            Dim n = Math.Min(packetSize - 8, data.Length - pos)
            last = pos + n >= data.Length
            s.Write(New Byte() {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, 0, CByte(id And 255), 0}, 0, 8)
            s.Write(data, pos, n)
            pos += n
            id += 1
        Loop Until last
    End Sub
End Class

' Token stream writer (little-endian).
Class Tokens
    Private ReadOnly ms As New MemoryStream
    Private ReadOnly w As New BinaryWriter(ms)
    Private lastDone As Long = -1

    Public Shared Sub BVar(b As BinaryWriter, s As String)
        b.Write(CByte(s.Length))
        b.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub Token(type As Byte, body As Byte(), Optional withLength As Boolean = True)
        w.Write(type)
        If withLength Then w.Write(CUShort(body.Length))
        w.Write(body)
    End Sub

    ' ENVCHANGE: string values as B_VARCHAR, byte values as B_VARBYTE.
    Public Sub EnvChange(type As Byte, newValue As Object, oldValue As Object)
        Dim body As New MemoryStream, b As New BinaryWriter(body)
        b.Write(type)
        For Each v In {newValue, oldValue}
            If TypeOf v Is String Then
                BVar(b, CStr(v))
            Else
                b.Write(CByte(CType(v, Byte()).Length))
                b.Write(CType(v, Byte()))
            End If
        Next
        Token(&HE3, body.ToArray())
    End Sub

    Public Sub Err(number As Integer, message As String)
        Dim body As New MemoryStream, b As New BinaryWriter(body)
        b.Write(number)
        b.Write(New Byte() {1, 16})
        b.Write(CUShort(message.Length))
        b.Write(Encoding.Unicode.GetBytes(message))
        BVar(b, "GRID")
        BVar(b, "")
        b.Write(1)
        Token(&HAA, body.ToArray())
    End Sub

    Public Sub Done(type As Byte, status As Integer, curCmd As Integer, count As Long)
        w.Write(type)
        lastDone = ms.Position
        w.Write(CUShort(status))
        w.Write(CUShort(curCmd))
        w.Write(CULng(count))
    End Sub

    ' The last DONE of a batch carries no DONE_MORE.
    Public Sub EndBatch()
        w.Flush()
        ms.GetBuffer()(CInt(lastDone)) = CByte(ms.GetBuffer()(CInt(lastDone)) And &HFE)
    End Sub

    Public Sub ColMetadata(cols As List(Of SqlCol), collation As Byte())
        w.Write(CByte(&H81))
        w.Write(CUShort(cols.Count))
        For Each c In cols
            w.Write(0UI)
            w.Write(CUShort(9))
            Select Case c.Kind
                Case "nvarchar" : w.Write(CByte(&HE7)) : w.Write(CUShort(c.Size * 2)) : w.Write(collation)
                Case "decimal" : w.Write(New Byte() {&H6A, 17, c.Prec, c.Scale})
                Case Else : w.Write(New Byte() {TdsType(c.Kind), FixedSize(c.Kind)})
            End Select
            BVar(w, c.Name)
        Next
    End Sub

    Private Shared Function TdsType(kind As String) As Byte
        Select Case kind
            Case "bit" : Return &H68
            Case "float" : Return &H6D
            Case "datetime", "smalldatetime" : Return &H6F
            Case Else : Return &H26
        End Select
    End Function

    Private Shared Function FixedSize(kind As String) As Byte
        Select Case kind
            Case "bit", "tinyint" : Return 1
            Case "smallint" : Return 2
            Case "int", "smalldatetime" : Return 4
            Case Else : Return 8
        End Select
    End Function

    Public Sub Row(cols As List(Of SqlCol), values As Object())
        w.Write(CByte(&HD1))
        For i = 0 To cols.Count - 1
            Dim v = values(i), kind = cols(i).Kind
            If kind = "nvarchar" Then
                If v Is Nothing Then w.Write(&HFFFFUS) : Continue For
                Dim b = Encoding.Unicode.GetBytes(CStr(v))
                w.Write(CUShort(b.Length))
                w.Write(b)
                Continue For
            End If
            If v Is Nothing Then w.Write(CByte(0)) : Continue For
            Dim size = If(kind = "decimal", CByte(17), FixedSize(kind))
            w.Write(size)
            Select Case kind
                Case "bit" : w.Write(CByte(If(CBool(v), 1, 0)))
                Case "float" : w.Write(CDbl(v))
                Case "decimal"
                    Dim bits = Decimal.GetBits(Decimal.Truncate(Math.Abs(Decimal.Round(CDec(v), cols(i).Scale)) * CDec(Math.Pow(10, cols(i).Scale))))
                    w.Write(CByte(If(CDec(v) < 0, 0, 1)))
                    w.Write(bits(0)) : w.Write(bits(1)) : w.Write(bits(2)) : w.Write(0)
                Case "datetime", "smalldatetime"
                    Dim d = CDate(v), days = (d.Date - New DateTime(1900, 1, 1)).Days
                    Dim t = Math.Round(d.TimeOfDay.TotalMilliseconds * If(size = 8, 0.3, 1 / 60000.0))
                    If t >= If(size = 8, 25920000, 1440) Then days += 1 : t = 0
                    If size = 8 Then w.Write(days) : w.Write(CUInt(t)) Else w.Write(CUShort(days)) : w.Write(CUShort(t))
                Case Else
                    Select Case size
                        Case 1 : w.Write(CByte(v))
                        Case 2 : w.Write(CShort(v))
                        Case 4 : w.Write(CInt(v))
                        Case Else : w.Write(CLng(v))
                    End Select
            End Select
        Next
    End Sub

    Public Function ToArray() As Byte()
        Return ms.ToArray()
    End Function
End Class
