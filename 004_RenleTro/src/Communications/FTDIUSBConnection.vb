' Adapts an FTDIUSBPort to the ByteStreamIO interface. The class stores serial settings and a
' device selector (a serial number or a location). Connect either adopts an open port or opens a
' new one, applies baud rate, framing, flow control and fixed timeouts, and subscribes to the
' port's DataReceived event. Incoming bytes arrive on the port's poll thread, are read out in
' mFTDIUSB_DataReceived and are handed to the base class through OnDataRx. Send purges both driver
' queues before writing. Failures are logged and reported through return values, except missing
' settings, which make Connect throw.
Imports RenleTro.Logger
Imports RenleTro.Communications

Namespace Communications

Public Class FTDIUSBConnection
    Inherits ByteStreamIO

    ''' <summary>
    ''' Timeouts in milliseconds, applied through SetTimeouts each time a port is configured.
    ''' SetTimeouts takes the read value first and the write value second.
    ''' </summary>
    Private Const COM_WRITE_TIMEOUT As Integer = 1000
    Private Const COM_READ_TIMEOUT As Integer = 1500

    ''' <summary>
    ''' Leaves every setting at its field default: no serial number, location 0 and baud rate -1.
    ''' Connect() therefore throws "Baud Rate is Not Set" until BaudRate is assigned. After that it
    ''' opens the device at location 0 unless a serial number is given.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Adopts a port object the caller created. If that port is already open, the stored settings
    ''' are applied at once and DataReceived is hooked. If it is closed, nothing is configured, and
    ''' a later Connect() replaces it with a new port chosen by SerialNumber or Location.
    ''' </summary>
    Public Sub New(ByVal USBPort As FTDIUSBPort, ByVal BaudRate As UInteger, _
      ByVal DataBits As FTDI.Data_Bits, ByVal Parity As FTDI.Parity, ByVal StopBits As FTDI.Stop_Bits)
        mFTDIUSB = USBPort
        mBaudRate = BaudRate
        mDataBits = DataBits
        mParity = Parity
        mStopBits = StopBits
        mFlowControl = FlowControl

        ' This is the same configuration sequence as the open-port branch of Connect(). The
        ' handler is added here without a prior RemoveHandler. A later Connect() removes it and
        ' adds it again, so it ends up subscribed once.
        If (Me.IsConnected) Then
            mFTDIUSB.SetBaudRate(mBaudRate)
            mFTDIUSB.SetDataCharacteristics(mDataBits, mStopBits, mParity)
            mFTDIUSB.SetFlowControl(mFlowControl, 0, 0)
            mFTDIUSB.SetTimeouts(COM_READ_TIMEOUT, COM_WRITE_TIMEOUT)
            AddHandler mFTDIUSB.DataReceived, AddressOf mFTDIUSB_DataReceived
            OnConnectionStatusChanged(True)
        End If

    End Sub

    Public Sub New(ByVal Location As UInteger, ByVal BaudRate As UInteger, _
      ByVal DataBits As FTDI.Data_Bits, ByVal Parity As FTDI.Parity, ByVal StopBits As FTDI.Stop_Bits)
        ' Defaults flow control to NONE. Like its target, it only records settings and opens
        ' nothing.
        Me.New(Location, BaudRate, DataBits, Parity, StopBits, FTDI.Flow_Control.NONE)
    End Sub

    Public Sub New(ByVal Location As UInteger, ByVal BaudRate As UInteger, _
      ByVal DataBits As FTDI.Data_Bits, ByVal Parity As FTDI.Parity, ByVal StopBits As FTDI.Stop_Bits, _
      ByVal FlowControl As FTDI.Flow_Control)

        ' Clearing the serial number is what makes Connect() take the location path, because
        ' Connect() tests the serial number first.
        mSerialNumber = Nothing
        mLocation = Location
        mBaudRate = BaudRate
        mDataBits = DataBits
        mParity = Parity
        mStopBits = StopBits
        mFlowControl = FlowControl

    End Sub

    Public Sub New(ByVal SerialNumber As String, ByVal BaudRate As UInteger, _
      ByVal DataBits As FTDI.Data_Bits, ByVal Parity As FTDI.Parity, ByVal StopBits As FTDI.Stop_Bits)
        Me.New(SerialNumber, BaudRate, DataBits, Parity, StopBits, FTDI.Flow_Control.NONE)
    End Sub

    Public Sub New(ByVal SerialNumber As String, ByVal BaudRate As UInteger, _
     ByVal DataBits As FTDI.Data_Bits, ByVal Parity As FTDI.Parity, ByVal StopBits As FTDI.Stop_Bits, _
     ByVal FlowControl As FTDI.Flow_Control)

        ' Location -1 marks "no location". With a non-empty serial number, Connect() uses that
        ' number and never looks at the location.
        mLocation = -1
        mSerialNumber = SerialNumber
        mBaudRate = BaudRate
        mDataBits = DataBits
        mParity = Parity
        mStopBits = StopBits
        mFlowControl = FlowControl

    End Sub

    ''' <summary>
    ''' False until a port object exists. After that it reports the port's own IsConnected, which
    ''' reflects whether the driver handle is open.
    ''' </summary>
    Public Overrides ReadOnly Property IsConnected() As Boolean
        Get
            If (mFTDIUSB Is Nothing) Then Return False
            Return mFTDIUSB.IsConnected
        End Get
    End Property

    Private mFTDIUSB As FTDIUSBPort
    Private mSerialNumber As String = Nothing

    Public Property SerialNumber() As String
        Get
            Return mSerialNumber
        End Get
        Set(ByVal value As String)
            mSerialNumber = value
        End Set
    End Property


    ''' <summary>
    ''' Held as Long so that -1 can mean "unset" while still covering every UInteger location.
    ''' Connect narrows it back with CUInt.
    ''' </summary>
    Private mLocation As Long
    Public Property Location() As Long
        Get
            Return mLocation
        End Get
        Set(ByVal value As Long)
            mLocation = value
        End Set
    End Property


    ''' <summary>
    ''' -1 means "not set", and Connect() throws InvalidOperationException while the value is
    ''' negative. The constructors and Connect overloads take UInteger, so they always store a
    ''' non-negative value here.
    ''' </summary>
    Private mBaudRate As Long = -1

    Public Property BaudRate() As Long
        Get
            Return mBaudRate
        End Get
        Set(ByVal value As Long)
            mBaudRate = value
        End Set
    End Property

    Private mDataBits As FTDI.Data_Bits = FTDI.Data_Bits.Eight
    Public Property DataBits() As FTDI.Data_Bits
        Get
            Return mDataBits
        End Get
        Set(ByVal value As FTDI.Data_Bits)
            mDataBits = value
        End Set
    End Property

    Private mParity As FTDI.Parity = FTDI.Parity.None
    Public Property Parity() As FTDI.Parity
        Get
            Return mParity
        End Get
        Set(ByVal value As FTDI.Parity)
            mParity = value
        End Set
    End Property

    Private mStopBits As FTDI.Stop_Bits = FTDI.Stop_Bits.One
    Public Property StopBits() As FTDI.Stop_Bits
        Get
            Return mStopBits
        End Get
        Set(ByVal value As FTDI.Stop_Bits)
            mStopBits = value
        End Set
    End Property


    Private mFlowControl As FTDI.Flow_Control = FTDI.Flow_Control.NONE
    Public Property FlowControl() As FTDI.Flow_Control
        Get
            Return mFlowControl
        End Get
        Set(ByVal value As FTDI.Flow_Control)
            mFlowControl = value
        End Set
    End Property

    ''' <summary>
    ''' Has three outcomes. An already open port is reconfigured in place and the call returns True.
    ''' A missing selector or baud rate throws. Otherwise a fresh FTDIUSBPort is opened, by serial
    ''' number if one is set and by location if not, then configured. If the open fails, execution
    ''' leaves the Try without a Return and the function yields False. If anything throws inside the
    ''' Try, the exception is logged and the call returns False.
    ''' </summary>
    Public Overrides Function Connect() As Boolean

        If (Not mFTDIUSB Is Nothing) AndAlso (mFTDIUSB.IsConnected) Then
            mFTDIUSB.SetBaudRate(mBaudRate)
            mFTDIUSB.SetDataCharacteristics(mDataBits, mStopBits, mParity)
            mFTDIUSB.SetFlowControl(mFlowControl, 0, 0)
            mFTDIUSB.SetTimeouts(COM_READ_TIMEOUT, COM_WRITE_TIMEOUT)
            ' Removing the handler before adding it keeps exactly one subscription when Connect()
            ' runs repeatedly on the same port. RemoveHandler does nothing if no handler was
            ' attached.
            RemoveHandler mFTDIUSB.DataReceived, AddressOf mFTDIUSB_DataReceived
            AddHandler mFTDIUSB.DataReceived, AddressOf mFTDIUSB_DataReceived
            OnConnectionStatusChanged(True)
            Return True
        End If

        ' Example: serial number Nothing with location -1 throws. Serial number Nothing with
        ' location 0 passes and opens location 0.
        If (String.IsNullOrEmpty(mSerialNumber)) AndAlso (mLocation < 0) Then
            Throw New InvalidOperationException("Serial Number or Location is Not Set")
        End If

        If (mBaudRate < 0) Then
            Throw New InvalidOperationException("Baud Rate is Not Set")
        End If

        Try

            ' An empty serial number selects the location path. The check above guarantees
            ' mLocation is non-negative at this point, so CUInt receives a value of 0 or more.
            If (String.IsNullOrEmpty(mSerialNumber)) Then
                mFTDIUSB = New FTDIUSBPort
                mFTDIUSB.Connect(CUInt(mLocation))
            Else
                mFTDIUSB = New FTDIUSBPort
                mFTDIUSB.Connect(mSerialNumber)
            End If

            ' FTDIUSBPort.Connect does not throw or return a result when opening fails; its status
            ' is visible only through IsConnected and LastStatusCode, so it is checked here.
            If (mFTDIUSB.IsConnected) Then
                mFTDIUSB.SetBaudRate(mBaudRate)
                mFTDIUSB.SetDataCharacteristics(mDataBits, mStopBits, mParity)
                mFTDIUSB.SetFlowControl(mFlowControl, 0, 0)
                mFTDIUSB.SetTimeouts(COM_READ_TIMEOUT, COM_WRITE_TIMEOUT)
                AddHandler mFTDIUSB.DataReceived, AddressOf mFTDIUSB_DataReceived
                OnConnectionStatusChanged(True)
                Return True
            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Exceptions, "Exception in FTDIUSBConnection.Connect: {0}", ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' An open port is stored and configured with the stored settings. Otherwise it opens this
    ''' instance's own configured device.
    ''' </summary>
    Public Overloads Function Connect(ByVal FTDIUSB As FTDIUSBPort) As Boolean
        If (FTDIUSB Is Nothing) Then Return False
        ' Only an open argument replaces the held port. With a closed argument, mFTDIUSB stays as
        ' it was, so Connect() either reconfigures the previously held port (if that one is open)
        ' or opens a new device from the stored selector.
        If (FTDIUSB.IsConnected) Then mFTDIUSB = FTDIUSB
        Return Connect()
    End Function


    Public Overloads Function Connect(ByVal Location As UInteger, ByVal BaudRate As UInteger, _
      ByVal DataBits As FTDI.Data_Bits, ByVal Parity As FTDI.Parity, ByVal StopBits As FTDI.Stop_Bits) As Boolean
        Return Connect(Location, BaudRate, DataBits, Parity, StopBits, FTDI.Flow_Control.NONE)
    End Function

    Public Overloads Function Connect(ByVal Location As UInteger, ByVal BaudRate As UInteger, _
        ByVal DataBits As FTDI.Data_Bits, ByVal Parity As FTDI.Parity, ByVal StopBits As FTDI.Stop_Bits, _
        ByVal FlowControl As FTDI.Flow_Control) As Boolean

        ' Overwrites every stored setting, so a later parameterless Connect() reuses them. If the
        ' held port is already open, Connect() only reapplies the new framing to that port, and
        ' the new location is not opened.
        mSerialNumber = Nothing
        mLocation = Location
        mBaudRate = BaudRate
        mDataBits = DataBits
        mParity = Parity
        mStopBits = StopBits
        mFlowControl = FlowControl
        Return Connect()

    End Function

    Public Overloads Function Connect(ByVal SerialNumber As String, ByVal BaudRate As UInteger, _
     ByVal DataBits As FTDI.Data_Bits, ByVal Parity As FTDI.Parity, ByVal StopBits As FTDI.Stop_Bits) As Boolean
        Return Connect(SerialNumber, BaudRate, DataBits, Parity, StopBits, FTDI.Flow_Control.NONE)
    End Function

    Public Overloads Function Connect(ByVal SerialNumber As String, ByVal BaudRate As UInteger, _
     ByVal DataBits As FTDI.Data_Bits, ByVal Parity As FTDI.Parity, ByVal StopBits As FTDI.Stop_Bits, _
     ByVal FlowControl As FTDI.Flow_Control) As Boolean

        mLocation = -1
        ' Same pattern as the location overload. The location is reset to -1 so the serial number
        ' alone selects the device.
        mSerialNumber = SerialNumber
        mBaudRate = BaudRate
        mDataBits = DataBits
        mParity = Parity
        mStopBits = StopBits
        mFlowControl = FlowControl
        Return Connect()

    End Function

    ''' <summary>
    ''' Connection loss is announced to the base class before the port is closed. If no port object
    ''' was ever created, the NullReferenceException from mFTDIUSB.Disconnect is caught and logged.
    ''' </summary>
    Public Overrides Sub Disconnect()
        Try
            OnConnectionStatusChanged(False)
            mFTDIUSB.Disconnect()
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Exceptions, "Exception in FTDIUSBConnection.Disconnect: {0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Purges the driver's transmit and receive queues before writing. Any received bytes not yet
    ''' read are discarded, so whatever arrives afterwards follows this send. Success here means
    ''' only that no exception was thrown; the driver status of the write is left in the port's
    ''' LastStatusCode.
    ''' </summary>
    Public Overrides Function Send(ByVal Buffer() As Byte, ByVal Size As Integer) As Boolean
        Try
            mFTDIUSB.DiscardOutBuffer()
            mFTDIUSB.DiscardInBuffer()
            mFTDIUSB.Write(Buffer, 0, Size)
            Return True
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Exceptions, "Exception in FTDISUBConnection.Send: {0}", ex.Message)
            Return False
        End Try
    End Function

    Private mReceiveBytesThreshold As Integer = 1

    ''' <summary>
    ''' Runs on the port's poll thread, not on the caller's thread. Exceptions are caught and logged
    ''' so they do not escape into the poll loop.
    ''' </summary>
    Private Sub mFTDIUSB_DataReceived(ByVal sender As RenleTro.Communications.FTDIUSBPort, ByVal BytesReceived As UInt32)
        Try
            Dim tmpCount As Integer = BytesReceived
            If (tmpCount > 0) Then
                ' An array of exactly the reported size. For example, BytesReceived = 12 gives
                ' tmpBuf(11), which is 12 elements with indices 0 to 11.
                Dim tmpBuf(tmpCount - 1) As Byte
                mFTDIUSB.Read(tmpBuf, 0, tmpCount)
                MyBase.OnDataRx(tmpBuf, tmpCount)
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Exceptions, "Exception in ReaderCommunication.mSerialPort_DataReceived: {0}", ex.Message)
        End Try
    End Sub

End Class
End Namespace
