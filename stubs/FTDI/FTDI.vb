' Stand-in for the FTDI D2XX managed driver wrapper (class RenleTro.FTDI.FTDI), which is not
' available here. It lists simulated devices from a text file (path in env var FTDI_DEVICES, else
' ftdi_devices.txt in the application base directory), one a line: Description|SerialNumber|host:port
' (blank lines and lines starting with # are ignored). Opening a device opens a TCP connection to its
' endpoint: Write sends the bytes, Read/GetRxBytesAvailable take what arrived, and the RxChar
' notification handle is set whenever bytes arrive.
Imports System.IO
Imports System.Net.Sockets
Imports System.Threading

Public Class FTDI

    Public Enum StatusCode
        OK = 0
        INVALID_HANDLE = 1
        DEVICE_NOT_FOUND = 2
        DEVICE_NOT_OPENED = 3
        IO_ERROR = 4
        INVALID_PARAMETER = 6
        OTHER_ERROR = 18
    End Enum

    Public Enum Data_Bits As Byte
        Seven = 7
        Eight = 8
        BITS_7 = 7
        BITS_8 = 8
    End Enum

    Public Enum Parity As Byte
        None = 0
        Odd = 1
        Even = 2
        PARITY_NONE = 0
        PARITY_ODD = 1
        PARITY_EVEN = 2
    End Enum

    Public Enum Stop_Bits As Byte
        One = 0
        Two = 2
        STOP_BITS_1 = 0
        STOP_BITS_2 = 2
    End Enum

    Public Enum Flow_Control As UShort
        NONE = 0
        RTS_CTS = &H100
        DTR_DSR = &H200
        XON_XOFF = &H400
    End Enum

    Public Enum Event_Notifications As UInteger
        RxChar = 1
    End Enum

    Public Enum Purge_Flags As UInteger
        Rx = 1
        Tx = 2
    End Enum

    Public Enum ChipType As UInteger
        FT_DEVICE_BM = 0
        FT_DEVICE_232R = 5
    End Enum

    ''' <summary>
    ''' One listed device. ID is VID&lt;&lt;16 Or PID (every simulated device reports the FT232R ids
    ''' 0403:6001); LocId is its 1-based line position in the device list.
    ''' </summary>
    Public Class DeviceInfo
        Public Flags As UInteger
        Public Type As ChipType = ChipType.FT_DEVICE_232R
        Public ID As UInt32 = &H4036001UI
        Public LocId As UInt32
        Public SerialNumber As String
        Public Description As String
        Public Host As String
        Public Port As Integer
    End Class

    Private mDevice As DeviceInfo
    Private mClient As TcpClient
    Private mStream As NetworkStream
    Private ReadOnly mRxLock As New Object
    Private mRxBuffer As New List(Of Byte)
    Private mRxEvent As EventWaitHandle
    Private mReadTimeout_ms As Integer = 0
    Private mLatency As Byte = 16

    Public ReadOnly Property IsOpen As Boolean
        Get
            Return mClient IsNot Nothing
        End Get
    End Property

#Region " Device list "

    Private Shared Function ListPath() As String
        Dim FilePath As String = Environment.GetEnvironmentVariable("FTDI_DEVICES")
        If String.IsNullOrEmpty(FilePath) Then FilePath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ftdi_devices.txt")
        Return FilePath
    End Function

    Private Shared Function ReadDevices() As List(Of DeviceInfo)
        Dim Devices As New List(Of DeviceInfo)
        Dim FilePath As String = ListPath()
        If Not File.Exists(FilePath) Then Return Devices
        For Each Line As String In File.ReadAllLines(FilePath)
            Line = Line.Trim()
            If Line.Length = 0 OrElse Line.StartsWith("#") Then Continue For
            Dim Fields() As String = Line.Split("|"c)
            If Fields.Length <> 3 Then Continue For
            Dim Colon As Integer = Fields(2).LastIndexOf(":"c)
            Dim Port As Integer
            If Colon < 1 OrElse Not Integer.TryParse(Fields(2).Substring(Colon + 1), Port) Then Continue For
            Devices.Add(New DeviceInfo With {.Description = Fields(0).Trim(), .SerialNumber = Fields(1).Trim(),
                                             .Host = Fields(2).Substring(0, Colon).Trim(), .Port = Port,
                                             .LocId = CUInt(Devices.Count + 1)})
        Next
        Return Devices
    End Function

    Public Function GetNumberOfDevices(ByRef DeviceCount As UInteger) As StatusCode
        Try
            DeviceCount = CUInt(ReadDevices().Count)
            Return StatusCode.OK
        Catch ex As Exception
            Return StatusCode.IO_ERROR
        End Try
    End Function

    ''' <summary>
    ''' Fills the caller's pre-sized array; extra devices beyond its length are left out.
    ''' </summary>
    Public Function GetDeviceList(ByVal DeviceList() As DeviceInfo) As StatusCode
        If DeviceList Is Nothing Then Return StatusCode.INVALID_PARAMETER
        Try
            Dim Devices As List(Of DeviceInfo) = ReadDevices()
            For i As Integer = 0 To Math.Min(Devices.Count, DeviceList.Length) - 1
                DeviceList(i) = Devices(i)
            Next
            Return StatusCode.OK
        Catch ex As Exception
            Return StatusCode.IO_ERROR
        End Try
    End Function

    ''' <summary>
    ''' Rescan returns OK and does nothing in this stub, while the D2XX call asks the driver to
    ''' rescan the USB bus; the device list here is reread from the file on every query anyway.
    ''' </summary>
    Public Function Rescan() As StatusCode
        Return StatusCode.OK
    End Function

    ''' <summary>
    ''' Both ids are ignored and nothing is reloaded in this stub, unlike D2XX, where Reload reloads
    ''' the driver for devices matching that VID and PID.
    ''' </summary>
    Public Function Reload(ByVal VID As UInt16, ByVal PID As UInt16) As StatusCode
        Return StatusCode.OK
    End Function

#End Region

#Region " Open / Close "

    Public Function OpenBySerialNumber(ByVal SerialNumber As String) As StatusCode
        Return Open(ReadDevices().Find(Function(d) d.SerialNumber = SerialNumber))
    End Function

    Public Function OpenByLocation(ByVal Location As UInteger) As StatusCode
        Return Open(ReadDevices().Find(Function(d) d.LocId = Location))
    End Function

    Private Function Open(ByVal Device As DeviceInfo) As StatusCode
        If Device Is Nothing Then Return StatusCode.DEVICE_NOT_FOUND
        If IsOpen Then Close()
        Try
            Dim Client As New TcpClient()
            Client.NoDelay = True
            Client.Connect(Device.Host, Device.Port)
            mDevice = Device
            mStream = Client.GetStream()
            SyncLock mRxLock
                mRxBuffer.Clear()
            End SyncLock
            mClient = Client
            Dim Reader As New Thread(AddressOf ReceiveLoop)
            Reader.IsBackground = True
            Reader.Name = "FTDI stand-in Rx " & Device.SerialNumber
            Reader.Start(Client)
            Return StatusCode.OK
        Catch ex As Exception
            Return StatusCode.DEVICE_NOT_OPENED
        End Try
    End Function

    ''' <summary>
    ''' Collects the endpoint's bytes as the device's receive queue until the connection closes;
    ''' a remote close leaves the handle closed, as an unplugged device would.
    ''' </summary>
    Private Sub ReceiveLoop(ByVal State As Object)
        Dim Client As TcpClient = DirectCast(State, TcpClient)
        Dim Buffer(4095) As Byte
        Try
            Dim Stream As NetworkStream = Client.GetStream()
            Do
                Dim Count As Integer = Stream.Read(Buffer, 0, Buffer.Length)
                If Count <= 0 Then Exit Do
                Dim Handle As EventWaitHandle
                SyncLock mRxLock
                    For i As Integer = 0 To Count - 1
                        mRxBuffer.Add(Buffer(i))
                    Next
                    Handle = mRxEvent
                    Monitor.PulseAll(mRxLock)
                End SyncLock
                If Handle IsNot Nothing Then Handle.Set()
            Loop
        Catch ex As Exception
        End Try
        If Client Is mClient Then Close()
    End Sub

    Public Function Close() As StatusCode
        Dim Client As TcpClient = mClient
        If Client Is Nothing Then Return StatusCode.DEVICE_NOT_OPENED
        mClient = Nothing
        mStream = Nothing
        Client.Close()
        SyncLock mRxLock
            Monitor.PulseAll(mRxLock)
        End SyncLock
        Return StatusCode.OK
    End Function

    Public Function SetEventNotification(ByVal EventMask As Event_Notifications, ByVal EventHandle As EventWaitHandle) As StatusCode
        SyncLock mRxLock
            mRxEvent = If((EventMask And Event_Notifications.RxChar) <> 0, EventHandle, Nothing)
            If mRxEvent IsNot Nothing AndAlso mRxBuffer.Count > 0 Then mRxEvent.Set()
        End SyncLock
        Return If(IsOpen, StatusCode.OK, StatusCode.DEVICE_NOT_OPENED)
    End Function

#End Region

#Region " I/O "

    Public Function GetRxBytesAvailable(ByRef RxQueue As UInteger) As StatusCode
        If Not IsOpen Then Return StatusCode.DEVICE_NOT_OPENED
        SyncLock mRxLock
            RxQueue = CUInt(mRxBuffer.Count)
        End SyncLock
        Return StatusCode.OK
    End Function

    ''' <summary>
    ''' Waits up to the read timeout (SetTimeouts; 0 = forever, as in D2XX) for NumBytesToRead bytes, then
    ''' returns what has arrived.
    ''' </summary>
    Public Function Read(ByVal DataBuffer() As Byte, ByVal NumBytesToRead As UInteger, ByRef NumBytesRead As UInteger) As StatusCode
        NumBytesRead = 0
        If Not IsOpen Then Return StatusCode.DEVICE_NOT_OPENED
        If DataBuffer Is Nothing OrElse DataBuffer.Length < NumBytesToRead Then Return StatusCode.INVALID_PARAMETER
        Dim Deadline As Date = Date.UtcNow.AddMilliseconds(mReadTimeout_ms)
        SyncLock mRxLock
            While mRxBuffer.Count < NumBytesToRead AndAlso IsOpen
                Dim Remaining As Integer = If(mReadTimeout_ms = 0, Timeout.Infinite, CInt((Deadline - Date.UtcNow).TotalMilliseconds))
                If mReadTimeout_ms <> 0 AndAlso Remaining <= 0 Then Exit While
                Monitor.Wait(mRxLock, Remaining)
            End While
            Dim Count As Integer = CInt(Math.Min(NumBytesToRead, CUInt(mRxBuffer.Count)))
            mRxBuffer.CopyTo(0, DataBuffer, 0, Count)
            mRxBuffer.RemoveRange(0, Count)
            NumBytesRead = CUInt(Count)
        End SyncLock
        Return StatusCode.OK
    End Function

    Public Function Write(ByVal DataBuffer() As Byte, ByVal NumBytesToWrite As Integer, ByRef NumBytesWritten As UInteger) As StatusCode
        NumBytesWritten = 0
        Dim Stream As NetworkStream = mStream
        If Stream Is Nothing Then Return StatusCode.DEVICE_NOT_OPENED
        Try
            Stream.Write(DataBuffer, 0, NumBytesToWrite)
            NumBytesWritten = CUInt(NumBytesToWrite)
            Return StatusCode.OK
        Catch ex As Exception
            Return StatusCode.IO_ERROR
        End Try
    End Function

    ''' <summary>
    ''' Rx drops the bytes not yet read. Tx has nothing to drop: writes go out at once.
    ''' </summary>
    Public Function Purge(ByVal PurgeMask As Purge_Flags) As StatusCode
        If Not IsOpen Then Return StatusCode.DEVICE_NOT_OPENED
        If (PurgeMask And Purge_Flags.Rx) <> 0 Then
            SyncLock mRxLock
                mRxBuffer.Clear()
            End SyncLock
        End If
        Return StatusCode.OK
    End Function

    Public Function SetTimeouts(ByVal ReadTimeout As UInteger, ByVal WriteTimeout As UInteger) As StatusCode
        If Not IsOpen Then Return StatusCode.DEVICE_NOT_OPENED
        mReadTimeout_ms = CInt(ReadTimeout)
        mStream.WriteTimeout = If(WriteTimeout = 0, Timeout.Infinite, CInt(WriteTimeout))
        Return StatusCode.OK
    End Function

#End Region

#Region " Line settings and queries (a TCP link has no line settings: accepted while open) "

    Private Function OpenStatus() As StatusCode
        Return If(IsOpen, StatusCode.OK, StatusCode.DEVICE_NOT_OPENED)
    End Function

    Public Function SetBaudRate(ByVal BaudRate As UInteger) As StatusCode
        Return OpenStatus()
    End Function

    Public Function SetDataCharacteristics(ByVal DataBits As Byte, ByVal StopBits As Byte, ByVal Parity As Byte) As StatusCode
        Return OpenStatus()
    End Function

    Public Function SetFlowControl(ByVal FlowControl As Flow_Control, ByVal Xon As Byte, ByVal Xoff As Byte) As StatusCode
        Return OpenStatus()
    End Function

    Public Function CyclePort() As StatusCode
        Return OpenStatus()
    End Function

    Public Function ResetDevice() As StatusCode
        Return Purge(Purge_Flags.Rx Or Purge_Flags.Tx)
    End Function

    Public Function ResetPort() As StatusCode
        Return OpenStatus()
    End Function

    Public Function RestartInTask() As StatusCode
        Return OpenStatus()
    End Function

    Public Function StopInTask() As StatusCode
        Return OpenStatus()
    End Function

    Public Function SetDeadmanTimeout(ByVal DeadmanTimeout As UInteger) As StatusCode
        Return OpenStatus()
    End Function

    Public Function SetDTR(ByVal Enable As Boolean) As StatusCode
        Return OpenStatus()
    End Function

    Public Function SetRTS(ByVal Enable As Boolean) As StatusCode
        Return OpenStatus()
    End Function

    Public Function InTransferSize(ByVal TransferSize As UInteger) As StatusCode
        Return OpenStatus()
    End Function

    Public Function SetResetPipeRetryCount(ByVal ResetPipeRetryCount As UInteger) As StatusCode
        Return OpenStatus()
    End Function

    Public Function SetLatency(ByVal Latency As Byte) As StatusCode
        If IsOpen Then mLatency = Latency
        Return OpenStatus()
    End Function

    Public Function GetLatency(ByRef Latency As Byte) As StatusCode
        Latency = mLatency
        Return OpenStatus()
    End Function

    ''' <summary>
    ''' A simulated device has no virtual COM port, so the name is empty.
    ''' </summary>
    Public Function GetCOMPort(ByRef ComPortName As String) As StatusCode
        ComPortName = ""
        Return OpenStatus()
    End Function

    Public Function GetDescription(ByRef Description As String) As StatusCode
        If IsOpen Then Description = mDevice.Description
        Return OpenStatus()
    End Function

    Public Function GetSerialNumber(ByRef SerialNumber As String) As StatusCode
        If IsOpen Then SerialNumber = mDevice.SerialNumber
        Return OpenStatus()
    End Function

    Public Function GetDeviceID(ByRef DeviceID As UInteger) As StatusCode
        If IsOpen Then DeviceID = mDevice.ID
        Return OpenStatus()
    End Function

    Public Function GetDeviceType(ByRef DeviceType As ChipType) As StatusCode
        If IsOpen Then DeviceType = mDevice.Type
        Return OpenStatus()
    End Function

    ''' <summary>
    ''' This stub reports one fixed version number, open or not, where D2XX reads the version from
    ''' the loaded driver.
    ''' </summary>
    Public Function GetDriverVersion(ByRef DriverVersion As UInteger) As StatusCode
        DriverVersion = &H21200UI
        Return OpenStatus()
    End Function

    ''' <summary>
    ''' The event type is worked out here from whether received bytes are queued, rather than read
    ''' from the driver's event status as D2XX does.
    ''' </summary>
    Public Function GetEventType(ByRef EventType As UInteger) As StatusCode
        SyncLock mRxLock
            EventType = If(mRxBuffer.Count > 0, CUInt(Event_Notifications.RxChar), 0UI)
        End SyncLock
        Return OpenStatus()
    End Function

    ''' <summary>
    ''' Line status is always 0 in this stub, while D2XX reads the chip's line status bits, such as
    ''' overrun, parity, framing and break.
    ''' </summary>
    Public Function GetLineStatus(ByRef LineStatus As Byte) As StatusCode
        LineStatus = 0
        Return OpenStatus()
    End Function

    ''' <summary>
    ''' Modem status is always 0 in this stub, while D2XX reports the chip's modem lines, such as
    ''' CTS, DSR, RI and DCD.
    ''' </summary>
    Public Function GetModemStatus(ByRef ModemStatus As Byte) As StatusCode
        ModemStatus = 0
        Return OpenStatus()
    End Function

    ''' <summary>
    ''' Pin states are always 0 in this stub, while D2XX reads the current state of the chip's pins.
    ''' </summary>
    Public Function GetPinStates(ByRef BitMode As Byte) As StatusCode
        BitMode = 0
        Return OpenStatus()
    End Function

    ''' <summary>
    ''' Always 0 here because Write sends straight to the socket, while D2XX reports the bytes still
    ''' waiting in the device's transmit queue.
    ''' </summary>
    Public Function GetTxBytesWaiting(ByRef TxQueue As UInteger) As StatusCode
        TxQueue = 0
        Return OpenStatus()
    End Function

#End Region

End Class
