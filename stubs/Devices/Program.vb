' Stands in for the four devices VelleDex talks to, which cannot be had here. They share one
' simulated environment chamber (temperature, humidity, pressure):
'  - Omega USB pressure sensor: TCP 127.0.0.1:14221, reached through the FTDI stand-in (device
'    "USB Pressure"). Commands end CR LF; "ENQ" gives unit ID, firmware and range joined by CR LF,
'    "P" gives e.g. "14.7 PSIG"; every reply ends CR LF ">". No echo, nothing unasked.
'  - Digi Watchport/H temperature/humidity sensor on a pseudo-terminal: "I" -> "Watchport/H",
'    "TC" -> "+23.5000C", "TF" -> "+74.3000F", "H" -> "45%"; commands and replies end with CR.
'  - Digital-IO board ("ChipWorkx"): TCP 127.0.0.1:14220, several clients. Frames
'    "[Type:Chan:Seq:Len]" LF + Len chars of XML. OutputChange on the heat/cool/mist pins switches
'    the chamber; on any other pin 0-9 (a valve) it comes back 200 ms later to every client as an
'    InputChange on the feedback pin (default the same pin) with State 0 when the valve is on
'    (open) and 1 when off, so an "Open" verification reads ReceivedInput when the valve opens.
'  - CAN adapter with a few valves on a pseudo-terminal: GET_VALVE_LIST -> "01,SN10001;02,...;",
'    ASSIGN_VALVE_ADDRESS_<new>_<old>, and per valve (address NN anywhere in the command as a
'    2-digit field): GET_VALVE_POSITION -> "NN_ppp", GET_VALVE_STATE -> "NN_OPEN"/"NN_CLOSED",
'    GET_VALVE_SN -> "NN_SN: <serial>", MOVE_TO_POSITION_NN_YYY (0-360, else NAK), OPEN_VALVE,
'    CLOSE_VALVE, HOME_VALVE, JOG..._NN_Z_YYY (Z 0 clockwise, 1 counter-clockwise) -> "NN_ACK";
'    any other command -> "NN_NAK"; an address with no valve gets no reply. Lines end with CR.
' Chamber: heat +0.5 C/s, cool -0.5 C/s, mist +1 %/s; otherwise each drifts toward ambient
' 22 C / 40 % with a 300 s time constant. Pressure (closed chamber) = 14.7 PSIG x T/295.15 K.
' Usage: mono DeviceStandIns.exe [--watchport <pty>] [--can <pty>] [--heat 8] [--cool 7]
'   [--mist 9] [--feedback 0=0,2=5] [--valves 3] [--dio-port 14220] [--pressure-port 14221]
' The pty paths are the device sides of socat pairs (socat sets raw mode); one line per event
' goes to stdout.

Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports System.Xml

Module Program
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly Chamber As New Chamber()
    Private HeatPin, CoolPin, MistPin As Integer
    Private ReadOnly FeedbackPin As New Dictionary(Of Integer, Integer)
    Private ReadOnly DioClients As New List(Of NetworkStream)
    Private DioOutputs As Integer = 0
    Private DioInputs As Integer = &H3FF ' Inputs are high while their valve is closed.
    Private DioSeq As Integer = 0
    Private ReadOnly Valves As New List(Of CanValve)
    Private WatchportPolls, PressurePolls As Integer

    Sub Main(ByVal args As String())
        Dim opt As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For i As Integer = 0 To args.Length - 2 Step 2
            opt(args(i).TrimStart("-"c)) = args(i + 1)
        Next
        HeatPin = CInt(OptionOrDefault(opt, "heat", "8"))
        CoolPin = CInt(OptionOrDefault(opt, "cool", "7"))
        MistPin = CInt(OptionOrDefault(opt, "mist", "9"))
        For Each pair As String In OptionOrDefault(opt, "feedback", "").Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
            Dim pf As String() = pair.Split("="c)
            FeedbackPin(CInt(pf(0))) = CInt(pf(1))
        Next
        For v As Integer = 1 To CInt(OptionOrDefault(opt, "valves", "3"))
            Valves.Add(New CanValve With {.Address = v.ToString("00"), .Serial = "SN" & (10000 + v).ToString(Inv)})
        Next

        StartThread(Sub() DioServer(CInt(OptionOrDefault(opt, "dio-port", "14220"))))
        StartThread(Sub() PressureServer(CInt(OptionOrDefault(opt, "pressure-port", "14221"))))
        If opt.ContainsKey("watchport") Then StartThread(Sub() SerialDevice(opt("watchport"), "Watchport", AddressOf WatchportReply))
        If opt.ContainsKey("can") Then StartThread(Sub() SerialDevice(opt("can"), "CAN", AddressOf CanReply))
        Log("Devices: heat pin {0}, cool pin {1}, mist pin {2}, {3} CAN valves", HeatPin, CoolPin, MistPin, Valves.Count)
        Do
            Thread.Sleep(30000)
            Log("Chamber: {0:0.0} C {1:0} % {2:0.0} PSIG heat={3} cool={4} mist={5}; polls: watchport {6}, pressure {7}",
                Chamber.Temperature, Chamber.Humidity, Chamber.Pressure, Chamber.Heat, Chamber.Cool, Chamber.Mist,
                WatchportPolls, PressurePolls)
        Loop
    End Sub

    Private Function OptionOrDefault(ByVal opt As Dictionary(Of String, String), ByVal key As String, ByVal dflt As String) As String
        Return If(opt.ContainsKey(key), opt(key), dflt)
    End Function

    Private Sub StartThread(ByVal work As ThreadStart)
        Dim t As New Thread(work)
        t.IsBackground = True
        t.Start()
    End Sub

    Sub Log(ByVal fmt As String, ByVal ParamArray args As Object())
        Console.WriteLine(DateTime.Now.ToString("HH:mm:ss.fff", Inv) & " " & String.Format(Inv, fmt, args))
    End Sub

#Region "Pressure sensor (TCP, via the FTDI stand-in)"
    Private Sub PressureServer(ByVal port As Integer)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Log("Pressure: listening on 127.0.0.1:{0}", port)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            StartThread(Sub() PressureClient(client))
        Loop
    End Sub

    Private Sub PressureClient(ByVal client As TcpClient)
        Log("Pressure: client connected")
        Try
            Using client
                Dim s As NetworkStream = client.GetStream()
                Dim line As New StringBuilder()
                Dim buf(255) As Byte
                Dim n As Integer = s.Read(buf, 0, buf.Length)
                Do While n > 0
                    For i As Integer = 0 To n - 1
                        Dim c As Char = ChrW(buf(i))
                        If c <> vbCr AndAlso c <> vbLf Then
                            line.Append(c)
                        ElseIf line.Length > 0 Then
                            Dim reply As String = PressureReply(line.ToString().Trim()) & vbCrLf & ">"
                            line.Length = 0
                            Dim bytes As Byte() = Encoding.ASCII.GetBytes(reply)
                            s.Write(bytes, 0, bytes.Length)
                        End If
                    Next
                    n = s.Read(buf, 0, buf.Length)
                Loop
            End Using
        Catch ex As IOException
        End Try
        Log("Pressure: client disconnected")
    End Sub

    Private Function PressureReply(ByVal cmd As String) As String
        Select Case cmd.ToUpperInvariant()
            Case "ENQ"
                Log("Pressure: ENQ")
                Return "PX409-250GUSBH" & vbCrLf & "1.02" & vbCrLf & "0-250 PSIG"
            Case "P"
                Interlocked.Increment(PressurePolls)
                Return Chamber.Pressure.ToString("0.0", Inv) & " PSIG"
            Case Else
                Log("Pressure: unknown command '{0}'", cmd)
                Return "?"
        End Select
    End Function
#End Region

#Region "Serial devices on pseudo-terminals (Watchport/H, CAN adapter)"
    ''' <summary>
    ''' Reads CR-terminated commands from the device side of a pty and writes each reply + CR.
    ''' Reopens the path every second while it is missing or failing.
    ''' </summary>
    Private Sub SerialDevice(ByVal path As String, ByVal name As String, ByVal reply As Func(Of String, String))
        Do
            Try
                Using fs As New FileStream(path, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
                    Log("{0}: opened {1}", name, path)
                    Dim line As New StringBuilder()
                    Dim buf(255) As Byte
                    Dim n As Integer = fs.Read(buf, 0, buf.Length)
                    Do While n > 0
                        For i As Integer = 0 To n - 1
                            Dim c As Char = ChrW(buf(i))
                            If c <> vbCr AndAlso c <> vbLf AndAlso c <> ChrW(0) Then
                                line.Append(c)
                            ElseIf c = vbCr AndAlso line.Length > 0 Then
                                Dim answer As String = reply(line.ToString().Trim())
                                line.Length = 0
                                If answer IsNot Nothing Then
                                    Dim bytes As Byte() = Encoding.ASCII.GetBytes(answer & vbCr)
                                    fs.Write(bytes, 0, bytes.Length)
                                    fs.Flush()
                                End If
                            End If
                        Next
                        n = fs.Read(buf, 0, buf.Length)
                    Loop
                End Using
                Log("{0}: {1} closed", name, path)
            Catch ex As Exception
                Log("{0}: {1}: {2}", name, path, ex.Message)
            End Try
            Thread.Sleep(1000)
        Loop
    End Sub

    Private Function WatchportReply(ByVal cmd As String) As String
        Select Case cmd.ToUpperInvariant()
            Case "I"
                Log("Watchport: I -> Watchport/H")
                Return "Watchport/H"
            Case "TC", "TF"
                Interlocked.Increment(WatchportPolls)
                Dim t As Double = Chamber.Temperature
                If cmd.ToUpperInvariant() = "TF" Then t = t * 9 / 5 + 32
                Return If(t < 0, "-", "+") & Math.Abs(t).ToString("0.0000", Inv) & cmd.Substring(1, 1).ToUpperInvariant()
            Case "H"
                Return Math.Round(Chamber.Humidity).ToString("0", Inv) & "%"
            Case Else
                Log("Watchport: unknown command '{0}'", cmd)
                Return Nothing
        End Select
    End Function

    Private Class CanValve
        Public Address As String
        Public Serial As String
        Public Position As Integer = 0 ' degrees, 0 = closed
    End Class

    Private Function CanReply(ByVal cmd As String) As String
        Dim answer As String = CanAnswer(cmd.ToUpperInvariant())
        Log("CAN: {0} -> {1}", cmd, If(answer, "(no reply)"))
        Thread.Sleep(20) ' bus round trip
        Return answer
    End Function

    Private Function CanAnswer(ByVal cmd As String) As String
        SyncLock Valves
            If cmd = "GET_VALVE_LIST" Then
                Dim list As New StringBuilder()
                For Each v As CanValve In Valves
                    list.Append(v.Address & "," & v.Serial & ";")
                Next
                Return list.ToString()
            End If
            ' The valve address is the first 2-digit field; the command name is what precedes it.
            Dim fields As String() = cmd.Split("_"c)
            Dim idx As Integer = Array.FindIndex(fields, Function(f) f.Length = 2 AndAlso Char.IsDigit(f(0)) AndAlso Char.IsDigit(f(1)))
            If idx < 1 Then Return Nothing
            Dim name As String = String.Join("_", fields, 0, idx)
            Dim addr As String = fields(idx)
            Dim args As String() = fields.Skip(idx + 1).ToArray()
            If name = "ASSIGN_VALVE_ADDRESS" Then
                ' ASSIGN_VALVE_ADDRESS_<new>_<old>
                Dim old As CanValve = If(args.Length > 0, FindValve(args(0)), Nothing)
                If old Is Nothing OrElse (FindValve(addr) IsNot Nothing AndAlso FindValve(addr) IsNot old) Then Return addr & "_NAK"
                old.Address = addr
                Return addr & "_ACK"
            End If
            Dim valve As CanValve = FindValve(addr)
            If valve Is Nothing Then Return Nothing
            Dim number As Integer = -1
            If args.Length > 0 AndAlso Not Integer.TryParse(args(args.Length - 1), NumberStyles.None, Inv, number) Then number = -1
            Select Case name
                Case "GET_VALVE_POSITION"
                    Return addr & "_" & valve.Position.ToString("000", Inv)
                Case "GET_VALVE_STATE"
                    Return addr & "_" & If(valve.Position = 0, "CLOSED", "OPEN")
                Case "GET_VALVE_SN"
                    Return addr & "_SN: " & valve.Serial
                Case "MOVE_TO_POSITION"
                    If number < 0 OrElse number > 360 Then Return addr & "_NAK"
                    valve.Position = number Mod 360
                Case "OPEN_VALVE"
                    valve.Position = 90
                Case "CLOSE_VALVE", "HOME_VALVE"
                    valve.Position = 0
                Case Else
                    If Not name.StartsWith("JOG") OrElse number < 0 Then Return addr & "_NAK"
                    Dim ccw As Boolean = name.Contains("CCW") OrElse (args.Length > 1 AndAlso args(0) = "1")
                    valve.Position = ((valve.Position + If(ccw, -number, number)) Mod 360 + 360) Mod 360
            End Select
            Return addr & "_ACK"
        End SyncLock
    End Function

    Private Function FindValve(ByVal addr As String) As CanValve
        Return Valves.Find(Function(v) v.Address = addr)
    End Function
#End Region

#Region "Digital-IO board (TCP)"
    Private Sub DioServer(ByVal port As Integer)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Log("DIO: listening on 127.0.0.1:{0}", port)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            SyncLock DioClients
                DioClients.Add(client.GetStream())
            End SyncLock
            StartThread(Sub() DioClient(client))
        Loop
    End Sub

    ''' <summary>
    ''' Frame parser: "[" header "]", optional CR, LF, then Len payload characters. Keeps its state
    ''' across reads, so a frame may arrive in pieces. Bytes outside a frame are skipped.
    ''' </summary>
    Private Sub DioClient(ByVal client As TcpClient)
        Log("DIO: client connected ({0})", client.Client.RemoteEndPoint)
        Dim s As NetworkStream = client.GetStream()
        Try
            Dim header As New StringBuilder(), payload As New StringBuilder()
            Dim state As Integer = 0 ' 0 outside, 1 header, 2 wait LF, 3 payload
            Dim size As Integer = 0
            Dim buf(1023) As Byte
            Dim n As Integer = s.Read(buf, 0, buf.Length)
            Do While n > 0
                For i As Integer = 0 To n - 1
                    Dim c As Char = ChrW(buf(i))
                    If state = 3 Then
                        payload.Append(c)
                        If payload.Length = size Then DioMessage(payload.ToString()) : state = 0
                    ElseIf c = "["c Then
                        header.Length = 0 : state = 1
                    ElseIf state = 1 AndAlso c = "]"c Then
                        Dim parts As String() = header.ToString().Split(":"c)
                        state = If(parts.Length = 4 AndAlso Integer.TryParse(parts(3), size), 2, 0)
                    ElseIf state = 1 Then
                        header.Append(c)
                    ElseIf state = 2 AndAlso c = vbLf Then
                        payload.Length = 0
                        state = If(size > 0, 3, 0)
                    ElseIf state = 2 AndAlso c <> vbCr Then
                        state = 0
                    End If
                Next
                n = s.Read(buf, 0, buf.Length)
            Loop
        Catch ex As IOException
        End Try
        SyncLock DioClients
            DioClients.Remove(s)
        End SyncLock
        client.Close()
        Log("DIO: client disconnected")
    End Sub

    Private Sub DioMessage(ByVal xml As String)
        Try
            Dim doc As New XmlDocument()
            doc.LoadXml(xml)
            Select Case doc.DocumentElement.Name
                Case "OutputChange"
                    SetOutput(CInt(doc.DocumentElement("Index").InnerText), doc.DocumentElement("State").InnerText.Trim() = "1")
                Case "StatusPing"
                Case Else
                    Log("DIO: ignored message <{0}>", doc.DocumentElement.Name)
            End Select
        Catch ex As Exception
            Log("DIO: bad message ({0}): {1}", ex.Message, xml)
        End Try
    End Sub

    Private Sub SetOutput(ByVal pin As Integer, ByVal isOn As Boolean)
        Dim bit As Integer = If(pin < 16, 1 << pin, 0)
        SyncLock DioClients
            DioOutputs = If(isOn, DioOutputs Or bit, DioOutputs And Not bit)
        End SyncLock
        Dim chamberPin As Boolean = (pin = HeatPin OrElse pin = CoolPin OrElse pin = MistPin)
        If pin = HeatPin Then Chamber.SetOutput(Chamber.Heat, isOn)
        If pin = CoolPin Then Chamber.SetOutput(Chamber.Cool, isOn)
        If pin = MistPin Then Chamber.SetOutput(Chamber.Mist, isOn)
        If chamberPin Then
            Log("DIO: output {0} {1} -> chamber heat={2} cool={3} mist={4} ({5:0.0} C {6:0} %)", pin, If(isOn, "on", "off"),
                Chamber.Heat, Chamber.Cool, Chamber.Mist, Chamber.Temperature, Chamber.Humidity)
        ElseIf pin >= 0 AndAlso pin <= 9 Then
            Dim fb As Integer = If(FeedbackPin.ContainsKey(pin), FeedbackPin(pin), pin)
            Log("DIO: valve output {0} {1}; feedback on input {2} follows", pin, If(isOn, "on", "off"), fb)
            StartThread(Sub()
                            Thread.Sleep(200) ' valve travel time
                            SendInputChange(fb, If(isOn, 0, 1))
                        End Sub)
        Else
            Log("DIO: output {0} {1}", pin, If(isOn, "on", "off"))
        End If
    End Sub

    Private Sub SendInputChange(ByVal pin As Integer, ByVal state As Integer)
        SyncLock DioClients
            Dim bit As Integer = If(pin < 16, 1 << pin, 0)
            DioInputs = If(state = 1, DioInputs Or bit, DioInputs And Not bit)
            Dim nl As String = Environment.NewLine
            Dim xml As String = "<?xml version=""1.0"" encoding=""utf-8""?>" & nl & "<InputChange>" & nl &
                "  <Index>" & pin & "</Index>" & nl & "  <State>" & state & "</State>" & nl &
                "  <InputRegister>" & DioInputs & "</InputRegister>" & nl &
                "  <OutputRegister>" & DioOutputs & "</OutputRegister>" & nl & "</InputChange>"
            Dim frame As Byte() = Encoding.ASCII.GetBytes("[Msg:1:" & DioSeq & ":" & xml.Length & "]" & vbLf & xml)
            DioSeq = (DioSeq + 1) Mod 256
            For Each s As NetworkStream In DioClients.ToArray()
                Try
                    s.Write(frame, 0, frame.Length) ' one write, so the frame arrives in one read
                Catch ex As IOException
                    DioClients.Remove(s)
                End Try
            Next
            Log("DIO: InputChange input {0} state {1} to {2} client(s)", pin, state, DioClients.Count)
        End SyncLock
    End Sub
#End Region
End Module

''' <summary>
''' The simulated chamber. Values are brought up to date whenever they are read or an output
''' changes.
''' </summary>
Class Chamber
    Private Const AmbientTemp As Double = 22.0, AmbientHumid As Double = 40.0, DriftSeconds As Double = 300.0
    Private mTemp As Double = AmbientTemp, mHumid As Double = AmbientHumid
    Private mLast As DateTime = DateTime.UtcNow
    Public Heat, Cool, Mist As Boolean

    Public Sub SetOutput(ByRef output As Boolean, ByVal isOn As Boolean)
        SyncLock Me
            Update()
            output = isOn
        End SyncLock
    End Sub

    Private Sub Update()
        Dim now As DateTime = DateTime.UtcNow
        Dim dt As Double = (now - mLast).TotalSeconds
        Dim drift As Double = 1 - Math.Exp(-dt / DriftSeconds)
        mLast = now
        If Heat OrElse Cool Then
            mTemp += (If(Heat, 0.5, 0) - If(Cool, 0.5, 0)) * dt
        Else
            mTemp += (AmbientTemp - mTemp) * drift
        End If
        mHumid = If(Mist, mHumid + dt, mHumid + (AmbientHumid - mHumid) * drift)
        mTemp = Math.Max(-40, Math.Min(150, mTemp))
        mHumid = Math.Max(0, Math.Min(100, mHumid))
    End Sub

    Public ReadOnly Property Temperature As Double
        Get
            SyncLock Me
                Update()
                Return mTemp
            End SyncLock
        End Get
    End Property

    Public ReadOnly Property Humidity As Double
        Get
            SyncLock Me
                Update()
                Return mHumid
            End SyncLock
        End Get
    End Property

    Public ReadOnly Property Pressure As Double
        Get
            Return 14.7 * (Temperature + 273.15) / 295.15
        End Get
    End Property
End Class
