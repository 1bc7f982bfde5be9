' Stand-in for Microsoft SQL Server's network side: TDS 7.4 over TCP as Mono's System.Data.SqlClient (managed SNI)
' speaks it. Pre-login without encryption, SQL login, SQL batches, RPC of sp_executesql and of stored
' procedures (OUTPUT parameters), MARS (SMP framing), result sets, row counts and errors.
Imports System.Collections.Concurrent
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>One client TCP connection. With MARS it carries several SMP sessions, each running a TdsSession.</summary>
Public Class TdsConnection

    Private ReadOnly mClient As TcpClient
    Private ReadOnly mStream As NetworkStream
    Private ReadOnly mWriteLock As New Object
    Private ReadOnly mSessions As New Dictionary(Of Integer, SmpSession)
    Friend ReadOnly DataDir As String
    Friend ReadOnly SchemaPath As String
    Friend ReadOnly User As String
    Friend ReadOnly Password As String
    ''' <summary>The database chosen at login; the MARS sessions of the connection share it.</summary>
    Friend Db As Database
    Friend PacketSize As Integer = 4096

    Public Sub New(client As TcpClient, dataDir As String, schemaPath As String, user As String, password As String)
        mClient = client
        mStream = client.GetStream()
        Me.DataDir = dataDir
        Me.SchemaPath = schemaPath
        Me.User = user
        Me.Password = password
    End Sub

    Public Sub Run()
        Try
            Dim plain As New PlainChannel(Me)
            Dim msg As TdsMessage = TdsSession.ReadMessage(plain)
            If msg Is Nothing OrElse msg.Type <> &H12 Then Return
            Dim mars As Boolean = PreLogin(plain, msg.Data)
            Dim s As New TdsSession(Me, plain)
            If mars Then
                ' The client logs in on the bare connection and starts SMP after the login.
                msg = TdsSession.ReadMessage(plain)
                If msg Is Nothing Then Return
                s.Handle(msg)
                RunSmp()
            Else
                s.Run()
            End If
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("connection error: " & ex.ToString())
        Finally
            mClient.Close()
            If Db IsNot Nothing Then Db.Close()
        End Try
    End Sub

    ''' <summary>Answers PRELOGIN: no encryption, MARS as the client asks. Returns whether MARS is on.</summary>
    Private Function PreLogin(ch As Channel, data As Byte()) As Boolean
        Dim mars As Boolean = False
        Dim i As Integer = 0
        While i < data.Length AndAlso data(i) <> &HFF
            Dim off As Integer = data(i + 1) * 256 + data(i + 2)
            Dim len As Integer = data(i + 3) * 256 + data(i + 4)
            If data(i) = 4 AndAlso len > 0 Then mars = data(off) = 1
            i += 5
        End While
        ' options: VERSION(6) ENCRYPTION(1) INSTOPT(1) THREADID(0) MARS(1)
        Dim opts As Byte()() = {New Byte() {11, 0, &HB, &HB8, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {If(mars, CByte(1), CByte(0))}}
        Dim ms As New MemoryStream
        Dim dataOffset As Integer = opts.Length * 5 + 1
        For t As Integer = 0 To opts.Length - 1
            ms.WriteByte(CByte(t))
            ms.WriteByte(CByte(dataOffset >> 8)) : ms.WriteByte(CByte(dataOffset And &HFF))
            ms.WriteByte(0) : ms.WriteByte(CByte(opts(t).Length))
            dataOffset += opts(t).Length
        Next
        ms.WriteByte(&HFF)
        For Each o As Byte() In opts
            ms.Write(o, 0, o.Length)
        Next
        TdsSession.WriteMessage(ch, &H4, ms.ToArray(), PacketSize)
        Return mars
    End Function

    ''' <summary>Reads SMP frames and hands each session's data to it; answers every DATA frame with an ACK.</summary>
    Private Sub RunSmp()
        Try
            Do
                Dim h As Byte() = ReadExact(16)
                If h Is Nothing Then Exit Do
                Dim flags As Byte = h(1)
                Dim sid As Integer = BitConverter.ToUInt16(h, 2)
                Dim length As Integer = BitConverter.ToInt32(h, 4)
                Dim seq As UInteger = BitConverter.ToUInt32(h, 8)
                Dim wnd As UInteger = BitConverter.ToUInt32(h, 12)
                Dim payload As Byte() = If(length > 16, ReadExact(length - 16), New Byte() {})
                If payload Is Nothing Then Exit Do
                Dim s As SmpSession = Nothing
                SyncLock mSessions
                    If flags = &H1 Then
                        s = New SmpSession(Me, sid, wnd)
                        mSessions(sid) = s
                        Dim ts As New TdsSession(Me, s)
                        Dim t As New Thread(AddressOf ts.Run)
                        t.IsBackground = True
                        t.Start()
                        Continue Do
                    End If
                    mSessions.TryGetValue(sid, s)
                    If s IsNot Nothing AndAlso flags = &H4 Then mSessions.Remove(sid)
                End SyncLock
                If s Is Nothing Then Continue Do
                Select Case flags
                    Case &H2  ' ACK
                        s.SetWindow(wnd)
                    Case &H4  ' FIN
                        s.Finish()
                    Case &H8  ' DATA
                        s.SetWindow(wnd)
                        s.Receive(seq, payload)
                End Select
            Loop
        Finally
            SyncLock mSessions
                For Each s As SmpSession In mSessions.Values
                    s.Finish()
                Next
            End SyncLock
        End Try
    End Sub

    Friend Function ReadExact(n As Integer) As Byte()
        Dim buf(n - 1) As Byte
        Dim got As Integer = 0
        While got < n
            Dim k As Integer = mStream.Read(buf, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        End While
        Return buf
    End Function

    Friend Sub WriteRaw(data As Byte())
        SyncLock mWriteLock
            mStream.Write(data, 0, data.Length)
        End SyncLock
    End Sub

    Friend Shared Function SmpHeader(flags As Byte, sid As Integer, length As Integer, seq As UInteger, wnd As UInteger) As Byte()
        Dim h(15) As Byte
        h(0) = &H53
        h(1) = flags
        BitConverter.GetBytes(CUShort(sid)).CopyTo(h, 2)
        BitConverter.GetBytes(length).CopyTo(h, 4)
        BitConverter.GetBytes(seq).CopyTo(h, 8)
        BitConverter.GetBytes(wnd).CopyTo(h, 12)
        Return h
    End Function

End Class

''' <summary>Where a TDS session reads and writes its packets: the bare TCP stream, or an SMP session.</summary>
Friend MustInherit Class Channel
    ''' <summary>Exactly n bytes, or Nothing when the peer has gone.</summary>
    Public MustOverride Function ReadBytes(n As Integer) As Byte()
    Public MustOverride Sub WritePacket(pkt As Byte())
End Class

Friend Class PlainChannel
    Inherits Channel
    Private ReadOnly mConn As TdsConnection
    Public Sub New(conn As TdsConnection)
        mConn = conn
    End Sub
    Public Overrides Function ReadBytes(n As Integer) As Byte()
        Return mConn.ReadExact(n)
    End Function
    Public Overrides Sub WritePacket(pkt As Byte())
        mConn.WriteRaw(pkt)
    End Sub
End Class

''' <summary>One MARS session (SMP): its data arrives in DATA frames; what it writes goes out in DATA frames within the client's window.</summary>
Friend Class SmpSession
    Inherits Channel
    Private ReadOnly mConn As TdsConnection
    Private ReadOnly mSid As Integer
    Private ReadOnly mQueue As New BlockingCollection(Of Byte())
    Private mCurrent As Byte() = New Byte() {}
    Private mPos As Integer
    Private mSendSeq As UInteger
    Private mRecvSeq As UInteger
    Private mWindow As UInteger
    Private mClosed As Boolean

    Public Sub New(conn As TdsConnection, sid As Integer, window As UInteger)
        mConn = conn
        mSid = sid
        mWindow = window
    End Sub

    Public Sub SetWindow(wnd As UInteger)
        SyncLock Me
            mWindow = wnd
            Monitor.PulseAll(Me)
        End SyncLock
    End Sub

    Public Sub Receive(seq As UInteger, payload As Byte())
        Dim ackSeq As UInteger
        SyncLock Me
            mRecvSeq = seq
            ackSeq = mSendSeq
        End SyncLock
        mQueue.Add(payload)
        mConn.WriteRaw(TdsConnection.SmpHeader(&H2, mSid, 16, ackSeq, seq + 4UI))
    End Sub

    Public Sub Finish()
        SyncLock Me
            mClosed = True
            Monitor.PulseAll(Me)
        End SyncLock
        mQueue.CompleteAdding()
    End Sub

    Public Overrides Function ReadBytes(n As Integer) As Byte()
        Dim buf(n - 1) As Byte
        Dim got As Integer = 0
        While got < n
            If mPos >= mCurrent.Length Then
                If Not mQueue.TryTake(mCurrent, Timeout.Infinite) Then Return Nothing
                mPos = 0
                Continue While
            End If
            Dim k As Integer = Math.Min(n - got, mCurrent.Length - mPos)
            Buffer.BlockCopy(mCurrent, mPos, buf, got, k)
            mPos += k
            got += k
        End While
        Return buf
    End Function

    Public Overrides Sub WritePacket(pkt As Byte())
        Dim frame As Byte()
        SyncLock Me
            mSendSeq += 1UI
            While mSendSeq > mWindow AndAlso Not mClosed
                Monitor.Wait(Me)
            End While
            If mClosed Then Return
            frame = TdsConnection.SmpHeader(&H8, mSid, 16 + pkt.Length, mSendSeq, mRecvSeq + 4UI)
            ' Frame and packet go out together, under the connection's write lock.
            ReDim Preserve frame(16 + pkt.Length - 1)
            Buffer.BlockCopy(pkt, 0, frame, 16, pkt.Length)
            mConn.WriteRaw(frame)
        End SyncLock
    End Sub
End Class

Friend Class TdsMessage
    Public Type As Byte
    Public Data As Byte()
End Class

''' <summary>The TDS conversation of one session: login, then batches and RPCs, each answered with tokens.</summary>
Friend Class TdsSession

    Friend Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}   ' SQL_Latin1_General_CP1_CI_AS
    Private ReadOnly mConn As TdsConnection
    Private ReadOnly mCh As Channel

    Public Sub New(conn As TdsConnection, ch As Channel)
        mConn = conn
        mCh = ch
    End Sub

    Public Sub Run()
        Try
            Do
                Dim msg As TdsMessage = ReadMessage(mCh)
                If msg Is Nothing Then Exit Do
                Handle(msg)
            Loop
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("session error: " & ex.ToString())
        End Try
    End Sub

    ''' <summary>Answers one request message.</summary>
    Public Sub Handle(msg As TdsMessage)
        Dim tb As New TokenBuffer
        Select Case msg.Type
            Case &H10 : Login(msg.Data, tb)
            Case &H1 : SqlBatch(msg.Data, tb)
            Case &H3 : Rpc(msg.Data, tb)
            Case &H6 : tb.Done(&HFD, &H20, 0, 0)   ' attention: the request has already been answered
            Case Else
                tb.ErrorToken(50000, "Unsupported TDS message type " & msg.Type)
                tb.Done(&HFD, &H2, 0, 0)
        End Select
        WriteMessage(mCh, &H4, tb.ToArray(), mConn.PacketSize)
    End Sub

    Public Shared Function ReadMessage(ch As Channel) As TdsMessage
        Dim ms As New MemoryStream
        Dim msg As New TdsMessage
        Do
            Dim h As Byte() = ch.ReadBytes(8)
            If h Is Nothing Then Return Nothing
            Dim len As Integer = h(2) * 256 + h(3)
            If len > 8 Then
                Dim body As Byte() = ch.ReadBytes(len - 8)
                If body Is Nothing Then Return Nothing
                ms.Write(body, 0, body.Length)
            End If
            msg.Type = h(0)
            If (h(1) And 1) <> 0 Then Exit Do
        Loop
        msg.Data = ms.ToArray()
        Return msg
    End Function

    Public Shared Sub WriteMessage(ch As Channel, type As Byte, data As Byte(), packetSize As Integer)
        Dim max As Integer = packetSize - 8
        Dim pos As Integer = 0
        Dim id As Integer = 1
        Do
            Dim n As Integer = Math.Min(max, data.Length - pos)
            Dim last As Boolean = pos + n >= data.Length
            Dim pkt(n + 7) As Byte
            pkt(0) = type
            pkt(1) = If(last, CByte(1), CByte(0))
            pkt(2) = CByte((n + 8) >> 8)
            pkt(3) = CByte((n + 8) And &HFF)
            ' SQL Server puts the session's own SPID in every packet header. This stub writes 51
            ' on every packet of every connection and MARS session.
            pkt(5) = 51   ' SPID
            pkt(6) = CByte(id And &HFF)
            Buffer.BlockCopy(data, pos, pkt, 8, n)
            ch.WritePacket(pkt)
            pos += n
            id += 1
            If last Then Exit Do
        Loop
    End Sub

    ''' <summary>
    ''' The user and password must be the stand-in's login (else error 18456), and the database the one it serves,
    ''' which is also the login's default database (else error 4060).
    ''' </summary>
    Private Sub Login(data As Byte(), tb As TokenBuffer)
        Dim packetSize As Integer = BitConverter.ToInt32(data, 8)
        Dim user As String = LoginField(data, 40)
        ' LOGIN7 obfuscates the password: each byte had its nibbles swapped and was then XORed with A5.
        Dim pw(BitConverter.ToUInt16(data, 46) * 2 - 1) As Byte
        Buffer.BlockCopy(data, BitConverter.ToUInt16(data, 44), pw, 0, pw.Length)
        For i As Integer = 0 To pw.Length - 1
            Dim b As Integer = pw(i) Xor &HA5
            pw(i) = CByte(((b << 4) Or (b >> 4)) And &HFF)
        Next
        Dim served As String = Path.GetFileNameWithoutExtension(mConn.SchemaPath)
        Dim dbName As String = LoginField(data, 68)
        If dbName = "" Then dbName = served
        If Not String.Equals(user, mConn.User, StringComparison.OrdinalIgnoreCase) OrElse Encoding.Unicode.GetString(pw) <> mConn.Password Then
            tb.ErrorToken(18456, "Login failed for user '" & user & "'.")
            tb.Done(&HFD, &H2, 0, 0)
            Return
        End If
        If Not String.Equals(dbName, served, StringComparison.OrdinalIgnoreCase) Then
            tb.ErrorToken(4060, "Cannot open database """ & dbName & """ requested by the login. The login failed.")
            tb.Done(&HFD, &H2, 0, 0)
            Return
        End If
        Try
            mConn.Db = New Database(mConn.DataDir, dbName, mConn.SchemaPath)
        Catch ex As Exception
            tb.ErrorToken(4060, "Cannot open database """ & dbName & """ requested by the login. " & ex.Message)
            tb.Done(&HFD, &H2, 0, 0)
            Return
        End Try
        ' SQL Server's login reply also carries a language ENVCHANGE and informational messages
        ' such as 5701 and 5703. This stub sends only the database change, the collation,
        ' LOGINACK, an optional packet-size change and DONE.
        tb.EnvChange(1, dbName, "master")
        tb.EnvChangeCollation(Collation)
        tb.LoginAck()
        If packetSize >= 512 AndAlso packetSize <= 32767 Then
            tb.EnvChange(4, packetSize.ToString(), mConn.PacketSize.ToString())
            mConn.PacketSize = packetSize
        End If
        tb.Done(&HFD, 0, 0, 0)
    End Sub

    ''' <summary>A LOGIN7 string: its offset and length in characters stand at pos and pos + 2.</summary>
    Private Shared Function LoginField(data As Byte(), pos As Integer) As String
        Return Encoding.Unicode.GetString(data, BitConverter.ToUInt16(data, pos), BitConverter.ToUInt16(data, pos + 2) * 2)
    End Function

    Private Sub SqlBatch(data As Byte(), tb As TokenBuffer)
        Dim headers As Integer = BitConverter.ToInt32(data, 0)
        Dim sql As String = Encoding.Unicode.GetString(data, headers, data.Length - headers)
        Dim results As New List(Of StmtResult)
        Dim err As Exception = Nothing
        SyncLock mConn.Db
            Try
                mConn.Db.ExecuteBatch(sql, New Dictionary(Of String, Object), results)
            Catch ex As Exception
                err = ex
            End Try
        End SyncLock
        WriteResults(tb, results, &HFD, err Is Nothing)
        If err IsNot Nothing Then
            WriteError(tb, err)
            tb.Done(&HFD, &H2, 0, 0)
        ElseIf results.Count = 0 Then
            tb.Done(&HFD, 0, 0, 0)
        End If
    End Sub

    Private Sub Rpc(data As Byte(), tb As TokenBuffer)
        Dim rd As New TdsReader(data)
        rd.Pos = BitConverter.ToInt32(data, 0)   ' past ALL_HEADERS
        Dim nameLen As Integer = rd.U16()
        Dim procName As String
        If nameLen = &HFFFF Then
            Dim id As Integer = rd.U16()
            ' SQL Server accepts every well-known procedure id in an RPC, such as sp_prepare or
            ' sp_execute. This stub recognises only id 10 as sp_executesql. Any other id becomes a
            ' name like "#12" and goes to ExecuteProcedure.
            procName = If(id = 10, "sp_executesql", "#" & id)
        Else
            procName = rd.UString(nameLen)
        End If
        rd.U16()   ' option flags
        Dim names As New List(Of String)
        Dim isOut As New List(Of Boolean)
        Dim values As New List(Of Object)
        Dim results As New List(Of StmtResult)
        Dim outputs As List(Of ProcOutput) = Nothing
        Dim err As Exception = Nothing
        Try
            While rd.Pos < data.Length AndAlso data(rd.Pos) < &H80
                names.Add(rd.BVarChar())
                isOut.Add((rd.U8() And 1) <> 0)
                values.Add(rd.TypeAndValue())
            End While
        Catch ex As SqlError
            err = ex
        End Try

        SyncLock mConn.Db
            Try
                If err IsNot Nothing Then Throw err
                If procName.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                    ' @stmt, @params (the declarations), then the parameters themselves
                    Dim args As New Dictionary(Of String, Object)
                    For i As Integer = 2 To names.Count - 1
                        args(names(i).TrimStart("@"c).ToLowerInvariant()) = values(i)
                    Next
                    mConn.Db.ExecuteBatch(CStr(values(0)), args, results)
                Else
                    Dim args As New Dictionary(Of String, Object)
                    For i As Integer = 0 To names.Count - 1
                        args(names(i).TrimStart("@"c).ToLowerInvariant()) = values(i)
                    Next
                    outputs = mConn.Db.ExecuteProcedure(procName, args, results)
                End If
            Catch ex As Exception
                err = ex
            End Try
        End SyncLock
        WriteResults(tb, results, &HFF, True)
        If err IsNot Nothing Then
            WriteError(tb, err)
            tb.Done(&HFE, &H2, &HE0, 0)
            Return
        End If
        ' SQL Server returns the value of the procedure's RETURN statement, or 0 when there is
        ' none. This stub always sends 0.
        tb.ReturnStatus(0)
        If outputs IsNot Nothing Then
            For i As Integer = 0 To names.Count - 1
                If Not isOut(i) Then Continue For
                Dim key As String = names(i).TrimStart("@"c)
                Dim o As ProcOutput = outputs.Find(Function(x) x.Name.Equals(key, StringComparison.OrdinalIgnoreCase))
                If o IsNot Nothing Then tb.ReturnValue(i, names(i), WireType.FromSql(o.SqlType), o.Value)
            Next
        End If
        tb.Done(&HFE, 0, &HE0, 0)
    End Sub

    ''' <summary>COLMETADATA + ROWs for row sets, then a DONE (or DONEINPROC) with the count for each statement.</summary>
    Private Shared Sub WriteResults(tb As TokenBuffer, results As List(Of StmtResult), doneToken As Byte, lastIsFinal As Boolean)
        For i As Integer = 0 To results.Count - 1
            Dim r As StmtResult = results(i)
            If r.Columns IsNot Nothing Then
                Dim types As New List(Of WireType)
                For Each c As SqlColumn In r.Columns
                    types.Add(WireType.FromSql(c.SqlType))
                Next
                tb.ColMetadata(r.Columns, types)
                For Each row As Object() In r.Rows
                    tb.Row(types, row)
                Next
            End If
            Dim more As Boolean = doneToken = &HFF OrElse Not lastIsFinal OrElse i < results.Count - 1
            tb.Done(doneToken, If(more, &H1, 0) Or &H10, r.CurCmd, r.Count)
        Next
    End Sub

    Private Shared Sub WriteError(tb As TokenBuffer, ex As Exception)
        Dim se As SqlError = TryCast(ex, SqlError)
        Dim msg As String = ex.Message
        ' SQLite's "no such table: X" in SQL Server's words
        Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(msg, "no such table: (\S+)")
        If m.Success Then
            tb.ErrorToken(208, "Invalid object name '" & m.Groups(1).Value & "'.")
        Else
            tb.ErrorToken(If(se IsNot Nothing, se.Number, 50000), msg)
        End If
    End Sub

End Class

''' <summary>The wire form (TYPE_INFO and values) of a T-SQL column or parameter type.</summary>
Friend Class WireType
    Public Code As Byte      ' 26 INTN, 68 BITN, 6A DECIMALN, 6D FLTN, 6F DATETIMN, E7 NVARCHAR
    Public Size As Integer   ' INTN bytes; NVARCHAR max bytes, -1 = max (PLP)
    Public Precision As Byte
    Public Scale As Byte

    Private Shared ReadOnly Epoch As New DateTime(1900, 1, 1)

    Public Shared Function FromSql(decl As String) As WireType
        Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(If(decl, "").Trim().ToLowerInvariant(), "^(\w+)\s*(?:\(\s*(\w+)\s*(?:,\s*(\d+)\s*)?\))?")
        Dim n As String = m.Groups(1).Value
        Dim a As String = m.Groups(2).Value
        Select Case n
            Case "int", "integer" : Return New WireType With {.Code = &H26, .Size = 4}
            Case "bigint" : Return New WireType With {.Code = &H26, .Size = 8}
            Case "smallint" : Return New WireType With {.Code = &H26, .Size = 2}
            Case "tinyint" : Return New WireType With {.Code = &H26, .Size = 1}
            Case "bit" : Return New WireType With {.Code = &H68, .Size = 1}
            Case "decimal", "numeric"
                Return New WireType With {.Code = &H6A, .Size = 17, .Precision = CByte(If(a = "", 18, CInt(a))),
                                          .Scale = CByte(If(m.Groups(3).Value = "", 0, CInt(m.Groups(3).Value)))}
            ' SQL Server sends real as a 4-byte FLTN. This stub sends real, like float, as 8
            ' bytes.
            Case "float", "real", "double" : Return New WireType With {.Code = &H6D, .Size = 8}
            ' SQL Server sends date, datetime2 and smalldatetime with their own wire types (DATEN,
            ' DATETIME2N, 4-byte DATETIMN). This stub sends all four names as 8-byte DATETIME.
            Case "datetime", "smalldatetime", "date", "datetime2" : Return New WireType With {.Code = &H6F, .Size = 8}
        End Select
        ' nvarchar(n) / varchar(n) / text and anything else: nvarchar
        Dim chars As Integer = 4000
        If a = "max" Then
            chars = -1
        ElseIf a <> "" Then
            chars = CInt(a)
        End If
        ' SQL Server keeps varchar, char and text columns in their own wire types. Here they and
        ' any unknown type name become NVARCHAR. Any length over 4000 becomes nvarchar(max).
        Return New WireType With {.Code = &HE7, .Size = If(chars < 0 OrElse chars > 4000, -1, chars * 2)}
    End Function

    Public Sub WriteInfo(w As BinaryWriter)
        w.Write(Code)
        Select Case Code
            Case &H6A
                w.Write(CByte(Size)) : w.Write(Precision) : w.Write(Scale)
            Case &HE7
                w.Write(If(Size < 0, CUShort(&HFFFF), CUShort(Size)))
                w.Write(TdsSession.Collation)
            Case Else
                w.Write(CByte(Size))
        End Select
    End Sub

    Public Sub WriteValue(w As BinaryWriter, v As Object)
        Dim isNull As Boolean = v Is Nothing OrElse TypeOf v Is DBNull
        Dim inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        Select Case Code
            Case &H26
                If isNull Then w.Write(CByte(0)) : Return
                Dim x As Long = Convert.ToInt64(v, inv)
                w.Write(CByte(Size))
                Select Case Size
                    Case 1 : w.Write(CByte(x))
                    Case 2 : w.Write(CShort(x))
                    Case 4 : w.Write(CInt(x))
                    Case Else : w.Write(x)
                End Select
            Case &H68
                If isNull Then w.Write(CByte(0)) : Return
                w.Write(CByte(1)) : w.Write(If(Convert.ToBoolean(v, inv), CByte(1), CByte(0)))
            Case &H6A
                If isNull Then w.Write(CByte(0)) : Return
                Dim d As Decimal = Math.Round(Convert.ToDecimal(v, inv), Scale, MidpointRounding.AwayFromZero)
                Dim bits As Integer() = Decimal.GetBits(Decimal.Round(d * CDec(Math.Pow(10, Scale))))
                w.Write(CByte(17))
                w.Write(If(d < 0, CByte(0), CByte(1)))
                w.Write(bits(0)) : w.Write(bits(1)) : w.Write(bits(2)) : w.Write(0)
            Case &H6D
                If isNull Then w.Write(CByte(0)) : Return
                w.Write(CByte(8)) : w.Write(Convert.ToDouble(v, inv))
            Case &H6F
                If isNull Then w.Write(CByte(0)) : Return
                Dim d As DateTime = If(TypeOf v Is DateTime, CDate(v), DateTime.Parse(CStr(v), inv))
                Dim days As Integer = (d.Date - Epoch).Days
                Dim ms As Long = d.TimeOfDay.Ticks \ TimeSpan.TicksPerMillisecond
                Dim ticks As Long = (ms * 3 + 5) \ 10   ' 1/300 s
                If ticks >= 25920000 Then days += 1 : ticks = 0
                w.Write(CByte(8)) : w.Write(days) : w.Write(CUInt(ticks))
            Case Else
                If Size < 0 Then
                    If isNull Then w.Write(ULong.MaxValue) : Return
                    Dim b As Byte() = Encoding.Unicode.GetBytes(Convert.ToString(v, inv))
                    w.Write(CULng(b.Length))
                    If b.Length > 0 Then w.Write(b.Length) : w.Write(b)
                    w.Write(0)
                Else
                    If isNull Then w.Write(CUShort(&HFFFF)) : Return
                    Dim b As Byte() = Encoding.Unicode.GetBytes(Convert.ToString(v, inv))
                    w.Write(CUShort(b.Length)) : w.Write(b)
                End If
        End Select
    End Sub
End Class

''' <summary>Builds the token stream of one response.</summary>
Friend Class TokenBuffer
    Private ReadOnly mStream As New MemoryStream
    Public ReadOnly W As New BinaryWriter(mStream)

    Public Function ToArray() As Byte()
        W.Flush()
        Return mStream.ToArray()
    End Function

    Private Shared Sub BVarChar(w As BinaryWriter, s As String)
        w.Write(CByte(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>A token with a 2-byte length: the body is written by fill.</summary>
    Private Sub Sized(token As Byte, fill As Action(Of BinaryWriter))
        Dim ms As New MemoryStream
        Dim bw As New BinaryWriter(ms)
        fill(bw)
        bw.Flush()
        W.Write(token) : W.Write(CUShort(ms.Length)) : W.Write(ms.ToArray())
    End Sub

    Public Sub Done(token As Byte, status As Integer, curCmd As Integer, count As Long)
        W.Write(token) : W.Write(CUShort(status)) : W.Write(CUShort(curCmd)) : W.Write(count)
    End Sub

    Public Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        Sized(&HE3, Sub(bw)
                        bw.Write(type)
                        BVarChar(bw, newValue)
                        BVarChar(bw, oldValue)
                    End Sub)
    End Sub

    Public Sub EnvChangeCollation(collation As Byte())
        Sized(&HE3, Sub(bw)
                        bw.Write(CByte(7)) : bw.Write(CByte(collation.Length)) : bw.Write(collation) : bw.Write(CByte(0))
                    End Sub)
    End Sub

    Public Sub LoginAck()
        Sized(&HAD, Sub(bw)
                        bw.Write(CByte(1))
                        bw.Write(New Byte() {&H74, 0, 0, &H4})     ' TDS 7.4
                        BVarChar(bw, "Microsoft SQL Server")
                        ' SQL Server reports its real product version here. This stub always
                        ' reports 11.0.3000.
                        bw.Write(New Byte() {11, 0, &HB, &HB8})    ' 11.0.3000
                    End Sub)
    End Sub

    Public Sub ErrorToken(number As Integer, message As String)
        Sized(&HAA, Sub(bw)
                        bw.Write(number) : bw.Write(CByte(1)) : bw.Write(CByte(16))
                        bw.Write(CUShort(message.Length)) : bw.Write(Encoding.Unicode.GetBytes(message))
                        BVarChar(bw, "SqlServerStandIn")
                        BVarChar(bw, "")
                        bw.Write(1)
                    End Sub)
    End Sub

    Public Sub ColMetadata(cols As List(Of SqlColumn), types As List(Of WireType))
        W.Write(CByte(&H81)) : W.Write(CUShort(cols.Count))
        For i As Integer = 0 To cols.Count - 1
            ' SQL Server reports each column's real user type and flags, such as nullability,
            ' identity and updatability. This stub marks every column nullable with user type 0.
            W.Write(0UI) : W.Write(CUShort(1))   ' user type; flags: nullable
            types(i).WriteInfo(W)
            BVarChar(W, cols(i).Name)
        Next
    End Sub

    Public Sub Row(types As List(Of WireType), values As Object())
        W.Write(CByte(&HD1))
        For i As Integer = 0 To types.Count - 1
            types(i).WriteValue(W, values(i))
        Next
    End Sub

    Public Sub ReturnStatus(value As Integer)
        W.Write(CByte(&H79)) : W.Write(value)
    End Sub

    Public Sub ReturnValue(ordinal As Integer, name As String, type As WireType, value As Object)
        W.Write(CByte(&HAC)) : W.Write(CUShort(ordinal))
        BVarChar(W, name)
        W.Write(CByte(1)) : W.Write(0UI) : W.Write(CUShort(1))
        type.WriteInfo(W)
        type.WriteValue(W, value)
    End Sub
End Class

''' <summary>Reads the parts of a request: integers, strings, and typed parameter values.</summary>
Friend Class TdsReader
    Private ReadOnly b As Byte()
    Public Pos As Integer

    Private Shared ReadOnly Epoch As New DateTime(1900, 1, 1)

    Public Sub New(data As Byte())
        b = data
    End Sub

    Public Function U8() As Integer
        Pos += 1
        Return b(Pos - 1)
    End Function

    Public Function U16() As Integer
        Pos += 2
        Return BitConverter.ToUInt16(b, Pos - 2)
    End Function

    Public Function Bytes(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Buffer.BlockCopy(b, Pos, r, 0, n)
        Pos += n
        Return r
    End Function

    Public Function UString(chars As Integer) As String
        Pos += chars * 2
        Return Encoding.Unicode.GetString(b, Pos - chars * 2, chars * 2)
    End Function

    Public Function BVarChar() As String
        Return UString(U8())
    End Function

    ''' <summary>TYPE_INFO then the value, as a .NET value (DBNull for NULL). DATETIME keeps its 1/300 s.</summary>
    Public Function TypeAndValue() As Object
        Dim t As Integer = U8()
        Select Case t
            Case &H26  ' INTN
                U8()
                Select Case U8()
                    Case 0 : Return DBNull.Value
                    Case 1 : Return CByte(U8())
                    Case 2 : Pos += 2 : Return BitConverter.ToInt16(b, Pos - 2)
                    Case 4 : Pos += 4 : Return BitConverter.ToInt32(b, Pos - 4)
                    Case Else : Pos += 8 : Return BitConverter.ToInt64(b, Pos - 8)
                End Select
            Case &H68  ' BITN
                U8()
                If U8() = 0 Then Return DBNull.Value
                Return U8() <> 0
            Case &H6A, &H6C  ' DECIMALN, NUMERICN
                U8()
                U8()
                Dim scale As Integer = U8()
                Dim n As Integer = U8()
                If n = 0 Then Return DBNull.Value
                Dim positive As Boolean = U8() = 1
                Dim mag As Byte() = Bytes(n - 1)
                ReDim Preserve mag(15)
                Return New Decimal(BitConverter.ToInt32(mag, 0), BitConverter.ToInt32(mag, 4), BitConverter.ToInt32(mag, 8), Not positive, CByte(scale))
            Case &H6D  ' FLTN
                U8()
                Select Case U8()
                    Case 0 : Return DBNull.Value
                    Case 4 : Pos += 4 : Return CDbl(BitConverter.ToSingle(b, Pos - 4))
                    Case Else : Pos += 8 : Return BitConverter.ToDouble(b, Pos - 8)
                End Select
            Case &H6F  ' DATETIMN
                U8()
                Select Case U8()
                    Case 0 : Return DBNull.Value
                    Case 4
                        Dim sd As Integer = U16()
                        Return Epoch.AddDays(sd).AddMinutes(U16())
                    Case Else
                        Dim days As Integer = BitConverter.ToInt32(b, Pos)
                        Dim ticks As Long = BitConverter.ToUInt32(b, Pos + 4)
                        Pos += 8
                        Return Epoch.AddDays(days).AddMilliseconds((ticks * 10 + 1) \ 3)
                End Select
            Case &HE7, &HA7, &HEF, &HAF  ' NVARCHAR, VARCHAR, NCHAR, CHAR
                Dim maxLen As Integer = U16()
                ' The collation bytes are skipped. SQL Server decodes VARCHAR and CHAR values with
                ' the code page of the collation the client sent. This stub always uses code page
                ' 1252.
                Pos += 5   ' collation
                Dim raw As Byte() = If(maxLen = &HFFFF, Plp(), ShortValue())
                If raw Is Nothing Then Return DBNull.Value
                If t = &HE7 OrElse t = &HEF Then Return Encoding.Unicode.GetString(raw)
                Return Encoding.GetEncoding(1252).GetString(raw)
            Case &H63, &H23  ' NTEXT, TEXT (sp_executesql sends a @stmt over 4000 characters as ntext)
                Pos += 4 + 5   ' max length, collation
                Dim n As Integer = BitConverter.ToInt32(b, Pos)
                Pos += 4
                If n = -1 Then Return DBNull.Value
                Dim raw As Byte() = Bytes(n)
                If t = &H63 Then Return Encoding.Unicode.GetString(raw)
                Return Encoding.GetEncoding(1252).GetString(raw)
            Case Else
                ' SQL Server accepts any parameter type, including binary, money, uniqueidentifier
                ' and the newer date and time types. This stub rejects every type not listed above
                ' with error 50000.
                Throw New SqlError(50000, "Unsupported parameter type 0x" & t.ToString("X2"))
        End Select
    End Function

    Private Function ShortValue() As Byte()
        Dim n As Integer = U16()
        If n = &HFFFF Then Return Nothing
        Return Bytes(n)
    End Function

    ''' <summary>A PLP value (the MAX types): total length, then chunks up to a zero-length one.</summary>
    Private Function Plp() As Byte()
        Dim total As ULong = BitConverter.ToUInt64(b, Pos)
        Pos += 8
        If total = ULong.MaxValue Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n As Integer = BitConverter.ToInt32(b, Pos)
            Pos += 4
            If n = 0 Then Exit Do
            ms.Write(b, Pos, n)
            Pos += n
        Loop
        Return ms.ToArray()
    End Function
End Class
