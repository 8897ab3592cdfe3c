' Stand-in for Microsoft SQL Server: the TDS 7.4 wire protocol as Mono's SqlClient speaks it
' (PRELOGIN without TLS, LOGIN7, SQL batches, RPC, transaction manager requests).
Imports System.Net.Sockets

''' <summary>
''' Accepts one client connection speaking TDS and runs each request synchronously against a
''' Session, so an attention (type 6) is read only after the current request has already finished
''' and cannot cancel it, unlike SQL Server, which stops the running batch. Login checks no user
''' name or password and refuses no one, whereas SQL Server rejects bad credentials with error
''' 18456.
''' </summary>
Public Class TdsConn
    Inherits Sink
    Private ReadOnly Tcp As TcpClient, Ns As IO.Stream
    Private PacketSize As Integer = 4096
    Private ReadOnly Ms As New IO.MemoryStream, W As IO.BinaryWriter
    Private ReadOnly S As Session
    Private LoginDb As String = "master", TranDesc As Long
    Private Shared SpidSeq As Integer = 50
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub New(c As TcpClient)
        Tcp = c : Ns = c.GetStream : W = New IO.BinaryWriter(Ms)
        S = New Session With {.Client = Me, .Spid = Threading.Interlocked.Increment(SpidSeq)}
        SyncLock Session.Live : Session.Live(S.Spid) = S : End SyncLock
    End Sub

    ''' <summary>KILL from another session: the connection is dropped, its thread closes the session.</summary>
    Public Sub Kill()
        Tcp.Client.Shutdown(SocketShutdown.Both)
    End Sub

    Public Sub Run()
        Session.Current = S
        Threading.Thread.CurrentThread.CurrentCulture = Inv
        Try
            Do
                Dim typ As Byte, status As Byte
                Dim msg = ReadMsg(typ, status)
                If msg Is Nothing Then Exit Do
                If (status And 8) <> 0 AndAlso S.Conn IsNot Nothing Then
                    If S.TranCount > 0 Then S.RollbackTran()
                    S.Reset(LoginDb)
                End If
                Select Case typ
                    Case 18 : PreLogin()
                    Case 16 : Login(msg)
                    Case 1 : Request(Sub() S.RunBatchText(Encoding.Unicode.GetString(msg, Hdr(msg), msg.Length - Hdr(msg)), New Frame With {.Sink = Me}), &HFD)
                    Case 3 : Rpc(msg)
                    Case 14 : Tm(msg)
                    Case 6 : DoneTok(&H20, 0, &HFD)
                End Select
                Send()
            Loop
        Catch ex As Exception
            If Not (TypeOf ex Is IO.IOException OrElse TypeOf ex Is ObjectDisposedException OrElse TypeOf ex Is SocketException) Then Console.Error.WriteLine(ex.ToString)
        Finally
            SyncLock Session.Live : Session.Live.Remove(S.Spid) : End SyncLock
            Try
                S.Close()
            Catch
            End Try
            Tcp.Close()
        End Try
    End Sub

    Private Shared Function Hdr(m As Byte()) As Integer
        Return BitConverter.ToInt32(m, 0)
    End Function

    Private Function ReadFull(b As Byte(), n As Integer) As Boolean
        Dim p = 0
        While p < n
            Dim k = Ns.Read(b, p, n - p)
            If k <= 0 Then Return False
            p += k
        End While
        Return True
    End Function

    Private Function ReadMsg(ByRef typ As Byte, ByRef status As Byte) As Byte()
        Dim body As New IO.MemoryStream, h(7) As Byte
        status = 0
        Do
            If Not ReadFull(h, 8) Then Return Nothing
            typ = h(0) : status = status Or h(1)
            Dim len = h(2) * 256 + h(3) - 8, b(Math.Max(len, 0) - 1) As Byte
            If Not ReadFull(b, len) Then Return Nothing
            body.Write(b, 0, len)
            If (h(1) And 1) <> 0 Then Exit Do
        Loop
        Return body.ToArray
    End Function

    Private Sub Send()
        Dim data = Ms.ToArray, pos = 0, id As Integer = 1
        Ms.SetLength(0)
        If data.Length = 0 Then Return
        Do
            Dim n = Math.Min(PacketSize - 8, data.Length - pos), last = pos + n >= data.Length
            Ns.Write(New Byte() {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, 0, CByte(id And 255), 0}, 0, 8)
            Ns.Write(data, pos, n)
            pos += n : id += 1
            If last Then Exit Do
        Loop
        Ns.Flush()
    End Sub

    ' ---------------------------------------------------------------- login

    Private Sub PreLogin()
        Dim data As Byte()() = {New Byte() {&HE, 0, &HF, &HA0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
        Dim off = 26
        For i = 0 To 4
            W.Write(CByte(i)) : W.Write(CByte(off >> 8)) : W.Write(CByte(off And 255)) : W.Write(CByte(0)) : W.Write(CByte(data(i).Length))
            off += data(i).Length
        Next
        W.Write(CByte(&HFF))
        For Each d In data : W.Write(d) : Next
    End Sub

    Private Sub Login(m As Byte())
        Dim str = Function(i As Integer) Encoding.Unicode.GetString(m, BitConverter.ToUInt16(m, i), BitConverter.ToUInt16(m, i + 2) * 2)
        PacketSize = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(m, 8)))
        Dim dbn = str(68)
        ' A missing or unknown database in LOGIN7 silently falls back to master, while SQL Server
        ' fails the login with error 4060 when the requested database cannot be opened.
        If dbn = "" OrElse Not Db.Exists(dbn) Then dbn = "master"
        LoginDb = dbn
        S.OpenDb(dbn)
        EnvDb(dbn, "master")
        Env(7, New Byte() {5}.Concat(Collation).ToArray, New Byte() {0})
        Dim prog = Encoding.Unicode.GetBytes("Microsoft SQL Server")
        W.Write(CByte(&HAD)) : W.Write(CUShort(1 + 4 + 1 + prog.Length + 4)) : W.Write(CByte(1)) : W.Write(New Byte() {&H74, 0, 0, 4})
        W.Write(CByte(prog.Length \ 2)) : W.Write(prog) : W.Write(New Byte() {&HE, 0, &HF, &HA0})
        Env(4, BV(PacketSize.ToString), BV("4096"))
        DoneTok(0, 0, &HFD)
    End Sub

    ' ---------------------------------------------------------------- tokens

    Private Shared Function BV(s As String) As Byte()
        Return {CByte(s.Length)}.Concat(Encoding.Unicode.GetBytes(s)).ToArray
    End Function

    Private Sub Env(type As Byte, nv As Byte(), ov As Byte())
        W.Write(CByte(&HE3)) : W.Write(CUShort(1 + nv.Length + ov.Length)) : W.Write(type) : W.Write(nv) : W.Write(ov)
    End Sub

    Public Sub EnvDb(n As String, old As String)
        Env(1, BV(n), BV(old))
        Msg(&HAB, 5701, 2, 0, "Changed database context to '" & n & "'.")
    End Sub

    Public Sub EnvTran(kind As Integer)
        If kind = 8 Then
            TranDesc += 1
            Env(8, New Byte() {8}.Concat(BitConverter.GetBytes(TranDesc)).ToArray, New Byte() {0})
        Else
            Env(CByte(kind), New Byte() {0}, New Byte() {8}.Concat(BitConverter.GetBytes(TranDesc)).ToArray)
        End If
    End Sub

    Private Sub Msg(tok As Byte, num As Integer, state As Byte, cls As Byte, text As String)
        Dim b As New IO.MemoryStream, bw As New IO.BinaryWriter(b)
        bw.Write(num) : bw.Write(state) : bw.Write(cls)
        bw.Write(CUShort(text.Length)) : bw.Write(Encoding.Unicode.GetBytes(text))
        bw.Write(BV("SALARY")) : bw.Write(CByte(0)) : bw.Write(1)
        W.Write(tok) : W.Write(CUShort(b.Length)) : W.Write(b.ToArray)
    End Sub

    Private Sub DoneTok(status As Integer, count As Long, tok As Byte)
        W.Write(tok) : W.Write(CUShort(status)) : W.Write(CUShort(0)) : W.Write(count)
    End Sub

    Public Overrides Sub Done(count As Long, counted As Boolean, inProc As Boolean)
        DoneTok(1 Or If(counted, &H10, 0), count, CByte(If(inProc, &HFF, &HFD)))
    End Sub

    Public Overrides Sub Info(text As String)
        Msg(&HAB, 0, 1, 0, text)
    End Sub

    ''' <summary>Runs one request under the database's lock; an error ends it with ERROR and DONE(ERROR).</summary>
    Private Sub Request(work As Action, tok As Byte)
        Dim err As SqlErr = Nothing, d = S.D
        ' Every request holds one monitor on the session's database for its whole run. That
        ' serializes all sessions on that database and gives error 1222 after 30 seconds. SQL
        ' Server instead locks rows and pages and, with the default LOCK_TIMEOUT of -1, waits
        ' without limit.
        If Threading.Monitor.TryEnter(d, 30000) Then
            Try
                S.BeginRequest()
                work()
            Catch ex As SqlErr
                err = ex
            Catch ex As Exception
                err = New SqlErr(50000, ex.Message)
                Console.Error.WriteLine(ex.ToString)
            Finally
                Threading.Monitor.Exit(d)
            End Try
        Else
            err = New SqlErr(1222, "Lock request time out period exceeded.")
        End If
        If err IsNot Nothing Then Msg(&HAA, err.Number, err.State, err.Severity, err.Message)
        DoneTok(If(err Is Nothing, 0, 2), 0, tok)
    End Sub

    ' ---------------------------------------------------------------- result sets

    ''' <summary>A column as it goes on the wire: I(nt), B(it), F(loat), D(atetime), S(tring), X (binary), G(uid).</summary>
    Private Class TCol
        Public Kind As Char, Size As Integer, Nullable As Boolean = True
    End Class

    Private Shared Function MakeCol(t As SqlType) As TCol
        Select Case t.Name
            Case "tinyint" : Return New TCol With {.Kind = "I"c, .Size = 1}
            Case "smallint" : Return New TCol With {.Kind = "I"c, .Size = 2}
            Case "int" : Return New TCol With {.Kind = "I"c, .Size = 4}
            Case "bigint" : Return New TCol With {.Kind = "I"c, .Size = 8}
            Case "bit" : Return New TCol With {.Kind = "B"c}
            Case "uniqueidentifier" : Return New TCol With {.Kind = "G"c}
        End Select
        If t.IsNum Then Return New TCol With {.Kind = "F"c}
        ' Time columns fall through to the string case and go out as nvarchar text, where SQL
        ' Server sends them in the TDS time type.
        If t.IsDate AndAlso t.Name <> "time" Then Return New TCol With {.Kind = "D"c}
        If t.IsBin Then Return New TCol With {.Kind = "X"c, .Size = If(t.Len <= 0 Or t.Len > 8000, -1, t.Len)}
        Return New TCol With {.Kind = "S"c, .Size = If(t.Len = -1 Or t.Len > 4000 Or t.Name.EndsWith("text") Or t.Name = "xml", -1, Math.Max(t.Len, 1))}
    End Function

    Private Shared Function Conv(c As TCol, v As Object) As Object
        If IsNull(v) Then Return Nothing
        Select Case c.Kind
            Case "I"c
                Dim n = ToNum(v)
                Return If(n Is Nothing, Nothing, If(TypeOf n Is Long, n, CObj(CLng(Math.Truncate(CDbl(n))))))
            Case "F"c
                Dim n = ToNum(v)
                Return If(n Is Nothing, Nothing, CObj(CDbl(n)))
            Case "B"c
                Dim n = ToNum(v)
                If n Is Nothing Then
                    Dim s = ToText(v).ToLower
                    Return If(s = "true", True, If(s = "false", CObj(False), Nothing))
                End If
                Return CDbl(n) <> 0
            Case "D"c
                Try
                    Dim d = CDate(ToDate(v))
                    ' Values that cannot be converted, including dates before 1753, are sent as
                    ' NULL here, while SQL Server raises a conversion or out-of-range error
                    ' instead.
                    Return If(d.Year < 1753, Nothing, CObj(d))
                Catch ex As SqlErr
                    Return Nothing
                End Try
            Case "X"c : Return If(TypeOf v Is Byte(), v, Encoding.UTF8.GetBytes(ToText(v)))
            Case "G"c
                Dim g As Guid
                Return If(Guid.TryParse(ToText(v), g), CObj(g), Nothing)
        End Select
        Return ToText(v)
    End Function

    Private Sub TypeInfo(c As TCol)
        Select Case c.Kind
            Case "I"c
                If c.Nullable Then W.Write(CByte(&H26)) : W.Write(CByte(c.Size)) Else W.Write(CByte(Choose(Array.IndexOf({1, 2, 4, 8}, c.Size) + 1, &H30, &H34, &H38, &H7F)))
            Case "B"c : If c.Nullable Then W.Write(New Byte() {&H68, 1}) Else W.Write(CByte(&H32))
            Case "F"c : If c.Nullable Then W.Write(New Byte() {&H6D, 8}) Else W.Write(CByte(&H3E))
            Case "D"c : If c.Nullable Then W.Write(New Byte() {&H6F, 8}) Else W.Write(CByte(&H3D))
            Case "S"c : W.Write(CByte(&HE7)) : W.Write(CUShort(If(c.Size = -1, &HFFFF, c.Size * 2))) : W.Write(Collation)
            Case "X"c : W.Write(CByte(&HA5)) : W.Write(CUShort(If(c.Size = -1, &HFFFF, c.Size)))
            Case "G"c : W.Write(New Byte() {&H24, 16})
        End Select
    End Sub

    Private Sub Value(c As TCol, v As Object)
        Dim nul = v Is Nothing
        Select Case c.Kind
            Case "I"c, "B"c, "F"c, "D"c, "G"c
                If c.Nullable Then
                    If nul Then W.Write(CByte(0)) : Return
                    W.Write(CByte(If(c.Kind = "I"c, c.Size, If(c.Kind = "B"c, 1, If(c.Kind = "G"c, 16, 8)))))
                End If
                Select Case c.Kind
                    Case "I"c : W.Write(BitConverter.GetBytes(CLng(v)), 0, c.Size)
                    Case "B"c : W.Write(CByte(If(CBool(v), 1, 0)))
                    Case "F"c : W.Write(CDbl(v))
                    Case "G"c : W.Write(CType(v, Guid).ToByteArray)
                    Case "D"c
                        Dim d = CDate(v), days = CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays), t = CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                        If t >= 25920000 Then t = 25919999
                        W.Write(days) : W.Write(CUInt(t))
                End Select
            Case Else
                Dim b = If(nul, Nothing, If(c.Kind = "S"c, Encoding.Unicode.GetBytes(CStr(v)), CType(v, Byte())))
                If c.Size = -1 Then
                    If nul Then W.Write(ULong.MaxValue) : Return
                    W.Write(CULng(b.Length))
                    If b.Length > 0 Then W.Write(CUInt(b.Length)) : W.Write(b)
                    W.Write(0UI)
                Else
                    If nul Then W.Write(CUShort(&HFFFF)) : Return
                    W.Write(CUShort(b.Length)) : W.Write(b)
                End If
        End Select
    End Sub

    Public Overrides Sub Rows(cols As List(Of OutCol), data As List(Of Object()), inProc As Boolean)
        Dim tc As New List(Of TCol)
        For i = 0 To cols.Count - 1
            Dim c = MakeCol(If(cols(i).Type, Session.Infer(data, i)))
            For Each r In data
                r(i) = Conv(c, r(i))
                If c.Size > 0 AndAlso (c.Kind = "S"c AndAlso r(i) IsNot Nothing AndAlso CStr(r(i)).Length > c.Size OrElse c.Kind = "X"c AndAlso r(i) IsNot Nothing AndAlso CType(r(i), Byte()).Length > c.Size) Then c.Size = -1
            Next
            Dim k = i
            c.Nullable = Not cols(i).NotNull OrElse data.Any(Function(r) r(k) Is Nothing)
            tc.Add(c)
        Next
        W.Write(CByte(&H81)) : W.Write(CUShort(tc.Count))
        For i = 0 To tc.Count - 1
            W.Write(0UI) : W.Write(CUShort(If(tc(i).Nullable, 1, 0) Or If(cols(i).Ident, &H10, 8))) : TypeInfo(tc(i))
            W.Write(BV(If(cols(i).Name, "")))
        Next
        If S.Browse Then
            Dim tabs = cols.Where(Function(c) c.Tbl IsNot Nothing).Select(Function(c) c.Tbl).Distinct(StringComparer.OrdinalIgnoreCase).ToList
            W.Write(CByte(&HA4)) : W.Write(CUShort(tabs.Sum(Function(t) 3 + 2 * t.Length)))
            For Each t In tabs : W.Write(CByte(1)) : W.Write(CUShort(t.Length)) : W.Write(Encoding.Unicode.GetBytes(t)) : Next
            Dim ci As New IO.MemoryStream, bw As New IO.BinaryWriter(ci)
            For i = 0 To cols.Count - 1
                Dim c = cols(i), ti = If(c.Tbl Is Nothing, 0, tabs.FindIndex(Function(t) String.Equals(t, c.Tbl, StringComparison.OrdinalIgnoreCase)) + 1)
                Dim diff = ti > 0 AndAlso Not String.Equals(c.Name, c.Col, StringComparison.Ordinal)
                bw.Write(CByte(i + 1)) : bw.Write(CByte(ti)) : bw.Write(CByte(If(ti = 0, 4, If(c.Key, 8, 0) Or If(diff, &H20, 0))))
                If diff Then bw.Write(BV(c.Col))
            Next
            W.Write(CByte(&HA5)) : W.Write(CUShort(ci.Length)) : W.Write(ci.ToArray)
        End If
        For Each r In data
            W.Write(CByte(&HD1))
            For i = 0 To tc.Count - 1 : Value(tc(i), r(i)) : Next
        Next
    End Sub

    ' ---------------------------------------------------------------- RPC and transactions

    Private Class TI
        Public Code As Byte, Len As Integer, Scale As Byte, T As SqlType
    End Class

    Private Shared ReadOnly Fixed As New Dictionary(Of Byte, String) From {
        {&H30, "tinyint"}, {&H34, "smallint"}, {&H38, "int"}, {&H7F, "bigint"}, {&H32, "bit"}, {&H3B, "real"}, {&H3E, "float"},
        {&H3D, "datetime"}, {&H3A, "smalldatetime"}, {&H3C, "money"}, {&H7A, "smallmoney"}}

    Private Shared Function ReadTI(r As IO.BinaryReader) As TI
        Dim t As New TI With {.Code = r.ReadByte}, n As String = Nothing
        Select Case t.Code
            Case &H26, &H68, &H6D, &H6F, &H6E, &H24
                t.Len = r.ReadByte
                n = If(t.Code = &H26, {"tinyint", "smallint", "", "int", "", "", "", "bigint"}(t.Len - 1), If(t.Code = &H68, "bit", If(t.Code = &H6D, "float",
                    If(t.Code = &H6F, "datetime", If(t.Code = &H6E, "money", "uniqueidentifier")))))
            Case &H6A, &H6C
                t.Len = r.ReadByte : Dim p = r.ReadByte : t.Scale = r.ReadByte : n = "decimal(" & p & "," & t.Scale & ")"
            Case &HE7, &HA7, &HAF, &HEF
                t.Len = r.ReadUInt16 : r.ReadBytes(5)
                n = If(t.Code = &HE7 Or t.Code = &HEF, "nvarchar", "varchar") & If(t.Len = &HFFFF, "(max)", "(" & If(t.Code = &HE7 Or t.Code = &HEF, t.Len \ 2, t.Len) & ")")
            Case &HA5, &HAD : t.Len = r.ReadUInt16 : n = "varbinary" & If(t.Len = &HFFFF, "(max)", "(" & t.Len & ")")
            Case &H29, &H2A, &H2B : t.Scale = r.ReadByte : n = If(t.Code = &H29, "time", "datetime2")
            Case &H28 : n = "date"
            Case &H22 : t.Len = r.ReadInt32 : n = "image"
            Case &H23, &H63 : t.Len = r.ReadInt32 : r.ReadBytes(5) : n = If(t.Code = &H23, "text", "ntext")
            Case Else
                If Not Fixed.TryGetValue(t.Code, n) Then Throw New SqlErr(8009, "The incoming tabular data stream (TDS) remote procedure call (RPC) protocol stream is incorrect. Type 0x" & Hex(t.Code) & " is unknown.")
                t.Len = -2
        End Select
        t.T = SqlType.Parse(n)
        Return t
    End Function

    Private Shared Function ReadValue(r As IO.BinaryReader, t As TI) As Object
        Select Case t.Code
            Case &HE7, &HA7, &HAF, &HEF, &HA5, &HAD, &H22, &H23, &H63
                Dim b As Byte()
                If t.Len = &HFFFF Then
                    Dim total = r.ReadUInt64
                    If total = ULong.MaxValue Then Return DBNull.Value
                    Dim ms As New IO.MemoryStream
                    Do
                        Dim k = r.ReadUInt32
                        If k = 0 Then Exit Do
                        ms.Write(r.ReadBytes(CInt(k)), 0, CInt(k))
                    Loop
                    b = ms.ToArray
                Else
                    Dim k = If(t.Code = &H22 Or t.Code = &H23 Or t.Code = &H63, r.ReadInt32, CInt(r.ReadUInt16))
                    If k = &HFFFF Or k = -1 Then Return DBNull.Value
                    b = r.ReadBytes(k)
                End If
                If t.Code = &HE7 Or t.Code = &HEF Or t.Code = &H63 Then Return Encoding.Unicode.GetString(b)
                If t.Code = &HA7 Or t.Code = &HAF Or t.Code = &H23 Then Return Encoding.GetEncoding(1252).GetString(b)
                Return b
        End Select
        Dim n = If(t.Len = -2, Choose(Array.IndexOf(Fixed.Keys.ToArray, t.Code) + 1, 1, 2, 4, 8, 1, 4, 8, 8, 4, 8, 4), r.ReadByte)
        If n = 0 Then Return DBNull.Value
        Dim v = r.ReadBytes(CInt(n))
        Select Case t.T.Name
            Case "tinyint" : Return CLng(v(0))
            Case "smallint" : Return CLng(BitConverter.ToInt16(v, 0))
            Case "int" : Return CLng(BitConverter.ToInt32(v, 0))
            Case "bigint" : Return BitConverter.ToInt64(v, 0)
            Case "bit" : Return v(0) <> 0
            Case "float", "real" : Return If(n = 4, CDbl(BitConverter.ToSingle(v, 0)), BitConverter.ToDouble(v, 0))
            Case "datetime", "smalldatetime"
                If n = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(v, 0)).AddMinutes(BitConverter.ToUInt16(v, 2))
                Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(v, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(v, 4) / 0.3))
            Case "money", "smallmoney"
                Return If(n = 4, BitConverter.ToInt32(v, 0) / 10000D, CDec((CLng(BitConverter.ToInt32(v, 0)) << 32) Or BitConverter.ToUInt32(v, 4)) / 10000D)
            Case "uniqueidentifier" : Return New Guid(v)
            Case "date" : Return New DateTime(1, 1, 1).AddDays(v(0) Or (CInt(v(1)) << 8) Or (CInt(v(2)) << 16))
            Case "time", "datetime2"
                Dim tl = If(t.T.Name = "time", n, n - 3), ticks As Long = 0
                For i = tl - 1 To 0 Step -1 : ticks = (ticks << 8) Or v(i) : Next
                Dim ts = TimeSpan.FromTicks(CLng(ticks * Math.Pow(10, 7 - t.Scale)))
                If t.T.Name = "time" Then Return ts.ToString
                Return New DateTime(1, 1, 1).AddDays(v(tl) Or (CInt(v(tl + 1)) << 8) Or (CInt(v(tl + 2)) << 16)).Add(ts)
        End Select
        Dim mag As Decimal = 0
        For i = n - 1 To 1 Step -1 : mag = mag * 256D + v(i) : Next
        mag /= CDec(Math.Pow(10, t.Scale))
        Return If(v(0) = 0, -mag, mag)
    End Function

    Private Sub Rpc(m As Byte())
        Dim r As New IO.BinaryReader(New IO.MemoryStream(m))
        r.BaseStream.Position = Hdr(m)
        Dim nl = r.ReadUInt16, name As String
        ' Of the numbered procedure IDs, only 10 (sp_executesql) maps to a real name. Others such
        ' as sp_prepare and sp_execute become sp_unsupported, though SQL Server runs them.
        If nl = &HFFFF Then name = If(r.ReadUInt16 = 10, "sp_executesql", "sp_unsupported") Else name = Encoding.Unicode.GetString(r.ReadBytes(nl * 2))
        r.ReadUInt16()
        Dim args As New List(Of Arg), perr As SqlErr = Nothing
        Try
            While r.BaseStream.Position < m.Length
                Dim b = r.ReadByte
                If b = &HFF Or b = &H80 Then Exit While
                Dim pn = Encoding.Unicode.GetString(r.ReadBytes(b * 2)), st = r.ReadByte
                Dim ti = ReadTI(r)
                args.Add(New Arg With {.Name = If(pn = "", Nothing, pn), .Output = (st And 1) <> 0, .Type = ti.T, .Value = ReadValue(r, ti)})
            End While
        Catch ex As SqlErr
            perr = ex
        End Try
        Request(Sub()
                    If perr IsNot Nothing Then Throw perr
                    Dim ret = S.CallProc(name, args, Me)
                    Session.Current = S
                    W.Write(CByte(&H79)) : W.Write(ret)
                    For i = 0 To args.Count - 1
                        Dim a = args(i)
                        If Not a.Output Then Continue For
                        Dim c = MakeCol(If(a.Type, SqlType.Parse("nvarchar(max)")))
                        If c.Kind = "S"c AndAlso a.Value IsNot Nothing AndAlso Not IsNull(a.Value) Then c.Size = -1
                        W.Write(CByte(&HAC)) : W.Write(CUShort(i)) : W.Write(BV(If(a.Name, ""))) : W.Write(CByte(1)) : W.Write(0UI) : W.Write(CUShort(9))
                        TypeInfo(c) : Value(c, Conv(c, a.Value))
                    Next
                End Sub, &HFE)
    End Sub

    Private Sub Tm(m As Byte())
        Dim p = Hdr(m), req = BitConverter.ToUInt16(m, p)
        Request(Sub()
                    Dim nm = Function(o As Integer) If(m.Length > o, Encoding.Unicode.GetString(m, o + 1, m(o)), "")
                    ' Only begin, commit, rollback and save requests act. Any other request type,
                    ' such as the DTC ones, gets a plain successful DONE with no effect. BEGIN
                    ' also ignores the isolation level and transaction name in the payload, which
                    ' SQL Server applies.
                    Select Case req
                        Case 5 : S.BeginTran()
                        Case 7 : S.CommitTran()
                        Case 8
                            Dim n = nm(p + 2)
                            S.RollbackTran(If(n = "", Nothing, n))
                        Case 9 : S.Savepoint(nm(p + 2))
                    End Select
                End Sub, &HFD)
    End Sub
End Class
