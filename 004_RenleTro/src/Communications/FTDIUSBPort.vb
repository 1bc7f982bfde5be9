' Wraps an FTDI driver object as a serial-port-like class. Connect opens a device by location, by
' serial number, or by taking an existing driver object. It then registers an AutoResetEvent for
' received-character notifications and starts a background thread that waits on it. When the
' driver reports at least mReceiveBytesThreshold bytes queued, that thread raises DataReceived
' with the count, and subscribers pull the bytes through Read. Most other instance members throw
' if the port is closed, forward one driver call, store its status for LastStatusCode and return
' whether it was OK. Shared helpers enumerate, rescan, reload and search devices through temporary
' driver objects.
Imports RenleTro.Communications
Imports RenleTro.Utility
Imports RenleTro.Logger

Namespace FTDI
Public Class FTDIUSBPort
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Signature of DataReceived. It carries the raising port and the number of bytes the driver
    ''' had queued when the poll thread checked.
    ''' </summary>
    Public Delegate Sub DataRecievedDelegate(ByVal sender As FTDIUSBPort, ByVal RxBytes As UInt32)

    Public Event DataReceived As DataRecievedDelegate

    ''' <summary>
    ''' Packed IDs in the same form that Reload(UInteger) splits into high and low 16-bit halves and
    ''' that FindByID compares against DeviceInfo.ID.
    ''' </summary>
    Public Const VIDPID_DP120 As UInt32 = 67348008
    Public Const VIDPID_GEMINI200 As UInt32 = 67348009

    Private Const RXPOLLSLEEP_ms As Integer = 5

    ''' <summary>
    ''' Each instance owns one driver object, and Connect(FTDI) swaps in the caller's object
    ''' instead. The poll thread locks on this object while it queries the receive queue.
    ''' </summary>
    Private mFTDI As New FTDI
    ''' <summary>
    ''' Holds the status of the most recent driver call made by an instance member, exposed through
    ''' LastStatusCode. The poll thread keeps its own status and does not write here.
    ''' </summary>
    Private mFTDIStatus As FTDI.StatusCode

    Private mPollThread As System.Threading.Thread
    ''' <summary>
    ''' Recorded by Connect only. IsConnected asks the driver through IsOpen instead of reading this
    ''' field.
    ''' </summary>
    Private mConnectionStatus As Boolean = False
    ''' <summary>
    ''' Signalled by the driver when characters are received. Because it auto-resets, each
    ''' successful wait consumes one signal. A new event is created on each successful Connect and
    ''' closed in Disconnect.
    ''' </summary>
    Private mRxCharsReceivedEvent As System.Threading.AutoResetEvent


#Region " Class Properties "

    Public ReadOnly Property IsConnected() As Boolean
        Get
            Return mFTDI.IsOpen
        End Get
    End Property

    Public ReadOnly Property LastStatusCode() As FTDI.StatusCode
        Get
            Return mFTDIStatus
        End Get
    End Property

    ''' <summary>
    ''' Queries the driver on every access. If the query fails, ByteCount stays 0 and the failure
    ''' appears only in LastStatusCode.
    ''' </summary>
    Public ReadOnly Property BytesToRead() As Integer
        Get
            If (Not IsConnected) Then Throw New InvalidOperationException("Port_not_open")
            Dim ByteCount As UInteger = 0
            mFTDIStatus = mFTDI.GetRxBytesAvailable(ByteCount)
            Return ByteCount
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Minimum queued byte count that makes the poll thread raise DataReceived. With a value of 1,
    ''' any nonzero count raises the event. Nothing in this class changes it.
    ''' </summary>
    Private mReceiveBytesThreshold As Integer = 1

#Region " Public Shared Functions "

    ''' <summary>
    ''' Uses a temporary driver object, so no open port is needed. StatusCode receives the driver
    ''' result, and the function returns True only when that result is OK.
    ''' </summary>
    Public Shared Function Rescan( _
     Optional ByRef StatusCode As FTDI.StatusCode = FTDI.StatusCode.OTHER_ERROR _
    ) As Boolean
        Dim mUSB As New FTDI
        StatusCode = mUSB.Rescan()
        mUSB = Nothing
        Return (StatusCode = FTDI.StatusCode.OK)
    End Function

    Public Shared Function Reload(ByVal VIDPID As UInteger, _
     Optional ByRef StatusCode As FTDI.StatusCode = FTDI.StatusCode.OTHER_ERROR _
    ) As Boolean
        Dim PID As UInt16

        ' Splits the packed ID. For example, &H12345678 gives VID &H1234 through the 16-bit right
        ' shift and PID &H5678 through the low 16-bit mask.
        Dim VID As UInt16 = VIDPID >> 16
        PID = VIDPID And &HFFFFUL

        Return Reload(VID, PID, StatusCode)

    End Function

    Public Shared Function Reload(ByVal VID As UInt16, ByVal PID As UInt16, _
     Optional ByRef StatusCode As FTDI.StatusCode = FTDI.StatusCode.OTHER_ERROR _
    ) As Boolean
        Dim mUSB As New FTDI
        StatusCode = mUSB.Reload(VID, PID)
        mUSB = Nothing
        Return (StatusCode = FTDI.StatusCode.OK)
    End Function

    ''' <summary>
    ''' AttachedCount is written only when the driver query returns OK. Otherwise it keeps the
    ''' caller's value, and the False return signals that it was not updated.
    ''' </summary>
    Public Shared Function GetNumberAttachedDevices( _
     ByRef AttachedCount As UInteger, _
     Optional ByRef StatusCode As FTDI.StatusCode = FTDI.StatusCode.OK _
    ) As Boolean
        Dim mFTDI As FTDI
        Dim tmpCount As UInteger
        Dim retVal As Boolean = False

        mFTDI = New FTDI
        StatusCode = mFTDI.GetNumberOfDevices(tmpCount)
        If (StatusCode = FTDI.StatusCode.OK) Then
            AttachedCount = tmpCount
            retVal = True
        End If


        Return retVal

    End Function

    ''' <summary>
    ''' Always hands the caller a new list, which may be empty. The list is filled only when the
    ''' count query succeeds with at least one device and the list query then returns OK. With no
    ''' devices attached, the function returns False while StatusCode still reads OK, so callers
    ''' must check the return value as well as the status.
    ''' </summary>
    Public Shared Function GetDeviceList( _
     ByRef DeviceList As List(Of FTDI.DeviceInfo), _
     Optional ByRef StatusCode As FTDI.StatusCode = FTDI.StatusCode.OK _
    ) As Boolean

        Dim mFTDI As FTDI
        Dim tmpCount As UInteger
        Dim retVal As Boolean = False

        mFTDI = New FTDI
        DeviceList = New List(Of FTDI.DeviceInfo)

        If (GetNumberAttachedDevices(tmpCount, StatusCode) AndAlso tmpCount > 0) Then
            ' Sized from the count just read. For example, 3 devices give an array with indices 0
            ' to 2, which the driver then fills.
            Dim tmpList(tmpCount - 1) As FTDI.DeviceInfo

            StatusCode = mFTDI.GetDeviceList(tmpList)
            If (StatusCode = FTDI.StatusCode.OK) Then
                DeviceList.AddRange(tmpList)
                retVal = True
            End If
        End If


        Return retVal

    End Function

    ''' <summary>
    ''' Returns the first device whose ID equals the packed value. Device is set to Nothing first,
    ''' so a False return always leaves it Nothing. An enumeration failure and "no match" look the
    ''' same to the caller.
    ''' </summary>
    Public Shared Function FindByID(ByVal USB_VID_PID As UInt32, ByRef Device As FTDI.DeviceInfo) As Boolean

        Dim DeviceList As New List(Of FTDI.DeviceInfo)

        Device = Nothing
        If (GetDeviceList(DeviceList) AndAlso DeviceList.Count > 0) Then
            For Each tmpDevice As FTDI.DeviceInfo In DeviceList
                If (tmpDevice.ID = USB_VID_PID) Then
                    Device = tmpDevice
                    Exit For
                End If
            Next
        End If

        Return Not Device Is Nothing

    End Function

    ''' <summary>
    ''' Like FindByID, but matches the device description (e.g. "USB Pressure").
    ''' </summary>
    Public Shared Function FindByDescription(ByVal Description As String, ByRef Device As FTDI.DeviceInfo) As Boolean

        Dim DeviceList As New List(Of FTDI.DeviceInfo)

        Device = Nothing
        If (GetDeviceList(DeviceList) AndAlso DeviceList.Count > 0) Then
            For Each tmpDevice As FTDI.DeviceInfo In DeviceList
                ' Exact string comparison against the driver-reported description. The first match
                ' wins.
                If (tmpDevice.Description = Description) Then
                    Device = tmpDevice
                    Exit For
                End If
            Next
        End If

        Return Not Device Is Nothing

    End Function

#End Region

    ''' <summary>
    ''' Success is judged by IsOpen here. On success, a new receive event is registered for RxChar
    ''' notifications and a new poll thread named "USB Rx Poll" is started. On failure, only
    ''' mFTDIStatus records the reason, and no thread is started.
    ''' </summary>
    Public Sub Connect(ByVal Location As UInteger)
        mFTDIStatus = mFTDI.OpenByLocation(Location)
        mConnectionStatus = mFTDI.IsOpen
        If (mConnectionStatus) Then
            mRxCharsReceivedEvent = New System.Threading.AutoResetEvent(False)
            ' Must happen before the thread starts, because RxBytesPoll waits on
            ' mRxCharsReceivedEvent immediately and would fail if it were Nothing.
            mFTDI.SetEventNotification(FTDI.Event_Notifications.RxChar, mRxCharsReceivedEvent)
            mPollThread = New System.Threading.Thread(AddressOf RxBytesPoll)
            mPollThread.Name = "USB Rx Poll"
            mPollThread.Start()
        End If
    End Sub

    Public Sub Connect(ByVal SerialNumber As String)
        mFTDIStatus = mFTDI.OpenBySerialNumber(SerialNumber)
        ' Success is judged by the returned status here, whereas the location overload uses
        ' IsOpen.
        mConnectionStatus = (mFTDIStatus = FTDI.StatusCode.OK)
        If (mConnectionStatus) Then
            mRxCharsReceivedEvent = New System.Threading.AutoResetEvent(False)
            mFTDI.SetEventNotification(FTDI.Event_Notifications.RxChar, mRxCharsReceivedEvent)
            mPollThread = New System.Threading.Thread(AddressOf RxBytesPoll)
            mPollThread.Name = "USB Rx Poll"
            mPollThread.Start()
        End If
    End Sub

    ''' <summary>
    ''' Overloaded Function added to assign existing Port
    ''' </summary>
    ''' <remarks>Is Needed for Restarting comunication after Download</remarks>
    Public Sub Connect(ByVal FTDIDevice As FTDI)
        If FTDIDevice Is Nothing Then Exit Sub
        ' The given object replaces this instance's own driver object even if it is closed. In
        ' that case no poll thread starts and IsConnected reports False.
        mFTDI = FTDIDevice
        mConnectionStatus = mFTDI.IsOpen
        If (mConnectionStatus) Then
            mRxCharsReceivedEvent = New System.Threading.AutoResetEvent(False)
            mFTDI.SetEventNotification(FTDI.Event_Notifications.RxChar, mRxCharsReceivedEvent)
            mPollThread = New System.Threading.Thread(AddressOf RxBytesPoll)
            mPollThread.Name = "USB Rx Poll"
            mPollThread.Start()
        End If
    End Sub

    ''' <summary>
    ''' Order matters. The poll thread is aborted and joined before the handle and the event are
    ''' closed, so it cannot still be waiting on or querying them. Thread.Abort raises
    ''' ThreadAbortException inside the wait loop. Setting the event to Nothing means a second call
    ''' skips closing it.
    ''' </summary>
    Public Sub Disconnect()
        If (Not mPollThread Is Nothing) AndAlso (mPollThread.IsAlive) Then
            mPollThread.Abort()
            mPollThread.Join()
        End If
        mFTDI.Close()
        If (Not mRxCharsReceivedEvent Is Nothing) Then
            mRxCharsReceivedEvent.Close()
            mRxCharsReceivedEvent = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Stops the poll thread and releases the driver handle, as Disconnect does.
    ''' </summary>
    Public Sub Dispose()
        Disconnect()
    End Sub

#Region " Serial Port Routines "


    ''' <summary>
    ''' The two Discard methods and the three Set methods that follow do not check IsConnected
    ''' first. Their outcome is left to the driver call and recorded in LastStatusCode.
    ''' </summary>
    Public Sub DiscardOutBuffer()
        mFTDIStatus = mFTDI.Purge(FTDI.Purge_Flags.Tx)
    End Sub

    Public Sub DiscardInBuffer()
        mFTDIStatus = mFTDI.Purge(FTDI.Purge_Flags.Rx)
    End Sub

    Public Function SetBaudRate(ByVal BaudRate As UInteger) As Boolean
        mFTDIStatus = mFTDI.SetBaudRate(BaudRate)
        Return (mFTDIStatus = FTDI.StatusCode.OK)
    End Function

    Public Function SetDataCharacteristics(ByVal dataBits As FTDI.Data_Bits, ByVal stopBits As FTDI.Stop_Bits, ByVal parity As FTDI.Parity) As Boolean
        ' The enum values are narrowed with CByte to the driver's byte parameters. The driver
        ' expects them in the order data bits, stop bits, parity, which differs from
        ' FTDIUSBConnection's field order.
        mFTDIStatus = mFTDI.SetDataCharacteristics(CByte(dataBits), CByte(stopBits), CByte(parity))
        Return (mFTDIStatus = FTDI.StatusCode.OK)
    End Function

    Public Function SetFlowControl(ByVal flowControl As FTDI.Flow_Control, ByVal Xon As Byte, ByVal Xoff As Byte) As Boolean
        mFTDIStatus = mFTDI.SetFlowControl(flowControl, Xon, Xoff)
        Return (mFTDIStatus = FTDI.StatusCode.OK)
    End Function

    ''' <summary>
    ''' Encodes the text as ASCII, so characters outside 0 to 127 become "?". An empty string sends
    ''' nothing. The number of bytes written is not returned; only the status is kept in
    ''' LastStatusCode.
    ''' </summary>
    Public Sub Write(ByVal text As String)

        Dim numBytesWritten As UInteger
        If (Not IsConnected) Then Throw New InvalidOperationException("Port_not_open")
        If (text Is Nothing) Then Throw New ArgumentNullException("text")

        If (Not text.Length = 0) Then
            Dim buffer As Byte() = System.Text.Encoding.ASCII.GetBytes(text)
            mFTDIStatus = mFTDI.Write(buffer, buffer.Length, numBytesWritten)
        End If

    End Sub

    Public Sub Write(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer)

        Dim numBytesWritten As UInteger

        If (Not IsConnected) Then Throw New InvalidOperationException("Port_not_open")
        If (buffer Is Nothing) Then Throw New ArgumentNullException("buffer", "ArgumentNull_Buffer")
        If (offset < 0) Then Throw New ArgumentOutOfRangeException("offset", "ArgumentOutOfRange_NeedNonNegNumRequired")
        If (count < 0) Then Throw New ArgumentOutOfRangeException("count", "ArgumentOutOfRange_NeedNonNegNumRequired")
        ' Example: with a buffer length of 10 and offset 4, a count of 6 passes (10 - 4 = 6) and a
        ' count of 7 throws.
        If ((buffer.Length - offset) < count) Then Throw New ArgumentException("Argument_InvalidOffLen")

        If (Not buffer.Length = 0) Then
            ' The driver is given the result of ArrayEx.GetSubset(buffer, offset, count) together
            ' with count. An empty buffer skips the driver call entirely.
            buffer = ArrayEx.GetSubset(buffer, offset, count)
            mFTDIStatus = mFTDI.Write(buffer, count, numBytesWritten)
        End If

    End Sub

    ''' <summary>
    ''' Reads at most the smaller of the queued byte count and count, and returns 0 at once when
    ''' nothing is queued or the queue query fails. Example: with 20 bytes queued and count 8, it
    ''' fills buffer(offset) through buffer(offset + 7) and returns 8. With 5 bytes queued and count
    ''' 8, it returns 5. A driver read error also returns 0.
    ''' </summary>
    Public Function Read(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer) As Integer

        Dim numBytes As UInteger = 0
        Dim BytesAvailable As UInteger
        Dim numBytesRead As UInteger

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")
        If (buffer Is Nothing) Then Throw New ArgumentNullException("buffer", "ArgumentNull_Buffer")
        If (offset < 0) Then Throw New ArgumentOutOfRangeException("offset", "ArgumentOutOfRange_NeedNonNegNumRequired")
        If (count < 0) Then Throw New ArgumentOutOfRangeException("count", "ArgumentOutOfRange_NeedNonNegNumRequired")
        If ((buffer.Length - offset) < count) Then Throw New ArgumentException("Argument_InvalidOffLen")

        mFTDIStatus = mFTDI.GetRxBytesAvailable(BytesAvailable)

        If (BytesAvailable >= 1) Then
            numBytes = Math.Min(BytesAvailable, CUInt(count))
            ' The driver fills a temporary array starting at index 0. Then numBytesRead bytes are
            ' copied into the caller's buffer at the requested offset.
            Dim tmpBuffer(numBytes - 1) As Byte

            mFTDIStatus = mFTDI.Read(tmpBuffer, numBytes, numBytesRead)

            If (mFTDIStatus = FTDI.StatusCode.OK) Then
                Array.Copy(tmpBuffer, 0, buffer, offset, numBytesRead)
                numBytes = numBytesRead
            Else
                numBytes = 0
            End If

        End If

        Return numBytes

    End Function

    ''' <summary>
    ''' CyclePort and the getters and setters after it share one pattern: throw if the port is
    ''' closed, forward to the driver, record the status, and return True only for OK. ByRef outputs
    ''' hold whatever the driver wrote.
    ''' </summary>
    Public Function CyclePort() As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.CyclePort()
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function GetCOMPort(ByRef COMPort As String) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.GetCOMPort(COMPort)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function GetDescription(ByRef Description As String) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.GetDescription(Description)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function GetDeviceID(ByRef DeviceID As UInteger) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.GetDeviceID(DeviceID)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function GetDeviceType(ByRef DeviceType As FTDI.ChipType) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.GetDeviceType(DeviceType)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function GetDriverVersion(ByRef DriverVersion As UInteger) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.GetDriverVersion(DriverVersion)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function GetEventType(ByRef EventType As UInteger) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.GetEventType(EventType)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function


    Public Function GetLatency(ByRef Latency As Byte) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.GetLatency(Latency)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function GetLineStatus(ByRef LineStatus As Byte) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.GetLineStatus(LineStatus)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function GetModemStatus(ByRef ModemStatus As Byte) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.GetModemStatus(ModemStatus)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function GetPinStates(ByRef BitMode As Byte) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.GetPinStates(BitMode)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function GetSerialNumber(ByRef SerialNumber As String) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.GetSerialNumber(SerialNumber)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function GetTxBytesWaiting(ByRef TxQueue As UInteger) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.GetTxBytesWaiting(TxQueue)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function ResetDevice() As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.ResetDevice()
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function ResetPort() As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.ResetPort()
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function RestartInTask() As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.RestartInTask()
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function SetDeadmanTimeout(ByVal DeadmanTimeout As UInteger) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.SetDeadmanTimeout(DeadmanTimeout)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function SetDTR(ByVal Enable As Boolean) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.SetDTR(Enable)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function SetInTransferSize(ByVal TransferSize As UInteger) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        ' This setter forwards to the driver's InTransferSize method.
        mFTDIStatus = mFTDI.InTransferSize(TransferSize)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function SetLatency(ByVal Latency As Byte) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.SetLatency(Latency)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function SetResetPipeRetryCount(ByVal ResetPipeRetryCount As UInteger) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.SetResetPipeRetryCount(ResetPipeRetryCount)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function SetRTS(ByVal Enable As Boolean) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.SetRTS(Enable)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    ''' <summary>
    ''' The values are passed straight to the driver. FTDIUSBConnection calls this with its read and
    ''' write constants after every open.
    ''' </summary>
    Public Function SetTimeouts(ByVal ReadTimeout As UInteger, ByVal WriteTimeout As UInteger) As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.SetTimeouts(ReadTimeout, WriteTimeout)
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

    Public Function StopInTask() As Boolean

        If (Not Me.IsConnected) Then Throw New InvalidOperationException("Port_not_open")

        mFTDIStatus = mFTDI.StopInTask()
        Return (mFTDIStatus = FTDI.StatusCode.OK)

    End Function

#End Region

    ''' <summary>
    ''' Loops until Disconnect aborts it. Each pass waits up to 2000 ms for the receive signal and
    ''' simply loops again on timeout. After a signal, it reads the queue count under a lock on the
    ''' driver object and raises DataReceived when the count reaches the threshold. Bytes that
    ''' subscribers leave unread stay queued, so the next signal reports them again in its count.
    ''' </summary>
    Private Sub RxBytesPoll()

        Dim ByteCount As UInteger = 0
        Dim LastStatus As FTDI.StatusCode = FTDI.StatusCode.OK

        While (True)
            If (mRxCharsReceivedEvent.WaitOne(2000, False)) Then
                SyncLock (mFTDI)
                    LastStatus = mFTDI.GetRxBytesAvailable(ByteCount)
                End SyncLock
                ' A failed query, or a count below mReceiveBytesThreshold, is skipped without
                ' raising anything. The count is re-read after the next signal.
                If (LastStatus = FTDI.StatusCode.OK) AndAlso (ByteCount >= mReceiveBytesThreshold) Then
                    onDataReceived(ByteCount)
                End If
            End If
        End While
    End Sub


    ''' <summary>
    ''' The event is raised synchronously on the calling thread, which is the poll thread. Handlers
    ''' therefore delay the next wait until they return. With no subscribers, RaiseEvent does
    ''' nothing.
    ''' </summary>
    Private Sub onDataReceived(ByVal numBytes As UInt32)

        RaiseEvent DataReceived(Me, numBytes)

    End Sub

End Class
End Namespace
