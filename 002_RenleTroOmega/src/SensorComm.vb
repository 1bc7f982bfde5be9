' Talks to a pressure sensor over a serial or Ethernet byte stream by sending short text commands
' ending in CRLF and reading back one reply per command. Connect sets the link's line delimiter to
' CRLF followed by ">", hooks mComm_LineRx so each delimited reply lands in a blocking queue,
' opens the link and then sends an ENQ probe whose parsed reply fills DeviceInfo. Every later
' request goes through TxCmdRxRsp: TxCommand first empties the queue and sends, then RxResponse
' waits up to the timeout for the next queued line. mConnectionStatus is shared by these steps and
' drops to False on a failed send or a timed-out reply, which turns IsConnected false. A Connect
' overload must succeed before GetPressure or GetDeviceInformation is called.
Imports System.IO.Ports
Imports System.Text.RegularExpressions
Imports System.Threading
Imports RenleTro.Utility
Imports RenleTro.Logger
Imports RenleTro.Communications

Public Class SensorComm
    Implements IDisposable

#Region "Attributes"
    ''' <summary>
    ''' Reply wait in milliseconds, used for both the ENQ probe and pressure reads.
    ''' </summary>
    Private Const CMD_RESPONSE_TIME_OUT As Integer = 2500
    ''' <summary>
    ''' Device description that DetectUSBSensor searches for among FTDI USB ports.
    ''' </summary>
    Public Const USB_PRESSURE_SENSOR_DESC As String = "USB Pressure"
    Private mComm As RenleTro.Communications.ByteStreamIO
    ''' <summary>
    ''' Emptied on each Connect(Connector).
    ''' </summary>
    Private mRxDataHoldBuffer As Byte() = {}
    ''' <summary>
    ''' Filled by mComm_LineRx with one delimited reply per entry and drained by TxCommand and
    ''' RxResponse.
    ''' </summary>
    Private mRxRspQueue As New BlockingQueue(Of String)(5)
    ''' <summary>
    ''' Its event is reset before every transmit.
    ''' </summary>
    Private mRxEvent As New RxPayloadEvent()
#End Region

#Region "Properties"
    Public Property PortName As String
        Get
            Return mPortName
        End Get
        Set(value As String)
            mPortName = value
        End Set
    End Property
    Public Property BaudRate As Integer
        Get
            Return mBaudRate
        End Get
        Set(value As Integer)
            mBaudRate = value
        End Set
    End Property
    Public Property Parity As Parity
        Get
            Return mParity
        End Get
        Set(value As Parity)
            mParity = value
        End Set
    End Property
    Public Property DataBits As Integer
        Get
            Return mDataBits
        End Get
        Set(value As Integer)
            mDataBits = value
        End Set
    End Property
    Public Property StopBits As StopBits
        Get
            Return mStopBits
        End Get
        Set(value As StopBits)
            mStopBits = value
        End Set
    End Property
    ''' <summary>
    ''' True only when a link object exists, the link reports connected, and the last probe or
    ''' command exchange succeeded.
    ''' </summary>
    Public ReadOnly Property IsConnected As Boolean
        Get
            Return (mComm IsNot Nothing) AndAlso _
                mComm.IsConnected AndAlso _
                mConnectionStatus
        End Get
    End Property
    ''' <summary>
    ''' Nothing until an ENQ probe during connect returns a reply that parses.
    ''' </summary>
    Public ReadOnly Property DeviceInfo As DeviceInformation
        Get
            Return mDeviceInfo
        End Get
    End Property
#End Region

#Region "InternalAttributes"
    Protected mPortName As String
    Protected mBaudRate As Integer
    Protected mParity As System.IO.Ports.Parity
    Protected mStopBits As System.IO.Ports.StopBits
    Protected mDataBits As Integer
    Protected mHandShake As System.IO.Ports.Handshake
    Protected mAddress As Byte
    ''' <summary>
    ''' Written by CheckConnectionStatus, TxCmd and RxRsp.
    ''' </summary>
    Protected mConnectionStatus As Boolean = False
    Protected mDeviceInfo As DeviceInformation = Nothing
    Protected mLastStatus As String
    Protected mLastErrorCode As Byte

#End Region

#Region "Device Information"
    ''' <summary>
    ''' Holds the three lines of the sensor's ENQ reply.
    ''' </summary>
    Public Class DeviceInformation
        Property UnitIDCode As String = Nothing
        Property FirmwareVersion As String = Nothing
        Property PressureRange As String = Nothing
        Public Sub New()
        End Sub
        Public Sub New(ByVal UnitIDCode As String, ByVal FirmwareVersion As String, _
                       ByVal PressureRange As String)
            Me.UnitIDCode = UnitIDCode
            Me.FirmwareVersion = FirmwareVersion
            Me.PressureRange = PressureRange
        End Sub
        ''' <summary>
        ''' Splits on CRLF and accepts exactly three parts, taken in the order unit ID, firmware,
        ''' range. For example "A&lt;CRLF&gt;B&lt;CRLF&gt;C" gives three parts, but a reply with a
        ''' trailing CRLF splits into four (the last one empty) and returns Nothing. Null or
        ''' whitespace input also returns Nothing.
        ''' </summary>
        Public Shared Shadows Function Parse(ByVal DataStr As String) As DeviceInformation
            Dim DevInfo As DeviceInformation = Nothing
            If (String.IsNullOrWhiteSpace(DataStr)) Then
                Return Nothing
            End If
            Dim ParamVals As String() = DataStr.Split(New String() {vbCrLf}, StringSplitOptions.None)
            If (ParamVals.Count = 3) Then
                DevInfo = New DeviceInformation(ParamVals(0), _
                                                ParamVals(1), _
                                                ParamVals(2))
            Else
                DevInfo = Nothing
            End If
            Return DevInfo
        End Function
        ''' <summary>
        ''' Same as Parse, but any exception becomes a Nothing result.
        ''' </summary>
        Public Shared Shadows Function TryParse(ByVal DataStr As String) As DeviceInformation
            Dim DevInfo As DeviceInformation = Nothing
            Try
                DevInfo = DeviceInformation.Parse(DataStr)
            Catch ex As Exception
                DevInfo = Nothing
            End Try
            Return DevInfo
        End Function
    End Class
#End Region

#Region "Pressure"
    ''' <summary>
    ''' One pressure reading parsed from the sensor's text reply.
    ''' </summary>
    Public Class Pressure
        ''' <summary>
        ''' Whole part 0 to 250 with no leading zero, exactly one decimal digit, a space and "PSIG".
        ''' So "250.0 PSIG" and "7.5 PSIG" match, while "251.0 PSIG", "07.5 PSIG" and "12 PSIG" do
        ''' not.
        ''' </summary>
        Private Const PRESS_REGEX As String = "^([0-9]{1}|[1-9]{1}[0-9]{1}|1[0-9]{1}[0-9]{1}|2[0-4]{1}[0-9]{1}|250)\.[0-9]{1} PSIG$"
        ''' <summary>
        ''' Double.MinValue marks "no value", for the default constructor or a failed number parse.
        ''' </summary>
        Private mPressurePSIG As Double = Double.MinValue
        Public Sub New()
        End Sub
        ''' <summary>
        ''' After the pattern check, the last five characters (" PSIG") are dropped. For "12.3 PSIG"
        ''' (9 characters), Substring(0, 4) gives "12.3", which is parsed with invariant culture so
        ''' "." is the decimal point in any locale. Text that does not match is logged and raises
        ''' ArgumentException.
        ''' </summary>
        Public Sub New(ByVal Value As String)
            If (Regex.IsMatch(Value, PRESS_REGEX)) Then
                If (Not Double.TryParse(Value.Substring(0, Value.Length - 5), System.Globalization.NumberStyles.Float, _
                                        System.Globalization.CultureInfo.InvariantCulture, mPressurePSIG)) Then
                    mPressurePSIG = Double.MinValue
                End If
            Else
                AppLogger.LogMsg(RenleTro.Logger.LogLevel.WARNING, "Pressure.New: Invalid Pressure String: {0}", Value)
                Throw New ArgumentException("Invalid Pressure String: " + Value, "Value")
            End If
        End Sub
        Public ReadOnly Property PressurePSIG As Double
            Get
                Return mPressurePSIG
            End Get
        End Property
        'Overrides of Pressure object parser to improve semangtics
        Public Shared Shadows Function TryParse(ByVal PressVal As String) As Pressure
            ' Returns Nothing instead of throwing when the text does not match.
            Dim PressObject As Pressure = Nothing
            Try
                PressObject = New Pressure(PressVal)
            Catch ex As Exception
                PressObject = Nothing
            End Try
            Return PressObject
        End Function

    End Class
#End Region

    ''' <summary>
    ''' Defaults are 9600 baud, 8 data bits, no parity, one stop bit and no handshake.
    ''' </summary>
    Public Sub New()
        mBaudRate = 9600
        mParity = System.IO.Ports.Parity.None
        mDataBits = 8
        mStopBits = System.IO.Ports.StopBits.One
        mHandShake = System.IO.Ports.Handshake.None
    End Sub
    ''' <summary>
    ''' Only stores the settings; they take effect on the next Connect that opens a serial link.
    ''' </summary>
    Public Sub Config(ByVal BaudRate As Integer, _
                      ByVal Parity As System.IO.Ports.Parity, _
                      ByVal DataBits As Integer, _
                      ByVal StopBits As System.IO.Ports.StopBits, _
                      ByVal HandShaking As System.IO.Ports.Handshake)

        mBaudRate = BaudRate
        mParity = Parity
        mDataBits = DataBits
        mStopBits = StopBits
        mHandShake = HandShaking

    End Sub
    ''' <summary>
    ''' Gives the link 100 ms and then sends ENQ. If no valid reply comes back, the link is dropped
    ''' so a wrong device is not left open. Needs mComm to be set.
    ''' </summary>
    Private Function CheckConnectionStatus() As Boolean
        If (mComm.IsConnected) Then
            Thread.Sleep(100)
            mConnectionStatus = GetDeviceInformation(mDeviceInfo)
            If (Not mConnectionStatus) Then
                mComm.Disconnect()
            End If
        Else
            mConnectionStatus = False
        End If
        Return mConnectionStatus
    End Function
    ''' <summary>
    ''' The handler is attached before the link opens, so no reply can arrive unseen. The link is
    ''' opened only if it is not already connected, and connecting ends with the ENQ probe.
    ''' </summary>
    Public Sub Connect(ByVal Connector As ByteStreamIO)
        mRxDataHoldBuffer = {}
        mComm = Connector
        mComm.LineDelimiter = vbCrLf + ">"
        AddHandler mComm.LineRx, AddressOf mComm_LineRx
        If (Not Connector.IsConnected) Then
            Connector.Connect()
        End If
        CheckConnectionStatus()
    End Sub
    ''' <summary>
    ''' Closes any previous link, which also unhooks its handler, before building an Ethernet link;
    ''' the port defaults to 4000.
    ''' </summary>
    Public Sub ConnectEthernet(ByVal IPAddress As String, Optional ByVal Port As Integer = 4000)
        Disconnect()
        Dim Reader As New EthernetConnection(IPAddress, Port)
        Connect(Reader)
        CheckConnectionStatus()
    End Sub
    ''' <summary>
    ''' Closes any previous link first, then opens a serial link with the given framing.
    ''' </summary>
    Public Sub ConnectSerial(ByVal ComPort As String, _
                             ByVal BaudRate As Integer, _
                             Optional ByVal Parity As System.IO.Ports.Parity = System.IO.Ports.Parity.None, _
                             Optional ByVal DataBits As Integer = 8, _
                             Optional ByVal StopBits As System.IO.Ports.StopBits = System.IO.Ports.StopBits.One)
        Disconnect()
        Dim Reader As New SerialConnection(ComPort, BaudRate, Parity, DataBits, StopBits)
        Connect(Reader)
    End Sub
    ''' <summary>
    ''' Unhooks the receive handler before closing, so late lines are not queued. Errors from
    ''' closing are ignored.
    ''' </summary>
    Public Sub Disconnect()
        If (mComm IsNot Nothing) Then
            RemoveHandler mComm.LineRx, AddressOf mComm_LineRx
            Try
                mComm.Disconnect()
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Throws if already connected. Otherwise it opens a serial link using the stored port name,
    ''' baud rate and framing.
    ''' </summary>
    Public Sub Connect()
        ' Uses the stored port and framing, so the overloads below only set fields and then
        ' delegate here.
        If (Me.IsConnected) Then
            Throw New InvalidOperationException("The Reader is already Connected")
        Else
            ConnectSerial(mPortName, mBaudRate, mParity, mDataBits, mStopBits)
        End If
    End Sub
    ''' <summary>
    ''' Stores the port name, then connects and raises an error if already connected.
    ''' </summary>
    Public Sub Connect(ByVal PortName As String)
        mPortName = PortName
        Connect()
    End Sub
    ''' <summary>
    ''' Stores the port name and baud rate before connecting.
    ''' </summary>
    Public Sub Connect(ByVal PortName As String, ByVal BaudRate As Integer)
        mPortName = PortName
        mBaudRate = BaudRate
        Connect()
    End Sub

    Public Sub Connect(ByVal PortName As String, _
                       ByVal BaudRate As Integer, _
                       ByVal Parity As System.IO.Ports.Parity, _
                       ByVal DataBits As Integer, _
                       ByVal StopBits As System.IO.Ports.StopBits, _
                       ByVal HandShaking As System.IO.Ports.Handshake)

        ' The handshake value is only stored in mHandShake; ConnectSerial does not receive it.
        Config(BaudRate, Parity, DataBits, StopBits, HandShaking)
        Connect(PortName)

    End Sub

    ''' <summary>
    ''' Sends "ENQ" plus CRLF. Returns True only if the reply parses into three lines. When sending
    ''' or receiving fails, DeviceInfo is left unchanged.
    ''' </summary>
    Public Function GetDeviceInformation(ByRef DeviceInfo As DeviceInformation) As Boolean
        Dim Result As Boolean = False
        Dim Cmd As String
        Dim Rsp As String
        Cmd = "ENQ" & vbCrLf
        Rsp = Nothing
        If (Me.TxCmdRxRsp(Cmd, Rsp, CMD_RESPONSE_TIME_OUT)) Then
            DeviceInfo = DeviceInformation.TryParse(Rsp)
            Result = (DeviceInfo IsNot Nothing)
        End If
        Return Result
    End Function
    ''' <summary>
    ''' Sends "P" plus CRLF. A reply that does not match the pressure pattern makes New Pressure
    ''' raise ArgumentException to the caller instead of returning False.
    ''' </summary>
    Public Function GetPressure(ByRef PressureVal As Pressure) As Boolean
        Dim Result As Boolean = False
        Dim Cmd As String
        Dim Rsp As String
        Cmd = "P" & vbCrLf
        Rsp = Nothing
        If (Me.TxCmdRxRsp(Cmd, Rsp, CMD_RESPONSE_TIME_OUT)) Then
            PressureVal = New Pressure(Rsp)
            Result = (PressureVal IsNot Nothing)
        End If
        Return Result
    End Function


    ''' <summary>
    ''' Runs whenever the link reports a complete delimited line, and queues it for RxResponse.
    ''' </summary>
    Protected Sub mComm_LineRx(ByVal RdrCom As ByteStreamIO, _
                                ByVal Line As String)
        'give Rx method one like response at a time
        DebugPrintFrame("Rx", Line)
        mRxRspQueue.Enqueue(Line)
    End Sub
    Protected Function TxCommand(ByVal Cmd As String) As Boolean
        Try
            ' Before sending, leftover replies are drained with a zero wait, so a late reply to an
            ' earlier command is not taken as this command's answer. Any exception returns False.
            mRxEvent.[Event].Reset()
            Dim Stale As String = Nothing
            While (mRxRspQueue.TryDequeue(Stale, 0))
            End While
            DebugPrintFrame("Tx", Cmd)
            Return mComm.Send(Cmd)
        Catch ex As Exception
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns the next queued reply, or Nothing if none arrives within Timeout.
    ''' </summary>
    Protected Function RxResponse(Optional ByVal Timeout As Integer = -1) As String
        Dim mRxFrame As String = Nothing
        If (mRxRspQueue.TryDequeue(mRxFrame, Timeout)) Then
            Return mRxFrame
        Else
            Return Nothing
        End If
    End Function


    ''' <summary>
    ''' The not-connected check sits outside the Try, so it reaches the caller as
    ''' InvalidOperationException. Errors while sending or receiving are logged and give False.
    ''' </summary>
    Protected Function TxCmdRxRsp(ByVal Cmd As String, _
                                  ByRef Rsp As String, _
                                  Optional ByVal RspTimeOut_ms As Integer = CMD_RESPONSE_TIME_OUT) As Boolean
        If (Not mComm.IsConnected) Then
            Throw New InvalidOperationException("Device is Not Connected")
        End If
        Dim Result As Boolean = False
        Try
            If (TxCmd(Cmd)) Then
                Result = RxRsp(Rsp, RspTimeOut_ms)
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.CRITICAL, "WatchportComm: Exception in TxCmdRxRsp: {0}", ex.Message)
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' A failed send clears mConnectionStatus, so IsConnected reports False afterwards.
    ''' </summary>
    Protected Function TxCmd(ByVal Cmd As String) As Boolean
        If (Not mComm.IsConnected) Then
            Throw New InvalidOperationException("Device is Not Connected")
        End If
        Dim Result As Boolean = False
        Try
            DebugPrintFrame("Tx", Cmd)
            If (TxCommand(Cmd)) Then
                Result = True
            Else
                mConnectionStatus = False
                AppLogger.LogMsg(LogLevel.ERROR, "... Command {0} Failed Tx", Cmd)
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.CRITICAL, "Watchport: Exception in TxCmd: {0}", ex.Message)
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' A reply sets mConnectionStatus to True and a timeout sets it to False. On failure Rsp is
    ''' Nothing.
    ''' </summary>
    Protected Function RxRsp(ByRef Rsp As String, ByVal TimeOut_ms As Integer) As Boolean
        If (Not mComm.IsConnected) Then
            Throw New InvalidOperationException("Device is Not Connected")
        End If
        Dim Result As Boolean = False
        Rsp = Nothing
        Try
            Rsp = RxResponse(TimeOut_ms)
            If (Rsp IsNot Nothing) Then
                mConnectionStatus = True
                DebugPrintFrame("Rx", Rsp)
                Result = True
            Else
                mConnectionStatus = False
                AppLogger.LogMsg(LogLevel.ERROR, "SensorComm.RsRsp: Response Timed Out")
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.CRITICAL, "Watchport: Exception in TxCmdRxRsp: {0}", ex.Message)
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' The body is empty, so the Tx and Rx trace calls do nothing.
    ''' </summary>
    Protected Shared Sub DebugPrintFrame(ByVal Label As String, ByVal Frame As String)
    End Sub


#Region "Disposable Interface"

    ' To detect redundant calls
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The link is disposed only on an explicit Dispose. The flag is set either way, so repeat
        ' calls do nothing.
        If Not Me.disposedValue Then
            If disposing Then
                If (mComm IsNot Nothing) Then
                    mComm.Dispose()
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region


    ''' <summary>
    ''' SerialNumber is assigned only when a device with the USB pressure description is found;
    ''' otherwise it is left as it was.
    ''' </summary>
    Public Shared Function DetectUSBSensor(ByRef SerialNumber As String) As Boolean
        Dim DevInfo As RenleTro.FTDI.FTDI.DeviceInfo = Nothing
        RenleTro.FTDI.FTDIUSBPort.FindByDescription(USB_PRESSURE_SENSOR_DESC, DevInfo)
        If (DevInfo IsNot Nothing) Then
            SerialNumber = DevInfo.SerialNumber
        End If
        Return (DevInfo IsNot Nothing)
    End Function

    ''' <summary>
    ''' Uses a temporary instance with the 9600 8N1 defaults. The result is True only if the ENQ
    ''' probe during connect succeeds, and any exception gives False.
    ''' </summary>
    Public Shared Function DetectSensor(ByVal ComPort As String) As Boolean
        Dim Result As Boolean = False
        Dim Sensor As New SensorComm()
        Try
            Sensor.Connect(ComPort)
            Result = Sensor.IsConnected
            Sensor.Disconnect()
            Sensor.Dispose()
            Sensor = Nothing
        Catch ex As Exception
            Result = False
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Set stores the frame before signalling, so a thread woken by the event sees the new frame.
    ''' </summary>
    Public Class RxPayloadEvent
        Public [Event] As New ManualResetEvent(False)
        Public RxFrame As String = Nothing
        Public Sub [Set](ByVal RxFrame As String)
            Me.RxFrame = RxFrame
            [Event].Set()
        End Sub
    End Class

End Class
