' Talks to a humidity and temperature sensor over a line-based byte stream, either serial or
' Ethernet, by sending short text commands ended with a carriage return and reading one reply line
' for each. Incoming lines arrive through the connection's LineRx event and are queued. TxCmdRxRsp
' empties that queue, sends through TxCmd and TxCommand, then waits in RxRsp for the next queued
' line. A link counts as live only after the identify command gets a usable reply, and a later
' failed send or reply timeout clears that flag. The nested RelativeHumidity and Temperature
' classes check reply text with regular expressions and turn it into numbers, and the shared
' FindSensor scans serial ports by connecting a throwaway instance to each.
Imports RenleTro.Communications
Imports RenleTro
Imports RenleTro.Logger
Imports RenleTro.Utility
Imports System.IO.Ports
Imports System.Threading
Imports System.Text.RegularExpressions
Imports System.Globalization


Public Class WatchportHComm
    Implements IDisposable

    ''' <summary>
    ''' Reply wait in milliseconds for the humidity and temperature commands; identification uses a
    ''' shorter 500 ms wait.
    ''' </summary>
    Private Const CMD_RESPONSE_TIME_OUT As Integer = 2500

    Public Const WATCHPORT_H_NAME = "Watchport/H"

    Private mComm As ByteStreamIO
    Private mRxDataHoldBuffer() As Byte = {}
    ''' <summary>
    ''' Holds reply lines handed over by mComm_LineRx until a command reader dequeues them; it is
    ''' the only link between the receive side and the command methods.
    ''' </summary>
    Private mRxRspQueue As BlockingQueue(Of String) = New BlockingQueue(Of String)(5)
    Private mRxEvent As RxPayloadEvent = New RxPayloadEvent

    Protected mPortName As String
    Protected mBaudRate As Integer
    Protected mParity As Parity
    Protected mStopBits As StopBits
    Protected mDataBits As Integer
    Protected mHandShake As Handshake
    Protected mAddress As Byte
    ''' <summary>
    ''' Set by a successful identification or reply, and cleared by a failed send or a reply
    ''' timeout; IsConnected needs it together with a live transport.
    ''' </summary>
    Protected mConnectionStatus As Boolean = False
    Protected mDeviceName As String = Nothing
    Protected mLastStatus As String
    Protected mLastErrorCode As Byte

    Public Property PortName() As String
        Get
            Return mPortName
        End Get
        Set(ByVal value As String)
            mPortName = value
        End Set
    End Property
    Public Property BaudRate() As Integer
        Get
            Return mBaudRate
        End Get
        Set(ByVal value As Integer)
            mBaudRate = value
        End Set
    End Property
    Public Property Parity() As Parity
        Get
            Return mParity
        End Get
        Set(ByVal value As Parity)
            mParity = value
        End Set
    End Property
    Public Property DataBits() As Integer
        Get
            Return mDataBits
        End Get
        Set(ByVal value As Integer)
            mDataBits = value
        End Set
    End Property
    Public Property StopBits() As StopBits
        Get
            Return mStopBits
        End Get
        Set(ByVal value As StopBits)
            mStopBits = value
        End Set
    End Property


    ''' <summary>
    ''' True only when a transport exists, the transport reports itself connected, and the last
    ''' identification or command exchange succeeded.
    ''' </summary>
    Public ReadOnly Property IsConnected() As Boolean
        Get
            If (mComm Is Nothing) OrElse (Not mComm.IsConnected) OrElse (Not mConnectionStatus) Then Return False
            Return True
        End Get
    End Property

    Public ReadOnly Property DeviceName() As String
        Get
            Return mDeviceName
        End Get
    End Property


    ''' <summary>
    ''' Defaults to 9600 baud, 8 data bits, no parity, one stop bit and no handshaking; Connect()
    ''' and DetectSensor use these unless they are changed first.
    ''' </summary>
    Public Sub New()
        mBaudRate = 9600
        mParity = Parity.None
        mDataBits = 8
        mStopBits = StopBits.One
        mHandShake = System.IO.Ports.Handshake.None
    End Sub

    ''' <summary>
    ''' Only stores the settings; nothing is opened until a Connect overload that reads these fields
    ''' runs.
    ''' </summary>
    Public Sub Config(ByVal BaudRate As Integer, ByVal Parity As System.IO.Ports.Parity, ByVal DataBits As Integer, ByVal StopBits As System.IO.Ports.StopBits, ByVal HandShaking As System.IO.Ports.Handshake)
        mBaudRate = BaudRate
        mParity = Parity
        mDataBits = DataBits
        mStopBits = StopBits
        mHandShake = HandShaking
    End Sub

    ''' <summary>
    ''' Requires mComm to be set. The identify exchange decides the result, and a failed exchange
    ''' closes the transport so a port that answers wrongly is not left open.
    ''' </summary>
    Private Function CheckConnectionStatus() As Boolean

        If mComm.IsConnected Then
            Thread.Sleep(10)
            'wait 10 ms before calling GetDeviceName
            mConnectionStatus = GetDeviceName(mDeviceName)
            If Not mConnectionStatus Then mComm.Disconnect()
        Else
            mConnectionStatus = False
        End If
        Return mConnectionStatus
    End Function

    Public Sub Connect(ByVal Connector As ByteStreamIO)
        mRxDataHoldBuffer = {}
        mComm = Connector

        ' Replies are framed on carriage return, which matches the CR that ends every command
        ' sent.
        mComm.LineDelimiter = vbCr

        ' The handler must be attached before identification, or the identify reply would never
        ' reach the queue.
        AddHandler mComm.LineRx, AddressOf mComm_LineRx

        ' A connector that is passed in already open is used as it is.
        If Not Connector.IsConnected Then Connector.Connect()

        CheckConnectionStatus()
    End Sub

    Public Sub ConnectEthernet(ByVal IPAddress As String, Optional ByVal Port As Integer = 4000)
        ' Closes any earlier link first, so its handler no longer feeds the shared queue.
        Disconnect()
        Dim Ethernet As New EthernetConnection(IPAddress, Port)
        Connect(Ethernet)
        CheckConnectionStatus()
    End Sub
    Public Sub ConnectSerial(ByVal ComPort As String, ByVal BaudRate As Integer, Optional ByVal Parity As Parity = Parity.None, Optional ByVal DataBits As Integer = 8, Optional ByVal StopBits As StopBits = StopBits.One)
        Disconnect()
        Dim Serial As New SerialConnection(ComPort, BaudRate, Parity, DataBits, StopBits)
        Connect(Serial)
    End Sub
    Public Sub Disconnect()
        If mComm IsNot Nothing Then
            ' Detaching first stops a closing link from queueing lines. Exceptions from the
            ' transport's own Disconnect are ignored, and mComm stays assigned afterwards.
            RemoveHandler mComm.LineRx, AddressOf mComm_LineRx
            Try
                mComm.Disconnect()
            Catch ex As Exception
                'do nothing
            End Try
        End If
    End Sub

    Public Sub Connect()
        ' Refuses a second connect on a live link. A transport that is open but failed
        ' identification does not count as connected, so the connect can be retried.
        If IsConnected Then Throw New InvalidOperationException("The Reader is already Connected")
        ConnectSerial(mPortName, mBaudRate, mParity, mDataBits, mStopBits)
    End Sub
    Public Sub Connect(ByVal PortName As String)
        mPortName = PortName
        Connect()
    End Sub
    Public Sub Connect(ByVal PortName As String, ByVal BaudRate As Integer)
        mPortName = PortName
        mBaudRate = BaudRate
        Connect()
    End Sub
    ''' <summary>
    ''' Stores all line settings before connecting, so later Connect() calls reuse them.
    ''' </summary>
    Public Sub Connect(ByVal PortName As String, ByVal BaudRate As Integer, ByVal Parity As Parity, ByVal DataBits As Integer, ByVal StopBits As StopBits, ByVal HandShaking As Handshake)
        Config(BaudRate, Parity, DataBits, StopBits, HandShaking)
        Connect(PortName)
    End Sub


    Public Function GetDeviceName(ByRef DeviceName As String) As Boolean
        Dim Cmd As String
        Dim Result As Boolean = False


        Cmd = "I" & Chr(13)
        Dim Rsp As String = Nothing
        ' Waits only 500 ms. CheckConnectionStatus runs this on every connect, so a silent port
        ' costs about that long per attempt.
        If TxCmdRxRsp(Cmd, Rsp, 500) Then
            DeviceName = Rsp.Replace(ControlChars.NullChar, "")
            ' Null characters are stripped first. A reply that is just "I", the command letter
            ' itself, counts as a failure even though DeviceName is still set to it.
            Result = DeviceName <> "I"
        End If
        Return Result

    End Function

    Public Function GetHumidity(ByRef Humidity As RelativeHumidity) As Boolean
        Dim Cmd As String
        Dim Result As Boolean = False

        Cmd = "H" & Chr(13)
        Dim Rsp As String = Nothing
        If TxCmdRxRsp(Cmd, Rsp, CMD_RESPONSE_TIME_OUT) Then
            ' A reply that fails the humidity pattern still gives True here, but the object then
            ' reports -1.
            Humidity = New RelativeHumidity(Rsp)
            Result = True
        End If
        Return Result

    End Function
    Public Function GetTemperature(ByRef Temp As Temperature) As Boolean
        Dim Cmd As String
        Dim Result As Boolean = False

        Cmd = "TC" & Chr(13)
        Dim Rsp As String = Nothing
        If TxCmdRxRsp(Cmd, Rsp, CMD_RESPONSE_TIME_OUT) Then
            ' Unlike humidity, a reply that fails the temperature pattern makes the constructor
            ' throw, and that exception leaves this method.
            Temp = New Temperature(Rsp)
            Result = True
        End If
        Return Result

    End Function


    ''' <summary>
    ''' Each complete CR-delimited line from the connection is queued for whichever command is
    ''' waiting.
    ''' </summary>
    Protected Sub mComm_LineRx(ByVal RdrCom As ByteStreamIO, ByVal Line As String)
        DebugPrintFrame("Rx", Line)
        mRxRspQueue.Enqueue(Line)
    End Sub

    Protected Function TxCommand(ByVal Cmd As String) As Boolean
        Try
            ' Resets the shared event before sending. The send result is returned, and any
            ' exception gives False.
            mRxEvent.Event.Reset()
            DebugPrintFrame("Tx", Cmd)
            Return mComm.Send(Cmd)
        Catch ex As Exception
            'nop
        End Try
        Return False
    End Function


    Protected Function RxResponse(Optional ByVal Timeout As Integer = -1) As String
        Dim Dat As String = Nothing

        ' Returns Nothing when no line is dequeued within Timeout.
        If mRxRspQueue.TryDequeue(Dat, Timeout) Then
            Return Dat
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Replies are matched to commands only by arrival order. Any reply still queued is dropped
    ''' before the command is sent, so a reply that came after its timeout is not taken as the reply
    ''' to the next command. A link that is
    ''' down throws InvalidOperationException here; any other exception is logged and gives False.
    ''' </summary>
    Protected Function TxCmdRxRsp(ByVal Cmd As String, ByRef Rsp As String, Optional ByVal RspTimeOut_ms As Integer = CMD_RESPONSE_TIME_OUT) As Boolean
        If Not mComm.IsConnected Then Throw New InvalidOperationException("Device is Not Connected")
        Dim Result As Boolean = False

        Try
            Dim Stale As String = Nothing
            ' A zero timeout empties the queue without blocking.
            While mRxRspQueue.TryDequeue(Stale, 0)
            End While
            If TxCmd(Cmd) Then
                Result = RxRsp(Rsp, RspTimeOut_ms)
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "WatchportComm: Exception in TxCmdRxRsp: {0}", ex.Message)
        End Try

        Return Result
    End Function

    Protected Function TxCmd(ByVal Cmd As String) As Boolean
        If Not mComm.IsConnected Then Throw New InvalidOperationException("Device is Not Connected")
        Dim Result As Boolean = False

        Try
            DebugPrintFrame("Tx", Cmd)
            If TxCommand(Cmd) Then
                Result = True
            Else
                ' A failed send marks the device as not connected, so IsConnected turns False even
                ' if the transport stays open.
                mConnectionStatus = False
                AppLogger.LogMsg(LogLevel.Warning, "... Command {0} Failed Tx", Cmd)
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Watchport: Exception in TxCmd: {0}", ex.Message)
        End Try
        Return Result

    End Function

    Protected Function RxRsp(ByRef Rsp As String, ByVal TimeOut_ms As Integer) As Boolean
        If Not mComm.IsConnected Then Throw New InvalidOperationException("Device is Not Connected")
        Dim Result As Boolean = False

        Rsp = Nothing
        Try
            Rsp = RxResponse(TimeOut_ms)

            If Rsp IsNot Nothing Then
                ' Any reply, whatever its content, marks the device connected.
                mConnectionStatus = True

                DebugPrintFrame("Rx", Rsp)
                Result = True
            Else
                mConnectionStatus = False
                AppLogger.LogMsg(LogLevel.Warning, "WatchportHComm.RxRsp: Response Timed Out")
                ' The timeout exception is caught just below. The caller therefore sees False,
                ' after a warning and an error are logged, and no exception.
                Throw New ArgumentException("WatchportHComm.RxRsp: Response Timed Out")
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Watchport: Exception in TxCmdRxRsp: {0}", ex.Message)
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Has an empty body, so the Tx and Rx trace calls have no effect.
    ''' </summary>
    Protected Shared Sub DebugPrintFrame(ByVal Label As String, ByVal Frame As String)
    End Sub

#Region " IDisposable Support "
    ' To detect redundant calls
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Only the transport is disposed, and only on an explicit Dispose; repeated calls do
        ' nothing more.
        If Not Me.disposedValue Then
            If disposing Then
                If (mComm IsNot Nothing) Then mComm.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' Sets ComPort to Nothing first, so it is Nothing whenever False is returned. Ports are probed
    ''' in the order PortSorter gives, and the first one that identifies is chosen.
    ''' </summary>
    Public Shared Function FindSensor(ByRef ComPort As String) As Boolean

        Dim Result As Boolean = False
        Dim Ports() As String = System.IO.Ports.SerialPort.GetPortNames
        ComPort = Nothing
        Array.Sort(Ports, New PortSorter)
        For Each Port As String In Ports
            If DetectSensor(Port) Then
                ComPort = Port
                Result = True
                Exit For
            End If
        Next
        Return Result
    End Function

    ''' <summary>
    ''' Probes with a temporary instance at the default 9600 8N1 settings. Any exception, such as a
    ''' port already in use, gives False, and the Finally disposes the transport either way.
    ''' </summary>
    Public Shared Function DetectSensor(ByVal ComPort As String) As Boolean
        Dim Result As Boolean = False

        Dim Sensor As New WatchportHComm
        Try
            Sensor.Connect(ComPort)
            Result = Sensor.IsConnected
            Sensor.Disconnect()
        Catch ex As Exception
            Result = False
        Finally
            Sensor.Dispose()
            Sensor = Nothing
        End Try
        Return Result

    End Function


    Public Class RelativeHumidity
        ''' <summary>
        ''' Accepts one to three digits with no leading zero, then a percent sign. So "45%" matches,
        ''' while "045%" and "45" do not.
        ''' </summary>
        Private Const HUM_TEMPLATE_REGEX As String = "^([0-9]{1}|[1-9]{1}[0-9]{1}|[1-9]{1}[0-9]{1}[0-9]{1}|100)%$"
        Private mHumidityVal As String = Nothing

        Public Sub New()
        End Sub

        Public Sub New(ByVal HumidityVal As String)
            ' A value that does not match leaves mHumidityVal as Nothing rather than throwing.
            If Regex.IsMatch(HumidityVal, HUM_TEMPLATE_REGEX) Then
                mHumidityVal = HumidityVal
            End If
        End Sub

        Public ReadOnly Property Humidity() As Integer
            Get
                ' -1 marks a missing or unparsable value; for "45%", trimming the percent sign
                ' gives 45.
                Dim Result As Integer = -1

                If Not String.IsNullOrEmpty(mHumidityVal) Then
                    If Not Integer.TryParse(mHumidityVal.TrimEnd("%"c), Result) Then
                        AppLogger.LogMsg(LogLevel.Error, "RelativeHumidity: Integer Error Parsing Humidity: {0}", mHumidityVal)
                    End If
                End If
                Return Result
            End Get
        End Property

        ''' <summary>
        ''' The constructor throws only for a Nothing argument, where Regex.IsMatch raises
        ''' ArgumentNullException, and that case returns Nothing.
        ''' </summary>
        Public Shared Function TryParse(ByVal HumidityVal As String) As RelativeHumidity
            Dim Result As RelativeHumidity
            Try
                Result = New RelativeHumidity(HumidityVal)
            Catch ex As Exception
                Result = Nothing
            End Try
            Return Result
        End Function
    End Class

    Public Class Temperature
        ''' <summary>
        ''' Requires a leading sign, an integer part from 0 to 199 with no leading zeros, exactly
        ''' four decimals and the unit letter, such as "+23.5000C".
        ''' </summary>
        Private Const TEMPF_REGEX As String = "^[-\+]{1}([0-9]{1}|[1-9]{1}[0-9]{1}|1[0-9]{1}[0-9]{1})\.[0-9]{4}F$"
        Private Const TEMPC_REGEX As String = "^[-\+]{1}([0-9]{1}|[1-9]{1}[0-9]{1}|1[0-9]{1}[0-9]{1})\.[0-9]{4}C$"
        ''' <summary>
        ''' Double.MinValue means no value was parsed.
        ''' </summary>
        Private mTempC As Double = Double.MinValue
        Private mTempF As Double = Double.MinValue

        Public Sub New()
        End Sub

        Public Sub New(ByVal Temp As String)
            ' Whichever unit arrives is parsed with invariant culture, and the other unit is
            ' derived from it. "+23.5000C" gives 23.5 C and 74.3 F, and "-40.0000F" gives -40 F
            ' and -40 C.
            If Regex.IsMatch(Temp, TEMPF_REGEX) Then
                If Double.TryParse(Temp.TrimEnd("F"c), NumberStyles.Float, CultureInfo.InvariantCulture, mTempF) Then
                    mTempC = ConvertFtoC(mTempF)
                Else
                    mTempF = Double.MinValue
                End If
            ElseIf Regex.IsMatch(Temp, TEMPC_REGEX) Then
                If Double.TryParse(Temp.TrimEnd("C"c), NumberStyles.Float, CultureInfo.InvariantCulture, mTempC) Then
                    mTempF = ConvertCtoF(mTempC)
                Else
                    mTempC = Double.MinValue
                End If
            Else
                ' Text that does not match is logged at Fatal level and rejected with
                ' ArgumentException; TryParse turns that into Nothing.
                AppLogger.LogMsg(LogLevel.Fatal, "Temperature.New: Invalid Temperature String: {0}", Temp)
                Throw New ArgumentException("Invalid Temperature String: " & Temp, "Temp")
            End If

        End Sub
        Public ReadOnly Property TemperatureC() As Double
            Get
                Return mTempC
            End Get
        End Property
        Public ReadOnly Property TemperatureF() As Double
            Get
                Return mTempF
            End Get
        End Property
        Public Shared Function ConvertCtoF(ByVal TempC As Double) As Double
            Return (TempC * 9 / 5) + 32
        End Function
        Public Shared Function ConvertFtoC(ByVal TempF As Double) As Double
            Return (TempF - 32) * 5 / 9
        End Function



        Public Shared Function TryParse(ByVal TempVal As String) As Temperature
            Dim Result As Temperature = Nothing
            Try
                Result = New Temperature(TempVal)
            Catch ex As Exception
                Result = Nothing
            End Try
            Return Result

        End Function


    End Class


    ''' <summary>
    ''' Pairs a manual-reset event with the frame it announces.
    ''' </summary>
    Public Class RxPayloadEvent
        Public [Event] As New System.Threading.ManualResetEvent(False)
        Public RxFrame As String = Nothing

        Public Sub [Set](ByVal RxFrame As String)
            ' The frame is stored before the event is signalled, so a thread woken by the event
            ' reads the new frame.
            Me.RxFrame = RxFrame
            [Event].Set()
        End Sub


    End Class

End Class
