Option Explicit On
Option Strict On
Imports RenleTro.Logger
Imports RenleTro.Communications

'/ \Namespace RenleTro.RFID.TriQuint
Namespace RFID.TriQuint



''' <summary>
''' TriQuint WJR Reader Interface Communications Class
''' </summary>
''' <remarks>⌡Class WJRComm - Reader Interface</remarks>
Public Class WJRComm

#Region "Constants/Enumerations"

    ' Response Time Out in milliseconds
    Private CMD_RESPONSE_TIME_OUT As Integer = 2500

    ''' <summary>
    ''' Reader Address Wildcard for Any Connected Reader on an RS-422 Serial Bus
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ReaderAddressAny As Byte = 0

    ''' <summary>
    ''' FTDI USB Serial Converter Project ID
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FTDIUSB_PID As UInt32 = &H403A629UI

#End Region

#Region "Public and Private Variables and Properties"
    ''' <summary> 
    ''' WJR Communications Protocol Class
    ''' </summary>
    ''' <remarks></remarks>
    Private mWJR As WJRProtocol = New WJRProtocol

    ''' <summary>
    ''' Serial Port Name (If applicable)
    ''' </summary>
    ''' <remarks></remarks>
    Private mPortName As String

    ''' <summary>
    ''' Communications Baud Rate (If Applicable)
    ''' </summary>
    ''' <remarks></remarks>
    Private mBaudRate As Integer

    ''' <summary>
    ''' Serial Port Parity Setting (If Applicable)
    ''' </summary>
    ''' <remarks></remarks>
    Private mParity As IO.Ports.Parity

    ''' <summary>
    ''' Serial Port Stop Bits Setting (If Applicable)
    ''' </summary>
    ''' <remarks></remarks>
    Private mStopBits As IO.Ports.StopBits

    ''' <summary>
    ''' Serial Port Data Bits Setting (If Applicable)
    ''' </summary>
    ''' <remarks></remarks>
    Private mDataBits As Integer

    ''' <summary>
    ''' Serial Port Handshaking Setting (If Applicable)
    ''' </summary>
    ''' <remarks></remarks>
    Private mHandShake As IO.Ports.Handshake

    ''' <summary>
    ''' WJR Reader Address (If Applicable deprecated in v3r3 )
    ''' </summary>
    ''' <remarks></remarks>
    Private mAddress As Byte = 0

    ''' <summary>
    ''' This is the connection status vairable.  
    ''' It reflects whether or not the WJR tx/rx to the reader was successful
    ''' </summary>
    ''' <remarks></remarks>
    Private mConnectionStatus As Boolean = False

    ''' <summary>
    ''' Reader Information
    ''' </summary>
    ''' <remarks></remarks>
    Private mReaderInformation As ReaderInformation

    ''' <summary>
    ''' The Reader's Configured RF Power Level
    ''' </summary>
    ''' <remarks></remarks>
    Private mRFPower As Byte = 22

    ''' <summary>
    ''' Active Antenna Used in Commands
    ''' </summary>
    ''' <remarks></remarks>
    Private mActiveAntenna As Antenna = Antenna.AntennaA

    ''' <summary>
    ''' Gen 2 Select Select List Setting
    ''' </summary>
    ''' <remarks></remarks>
    Private mSL As SL = SL.AllTags

    ''' <summary>
    ''' Gen 2 Session
    ''' </summary>
    ''' <remarks></remarks>
    Private mSession As Session = Session.S0

    ''' <summary>
    ''' Gen 2 Inventory Target
    ''' </summary>
    ''' <remarks></remarks>
    Private mTarget As Target = Target.A

    ''' <summary>
    ''' Gen2 Starting Q Value
    ''' </summary>
    ''' <remarks></remarks>
    Private mStartingQ As Byte = 4

    ''' <summary>
    ''' Last Success/Failure Code Received By Reader
    ''' </summary>
    ''' <remarks></remarks>
    Private mLastStatus As StatusCode

    ''' <summary>
    ''' Last Error Received By Reader
    ''' </summary>
    ''' <remarks></remarks>
    Private mLastError As ErrorCode

#End Region

#Region "Props"
    ''' <summary>
    ''' Device Model Number from the Connected Reader
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DeviceModelNumber() As String
        Get
            ' Before a successful UpdateReaderInfo there is no reader information, so each
            ' identity property returns an empty string rather than Nothing.
            If mReaderInformation Is Nothing Then
                Return ""
            End If
            Return mReaderInformation.DeviceModelNumber
        End Get
    End Property

    ''' <summary>
    ''' Device Serial Number from the Connected Reader
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DeviceSerialNumber() As String
        Get
            If mReaderInformation Is Nothing Then
                Return ""
            End If
            Return mReaderInformation.DeviceSerialNumber
        End Get
    End Property

    ''' <summary>
    ''' Reader Hardware Version String
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property HardwareVersion() As String
        Get
            If mReaderInformation Is Nothing Then
                Return ""
            End If
            Return mReaderInformation.HardwareVersion
        End Get
    End Property

    ''' <summary>
    ''' Reader Manufacture Date
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ManufactureDate() As String
        Get
            ' Holds the eight date characters with a slash after the fourth and after the sixth,
            ' as built in UpdateReaderInfo.
            If mReaderInformation Is Nothing Then
                Return ""
            End If
            Return mReaderInformation.ManufactureDate
        End Get
    End Property

    ''' <summary>
    ''' Reader Manufacturer Name
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ManufacturerName() As String
        Get
            If mReaderInformation Is Nothing Then
                Return ""
            End If
            Return mReaderInformation.ManufacturerName
        End Get
    End Property

    ''' <summary>
    ''' Firmware Version
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property FirmwareVersion() As String
        Get
            ' The format is two two-digit decimal fields joined by a dot, for example "03.12".
            If mReaderInformation Is Nothing Then
                Return ""
            End If
            Return mReaderInformation.FirmwareVersion
        End Get
    End Property

    ''' <summary>
    ''' Bootloader Version
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property BootLoaderVersion() As String
        Get
            If mReaderInformation Is Nothing Then
                Return ""
            End If
            Return mReaderInformation.BootloaderVersion
        End Get
    End Property

    ''' <summary>
    ''' Active Reader Antenna Set Property
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ActiveAntenna() As Antenna
        Get
            Return mActiveAntenna
        End Get
        Set(ByVal value As Antenna)
            ' Only stored here; it is sent as byte 1 of the next inventory, read or write frame,
            ' and every tag those commands return is given this antenna.
            mActiveAntenna = value
        End Set
    End Property

    ''' <summary>
    ''' Last Success/Failure Code From Previous Command
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property LastStatusCode() As Byte
        Get
            ' This is the raw numeric status from the most recent response, or the Error status
            ' recorded when a response timed out.
            Return CByte(mLastStatus)
        End Get
    End Property

    ''' <summary>
    ''' Last Error Code From Previous Command
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property LastStatusMessage() As String
        Get
            Dim Msg As String = mLastStatus.ToString
            ' The error name is added only for the Error status. For any other status mLastError
            ' may still hold a value from an earlier failure, and it is not shown.
            If mLastStatus = StatusCode.Error Then
                Msg = Msg + ": " + CType(mLastError, ErrorCode).ToString
            End If
            Return Msg
        End Get
    End Property
#End Region

#Region "Reader Settings Props"
    ''' <summary>
    ''' Configured RF Read Power Level
    ''' </summary>
    ''' <remarks></remarks>
    Public Property RFPowerLevel() As Byte
        Get
            Return mRFPower
        End Get
        Set(ByVal value As Byte)
            ' The accepted range is 18 to 30 inclusive, which is the power byte sent in Gen2
            ' frames. When this throws, the stored value stays unchanged.
            If value < 18 Or value > 30 Then
                Throw New ArgumentOutOfRangeException("Value", "Invalid Read Power Level")
            End If

            mRFPower = value
        End Set
    End Property

    ''' <summary>
    ''' The select list mode is sent as byte 3 of every Gen2 inventory, read and write frame, and
    ''' only AllTags, SLNOTSET and SLSET are accepted.
    ''' </summary>
    Public Property Gen2SL() As SL
        Get
            Return mSL
        End Get
        Set(ByVal value As SL)
            ' Test the Value Against set allowable range
            If value <> SL.AllTags And value <> SL.SLNOTSET And value <> SL.SLSET Then
                Throw New ArgumentOutOfRangeException("value", "Invalid Select List Value")
            End If
            mSL = value
        End Set
    End Property

    ''' <summary>
    ''' Gen 2 Session Property
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Gen2Session() As Session
        Get
            Return mSession
        End Get
        Set(ByVal value As Session)
            ' Only sessions 0 to 3 are accepted; the value goes out as byte 4 of Gen2 frames.
            If value < 0 Or value > 3 Then
                Throw New ArgumentOutOfRangeException("Value", "Invalid Session Value!, Must Be 0 - 3")
            End If
            mSession = value
        End Set
    End Property

    ''' <summary>
    ''' Gen2 Target Property
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Gen2Target() As Target
        Get
            Return mTarget
        End Get
        Set(ByVal value As Target)
            ' Check Target Value For Valid Values A or B
            If value <> Target.A And value <> Target.B Then
                ' Only Target A or B is stored; the value goes out as byte 5 of Gen2 frames.
                Throw New ArgumentOutOfRangeException("value", "Invalid Target Value")
            End If
            mTarget = value
        End Set
    End Property

    ''' <summary>
    ''' Gen2 Starting Q Property
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Gen2StartingQ() As Byte
        Get
            Return mStartingQ
        End Get
        Set(ByVal value As Byte)
            ' Q is limited to 0 to 15 and is sent unchanged as byte 6 of Gen2 frames.
            If value < 0 Or value > 15 Then
                Throw New ArgumentOutOfRangeException("Value", "Invalid Q Value, Must be 0 - 15")
            End If
            mStartingQ = value
        End Set
    End Property

#End Region

#Region "Serial Communications Config Properties"
    ''' <summary>
    ''' Target COM Port Name
    ''' </summary>
    ''' <remarks></remarks>
    Public Property PortName() As String
        Set(ByVal value As String)
            ' The parameterless Connect reads this name. Changing it while connected has no effect
            ' until the next connect.
            mPortName = value
        End Set
        Get
            Return mPortName
        End Get
    End Property


    ''' <summary>
    ''' Target Communications Baud Rate
    ''' </summary>
    ''' <remarks></remarks>
    Public Property BaudRate() As Integer
        Get
            Return mBaudRate
        End Get
        Set(ByVal value As Integer)
            ' Like the other serial settings, this value is only stored and takes effect on the
            ' next serial connect.
            mBaudRate = value
        End Set
    End Property

    ''' <summary>
    ''' Target Parity Information
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Parity() As IO.Ports.Parity
        Get
            Return mParity
        End Get
        Set(ByVal value As IO.Ports.Parity)
            mParity = value
        End Set
    End Property

    ''' <summary>
    ''' Target Data Bits
    ''' </summary>
    ''' <remarks></remarks>
    Public Property DataBits() As Integer
        Get
            Return mDataBits
        End Get
        Set(ByVal value As Integer)
            mDataBits = value
        End Set
    End Property

    ''' <summary>
    ''' Target Stop Bits
    ''' </summary>
    ''' <remarks></remarks>
    Public Property StopBits() As IO.Ports.StopBits
        Get
            Return mStopBits
        End Get
        Set(ByVal value As IO.Ports.StopBits)
            mStopBits = value
        End Set
    End Property
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Class Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New()

        ' Set Default COM Settings
        mBaudRate = 57600
        ' The defaults are 57600 baud, 8 data bits, no parity, one stop bit and no handshaking.
        mParity = IO.Ports.Parity.None
        mDataBits = 8
        mStopBits = IO.Ports.StopBits.One
        mHandShake = IO.Ports.Handshake.None
        ' The default is ReaderAddressAny, the wildcard for any reader on the bus.
        mAddress = ReaderAddressAny

    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Configure Reader Interface with Specified Parameters
    ''' </summary>
    ''' <param name="BaudRate"></param>
    ''' <param name="Parity"></param>
    ''' <param name="DataBits"></param>
    ''' <param name="StopBits"></param>
    ''' <param name="HandShaking"></param>
    ''' <remarks></remarks>
    Public Sub Config(ByVal BaudRate As Integer, ByVal Parity As IO.Ports.Parity, ByVal DataBits As Int32, ByVal StopBits As IO.Ports.StopBits, ByVal HandShaking As IO.Ports.Handshake)
        ' Save Comm Object Settings
        mBaudRate = BaudRate
        ' These settings are only stored. An open connection keeps its old parameters until it is
        ' closed and reopened.
        mParity = Parity
        mDataBits = DataBits
        mStopBits = StopBits
        mHandShake = HandShaking
    End Sub

    ''' <summary>
    ''' Connect the Reader Interface to the Specified ByteStreamIO Object
    ''' </summary>
    ''' <param name="ByteStreamObject"></param>
    ''' <remarks></remarks>
    Public Sub Connect(ByVal ByteStreamObject As ByteStreamIO)
        ' Connect Serial To Reader
        mWJR.Connect(ByteStreamObject)

        ' An open link is not enough. The reader must also answer the identity request before
        ' IsConnected reports True.
        If mWJR.IsConnected Then
            ' Note: A delay seems to be required after the serial port has opened before
            ' the reader will function correctly if connected via RS422 adapter

            ' Wait 100 milliseconds after the serial port opens
            Threading.Thread.Sleep(100)

            ' Call Update Reader Information Method To Fetch
            ' Reader's Internal Information and Verify We Can Communicate
            ' Populates mConnectionStatus with the command status.
            ' UpdateReaderInfo() acts as a ping command. Ie, is the reader there or not

            mConnectionStatus = UpdateReaderInfo()

            ' If the link opens but no valid 56-byte identity reply arrives, the link is closed
            ' again, so a later Connect starts from a closed link.
            If Not mConnectionStatus Then
                mWJR.Disconnect()
            End If

        Else
            ' Connection Failed!
            mConnectionStatus = False
        End If

    End Sub

    ''' <summary>
    ''' Connect WJRCom Object via TCPIP Socket
    ''' </summary>
    ''' <param name="IPAddress"></param>
    ''' <param name="Port"></param>
    ''' <remarks></remarks>
    Public Sub ConnectEthernet(ByVal IPAddress As String, ByVal Port As Integer)
        ' Open Reader's Server Socket and Connect to Reader
        mWJR.ConnectEthernet(IPAddress, Port)

        ' This follows the same rule as the byte stream path: the socket counts as connected only
        ' after the identity request succeeds.
        If mWJR.IsConnected Then
            ' Note: A delay seems to be required after the Ethernet socket has connected before
            ' the reader will function correctly.

            ' Wait 100 milliseconds after the Ethernet socket has connected
            Threading.Thread.Sleep(100)

            ' Call Update Reader Information Method To Fetch
            ' Reader's Internal Information and Verify We Can Communicate
            ' Populates mConnectionStatus with the command status.
            ' UpdateReaderInfo() acts as a ping command. Ie, is the reader there or not

            mConnectionStatus = UpdateReaderInfo()

            ' If the socket is connected but the reader does not answer, the socket is closed so
            ' no half-open connection is left behind.
            If Not mConnectionStatus Then
                mWJR.Disconnect()
            End If
        Else
            ' Connection Failed!
            mConnectionStatus = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the serial port using the stored PortName and serial settings, then verifies the
    ''' reader the same way the other Connect overloads do.
    ''' </summary>
    Public Sub Connect()
        ' Connect Using Preconfigured Serial COM Port Settings
        mWJR.ConnectSerial(mPortName, mBaudRate, mParity, mDataBits, mStopBits)

        If mWJR.IsConnected Then
            ' Wait 100 milliseconds after the serial port opens
            Threading.Thread.Sleep(100)

            ' UpdateReaderInfo() acts as a ping command. Ie, is the reader there or not
            mConnectionStatus = UpdateReaderInfo()

            ' If the reader gives no valid identity reply, the port is closed, which leaves
            ' IsConnected False.
            If Not mConnectionStatus Then
                mWJR.Disconnect()
            End If
        Else
            ' Connection Failed!
            mConnectionStatus = False
        End If
    End Sub

    ''' <summary>
    ''' Connect the Reader Interface to the Specified Communications Port and Parameters
    ''' </summary>
    ''' <param name="PortName"></param>
    ''' <remarks></remarks>
    Public Sub Connect(ByVal PortName As String)
        ' Make Sure The Reader Is Not Already Connected
        If IsConnected Then
            ' This throws only when a reader has been verified. An open but unverified link is
            ' closed below and then reopened.
            Throw New InvalidOperationException("The Reader is already Connected")
        End If

        ' Close A Port That Is Open Without A Verified Reader
        If mWJR.IsConnected Then
            mWJR.Disconnect()
        End If

        ' Update Port Name
        mPortName = PortName

        ' Connect Using Configured Communication Parameters
        Connect()
    End Sub

    ''' <summary>
    ''' Unlike Connect(PortName), this throws whenever the underlying link is open, even if no
    ''' reader was verified. It throws before any stored setting is changed.
    ''' </summary>
    Public Sub Connect(ByVal PortName As String, ByVal BaudRate As Integer, ByVal Parity As IO.Ports.Parity, ByVal DataBits As Int32, ByVal StopBits As IO.Ports.StopBits, ByVal HandShaking As IO.Ports.Handshake)

        If mWJR.IsConnected Then
            Throw New InvalidOperationException("The port is already open")
        End If

        ' Save Communication Object Settings
        Config(BaudRate, Parity, DataBits, StopBits, HandShaking)

        ' Call Connect Method
        Connect(PortName)
    End Sub

    ''' <summary>
    ''' Disconnect the Interface With the Controller and Disconnect ByteStream Object
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Disconnect()

        ' Exceptions from closing are discarded, so Disconnect can be called on a link that is
        ' already closed or has failed.
        Try
            mWJR.Disconnect()
        Catch Exp As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Returns State of Connection With TriQuint WJR Reader
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IsConnected() As Boolean
        Get
            ' True only when the link is open and the identity request made at connect time
            ' succeeded. Both conditions are required.
            If mWJR Is Nothing Then
                Return False
            End If

            If Not mWJR.IsConnected Then
                Return False
            End If

            ' Return mConnect Status, Initially Set True When Update...
            '...InfosSuccessfully Completes, Reset False Upon Failure...
            '...Of A tx/rx or readerinfo
            If Not mConnectionStatus Then
                Return False
            End If

            Return True
        End Get
    End Property

    ''' <summary>
    ''' Updates Internal WJR Reader Information
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function UpdateReaderInfo() As Boolean
        ' Returns True only for a reply of exactly 56 data bytes. Any other reply, or none, leaves
        ' the previous reader information in place.
        Dim ResponseReceived As Boolean = False

        ' Create Command Frame
        Dim CmdFrame As New WJRCommand(CmdId.GetReaderInfo)

        ' Get Reader Information Response
        Dim Rsp As WJRResponse = Nothing
        If TxCmdRxRsp(CmdFrame, Rsp) Then
            ' The layout is 8 model + 12 serial + 8 hardware + 8 date + 16 manufacturer + 2
            ' firmware + 2 bootloader = 56 bytes. The fields below must be read in this order.
            If Not Rsp.Data Is Nothing AndAlso Rsp.Data.Length = 56 Then
                Dim ByteRdr As New Utility.ByteReader(Rsp.Data)

                ' Reader Information Response Returns 56 Bytes of Data
                ' When Connected to a WJR v2r2 or Earlier Reader

                mReaderInformation = New ReaderInformation

                ' Extract Reader Information
                ' - Store Device Serial Number in Reader Information Structure
                ' - Store Hardware Version in Reader Information Structure
                ' - Store Manufacture Date in Reader Information Structure
                ' - Store Manufacturer Name in Reader Information Structure
                ' - Store FW Revision in Reader Information Structure
                ' - Store Bootloader Revision in Reader Information Structure
                mReaderInformation.DeviceModelNumber = System.Text.Encoding.ASCII.GetString(ByteRdr.ReadBytes(8), 0, 8)
                mReaderInformation.DeviceSerialNumber = System.Text.Encoding.ASCII.GetString(ByteRdr.ReadBytes(12), 0, 12)
                mReaderInformation.HardwareVersion = System.Text.Encoding.ASCII.GetString(ByteRdr.ReadBytes(8), 0, 8)
                ' The slash at index 6 is inserted first so that index 4 still points into the
                ' original text. "ABCDEFGH" becomes "ABCD/EF/GH".
                mReaderInformation.ManufactureDate = System.Text.Encoding.ASCII.GetString(ByteRdr.ReadBytes(8), 0, 8).Insert(6, "/").Insert(4, "/")
                mReaderInformation.ManufacturerName = System.Text.Encoding.ASCII.GetString(ByteRdr.ReadBytes(16), 0, 16)
                ' Each version byte prints as two decimal digits, so the bytes 3 and 12 give
                ' "03.12".
                mReaderInformation.FirmwareVersion = String.Format("{0:d2}.{1:d2}", ByteRdr.ReadByte, ByteRdr.ReadByte)
                mReaderInformation.BootloaderVersion = String.Format("{0:d2}.{1:d2}", ByteRdr.ReadByte, ByteRdr.ReadByte)

                ResponseReceived = True
            End If
        End If

        ' Return Sucess/Failure of Last Operation
        Return ResponseReceived
    End Function

    ''' <summary>
    ''' Enter the Reader Bootloader
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function EnterBootloader() As Boolean
        ' The reader sends no reply to this command, so only the send is checked. True means the
        ' frame was sent, not that the bootloader is running.
        Dim CmdAccepted As Boolean = False
        Dim CmdFrame As New WJRCommand(CmdId.EnterBootloader)

        ' Send Enter Bootloader Command, No Response Is Expected
        Dim Rsp As WJRResponse = Nothing
        If TxCmd(CmdFrame) Then
            CmdAccepted = True
        End If

        Return CmdAccepted
    End Function


    ''' <summary>
    ''' Execute a Gen 2 Inventory Command
    ''' </summary>
    ''' <param name="TagList">Any Collected Tag Is Added To The Tag List Collection</param>
    ''' <returns>True If An Inventory (Ping) Command Was Completed Successfully.
    ''' Note: The TagList Collection May Contain 0 or more tags.  If 0 Then No Tags Found During Inventory</returns>
    ''' <remarks></remarks>
    Public Function Gen2Inventory(ByRef TagList As List(Of RFIDTag), ByRef ResponseSummary As InventorySummary) As Boolean
        ' Returns True only after a Complete response. A receive failure or an Error status ends
        ' the loop with False.
        Dim CmdAccepted As Boolean = False
        Dim Timeout As Boolean = False
        Dim GetMoreData As Boolean = False

        ' Create Command Frame
        Dim CmdFrame As New WJRCommand(CmdId.Gen2)
        Dim Rsp As WJRResponse = Nothing
        Dim TagListData() As Byte = Nothing
        ' TagList is replaced before the connection check, so the caller gets an empty list even
        ' when this method throws.
        TagList = New List(Of RFIDTag)

        ' Make Sure We Are Connected
        If Not IsConnected Then
            Throw New InvalidOperationException("Reader is Not Connected")
        End If


        Dim PW As New RenleTro.Utility.ByteWriter

        ' Command Frame Data
        ' Byte 0 - Inventory = 0x01
        ' Byte 1 - Antenna A = 0, B = 1
        ' Byte 2 - Power Level, (18 - 30 dbm Settings)
        ' Byte 3 - Select List
        ' Byte 4 - Session (0-3)
        ' Byte 5 - Inventory Target (Session 0 A = 0 or B = 1, Sessions 1 - 3 Toggle, Query A = 0, Query B = 1, Query AB = 2)
        ' Byte 6 - Starting Q

        PW.Write(CByte(&H1))
        ' The reader reads this frame by position, so the write order must match the byte layout
        ' listed above.
        PW.Write(CByte(mActiveAntenna))
        PW.Write(mRFPower)
        PW.Write(CByte(mSL))
        PW.Write(CByte(mSession))
        PW.Write(CByte(mTarget))
        PW.Write(mStartingQ)

        CmdFrame.SetData(PW.Data)

        ' Call Internal Method to Send Inventory Command
        If TxCmd(CmdFrame) Then

            ' Loop While Command Response Packet World Success Criteria Met, Timeout Occurs, 
            ' or Error Occurs.  Inventory Command May Take Several Response Packets.
            ' A command is timed out if no response has been receiced within the current response timeout
            ' The status of the response is logged via mLastStatus.  If the command fails due to a time out,
            ' the user can examine the LastStatusCode property to find this out. Setting CommandTimeOut to True
            ' forces a loop exit and allows the programming to check and log this.

            Do
                ' Get Response From Reader
                If RxRsp(Rsp) Then
                    ' Save Last Command Status
                    mLastStatus = Rsp.StatCode
                    ' Test Response Status
                    Select Case Rsp.StatCode
                        ' The Complete frame carries only the 12-byte summary. Tag records come
                        ' from the InProgress frames collected before it.
                        Case StatusCode.Complete
                            ' Get The Inventory Summary Data From The Response Cmd Frame
                            ' Byte 0-1 - Tag Found
                            ' Byte 2-3 - Total Slots
                            ' Byte 4-5 - Total EPC CRC Errors
                            ' Byte 6-7 - Total Response CRC Errors
                            ' Byte 8-9 - Total Collisions
                            ' Byte 10-11 - Total Rounds
                            If Rsp.Data.Length = 12 Then
                                ' If the summary is not exactly 12 bytes, ResponseSummary keeps
                                ' whatever the caller passed in.
                                ResponseSummary = InventorySummary.TryParse(Rsp.Data)
                            End If

                            ' Test To See If Tags Were Found
                            If Not TagListData Is Nothing Then

                                ' Populate Tag Information
                                ' Create ByteReader From Tag Data
                                Dim ByteRdr As New Utility.ByteReader(TagListData)
                                Dim EPCLen As Byte = 0

                                ' Extract Tag Data Until All Data Read From The Stream
                                While Not ByteRdr.EndOfData
                                    ' Create a New Tag Object
                                    Dim Tag As New RFIDTag

                                    ' Extract Tag Information From Packet Response Data
                                    ' Pointer Info Contains..
                                    ' - EPC Word Length (# of 16 Bit Words)
                                    ' - Base PC Word (16 Bits)
                                    ' - EPC (16 * EPC Length Bits)
                                    ' Routine Will Loop Until All Data From Response Packet Extracted

                                    ' Extract EPC Word Length, CRC Word, and EPC Data for Current Tag 
                                    '...and Store Data in New Tag Object
                                    EPCLen = ByteRdr.ReadByte
                                    ' Each record is one length byte, a two-byte PC word and then
                                    ' EPCLen words. With EPCLen 6 a record takes 1 + 2 + 12 = 15
                                    ' bytes.
                                    Tag.Gen2PC = ByteRdr.ReadUInt16
                                    Tag.EPC = ByteRdr.ReadUInt16Array(EPCLen)
                                    ' The antenna comes from the current setting, not from the
                                    ' response data.
                                    Tag.Antenna = mActiveAntenna
                                    ' Add Tag to List
                                    TagList.Add(Tag)

                                End While

                            End If

                            ' Test to See if Another Response Message Will Occur
                            CmdAccepted = True

                        ' Any number of InProgress frames may arrive. Their data is joined in
                        ' arrival order and parsed only once Complete arrives.
                        Case StatusCode.InProgress
                            ' Accumulate Tag Information Data Before We Continue
                            TagListData = Utility.ArrayEx.Concat(TagListData, Rsp.Data)
                        ' An Error status ends the loop. Data byte 0 is recorded as the error, and
                        ' a value that is not an ErrorCode member is recorded as UndefinedError.
                        Case StatusCode.Error
                            If Rsp.DataLen > 0 Then
                                ' Get Error ID
                                If [Enum].IsDefined(GetType(ErrorCode), Rsp.Data(0)) Then
                                    mLastError = CType(Rsp.Data(0), ErrorCode)
                                Else
                                    mLastError = ErrorCode.UndefinedError
                                End If
                            End If

                            ' Set TimeOut Flag To Exit Loop
                            Timeout = True
                    End Select
                Else

                    ' Set Command TimeOut Flag to True To Exit Loop
                    Timeout = True

                End If

            Loop While Not Timeout And Not CmdAccepted

            ' Nothing Else To Do
        End If

        ' Return Sucess/Failure of Last Operation
        Return CmdAccepted
    End Function

#Region "Gen2 Select Commands"
    ''' <summary>
    ''' Add a Select Record To the Reader's Gen2 Select List
    ''' </summary>
    ''' <param name="Record">Select Record To Be Added</param>
    ''' <param name="Index">Select List Index At Which Record Is To Be Stored</param>
    ''' <returns>True If Successful</returns>
    Public Function Gen2AddSelectRecord(ByVal Record As SelectRecord, ByRef Index As Integer) As Boolean

        ' Returns True when a reply arrives. Index is set only then, from reply data byte 4; on
        ' failure Index keeps the caller's value.
        Dim CmdAccepted As Boolean = False

        ' Create Command Frame
        Dim CmdFrame As New WJRCommand(CmdId.Gen2)
        Dim Rsp As WJRResponse = Nothing

        ' Make Sure We Are Connected
        If Not IsConnected Then
            ' The check runs before anything is sent, so nothing reaches the reader when this
            ' throws.
            Throw New InvalidOperationException("Reader is Not Connected")
        End If

        Dim PW As New RenleTro.Utility.ByteWriter

        ' Command Frame Data, In Order
        ' - Gen2 Add Select Record = 0x10
        ' - Select Record Target Field
        ' - Select Action Field
        ' - Select Memory Bank Field
        ' - SelectRecord.Pointer(0) Field
        ' - SelectRecord.Pointer(1) Field
        ' - SelectRecord.Length Field
        ' - Mask Field (Dependent on SelectRecord.Length)
        ' - SelectRecord.Truncate Field

        ' Load Select Record Into Payload
        PW.Write(CByte(&H10))
        ' The reader reads these fields by position, so they must be written in the order listed
        ' above.
        PW.Write(Record.Target)
        PW.Write(Record.Action)
        PW.Write(Record.MemBank)
        PW.Write(Record.Pointer(0))
        PW.Write(Record.Pointer(1))
        PW.Write(Record.Length)
        PW.Write(Record.Mask)
        PW.Write(Record.Truncate)

        ' Create Command Frame
        CmdFrame.SetData(PW.Data)

        ' Send Command and Wait for Response
        If TxCmdRxRsp(CmdFrame, Rsp) Then
            ' Extract The Index From The Response Frame
            ' Index Data Is Offset 4 From Base Of Data
            Index = Rsp.Data(4)

            ' Command Accepted = True
            CmdAccepted = True
        End If

        ' Return Sucess/Failure of Last Operation
        Return CmdAccepted
    End Function

    ''' <summary>
    ''' Remove a Select Record From the Reader's Gen2 Select List
    ''' </summary>
    ''' <param name="Index">Select List Index of Record To Be Removed</param>
    ''' <returns>True If Successful</returns>
    Public Function Gen2RemoveSelectRecord(ByVal Index As Byte) As Boolean

        ' Returns True only for a reply of exactly 6 data bytes. A reply of any other length
        ' counts as failure even though it arrived.
        Dim CmdAccepted As Boolean = False

        ' Create Command Frame
        Dim CmdFrame As New WJRCommand(CmdId.Gen2)
        Dim Rsp As WJRResponse = Nothing

        ' Make Sure We Are Connected
        If Not IsConnected Then
            Throw New InvalidOperationException("Reader is Not Connected")
        End If

        Dim PW As New RenleTro.Utility.ByteWriter

        ' Command Frame Data
        ' Byte 0 - Gen2 Delete Select Record = 0x11
        ' Byte 1 - Select List Index of Record to Be Removed
        PW.Write(CByte(&H11))
        ' The index is a single byte, so records 0 to 255 can be addressed.
        PW.Write(Index)

        ' Create Command Frame
        CmdFrame.SetData(PW.Data)

        ' Send Command and Wait for Response
        If TxCmdRxRsp(CmdFrame, Rsp) Then
            ' Test to Ensure A Valid Gen2 Response Was Recevived,...
            '...i.e., 6 Bytes Long
            If Rsp.Data.Length = 6 Then
                ' Command Accepted = True
                CmdAccepted = True
            End If
        End If

        ' Return Sucess/Failure of Last Operation
        Return CmdAccepted
    End Function

    ''' <summary>
    ''' Fetches the Contents of the Gen2 Reader Select List
    ''' </summary>
    ''' <param name="SelectList"></param>
    ''' <returns>True if Successful</returns>
    Public Function Gen2ReadSelectRecords(ByRef SelectList() As SelectRecord) As Boolean
        ' Returns True only after a Complete response has been parsed. In every other case
        ' SelectList stays Nothing.
        Dim CmdAccepted As Boolean = False
        Dim Timeout As Boolean = False
        Dim GetMoreData As Boolean = False

        ' Create Command Frame
        Dim CmdFrame As New WJRCommand(CmdId.Gen2)
        Dim Rsp As WJRResponse = Nothing
        Dim SelectListLen As Integer = 0
        Dim SelectListData() As Byte = Nothing
        SelectList = Nothing

        ' Make Sure We Are Connected
        If Not IsConnected Then
            Throw New InvalidOperationException("Reader is Not Connected")
        End If


        Dim PW As New RenleTro.Utility.ByteWriter

        ' Command Frame Data
        ' Byte 0 - Gen2 Read Select Records = 0x12
        PW.Write(CByte(&H12))

        CmdFrame.SetData(PW.Data)

        ' Call Internal Method to Send Inventory Command
        If TxCmd(CmdFrame) Then
            ' Command Was Successfully Sent.
            ' Loop While Command Response Packet World Success Criteria Met, Timeout Occurs, or Error Occurs
            Do
                ' Get Response From Reader
                If RxRsp(Rsp) Then
                    ' Save Last Command Status
                    mLastStatus = Rsp.StatCode
                    ' Test Response Status
                    Select Case Rsp.StatCode
                        ' Unlike the inventory reply, the Complete frame's own data belongs to the
                        ' list, so it is appended before parsing.
                        Case StatusCode.Complete
                            ' Add Last Response Data To Select List Data Array
                            SelectListData = Utility.ArrayEx.Concat(SelectListData, Rsp.Data)

                            ' Use the first data byte from the response frame to 
                            ' Read the Number Of Select Records
                            Dim ByteRdr As New Utility.ByteReader(SelectListData)
                            ' The first byte is the record count, followed by 39-byte records. Two
                            ' records need 1 + 78 = 79 bytes.
                            Dim RecCount As Byte = ByteRdr.ReadByte
                            ' A count of 0 gives an empty array, and the loop below does not run.
                            ReDim SelectList(RecCount - 1)
                            ' Create SelectRecord Objects From Byte Array...
                            ' ...Get Offset 1 and Add N * RECORD_SIZE To Array
                            For i As Integer = 1 To (RecCount * 39) - 1 Step 39
                                ' i takes the values 1, 40, 79 and so on, so (i - 1) \ 39 gives
                                ' slots 0, 1, 2. The reader advances on its own; i only picks the
                                ' slot.
                                Dim SR As SelectRecord = New SelectRecord(ByteRdr.ReadBytes(39))
                                SelectList((i - 1) \ 39) = SR
                            Next

                            ' Test to See if Another Response Message Will Occur
                            CmdAccepted = True

                        ' Data from InProgress frames is added ahead of the Complete frame's data,
                        ' in arrival order.
                        Case StatusCode.InProgress
                            ' Accumulate Select List Data Before We Continue
                            SelectListData = Utility.ArrayEx.Concat(SelectListData, Rsp.Data)
                        ' An Error status ends the loop with SelectList still Nothing, and the
                        ' error byte is recorded as in the other Gen2 commands.
                        Case StatusCode.Error
                            If Rsp.DataLen > 0 Then
                                ' Get Error ID
                                If [Enum].IsDefined(GetType(ErrorCode), Rsp.Data(0)) Then
                                    mLastError = CType(Rsp.Data(0), ErrorCode)
                                Else
                                    mLastError = ErrorCode.UndefinedError
                                End If
                            End If
                            ' Set TimeOut Flag To Exit Loop
                            Timeout = True
                    End Select
                Else
                    ' Set Timeout = True To Flag For Loop Exit Due To Response Timeout
                    Timeout = True
                End If

            Loop While Not Timeout And Not CmdAccepted

            ' Nothing Else To Do
        End If

        ' Return Sucess/Failure of Last Operation
        Return CmdAccepted
    End Function
#End Region

    ''' <summary>
    ''' Read Gen2 Memory Bank
    ''' </summary>
    ''' <param name="Bank">Target Memory Bank to Be Read</param>
    ''' <param name="WordPointer">Targer Memory Address (Word) Offset</param>
    ''' <param name="WordCount">Number Of Words To Be Read From Memory Bank</param>
    ''' <param name="TagList">List of Tags Read</param>
    ''' <returns>True If Command Successful, False With Error</returns>
    ''' <remarks></remarks>
    Public Function Gen2ReadMemoryBank(ByVal Bank As MemoryBank, ByVal WordPointer As Byte, ByVal WordCount As Byte, ByRef TagList As List(Of RFIDTag), ByRef ResponseSummary As InventorySummary) As Boolean
        ' This overload uses a zero access password. Its Byte word pointer widens to the UInt16
        ' parameter of the overload below.
        Return Gen2ReadMemoryBank(0UI, Bank, WordPointer, WordCount, TagList, ResponseSummary)
    End Function

    ''' <summary>
    ''' Read Gen2 Memory Bank Using an Access Password
    ''' </summary>
    ''' <param name="AccessPassword"></param>
    ''' <param name="Bank"></param>
    ''' <param name="WordPointer"></param>
    ''' <param name="WordCount"></param>
    ''' <param name="TagList"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Gen2ReadMemoryBank(ByVal AccessPassword As UInt32, ByVal Bank As MemoryBank, ByVal WordPointer As UInt16, ByVal WordCount As Byte, ByRef TagList As List(Of RFIDTag), ByRef ResponseSummary As InventorySummary) As Boolean
        ' Returns True only after a Complete response. A failed send returns False at once,
        ' without waiting for any reply.
        Dim ReadCompleted As Boolean = False
        Dim Timeout As Boolean = False
        Dim GetMoreData As Boolean = False

        ' Create Command Frame
        Dim CmdFrame As New WJRCommand(CmdId.Gen2)
        Dim Rsp As WJRResponse = Nothing
        Dim TagListData() As Byte = Nothing
        TagList = New List(Of RFIDTag)

        ' Make Sure We Are Connected
        If Not IsConnected Then
            Throw New InvalidOperationException("Reader is Not Connected")
        End If

        ' Check Bank Value Range
        If Bank > 3 Or Bank < 0 Then
            ' Only banks 0 to 3 are accepted. The check runs before any frame is built.
            Throw New ArgumentOutOfRangeException("Bank", "Invalid Gen 2 Memory Bank")
        End If

        Dim PW As New RenleTro.Utility.ByteWriter

        ' Command Frame Data
        ' Byte 0 - Gen2 Read = 0x20
        ' Byte 1 - Antenna
        ' Byte 2 - Power Level
        ' Byte 3 - Select List
        ' Byte 4 - Session
        ' Byte 5 - Inventory Target
        ' Byte 6 - Starting Q
        ' Byte 7-10 - Gen2AccessPassword
        ' Byte 11 - Gen2 Read Memory Bank
        ' Byte 12-13 - Read Word Pointer Offset
        ' Byte 14 - Read Word Count
        PW.Write(CByte(&H20))
        PW.Write(CByte(mActiveAntenna))
        PW.Write(mRFPower)
        PW.Write(CByte(mSL))
        PW.Write(CByte(mSession))
        PW.Write(CByte(mTarget))
        PW.Write(mStartingQ)

        ' The password takes four bytes and the word pointer two, giving bytes 7-10 and 12-13.
        ' These widths come from the argument types, so changing a parameter type shifts the
        ' frame.
        PW.Write(AccessPassword)
        PW.Write(CByte(Bank))
        PW.Write(WordPointer)
        PW.Write(WordCount)

        CmdFrame.SetData(PW.Data)

        
        ' Call Internal Method to Send Read Command
        If TxCmd(CmdFrame) Then
            ' Command Was Successfully Sent.
            ' Loop While Command Response Packet World Success Criteria Met, Timeout Occurs, or Error Occurs
            Do
                ' Get Response From Reader
                If RxRsp(Rsp) Then
                    ' Save Last Command Status
                    mLastStatus = Rsp.StatCode
                    ' Test Response Status
                    Select Case Rsp.StatCode
                        Case StatusCode.Complete
                            ' Get The Inventory Summary Data From The Response Cmd Frame
                            ' Byte 0-1 - Tag Found
                            ' Byte 2-3 - Total Slots
                            ' Byte 4-5 - Total EPC CRC Errors
                            ' Byte 6-7 - Total Response CRC Errors
                            ' Byte 8-9 - Total Collisions
                            ' Byte 10-11 - Total Rounds
                            If Rsp.Data.Length = 12 Then
                                ' Tag records are parsed only when the summary reports at least
                                ' one tag, so the count parsed here decides whether TagListData is
                                ' read.
                                ResponseSummary = InventorySummary.TryParse(Rsp.Data)
                            End If

                            ' Test To See If Tags Were Found
                            If ResponseSummary.Tags > 0 Then

                                ' Populate Tag Information
                                ' Create ByteReader From Tag Data
                                Dim ByteRdr As New Utility.ByteReader(TagListData)
                                Dim EPCLen As Byte = 0

                                ' Extract Tag Data Until All Data Read From The Stream
                                While Not ByteRdr.EndOfData
                                    ' Create a New Tag Object
                                    Dim Tag As New RFIDTag

                                    ' Extract Tag Information From Packet Response Data
                                    ' Pointer Info Contains..
                                    ' - EPC Word Length (# of 16 Bit Words)
                                    ' - Base PC Word (16 Bits)
                                    ' - EPC (16 * EPC Length Bits)
                                    ' - Tag Access Status
                                    ' - Data Values (Status = Success = Valid Read Data Returned
                                    '   Error = Read Data Length and Error Code
                                    ' Routine Will Loop Until All Data From Response Packet Extracted

                                    ' Extract EPC Word Length, CRC Word, and EPC Data for Current Tag 
                                    '...and Store Data in New Tag Object
                                    EPCLen = ByteRdr.ReadByte
                                    ' The record starts like an inventory record: a length byte,
                                    ' the PC word and the EPC. After that come a status byte and
                                    ' fields that depend on the status.
                                    Tag.Gen2PC = ByteRdr.ReadUInt16
                                    Tag.EPC = ByteRdr.ReadUInt16Array(EPCLen)
                                    Tag.Antenna = mActiveAntenna
                                    ' Get Tag Access Status
                                    Tag.Gen2TagAccessStatus = CType(ByteRdr.ReadByte, Gen2AccessStatus)
                                    ' Extract Tag's Read Data Related to Access Status
                                    Select Case Tag.Gen2TagAccessStatus
                                        Case Gen2AccessStatus.OK
                                            ' Command Execution Was Successful
                                            ' Read Memory Command Successful, Extract Data Length and Data
                                            Tag.Gen2ReadDataLength = ByteRdr.ReadUInt16
                                            ' The length field counts bytes and is halved to get
                                            ' words, so a length of 8 gives 4 words.
                                            Tag.Gen2ReadData = ByteRdr.ReadUInt16Array(Tag.Gen2ReadDataLength \ 2)
                                        ' TagError carries the length field and one error byte,
                                        ' but no read data.
                                        Case Gen2AccessStatus.TagError
                                            Tag.Gen2ReadDataLength = ByteRdr.ReadUInt16
                                            Tag.Gen2AccessDataError = CType(ByteRdr.ReadByte, Gen2ErrorCodes)
                                        ' TagLost and ResponseCRCError carry only the length
                                        ' field. Any other status reads nothing more, so the next
                                        ' record is read straight after the status byte.
                                        Case Gen2AccessStatus.TagLost, Gen2AccessStatus.ResponseCRCError
                                            Tag.Gen2ReadDataLength = ByteRdr.ReadUInt16
                                    End Select
                                    ' Add Tag to List
                                    TagList.Add(Tag)

                                End While
                            End If

                            ' Test to See if Another Response Message Will Occur
                            ReadCompleted = True

                        ' Data from InProgress frames is joined in arrival order and parsed when
                        ' Complete arrives.
                        Case StatusCode.InProgress
                            ' Accumulate Tag Information Data Before We Continue
                            TagListData = Utility.ArrayEx.Concat(TagListData, Rsp.Data)
                        Case StatusCode.Error
                            If Rsp.DataLen > 0 Then
                                ' Get Error ID
                                If [Enum].IsDefined(GetType(ErrorCode), Rsp.Data(0)) Then
                                    mLastError = CType(Rsp.Data(0), ErrorCode)
                                Else
                                    mLastError = ErrorCode.UndefinedError
                                End If
                            End If
                            ' Set TimeOut Flag To Exit Loop
                            Timeout = True
                    End Select
                Else
                    ' Set Timeout = True To Flag For Loop Exit Due To Response Timeout
                    Timeout = True

                End If

            Loop While Not Timeout AndAlso Not ReadCompleted

            ' Return if Command Successful
            Return ReadCompleted

        Else
            ' Command Not Successful
            Return False

        End If
    End Function

    ''' <summary>
    ''' Write to a Gen2 Tag's Memory Bank
    ''' </summary>
    ''' <param name="WriteOption">Write Format Type</param>
    ''' <param name="LockOption">Tag Lock Operation Type</param>
    ''' <param name="Bank">Target Memory Bank to Be Read</param>
    ''' <param name="WordPointer">Targer Memory Address (Word) Offset</param>
    ''' <param name="Data">Data to Be Written</param>
    ''' <param name="TagList">Tag List Verifying Operation Success or Failure
    ''' </param>
    ''' <returns>True If Successful</returns>
    ''' <remarks>For the Lock Operation, We Have Currently Elected Not to Support
    ''' The Complement Type Op Arg, e.g., Perm Lock User Memory OFF, or Lock User Memory ON
    ''' Through the C# Interface.  Users Only Able To Transmit to Disable User 
    ''' Memory Bank Lock, or Perm Lock User Memory Bank Region
    ''' The Complement Type Sub [0,1], [1,0] Options
    ''' </remarks>
    Public Function Gen2WriteMemoryBank(ByVal AccessPassword As UInt32, ByVal WriteOption As WriteOptions, ByVal LockOption As LockOptions, ByVal Bank As MemoryBank, ByVal WordPointer As UInt16, ByVal Data() As UInt16, ByRef TagList As List(Of RFIDTag), ByRef ResponseSummary As InventorySummary) As Boolean
        ' The return value is SetSuccessful, not WriteCompleted. True means at least one tag
        ' reported OK, so a completed write that reached no tag returns False.
        Dim WriteCompleted As Boolean = False
        Dim SetSuccessful As Boolean = False
        Dim Timeout As Boolean = False
        Dim GetMoreData As Boolean = False

        ' Create Command Frame
        Dim CmdFrame As New WJRCommand(CmdId.Gen2)
        Dim Rsp As WJRResponse = Nothing
        Dim TagListData() As Byte = Nothing
        ' TagList is replaced before the checks below, so the caller gets an empty list even when
        ' this method throws.
        TagList = New List(Of RFIDTag)

        ' Make Sure We Are Connected
        If Not IsConnected Then
            Throw New InvalidOperationException("Reader is Not Connected")
        End If

        ' Check Bank Value Range
        If Bank > 3 Or Bank < 0 Then
            ' Only banks 0 to 3 are accepted. The check runs before anything is sent.
            Throw New ArgumentOutOfRangeException("Bank", "Invalid Gen 2 Memory Bank")
        End If

        Dim PW As New RenleTro.Utility.ByteWriter

        ' Command Frame Data
        ' Byte 0 - Gen2 Write = 0x21
        ' Byte 1 - Antenna
        ' Byte 2 - Power Level
        ' Byte 3 - Select List Mode
        ' Byte 4 - Session
        ' Byte 5 - Inventory Target
        ' Byte 6 - Starting Q
        ' Byte 7-10 - Access Passcode
        ' Byte 11 - Write Option
        ' Byte 12 - Lock Option
        ' Byte 13 - Write Memory Bank
        ' Byte 14-15 - Write Word Pointer Offset
        ' Byte 16 - Write Word Count
        ' Byte 17 - Data Words to be Written, Sized to Number of Words Specified

        PW.Write(CByte(&H21))
        PW.Write(CByte(mActiveAntenna))
        PW.Write(mRFPower)
        PW.Write(CByte(mSL))
        PW.Write(CByte(mSession))
        PW.Write(CByte(mTarget))
        PW.Write(mStartingQ)

        ' The password takes four bytes (7-10) and the word pointer two (14-15), following the
        ' argument types.
        PW.Write(AccessPassword)
        PW.Write(CByte(WriteOption))
        PW.Write(CByte(LockOption))
        PW.Write(CByte(Bank))
        PW.Write(WordPointer)
        ' The word count is a single byte. CByte throws OverflowException above 255 words, and
        ' Data must not be Nothing.
        PW.Write(CByte(Data.Length))
        ' The words follow the count, so the frame grows by twice the count. Three words add 6
        ' bytes from byte 17 on.
        PW.Write(Data)


        CmdFrame.SetData(PW.Data)


        ' Call Internal Method to Send Write Command
        If TxCmd(CmdFrame) Then
            ' Command Was Successfully Sent.
            ' Loop While Command Response Packet World Success Criteria Met, Timeout Occurs, or Error Occurs
            Do
                ' Get Response From Reader
                If RxRsp(Rsp) Then
                    ' Save Last Command Status
                    mLastStatus = Rsp.StatCode
                    ' Test Response Status
                    Select Case Rsp.StatCode
                        Case StatusCode.Complete
                            ' Get The Inventory Summary Data From The Response Cmd Frame
                            ' Byte 0-1 - Tag Found
                            ' Byte 2-3 - Total Slots
                            ' Byte 4-5 - Total EPC CRC Errors
                            ' Byte 6-7 - Total Response CRC Errors
                            ' Byte 8-9 - Total Collisions
                            ' Byte 10-11 - Total Rounds
                            If Rsp.Data.Length = 12 Then
                                ' If the summary is not exactly 12 bytes, ResponseSummary keeps
                                ' whatever the caller passed in.
                                ResponseSummary = InventorySummary.TryParse(Rsp.Data)
                            End If

                            ' Test To See If Tags Were Found
                            If Not TagListData Is Nothing Then

                                ' Populate Tag Information
                                ' Create ByteReader From Tag Data
                                Dim ByteRdr As New Utility.ByteReader(TagListData)
                                Dim EPCLen As Byte = 0

                                ' Extract Tag Data Until All Data Read From The Stream
                                While Not ByteRdr.EndOfData
                                    ' Create a New Tag Object
                                    Dim Tag As New RFIDTag

                                    ' Extract Tag Information From Packet Response Data
                                    ' Pointer Info Contains..
                                    ' - EPC Word Length (# of 16 Bit Words)
                                    ' - Base PC Word (16 Bits)
                                    ' - EPC (16 * EPC Length Bits)
                                    ' - Tag Access Status
                                    ' - Data Values (Status = Success = Write Result Returned
                                    '   Error = Data Length and Error Code
                                    ' Routine Will Loop Until All Data From Response Packet Extracted

                                    ' Extract EPC Word Length, CRC Word, and EPC Data for Current Tag 
                                    '...and Store Data in New Tag Object
                                    EPCLen = ByteRdr.ReadByte
                                    Tag.Gen2PC = ByteRdr.ReadUInt16
                                    Tag.EPC = ByteRdr.ReadUInt16Array(EPCLen)
                                    Tag.Antenna = mActiveAntenna
                                    ' Get Tag Access Status
                                    Tag.Gen2TagAccessStatus = CType(ByteRdr.ReadByte, Gen2AccessStatus)
                                    ' Extract Tag's Data Related to Access Status
                                    Select Case Tag.Gen2TagAccessStatus
                                        Case Gen2AccessStatus.OK
                                            ' Command Execution Was Successful
                                            ' Write Memory Command Successful, Extract Data Length and Write Result
                                            Tag.Gen2ReadDataLength = ByteRdr.ReadUInt16
                                            ' On OK, the length field is followed by one result
                                            ' byte instead of read data.
                                            Tag.Gen2WriteResult = CType(ByteRdr.ReadByte, Gen2WriteResultCode)
                                            ' A single OK tag is enough to make the method return
                                            ' True, even if other tags in the list failed.
                                            SetSuccessful = True
                                        Case Gen2AccessStatus.TagError
                                            Tag.Gen2ReadDataLength = ByteRdr.ReadUInt16
                                            Tag.Gen2AccessDataError = CType(ByteRdr.ReadByte, Gen2ErrorCodes)
                                        ' These statuses carry only the length field. Any other
                                        ' status reads nothing more after the status byte.
                                        Case Gen2AccessStatus.TagLost, Gen2AccessStatus.ResponseCRCError
                                            Tag.Gen2ReadDataLength = ByteRdr.ReadUInt16
                                    End Select
                                    ' Add Tag to List
                                    TagList.Add(Tag)

                                End While

                            End If

                            ' Test to See if Another Response Message Will Occur
                            WriteCompleted = True

                        Case StatusCode.InProgress
                            ' Accumulate Tag Information Data Before We Continue
                            TagListData = Utility.ArrayEx.Concat(TagListData, Rsp.Data)
                        Case StatusCode.Error
                            If Rsp.DataLen > 0 Then
                                ' Get Error ID
                                If [Enum].IsDefined(GetType(ErrorCode), Rsp.Data(0)) Then
                                    mLastError = CType(Rsp.Data(0), ErrorCode)
                                Else
                                    mLastError = ErrorCode.UndefinedError
                                End If
                            End If
                            ' Set TimeOut Flag To Exit Loop
                            Timeout = True
                    End Select
                Else
                    ' Set Timeout = True To Flag For Loop Exit Due To Response Timeout
                    Timeout = True

                End If

            Loop While Not Timeout AndAlso Not WriteCompleted


        End If

        ' Return if Command Successful
        Return SetSuccessful

    End Function

    ''' <summary>
    ''' Transmit A WJR Command and Wait for A Response
    ''' </summary>
    ''' <param name="Cmd">Command To Be Sent</param>
    ''' <param name="Rsp">Reference to Response Message Object to Hold Response</param>
    ''' <returns>True if A Valid Response Was Received, False Otherwise</returns>
    ''' <remarks></remarks>
    Private Function TxCmdRxRsp(ByVal Cmd As WJRCommand, ByRef Rsp As WJRResponse) As Boolean
        ' Upon Entry, if the WJR is not connected, then throw an invalid operation exception
        If Not mWJR.IsConnected Then
            ' Throws before sending when the link is closed. An open link without a verified
            ' reader is still allowed, which lets UpdateReaderInfo run during Connect.
            Throw New InvalidOperationException("Reader is Not Connected")
        End If

        ' Default the return value to fail
        Dim success As Boolean = False
        
        ' Try to send the command via the WJR. Check the return value and exit if error
        Try
            ' A response is awaited only after a successful send. Exceptions are logged and
            ' reported as False.
            If TxCmd(Cmd) Then 
                ' The command is sent. Now, attempt to retrieve the response
                success = RxRsp(Rsp)
            End If
        Catch ex As Exception
            ' An unexpected exception has occurred
            AppLogger.LogMsg(LogLevel.Error, "WJRComm: Exception in TxCmdRxRsp: {0}", ex.Message)
        End Try


        ' Exit and return success
        Return success
    End Function

    ''' <summary>
    ''' Transmit a WJR Command
    ''' </summary>
    ''' <param name="Cmd">Command To Be Sent</param>
    ''' <returns>True if Command Success Code and  Error Code Are Accepted, False Otherwise</returns>
    ''' <remarks></remarks>
    Private Function TxCmd(ByVal Cmd As WJRCommand) As Boolean
        ' Upon Entry, if the WJR is not connected, then throw an invalid operation exception
        If Not mWJR.IsConnected Then
            Throw New InvalidOperationException("Reader is Not Connected")
        End If

        ' Default the return value to fail
        Dim success As Boolean = False
        
        ' Try to send the command via the WJR. Check the return value of the command
        Try
            ' The frame is printed before the send, so it still appears when the send fails.
            DebugPrintWJRPayload("Tx", Cmd)
            ' Exceptions from the send are discarded and reported as False.
            If mWJR.TxCommand(Cmd) Then
                ' The command is sent successfully
                success = True 
            End If
        Catch ex As Exception
            ' An unexpected exception has occurred
        End Try

        ' Exit and return success
        Return success
    End Function

    ''' <summary>
    ''' Receive a WJR Response
    ''' </summary>
    ''' <param name="Rsp">Response Message Object</param>
    ''' <returns>True if a Valid Response Is Received and No Errors Occur, False Otherwise</returns>
    ''' <remarks>By Design, Errors Received in a Response Message Will Cause the Function to Return False</remarks>
    Private Function RxRsp(ByRef Rsp As WJRResponse) As Boolean
        ' Upon Entry, if the WJR is not connected, then throw an invalid operation exception
        If Not mWJR.IsConnected Then
            ' Rsp is cleared below, so after a False return it is Nothing unless an error response
            ' arrived.
            Throw New InvalidOperationException("Reader is Not Connected")
        End If

        ' Default the return value to fail
        Dim success As Boolean = False

        ' Ensure any response in the reference variable is cleared
        Rsp = Nothing

        ' Try to wait for  the response via the WJR.
        Try
            ' Then the response to a command is received, it is verified before return
            ' In order to return a successful response, the response must conform and be successful
            Rsp = WJRResponse.TryCreate(mWJR.RxResponse(CMD_RESPONSE_TIME_OUT))
            ' Nothing here means no valid response arrived within CMD_RESPONSE_TIME_OUT, which is
            ' 2500 ms.
            If Rsp IsNot Nothing Then
                ' A valid response received.
                DebugPrintWJRPayload( "Rx", Rsp )
                ' An error response stays in Rsp for the caller but is reported as False.
                If Rsp.IsError Then
                    Exit Try
                Else
                    ' The response is received and it is successful
                    success = True
                End If
            Else
                ' The response did not return in the response time out time
                mLastError = ErrorCode.UndefinedError
                ' A timeout is recorded as an Error status with UndefinedError, and
                ' LastStatusMessage shows it that way.
                mLastStatus = StatusCode.Error
                AppLogger.LogMsg( LogLevel.Error, "Response Timed Out" )
            End If
        Catch ex As Exception
            ' An unexpected exception has occurred
            mLastError = ErrorCode.UndefinedError
            mLastStatus = StatusCode.Error
            AppLogger.LogMsg(LogLevel.Error, "WJRComm: Exception in RxRsp: {0}", ex.Message)
         End Try


        ' Exit and return success
        Return success
    End Function

    ''' <summary>
    ''' Debug Print the Raw Data Payload in a WJR Frame
    ''' </summary>
    ''' <param name="label">Unique Label to Distinguish the Printing Case</param>
    ''' <param name="Frame">The WJR Frame to Display</param>
    ''' <remarks>This method is conditionally compiled based on the NACOMM_DEBUG_*** flag</remarks>
    Private Shared Sub DebugPrintWJRPayload(ByVal Label As String, Frame As WJRFrame)
#If NACOMM_DEBUG_ALL Or NACOMM_DEBUG_PRINT_WJRFRAME_DATA Then
        ' This line is compiled only when one of the debug flags is defined. Without them the
        ' method does nothing.
        Utility.HexBuffer.PrintByteDump(Frame.Data, "Sent: " + Label)
#End If
    End Sub
#End Region

End Class

End Namespace
