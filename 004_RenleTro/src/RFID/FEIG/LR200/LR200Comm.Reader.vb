' Manages the serial connection to the reader and the reader-level commands: configuration read,
' write, save and default, system timer, resets, RF control, noise levels, login and software
' version. Connect opens the port through the shared OBIDProtocol instance, then queries the
' software version. IsConnected is True only when both steps succeeded, and the version fields
' filled by that query back the version properties. Every command in this class, including the ISO
' 15693 methods, goes through TxCmdRxRsp. It sends one frame, waits for one reply, checks the
' reply's control byte and records error statuses in mLastStatus, which LastStatus and the message
' properties read.
Option Strict On
Option Explicit On

Imports System
Imports System.Threading
Imports System.Diagnostics
Imports RenleTro.Utility
Imports RenleTro.Logger
Imports System.Text

Namespace RFID.FEIG.LR200
    Partial Public Class LR200Comm
        ''' <summary>
        ''' Passed to RxResponse by TxCmdRxRsp for every command.
        ''' </summary>
        Dim CMD_RESPONSE_TIME_OUT As Integer = 2500

#Region "Public Documented Constants"
        ''' <summary>
        ''' When used in an address field of a command, this setting will cause the command to be processed by the uP 
        ''' regardless of the value set in the Reader Address setting in the uP configuration block.
        ''' </summary>
        Public Const ReaderAddressAny As Byte = 255


        ''' <summary>
        ''' Configuration Address Mask:  This mask value can be used to access the lowest six bits of the Configuration 
        ''' Address byte  (Configuration Mode, Configuration Address).
        ''' </summary>
        ''' <remarks></remarks>
        Public Const CfgAddressMask As Byte = &H3F

        ''' <summary>
        ''' Configuration Mode Mask:  This mask value can be used to access bit 6 of the Configuration Address byte 
        ''' (Configuration Mode, Configuration Address).
        ''' </summary>
        ''' <remarks></remarks>
        Public Const CfgModeMask As Byte = &H40


        ''' <summary>
        ''' Configuration Location Mask:  This mask value can be used to access bit 7 of the Configuration Address 
        ''' byte (Configuration Mode, Configuration Address). The byte should be bitwise ANDed with the mask to zero 
        ''' all values except for the location setting.
        ''' </summary>
        ''' <remarks></remarks>
        Public Const CfgLocationMask As Byte = &H80
#End Region

#Region "Private Member Variables"
        ''' <summary>
        ''' Transport shared by all commands; created once with the object and reused across Connect
        ''' and Disconnect.
        ''' </summary>
        Private mOBID As New OBIDProtocol
        Private mPortName As String
        Private mBaudRate As Integer
        Private mParity As IO.Ports.Parity
        Private mStopBits As IO.Ports.StopBits
        Private mDataBits As Integer
        Private mHandShake As IO.Ports.Handshake

        Private mAddress As Byte
        Private mDefaultRxTimeout As Integer = 2000

        Private mConnectionStatus As Boolean = False

        ''' <summary>
        ''' Shared with the ISO 15693 methods. These are set by TxCmdRxRsp on error replies and
        ''' exceptions, and by several command methods from each reply's status.
        ''' </summary>
        Private mLastStatus As StatusCode
        Private mLastISO15693Error As ISOErrorCode

#Region "GetSoftwareVersion"
        ''' <summary>
        ''' Filled by GetSoftwareVersion(); they stay zero until a version query succeeds.
        ''' </summary>
        Private mSoftwareRev(1) As Byte
        Private mDevFirmwareRev As Byte
        Private mDecoderFirmware As Byte
        Private mHardwareType As Byte
        Private mReaderFirmware As Byte
        Private mTransponderTypes As UInt16
#End Region
#End Region

#Region "Constructors"
        ''' <summary>
        ''' Defaults to 115200 baud, 8 data bits, no parity, one stop bit and no handshake, with the
        ''' reader address set to ReaderAddressAny. The port name has no default.
        ''' </summary>
        Public Sub New()
            mBaudRate = 115200
            mParity = IO.Ports.Parity.None
            mDataBits = 8
            mStopBits = IO.Ports.StopBits.One
            mHandShake = IO.Ports.Handshake.None
            mAddress = ReaderAddressAny
        End Sub
#End Region

#Region "Public Properties"

#Region "Serial Port Properites"
        Public Property PortName() As String
            Get
                Return mPortName
            End Get

            Set(ByVal Value As String)
                mPortName = Value
            End Set
        End Property

        Public Property BaudRate() As Integer
            Get
                Return mBaudRate
            End Get

            Set(ByVal Value As Integer)
                mBaudRate = Value
            End Set
        End Property

        Public Property Parity() As IO.Ports.Parity
            Get
                Return mParity
            End Get

            Set(ByVal Value As IO.Ports.Parity)
                mParity = Value
            End Set
        End Property

        Public Property DataBits() As Integer
            Get
                Return mDataBits
            End Get

            Set(ByVal Value As Integer)
                mDataBits = Value
            End Set
        End Property

        Public Property StopBits() As IO.Ports.StopBits
            Get
                Return mStopBits
            End Get

            Set(ByVal Value As IO.Ports.StopBits)
                mStopBits = Value
            End Set
        End Property

        ''' <summary>
        ''' True only while the port is open and the version query made by Connect succeeded, so an
        ''' open port whose reader did not answer reports False.
        ''' </summary>
        Public ReadOnly Property IsConnected() As Boolean
            Get
                Return (Not mOBID Is Nothing AndAlso mOBID.IsConnected AndAlso mConnectionStatus)
            End Get
        End Property
#End Region

        Public Property DefaultRxTimeout() As Integer
            Get
                Return mDefaultRxTimeout
            End Get
            Set(ByVal value As Integer)
                mDefaultRxTimeout = value
            End Set
        End Property

        Public Property Address As Byte
            Get
                Return mAddress
            End Get
            Set(ByVal value As Byte)
                mAddress = value
            End Set
        End Property

        Public ReadOnly Property LastStatus As StatusCode
            Get
                Return mLastStatus
            End Get
        End Property

        ''' <summary>
        ''' For an ISO15693Error status it appends the stored ISO error text, giving for example
        ''' "ISO 15693 Error: The option is not supported".
        ''' </summary>
        Public ReadOnly Property LastStatusMessage As String
            Get
                Dim msg As String = GetStatusMessage(mLastStatus)
                If (mLastStatus = StatusCode.ISO15693Error) Then
                    Return msg & ": " & Me.LastISO15693ErrorMessage
                End If

                Return msg
            End Get
        End Property

        Public ReadOnly Property LastISO15693Error As ISOErrorCode
            Get
                Return mLastISO15693Error
            End Get
        End Property

        Public ReadOnly Property LastISO15693ErrorMessage As String
            Get
                Return GetISO15693ErrorMessage(mLastISO15693Error)
            End Get
        End Property

#Region "GetSoftwareVersion"
        ''' <summary>
        ''' Returns XX-yy-zz where XX = Major Revision, YY= Minor Revision, and ZZ = Patch Value.
        ''' </summary>
        Public ReadOnly Property SoftwareRevision() As String
            Get
                ' Each part has at least two digits, so major 2, minor 5 and patch 1 give
                ' "02-05-01". Before a version query it reads "00-00-00".
                Return mSoftwareRev(0).ToString("D2") & "-" & mSoftwareRev(1).ToString("D2") & "-" & mDevFirmwareRev.ToString("D2")
            End Get
        End Property

        Public ReadOnly Property DecoderFirmware() As Byte
            Get
                Return mDecoderFirmware
            End Get
        End Property

        Public ReadOnly Property HardwareType() As Byte
            Get
                Return mHardwareType
            End Get
        End Property

        Public ReadOnly Property ReaderFirmware() As Byte
            Get
                Return mReaderFirmware
            End Get
        End Property

        Public ReadOnly Property TransponderTypes() As UInt16
            Get
                Return mTransponderTypes
            End Get
        End Property
#End Region

#End Region

#Region "Public Methods"
        ''' <summary>
        ''' Only stores the settings; they take effect at the next Connect, and an open port keeps
        ''' its current ones.
        ''' </summary>
        Public Sub Config(ByVal BaudRate As Integer, ByVal Parity As IO.Ports.Parity, ByVal DataBits As Integer, ByVal StopBits As IO.Ports.StopBits)
            mBaudRate = BaudRate
            mParity = Parity
            mDataBits = DataBits
            mStopBits = StopBits
        End Sub

        ''' <summary>
        ''' Opens the port with the stored settings, then calls GetSoftwareVersion() to confirm that
        ''' a reader answers. If that query fails, the port stays open but IsConnected reports
        ''' False. This overload does not check whether the port is already open.
        ''' </summary>
        Public Sub Connect()
            mOBID.ConnectSerial(mPortName, mBaudRate, mParity, mDataBits, mStopBits)

            If (mOBID.IsConnected) Then
                mConnectionStatus = GetSoftwareVersion()
            Else
                mConnectionStatus = False
            End If
        End Sub

        ''' <summary>
        ''' Throws InvalidOperationException when the port is open, so the port name cannot change
        ''' under an open connection.
        ''' </summary>
        Public Sub Connect(ByVal PortName As String)
            If (mOBID.IsConnected) Then
                Throw New InvalidOperationException("The port is already open")
            Else
                mPortName = PortName
                Call Connect()
            End If
        End Sub

        Public Sub Connect(ByVal PortName As String, ByVal BaudRate As Integer, ByVal Parity As IO.Ports.Parity, ByVal DataBits As Integer, ByVal StopBits As IO.Ports.StopBits)
            If (mOBID.IsConnected) Then
                Throw New InvalidOperationException("The port is already open")
            Else
                mPortName = PortName
                Config(BaudRate, Parity, DataBits, StopBits)
                Call Connect()
            End If
        End Sub

        ''' <summary>
        ''' Turns the RF field off while the port is still open, then closes the port. Each step
        ''' swallows its exceptions, so a reader that does not answer cannot stop the port from
        ''' closing.
        ''' </summary>
        Public Sub Disconnect()
            Try
                ' turn off the rf
                If (mOBID.IsConnected) Then
                    RFOnOff(False)
                End If
            Catch ex As Exception

            End Try

            Try
                mOBID.Disconnect()
            Catch ex As Exception

            End Try
        End Sub

#Region "OBID ISO-A Commands"

        ''' <summary>
        ''' Codes without a case are shown in hex; 0x61 gives "Unknown FEIG Status Code: 61h".
        ''' </summary>
        Public Function GetStatusMessage(ByVal Status As StatusCode) As String
            Select Case Status
                Case StatusCode.OK ' 0x00
                    Return "Okay"
                Case StatusCode.NoTransponder ' 0x01
                    Return "No Transponder"
                Case StatusCode.DataFalse ' 0x02
                    Return "Data False (CRC16 Error)"
                Case StatusCode.WriteError ' 0x03
                    Return "Write Error"
                Case StatusCode.AddressError ' 0x04
                    Return "Address Error"
                Case StatusCode.WrongTransponderType ' 0x05
                    Return "Wrong Transponder Type"
                Case StatusCode.EEPROMFailer ' 0x06
                    Return "EPROMP Failure"
                Case StatusCode.ParameterRangeError ' 0x07
                    Return "Parameter Range Error"
                Case StatusCode.LoginRequest ' 0x08
                    Return "Login Request"
                Case StatusCode.LoginError ' 0x09
                    Return "Login Error"
                Case StatusCode.ReadProtect ' 0x0A
                    Return "Read Protect"
                Case StatusCode.WriteProtect ' 0x0B
                    Return "Write Protect"
                Case StatusCode.UnknownCommand ' 0x20
                    Return "Unknown Command"
                Case StatusCode.LengthError ' 0x21
                    Return "Length Error -- Wrong Number of Parameters"
                Case StatusCode.CommandNotAvailable ' 0x22
                    Return "Command Not Available"
                Case StatusCode.RFCommunicationError ' 0x40
                    Return "RF Communications Error"
                Case StatusCode.RFWarning ' 0x41
                    Return "RF Warning"
                Case StatusCode.SynchronizationError '0x42
                    Return "Synchronization Error"
                Case StatusCode.NoValidData ' 0x43
                    Return "No Valid Data"
                Case StatusCode.DataBufferOverflow ' 0x44
                    Return "Data Buffer Overflow"
                Case StatusCode.MoreData ' 0x45
                    Return "This is More Data Available"
                Case StatusCode.ISO15693Error ' 0x60
                    Return "ISO 15693 Error"
                Case StatusCode.InternalClassError ' 0xFF
                    Return "Internal FEIG Class Error"
                Case Else
                    Return "Unknown FEIG Status Code: " & CByte(Status).ToString("X2") & "h"
            End Select
        End Function

        ''' <summary>
        ''' Maps the code taken from the first data byte of an ISO15693Error reply; unmatched codes
        ''' are shown in hex like GetStatusMessage.
        ''' </summary>
        Public Function GetISO15693ErrorMessage(ByVal ErrorCode As ISOErrorCode) As String
            Select Case ErrorCode
                Case ISOErrorCode.NoError
                    Return "No Error"
                Case ISOErrorCode.CommandNotSupported
                    Return "The command is not supported, i.e. the request code is not recognized"
                Case ISOErrorCode.CommandNotRecognized
                    Return "The command is not recognized, for example: a format error occurred"
                Case ISOErrorCode.OptionNotSupported
                    Return "The option is not supported"
                Case ISOErrorCode.UnknownError
                    Return "Unknown Error"
                Case ISOErrorCode.BlockNotAvailable
                    Return "The specified block is not available (doesn’t exist)"
                Case ISOErrorCode.BlockAlreadyLocked
                    Return "The specified block is already locked and thus cannot be locked again"
                Case ISOErrorCode.BlockIsLocked
                    Return "The specified block is locked and its content cannot be changed"
                Case ISOErrorCode.BlockProgFailed
                    Return "The specified block was not successfully programmed"
                Case ISOErrorCode.BlockLockFailed
                    Return "The specified block was not successfully locked"
                Case Else
                    Return "Unknown ISO Error Code: " & CByte(ErrorCode).ToString("X2") & "h"
            End Select

        End Function


#Region "ReaderLogin Command"
        ''' <summary>
        ''' Sends the 32-bit reader ID as serialized by ByteWriter; success means TxCmdRxRsp
        ''' accepted a non-error reply.
        ''' </summary>
        Public Function ReaderLogin(ByVal ReaderId As UInt32) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ReaderLogin)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            w.Write(ReaderId)
            Cmd.SetData(w.Data)
            If TxCmdRxRsp(Cmd, Rsp) Then
                RetVal = Not Rsp.IsError
            End If


            Return RetVal
        End Function
#End Region ' ReaderLogin Command
#Region "ReadConfiguration Command"
        ''' <summary>
        ''' The address byte keeps the low six bits of Address and bit 7 of Location, so Address
        ''' 0x45 with a Location value of 0x80 gives 0x85. An OK reply has its first 14 data bytes
        ''' copied into a new CfgRec. A shorter reply makes Array.Copy throw, and that exception is
        ''' not caught here. CfgRec is Nothing on any failure.
        ''' </summary>
        Public Function ReadConfiguration(ByVal Address As Byte, ByVal Location As CfgLocation, ByRef CfgRec As Byte()) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ReadConfiguration Or ControlByte.ConfigurationCommand)
            Dim Rsp As OBIDResponse = Nothing
            Dim CfgAddress As Byte
            Dim w As New ByteWriter

            CfgAddress = CByte(Address And CfgAddressMask)   ' always sets the 0x40 bit to zero
            CfgAddress = CByte(CfgAddress Or (CByte(Location) And CfgLocationMask))

            CfgRec = Nothing

            w.Write(CfgAddress)
            Cmd.SetData(w.Data)

            mLastStatus = StatusCode.OK
            mLastISO15693Error = ISOErrorCode.NoError
            If TxCmdRxRsp(Cmd, Rsp) Then
                Select Case Rsp.StatCode
                    Case StatusCode.OK
                        CfgRec = New Byte(13) {}
                        System.Array.Copy(Rsp.Data, CfgRec, 14)

                        RetVal = True

                End Select
            End If

            Return RetVal
        End Function
#End Region ' ReadConfiguration Command
#Region "WriteConfiguration Command"
        ''' <summary>
        ''' Sends CfgRec after the same address byte ReadConfiguration builds. The record length is
        ''' not checked here, and mLastStatus is not reset first.
        ''' </summary>
        Public Function WriteConfiguration(ByVal Address As Byte, ByVal Location As CfgLocation, ByVal CfgRec As Byte()) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.WriteConfiguration Or ControlByte.ConfigurationCommand)
            Dim Rsp As OBIDResponse = Nothing
            Dim CfgAddress As Byte
            Dim w As New ByteWriter

            CfgAddress = CByte(Address And CfgAddressMask)   ' always sets the 0x40 bit to zero
            CfgAddress = CByte(CfgAddress Or (CByte(Location) And CfgLocationMask))

            w.Write(CfgAddress)
            w.Write(CfgRec)
            Cmd.SetData(w.Data)

            If TxCmdRxRsp(Cmd, Rsp) Then
                Select Case Rsp.StatCode
                    Case StatusCode.OK
                        RetVal = True
                    Case Else
                        ' nothing to do
                End Select
            End If

            Return RetVal
        End Function
#End Region ' WriteConfiguration Command
#Region "SaveConfigurationToEEPROM Command"
#Disable Warning BC42301

        ''' <summary>
        ''' Saves configuration information from the configuration RAM to EEPROM on the reader
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function SaveConfigurationToEEPROM() As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.SaveConfigurationToEEPROM Or ControlByte.ConfigurationCommand)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            ' Sends a fixed address byte, whereas the overload below sends a caller-chosen one.
            w.Write(CByte(&H4))
            Cmd.SetData(w.Data)

            If TxCmdRxRsp(Cmd, Rsp) Then
                If Not Rsp.IsError Then
                    RetVal = True
                End If
            End If

            Return RetVal
        End Function

        ''' <summary>
        ''' Saves configuration information from the configuration RAM to EEPROM on the reader
        ''' </summary>
        ''' <param name="Address">ConfigAddress is ignored. Set to 0x00 (EEP_CFG_ADDR_OUTPUTS) if unknown.</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function SaveConfigurationToEEPROM(ByVal Address As Byte) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.SaveConfigurationToEEPROM Or ControlByte.ConfigurationCommand)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            ' Only the low six bits of Address are sent; 0xC4 goes out as 0x04.
            w.Write(CByte(Address And CfgAddressMask))
            Cmd.SetData(w.Data)

            If TxCmdRxRsp(Cmd, Rsp) Then
                If Not Rsp.IsError Then
                    RetVal = True
                End If
            End If

            Return RetVal
        End Function

#End Region ' SaveConfigurationToEEPROM Command
#Region "SetDefaultConfiguration Command"
        ''' <summary>
        ''' Combines fixed low bits 0x04 with bit 7 of Location, so a Location value of 0x80 gives
        ''' 0x84.
        ''' </summary>
        Public Function SetDefaultConfiguration(ByVal Location As CfgLocation) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.SetDefaultConfiguration Or ControlByte.ConfigurationCommand)
            Dim Rsp As OBIDResponse = Nothing
            Dim CfgAddress As Byte
            Dim w As New ByteWriter


            CfgAddress = CByte(&H4)   ' always sets the 0x40 bit to zero
            CfgAddress = CByte(CfgAddress Or (CByte(Location) And CfgLocationMask))

            w.Write(CfgAddress)
            Cmd.SetData(w.Data)

            If TxCmdRxRsp(Cmd, Rsp) Then
                If Not Rsp.IsError Then
                    RetVal = True
                End If
            End If

            Return RetVal
        End Function


        ''' <summary>
        ''' Builds the address byte by the same masking rule as ReadConfiguration.
        ''' </summary>
        Public Function SetDefaultConfiguration(ByVal Address As Byte, ByVal Location As CfgLocation) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.SetDefaultConfiguration Or ControlByte.ConfigurationCommand)
            Dim Rsp As OBIDResponse = Nothing
            Dim CfgAddress As Byte
            Dim w As New ByteWriter

            CfgAddress = CByte(Address And CfgAddressMask)   ' always sets the 0x40 bit to zero
            CfgAddress = CByte(CfgAddress Or (CByte(Location) And CfgLocationMask))

            w.Write(CfgAddress)
            Cmd.SetData(w.Data)
            If TxCmdRxRsp(Cmd, Rsp) Then
                If Not Rsp.IsError Then
                    RetVal = True
                End If
            End If

            Return RetVal
        End Function
#End Region ' SetDefaultConfiguration Command
#Region "SetSystemTimer Command"
        ''' <summary>
        ''' Packs the time into 32 bits: hours in the top byte, minutes in the next, and
        ''' seconds*1000 + milliseconds in the low 16 bits, whose maximum of 59999 fits. For
        ''' 1:02:03.456 that is 0x01000000 | 0x00020000 | 3456 = 0x01020D80. Only the TimeSpan
        ''' components are used, so days are dropped. A negative span makes the UInt32 conversions
        ''' throw.
        ''' </summary>
        Public Function SetSystemTimer(ByVal Time As TimeSpan) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.SetSystemTimer)
            Dim Rsp As OBIDResponse = Nothing
            Dim SysTimer As UInt32
            Dim w As New ByteWriter

            SysTimer = (CType(Time.Hours, UInt32) << 24) Or
                        (CType(Time.Minutes, UInt32) << 16) Or
                        CType((CType(Time.Seconds, UInt32) * 1000) +
                        CType(Time.Milliseconds, UInt32), UInt32)

            w.Write(SysTimer)
            Cmd.SetData(w.Data)
            If TxCmdRxRsp(Cmd, Rsp) Then
                If Not Rsp.IsError Then
                    RetVal = True
                End If
            End If

            Return RetVal
        End Function

#End Region ' SetSystemTimer Command
#Region "BaudRateDetection Command"
        Public Function BaudRateDetection() As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.BaudRateDetection)
            Dim Rsp As OBIDResponse = Nothing

            ' The command data is a single zero byte.
            Cmd.SetData(New Byte() {&H0})
            If TxCmdRxRsp(Cmd, Rsp) Then
                If Not Rsp.IsError Then
                    RetVal = True
                End If
            End If

            Return RetVal
        End Function
#End Region ' BaudRateDetection Command
#Region "CPUReset Command"
        Public Function CPUReset() As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.CPUReset)
            Dim Rsp As OBIDResponse = Nothing

            If TxCmdRxRsp(Cmd, Rsp) Then
                If Not Rsp.IsError Then
                    RetVal = True
                End If
            End If

            Return RetVal
        End Function
#End Region ' CPUReset Command
#Region "GetSoftwareVersion Command"
        ''' <summary>
        ''' Copies the whole reply data into a new array of the reply's length, replacing any array
        ''' the caller passed.
        ''' </summary>
        Public Function GetSoftwareVersion(ByRef SoftwareVersionInfo() As Byte) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.GetSoftwareVersion)
            Dim Rsp As OBIDResponse = Nothing

            If TxCmdRxRsp(Cmd, Rsp) Then
                If Not Rsp.IsError Then
                    ReDim SoftwareVersionInfo(Rsp.Data.Length - 1)
                    System.Array.Copy(Rsp.Data, SoftwareVersionInfo, Rsp.Data.Length)
                    RetVal = True
                End If
            End If

            Return RetVal
        End Function

        ''' <summary>
        ''' Byte 0 holds the decoder firmware in its high nibble and the major revision in its low
        ''' nibble, so 0x25 gives 2 and 5. Bytes 5 and 6 form TransponderTypes high byte first, so
        ''' 0x01, 0x08 give 0x0108. The seven-element array is replaced by one sized to the reply. A
        ''' reply shorter than seven bytes therefore makes the indexing throw, out of this method
        ''' and out of Connect.
        ''' </summary>
        Public Function GetSoftwareVersion() As Boolean
            Dim SoftwareVersionInfo(6) As Byte

            If Not GetSoftwareVersion(SoftwareVersionInfo) Then
                Return False
            Else
                mDecoderFirmware = CByte((SoftwareVersionInfo(0) And &HF0) >> 4)
                mSoftwareRev(0) = CByte(SoftwareVersionInfo(0) And &HF)
                mSoftwareRev(1) = SoftwareVersionInfo(1)
                mDevFirmwareRev = SoftwareVersionInfo(2)
                mHardwareType = SoftwareVersionInfo(3)
                mReaderFirmware = SoftwareVersionInfo(4)
                mTransponderTypes = (CUShort(SoftwareVersionInfo(5)) << 8) Or CUShort(SoftwareVersionInfo(6))

                Return True
            End If
        End Function
#End Region ' GetSoftwareVersion Command
#Region "RFReset Command"
        Public Function RFReset() As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.RFReset)
            Dim Rsp As OBIDResponse = Nothing

            If TxCmdRxRsp(Cmd, Rsp) Then
                If Not Rsp.IsError Then
                    RetVal = True
                End If
            End If

            Return RetVal
        End Function
#End Region ' RFReset Command
#Region "RFOnOff Command"
        Public Function RFOnOff(ByVal State As Boolean) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.RFOnOff)
            Dim Rsp As OBIDResponse = Nothing
            Dim _State As Byte

            ' 1 turns the field on and 0 turns it off; Disconnect passes False.
            _State = CByte(If(State, &H1, &H0))

            Cmd.SetData(New Byte() {_State})
            If TxCmdRxRsp(Cmd, Rsp) Then
                If Not Rsp.IsError Then
                    RetVal = True
                End If
            End If

            Return RetVal
        End Function
#End Region ' RFOnOff Command
#Region "SetNoiseLevel Command"
        ''' <summary>
        ''' Sends the three levels in min, average, max order, each serialized by ByteWriter.
        ''' </summary>
        Public Function SetNoiseLevel(ByVal MinNL As UInt16, ByVal AvgNL As UInt16, ByVal MaxNL As UInt16) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.SetNoiseLevel)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            w.Write(MinNL)
            w.Write(AvgNL)
            w.Write(MaxNL)
            Cmd.SetData(w.Data)
            If TxCmdRxRsp(Cmd, Rsp) Then
                If Not Rsp.IsError Then
                    RetVal = True
                End If
            End If

            Return RetVal
        End Function
#End Region ' SetNoiseLevel Command
#Region "GetNoiseLevel Command"
        ''' <summary>
        ''' Reads three UInt16 values in the same order using ByteReader's default settings. The
        ''' ByRef arguments are left unchanged when the exchange fails.
        ''' </summary>
        Public Function GetNoiseLevel(ByRef MinNL As UInt16, ByRef AvgNL As UInt16, ByRef MaxNL As UInt16) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.GetNoiseLevel)
            Dim Rsp As OBIDResponse = Nothing
            Dim r As ByteReader

            If TxCmdRxRsp(Cmd, Rsp) Then
                If Not Rsp.IsError Then
                    r = New ByteReader(Rsp.Data)

                    MinNL = r.ReadUInt16()
                    AvgNL = r.ReadUInt16()
                    MaxNL = r.ReadUInt16()

                    RetVal = True
                End If
            End If

            Return RetVal
        End Function
#End Region ' GetNoiseLevel Command

#End Region ' OBID ISO-A Commands
#End Region

#Region "Helper Methods"
        ''' <summary>
        ''' Transmit an OBID command and get a response, handle execution status
        ''' </summary>
        ''' <param name="Cmd"></param>
        ''' <param name="Rsp"></param>
        ''' <returns>False if the command failed to transmit; True if a response was received</returns>
        ''' <remarks>
        ''' Note: To determine if the command was successful or not, we must evaluate the response.
        ''' A True return simply means the command did not fail up unto the point of sending it to
        ''' the reader and attempting to receive a response.
        ''' </remarks>
        Private Function TxCmdRxRsp(ByVal Cmd As OBIDCommand, ByRef Rsp As OBIDResponse) As Boolean
            ' The not-connected check throws before the Try, so that exception reaches the caller;
            ' every other exception becomes InternalClassError with a False return. Rsp is handed
            ' back whenever a reply frame was parsed, even when the result is False because the
            ' reply is an error or its control byte does not match. This lets several ISO 15693
            ' methods inspect error replies.
            Dim RetVal As Boolean = False

            If (Not mOBID.IsConnected()) Then
                Throw New InvalidOperationException("Reader is Not Connected")
            End If


            ' Cleared first so a caller never sees a reply from an earlier exchange.
            Rsp = Nothing
            Try
                DebugPrintOBIDPayload("Tx", Cmd)

                ' as a work around to the FEIG issue where the first command fails
                ' after there has been no activity for a period of time, simply sleep the thread for 10 ms
                Thread.Sleep(10)

                ' If TxCommand fails, the result is False with Rsp Nothing and mLastStatus
                ' unchanged.
                If (mOBID.TxCommand(Cmd)) Then
                    ' get the response
                    'Address -- By setting the address to REQ_ADR_ANYMODE (0xFF), the sender can send 
                    ' information to the reader without having knowledge of the specific reader address. The 
                    ' packet is simply addressed to any reader. This is the case when the DataFormat is binary, not 
                    ' ASCII. In the case of ASCII format, a valid CtrlByte must be present in the header.
                    Rsp = OBIDResponse.TryCreate(mOBID.RxResponse(CMD_RESPONSE_TIME_OUT))
                    If ((Not Rsp Is Nothing)) Then
#Region "Check Response"
                        DebugPrintOBIDPayload("Rx", Rsp)

                        ' A reply is accepted only if its control byte echoes the command's. The
                        ' exception lets ISO15693Inventory requests, sent by
                        ' ISO15693SLIInventoryRead, be answered under ISO15693Command. A
                        ' mismatched reply returns False without touching mLastStatus.
                        If (CType(Rsp.CtrlByte, Byte) = Cmd.ControlId) OrElse ((Cmd.ControlId = ControlByte.ISO15693Inventory) And (Rsp.CtrlByte = ControlByte.ISO15693Command)) Then
                            ' dig into the response status and handle each individual error or command status accordingly
                            If (Rsp.IsError) Then
                                ' for now, deal with isoerrors and fererrors
                                mLastStatus = Rsp.StatCode
                            Else
                                ' we got a response so the command at least went thru
                                RetVal = True
                            End If
                        End If
#End Region ' Check Response
                    End If
                End If
            Catch ex As Exception
                ' Exceptions from sending, receiving or parsing all end here; Rsp keeps whatever
                ' was assigned before the exception.
                mLastStatus = StatusCode.InternalClassError

            End Try

            Return RetVal
        End Function


        ''' <summary>
        ''' Empty hook called with "Tx" and "Rx" around each exchange; output placed here traces all
        ''' traffic.
        ''' </summary>
        Private Shared Sub DebugPrintOBIDPayload(ByVal Label As String, ByVal Frame As OBIDFrame)
        End Sub

        ''' <summary>
        ''' High byte first: 0x1234 gives {0x12, 0x34}.
        ''' </summary>
        Private Function UShortToByteArray(ByVal Value As UShort) As Byte()
            Dim b(1) As Byte

            b(0) = CByte((Value >> 8) And &HFF)
            b(1) = CByte((Value >> 0) And &HFF)

            Return b
        End Function

        ''' <summary>
        ''' High byte first: 0x12345678 gives {0x12, 0x34, 0x56, 0x78}.
        ''' </summary>
        Private Function UIntegerToByteArray(ByVal Value As UInteger) As Byte()
            Dim b(3) As Byte

            b(0) = CByte((Value >> 24) And &HFF)
            b(1) = CByte((Value >> 16) And &HFF)
            b(2) = CByte((Value >> 8) And &HFF)
            b(3) = CByte((Value >> 0) And &HFF)

            Return b
        End Function

        ''' <summary>
        ''' Reads at most the first two bytes, high byte first. {0x12, 0x34, 0x56} gives 0x1234,
        ''' {0x12} gives 0x0012, and an empty array gives 0.
        ''' </summary>
        Private Function ByteArrayToUShort(ByVal ByteArray() As Byte) As UShort
            Dim Count As Integer

            Count = ByteArray.Length
            If (Count > 2) Then Count = 2
            Dim Value As UShort = 0
            For n As Integer = 0 To Count - 1
                Value <<= 8
                Value = CUShort(Value Or ByteArray(n))
            Next
            Return Value
        End Function

        ''' <summary>
        ''' Same rule with up to four bytes; {0x01, 0x02} gives 0x0102, and bytes after the fourth
        ''' are ignored.
        ''' </summary>
        Private Function ByteArrayToUInteger(ByVal ByteArray() As Byte) As UInteger
            Dim Count As Integer = ByteArray.Length
            If (Count > 4) Then Count = 4
            Dim Value As UInteger = 0
            For n As Integer = 0 To Count - 1
                Value <<= 8
                Value = CUInt(Value Or ByteArray(n))
            Next
            Return Value
        End Function

        ''' <summary>
        ''' Prepends FirstByte to MoreBytes, so 0x10 with {0x0A, 0x0B} gives {0x10, 0x0A, 0x0B}.
        ''' With no MoreBytes the result is the single byte.
        ''' </summary>
        Private Function BuildByteArray(ByVal FirstByte As Byte, Optional ByVal MoreBytes() As Byte = Nothing) As Byte()
            Dim ba(0) As Byte

            ba(0) = FirstByte

            If (Not MoreBytes Is Nothing) Then
                ' Upper bound MoreBytes.Length leaves room for all of MoreBytes after index 0
                ' while Preserve keeps FirstByte.
                ReDim Preserve ba(MoreBytes.Length)
                System.Array.ConstrainedCopy(MoreBytes, _
                     0, ba, 1, MoreBytes.Length)
            End If

            Return ba
        End Function

        ''' <summary>
        ''' Returns a new array with b1 followed by b2; neither input may be Nothing.
        ''' </summary>
        Private Function ConcatByteArrays(ByVal b1() As Byte, ByVal b2() As Byte) As Byte()
            Dim bNew(b1.Length + b2.Length - 1) As Byte

            System.Array.Copy(b1, 0, bNew, 0, b1.Length)
            System.Array.Copy(b2, 0, bNew, b1.Length, b2.Length)

            Return bNew
        End Function
#End Region
    End Class
End Namespace
