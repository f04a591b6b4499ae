' Stand-in for SQL Server (not a product; used by the tests and the start command):
' one client connection speaking TDS 7.4 as [MS-TDS] describes it - PRELOGIN (no encryption), LOGIN7,
' SQL batches, RPC sp_executesql with typed parameters, attention, pooled-connection reset - and the
' tokens of the answers (COLMETADATA, ROW, DONE, ERROR, ENVCHANGE, LOGINACK).
Option Strict On
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports Microsoft.Data.Sqlite

Friend Class Session
    Private Shared LastSpid As Integer = 50
    ' Chinese_Taiwan_Stroke_CI_AS: LCID 0x0404 (code page 950), case/kana/width-insensitive, sort id 0.
    Private Shared ReadOnly Collation As Byte() = {&H4, &H4, &HD0, &H0, &H0}
    Private ReadOnly Client As TcpClient
    Private ReadOnly Net As NetworkStream
    Private ReadOnly Spid As Integer = Threading.Interlocked.Increment(LastSpid)
    Private PacketSize As Integer = 4096
    Private PacketId As Byte
    Private Cat As Catalog
    Private Out As MemoryStream
    Private W As BinaryWriter

    Public Sub New(client As TcpClient)
        Me.Client = client
        client.NoDelay = True
        Net = client.GetStream()
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type, status As Byte
                Dim data = ReadMessage(type, status)
                If data Is Nothing Then Exit Do
                Out = New MemoryStream
                W = New BinaryWriter(Out)
                If (status And &H18) <> 0 Then   ' RESETCONNECTION / RESETCONNECTIONSKIPTRAN
                    W.Write(New Byte() {&HE3, 3, 0, 18, 0, 0})
                End If
                Select Case type
                    Case &H12 : PreLogin()
                    Case &H10 : Login(data)
                    Case &H1 : Exec(Encoding.Unicode.GetString(data, Headers(data), data.Length - Headers(data)), Nothing, False)
                    Case &H3 : Rpc(data)
                    ' An attention is only read once the previous request has been fully answered,
                    ' so this stub has nothing to cancel and simply acknowledges it; SQL Server
                    ' cancels the running request.
                    Case &H6 : Done(&HFD, &H20, 0, 0)   ' attention acknowledged
                    Case Else
                        ' Every other packet type, including transaction manager and bulk load
                        ' requests that SQL Server handles, is refused here with error 50000.
                        ErrorToken(50000, "The stand-in does not take TDS packets of type " & type & ".")
                        Done(&HFD, 2, 0, 0)
                End Select
                Send()
            Loop
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("session " & Spid & ": " & ex.ToString())
        Finally
            Client.Close()
        End Try
    End Sub

    ' ---------------------------------------------------------------- packets

    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim msg As New MemoryStream
        Dim h(7) As Byte
        Dim first = True
        Do
            If Not ReadFull(h) Then Return Nothing
            If first Then type = h(0) : status = h(1) : first = False
            Dim body(((CInt(h(2)) << 8) Or h(3)) - 9) As Byte
            If Not ReadFull(body) Then Return Nothing
            msg.Write(body, 0, body.Length)
            If (h(1) And 1) <> 0 Then Return msg.ToArray()
        Loop
    End Function

    Private Function ReadFull(b As Byte()) As Boolean
        Dim got = 0
        While got < b.Length
            Dim n = Net.Read(b, got, b.Length - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function

    Private Sub Send()
        W.Flush()
        Dim data = Out.ToArray(), pos = 0, room = PacketSize - 8
        Do
            Dim n = Math.Min(room, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim h = New Byte() {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), CByte(Spid >> 8), CByte(Spid And &HFF), PacketId, 0}
            PacketId = CByte((PacketId + 1) And &HFF)
            Net.Write(h, 0, 8)
            Net.Write(data, pos, n)
            pos += n
        Loop Until pos >= data.Length
        Net.Flush()
    End Sub

    ' Length of ALL_HEADERS at the start of a batch or RPC (TDS 7.2+), 0 when absent.
    Private Shared Function Headers(d As Byte()) As Integer
        If d.Length < 4 Then Return 0
        Dim n = BitConverter.ToInt32(d, 0)
        Return If(n >= 4 AndAlso n <= d.Length, n, 0)
    End Function

    ' ---------------------------------------------------------------- login

    Private Sub PreLogin()
        ' VERSION 11.0.3128, ENCRYPTION = ENCRYPT_NOT_SUP, INSTOPT ok, THREADID, MARS off
        Dim opts = {(0, New Byte() {11, 0, 12, 56, 0, 0}), (1, New Byte() {2}), (2, New Byte() {0}), (3, New Byte() {}), (4, New Byte() {0})}
        Dim off = opts.Length * 5 + 1
        For Each o In opts
            W.Write(CByte(o.Item1))
            W.Write(New Byte() {CByte(off >> 8), CByte(off And &HFF), 0, CByte(o.Item2.Length)})
            off += o.Item2.Length
        Next
        W.Write(CByte(&HFF))
        For Each o In opts : W.Write(o.Item2) : Next
    End Sub

    Private Sub Login(d As Byte())
        Dim size = BitConverter.ToInt32(d, 8)
        PacketSize = If(size >= 512 AndAlso size <= 32767, size, 4096)
        ' The user name and password in LOGIN7 are never read, so any login succeeds in this stub,
        ' unlike SQL Server, which authenticates it.
        Dim db = Encoding.Unicode.GetString(d, BitConverter.ToUInt16(d, 68), 2 * BitConverter.ToUInt16(d, 70))
        ' With no database named, this stub opens a fixed catalog, where SQL Server would use the
        ' login's default database.
        If db = "" Then db = "NORSALIX"
        Try
            Cat = Catalog.Open(db)
        Catch ex As Exception
            ErrorToken(4060, ex.Message, 14)
            Done(&HFD, 2, 0, 0)
            Return
        End Try
        ' The old database in this ENVCHANGE is always "master", whatever the login's default is.
        EnvChange(1, db, "master")
        Token(&HAD, Sub(b)
                        b.Write(CByte(1))                          ' SQL_TSQL
                        b.Write(New Byte() {&H74, 0, 0, 4})        ' TDS 7.4
                        BVar(b, "Microsoft SQL Server")
                        b.Write(New Byte() {11, 0, 12, 56})
                    End Sub)
        EnvChange(4, PacketSize.ToString(), "4096")
        Token(&HE3, Sub(b)
                        b.Write(CByte(7))
                        b.Write(CByte(Collation.Length)) : b.Write(Collation)
                        b.Write(CByte(0))
                    End Sub)
        Done(&HFD, 0, 0, 0)
    End Sub

    ' ---------------------------------------------------------------- requests

    Private Sub Rpc(d As Byte())
        Dim rd As New Reader(d, Headers(d))
        Dim proc As String
        Try
            Dim n = rd.U16()
            proc = If(n = &HFFFF, If(rd.U16() = 10, "sp_executesql", "#"), rd.Unicode(n))
            rd.U16()   ' option flags
            Dim ps As New List(Of KeyValuePair(Of String, Object))
            While rd.More AndAlso rd.Peek <> &HFF AndAlso rd.Peek <> &H80
                Dim name = rd.Unicode(rd.U8())
                rd.U8()   ' status flags
                ps.Add(New KeyValuePair(Of String, Object)(name.ToLowerInvariant(), rd.Value()))
            End While
            ' The parameter declaration list (the second parameter) is skipped, so declared types
            ' are never checked against the values, as SQL Server does.
            If proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) AndAlso ps.Count > 0 Then
                Dim args As New Dictionary(Of String, Object)
                For Each p In ps.Skip(2) : args(p.Key) = p.Value : Next
                Exec(Txt(ps(0).Value), args, True)
                Return
            End If
            If proc.Equals("sp_reset_connection", StringComparison.OrdinalIgnoreCase) Then
                Done(&HFE, 0, 0, 0)
                Return
            End If
            ' Only sp_executesql and sp_reset_connection are known; every other procedure gives
            ' error 2812.
            Throw New SqlError(2812, "Could not find stored procedure '" & proc & "'.")
        Catch ex As Exception
            Dim e = ErrOf(ex)
            ErrorToken(e.Item1, e.Item2)
            Done(&HFE, 2, 0, 0)
        End Try
    End Sub

    ' Runs the statements of a batch; each gives its DONE (DONEINPROC in an RPC), an error ends it.
    Private Sub Exec(text As String, args As Dictionary(Of String, Object), rpc As Boolean)
        Dim tok = If(rpc, &HFF, &HFD), failed = False
        Try
            If Cat Is Nothing Then Throw New SqlError(18456, "Login failed: no LOGIN7 on this connection.")
            SyncLock Cat.Db
                For Each toks In TSql.Split(text)
                    Dim st = TSql.Translate(toks, Cat)
                    Select Case st.Kind
                        Case StmtKind.Query
                            Dim r = Cat.Run(st, args)
                            Dim status = &H11   ' DONE_MORE + DONE_COUNT
                            If r.Columns IsNot Nothing Then
                                ColMetadata(r.Columns)
                                For Each row In r.Rows : RowToken(r.Columns, row) : Next
                                Done(tok, status, &HC1, r.Rows.Count)
                            Else
                                Done(tok, status, st.Cmd, r.Count)
                            End If
                    End Select
                Next
            End SyncLock
        Catch ex As Exception
            failed = True
            Dim e = ErrOf(ex)
            ErrorToken(e.Item1, e.Item2)
            Console.Error.WriteLine("error " & e.Item1 & ": " & e.Item2 & vbLf & "  in: " & text.Trim())
        End Try
        If rpc Then
            ' The return status is always 0 here, even when the batch failed.
            W.Write(CByte(&H79)) : W.Write(0)   ' RETURNSTATUS
        End If
        Done(If(rpc, &HFE, &HFD), If(failed, 2, 0), 0, 0)
    End Sub

    ' SQL Server's number and wording for an error.
    Private Shared Function ErrOf(ex As Exception) As (Integer, String)
        If TypeOf ex Is SqlError Then Return (CType(ex, SqlError).Number, ex.Message)
        If Not TypeOf ex Is SqliteException Then Return (50000, ex.Message)
        Dim m = Text.RegularExpressions.Regex.Match(ex.Message, "^SQLite Error \d+: '(.*)'\.?$", Text.RegularExpressions.RegexOptions.Singleline)
        Dim msg = If(m.Success, m.Groups(1).Value, ex.Message)
        For Each e In {(208, "no such table: ", "Invalid object name '{0}'."), (207, "no such column: ", "Invalid column name '{0}'."),
                       (515, "NOT NULL constraint failed: ", "Cannot insert the value NULL into column '{0}'.")}
            If msg.StartsWith(e.Item2) Then Return (e.Item1, String.Format(e.Item3, msg.Substring(e.Item2.Length).Split(" "c)(0)))
        Next
        Return (If(msg.Contains("syntax error"), 102, If(msg.Contains("Conversion failed"), 245, 50000)), msg)
    End Function

    ' ---------------------------------------------------------------- tokens

    Private Sub Token(type As Byte, fill As Action(Of BinaryWriter))
        Dim ms As New MemoryStream
        Using b As New BinaryWriter(ms)
            fill(b)
        End Using
        Dim body = ms.ToArray()
        W.Write(type) : W.Write(CUShort(body.Length)) : W.Write(body)
    End Sub

    Private Shared Sub BVar(b As BinaryWriter, s As String)
        b.Write(CByte(s.Length)) : b.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Sub EnvChange(type As Byte, nv As String, ov As String)
        Token(&HE3, Sub(b)
                        b.Write(type) : BVar(b, nv) : BVar(b, ov)
                    End Sub)
    End Sub

    Private Sub ErrorToken(number As Integer, msg As String, Optional cls As Byte = 16)
        If msg.Length > 2000 Then msg = msg.Substring(0, 2000)
        Token(&HAA, Sub(b)
                        b.Write(number) : b.Write(CByte(1)) : b.Write(cls)
                        b.Write(CUShort(msg.Length)) : b.Write(Encoding.Unicode.GetBytes(msg))
                        ' The server name is fixed and the line number is always 1, where SQL
                        ' Server reports the line within the batch that raised the error.
                        BVar(b, "NORSALIX-SQL") : BVar(b, "") : b.Write(1)
                    End Sub)
    End Sub

    Private Sub Done(type As Integer, status As Integer, cmd As Integer, count As Long)
        W.Write(CByte(type)) : W.Write(CUShort(status)) : W.Write(CUShort(cmd)) : W.Write(count)
    End Sub

    Private Sub ColMetadata(cols As List(Of Column))
        W.Write(CByte(&H81)) : W.Write(CUShort(cols.Count))
        For Each c In cols
            W.Write(0)              ' user type
            ' Every column is reported as nullable, whatever the table defines.
            W.Write(CUShort(&H9))   ' nullable, updatability unknown
            Select Case c.Kind
                Case SqlKind.NVarChar : W.Write(CByte(&HE7)) : W.Write(CUShort(If(c.Max, &HFFFF, 8000))) : W.Write(Collation)
                Case SqlKind.Int : W.Write(New Byte() {&H26, 4})
                Case SqlKind.BigInt : W.Write(New Byte() {&H26, 8})
                Case SqlKind.Bit : W.Write(New Byte() {&H68, 1})
                Case SqlKind.Float : W.Write(New Byte() {&H6D, 8})
                ' Decimal columns always report precision 38, whatever the column's declared
                ' precision.
                Case SqlKind.Dec : W.Write(New Byte() {&H6A, 17, 38, c.Scale})
                Case SqlKind.DateTime : W.Write(New Byte() {&H6F, 8})
                Case SqlKind.Binary : W.Write(CByte(&HA5)) : W.Write(CUShort(&HFFFF))
            End Select
            BVar(W, If(c.Name.Length > 128, c.Name.Substring(0, 128), c.Name))
        Next
    End Sub

    ' One ROW; a value that does not convert to the column's type is sent as NULL.
    Private Sub RowToken(cols As List(Of Column), row As Object())
        W.Write(CByte(&HD1))
        For i = 0 To cols.Count - 1
            Dim c = cols(i), v = row(i)
            Select Case c.Kind
                Case SqlKind.NVarChar
                    Dim s = Txt(v)
                    Dim b = If(s Is Nothing, Nothing, Encoding.Unicode.GetBytes(s))
                    If c.Max Then
                        Plp(b)
                    ElseIf b Is Nothing Then
                        W.Write(CUShort(&HFFFF))
                    Else
                        W.Write(CUShort(b.Length)) : W.Write(b)
                    End If
                Case SqlKind.Binary
                    Plp(If(TypeOf v Is Byte(), CType(v, Byte()), If(v Is Nothing, Nothing, Encoding.UTF8.GetBytes(Txt(v)))))
                Case SqlKind.Int, SqlKind.BigInt
                    Dim x = If(v Is Nothing, Nothing, ToInt(v))
                    If x Is Nothing Then
                        W.Write(CByte(0))
                    ElseIf c.Kind = SqlKind.Int Then
                        ' Values outside the int range are clamped to its limits here, where SQL
                        ' Server raises an arithmetic overflow error instead.
                        W.Write(CByte(4)) : W.Write(CInt(Math.Max(Math.Min(CLng(x), Integer.MaxValue), Integer.MinValue)))
                    Else
                        W.Write(CByte(8)) : W.Write(CLng(x))
                    End If
                Case SqlKind.Bit
                    Dim x = If(v Is Nothing, Nothing, ToBool(v))
                    If x.HasValue Then W.Write(New Byte() {1, CByte(If(x.Value, 1, 0))}) Else W.Write(CByte(0))
                Case SqlKind.Float
                    Dim x = If(v Is Nothing, Nothing, ToNum(v))
                    If x Is Nothing Then W.Write(CByte(0)) Else W.Write(CByte(8)) : W.Write(CDbl(x))
                Case SqlKind.Dec
                    Dim x = If(v Is Nothing, Nothing, ToDec(v, c.Scale))
                    If x.HasValue Then
                        Dim bits = Decimal.GetBits(Decimal.Truncate(Math.Abs(x.Value)))
                        W.Write(CByte(17)) : W.Write(CByte(If(x.Value < 0, 0, 1)))
                        W.Write(bits(0)) : W.Write(bits(1)) : W.Write(bits(2)) : W.Write(0)
                    Else
                        W.Write(CByte(0))
                    End If
                Case SqlKind.DateTime
                    Dim x = ParseDate(v)
                    If Not x.HasValue OrElse x.Value.Year < 1753 Then
                        W.Write(CByte(0))
                    Else
                        Dim t300 = Math.Min(CLng(Math.Round(x.Value.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond)), 25919999L)
                        W.Write(CByte(8)) : W.Write((x.Value.Date - New DateTime(1900, 1, 1)).Days) : W.Write(CUInt(t300))
                    End If
            End Select
        Next
    End Sub

    ' Partially length-prefixed value: total length, chunks, zero terminator.
    Private Sub Plp(b As Byte())
        If b Is Nothing Then
            W.Write(ULong.MaxValue)
            Return
        End If
        W.Write(CULng(b.Length))
        For pos = 0 To b.Length - 1 Step 65536
            Dim n = Math.Min(65536, b.Length - pos)
            W.Write(n) : W.Write(b, pos, n)
        Next
        W.Write(0)
    End Sub
End Class

' Reads a request: integers, strings and typed RPC parameter values.
Friend Class Reader
    Private ReadOnly D As Byte()
    Private Pos As Integer
    Public Sub New(d As Byte(), pos As Integer)
        Me.D = d : Me.Pos = pos
    End Sub
    Public ReadOnly Property More As Boolean
        Get
            Return Pos < D.Length
        End Get
    End Property
    Public ReadOnly Property Peek As Integer
        Get
            Return D(Pos)
        End Get
    End Property
    Public Function Bytes(n As Integer) As Byte()
        If n < 0 OrElse Pos + n > D.Length Then Throw New SqlError(8009, "Malformed RPC request.")
        Dim b(n - 1) As Byte
        Array.Copy(D, Pos, b, 0, n)
        Pos += n
        Return b
    End Function
    Public Function U8() As Integer
        Return Bytes(1)(0)
    End Function
    Public Function U16() As Integer
        Return BitConverter.ToUInt16(Bytes(2), 0)
    End Function
    Public Function I32() As Integer
        Return BitConverter.ToInt32(Bytes(4), 0)
    End Function
    Public Function Unicode(chars As Integer) As String
        Return Encoding.Unicode.GetString(Bytes(2 * chars))
    End Function

    ' TYPE_INFO followed by the value, as a .NET value (Nothing for NULL): the types SqlClient sends for
    ' the values given here - String (nvarchar), Boolean (bit), Integer (int), Byte() (varbinary, image).
    Public Function Value() As Object
        Dim t = U8()
        Select Case t
            Case &H26, &H68   ' intn, bitn
                U8()   ' max length
                Dim n = U8()
                If n = 0 Then Return Nothing
                Dim b = Bytes(n)
                Return If(t = &H68, CObj(b(0) <> 0), Int(b))
            Case &HE7, &HA5   ' nvarchar, varbinary: USHORT length or PLP
                Dim max = U16()
                If t = &HE7 Then Bytes(5)   ' collation
                Dim b As Byte()
                If max = &HFFFF Then
                    b = PlpBytes()
                Else
                    Dim n = U16()
                    b = If(n = &HFFFF, Nothing, Bytes(n))
                End If
                If b Is Nothing OrElse t = &HA5 Then Return b
                Return Encoding.Unicode.GetString(b)
            Case &H22   ' image: LONG length
                I32()
                Dim n = I32()
                Return If(n = -1, Nothing, Bytes(n))
        End Select
        ' Only intn, bitn, nvarchar, varbinary and image parameters are read; SQL Server accepts
        ' the other TDS types too.
        Throw New SqlError(8016, "The stand-in does not take parameters of TDS type 0x" & t.ToString("X2") & ".")
    End Function

    Private Shared Function Int(b As Byte()) As Long
        Select Case b.Length
            Case 1 : Return b(0)
            Case 2 : Return BitConverter.ToInt16(b, 0)
            Case 4 : Return BitConverter.ToInt32(b, 0)
        End Select
        Return BitConverter.ToInt64(b, 0)
    End Function

    Private Function PlpBytes() As Byte()
        Dim total = BitConverter.ToUInt64(Bytes(8), 0)
        If total = ULong.MaxValue Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = I32()
            If n = 0 Then Exit Do
            ms.Write(Bytes(n), 0, n)
        Loop
        Return ms.ToArray()
    End Function
End Class
