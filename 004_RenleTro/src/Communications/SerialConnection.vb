Imports System.IO.Ports
Imports RenleTro.Logger

Namespace Communications
    ''' <summary>
    ''' Serial port transport. Mono raises no SerialPort.DataReceived, so a reader thread of its own
    ''' does blocking reads (with a short read timeout) until Disconnect.
    ''' </summary>
    Public Class SerialConnection
        Inherits ByteStreamIO

        ''' <summary>
        ''' Each blocking read returns at least this often, so ReadLoop sees mStopReading within
        ''' about 100 ms.
        ''' </summary>
        Private Const READ_TIMEOUT_MS As Integer = 100
        Private Const WRITE_TIMEOUT_MS As Integer = 1000

        Private mPortName As String
        Private mBaudRate As Integer
        Private mParity As Parity
        Private mDataBits As Integer
        Private mStopBits As StopBits
        Private mHandshake As Handshake
        Private mPort As SerialPort
        Private mReader As System.Threading.Thread
        ''' <summary>
        ''' Set by Disconnect before the join and reset by Connect. ReadLoop checks it between
        ''' reads.
        ''' </summary>
        Private mStopReading As Boolean
        ''' <summary>
        ''' Guards Connect, the swap in ClosePort and every write in Send.
        ''' </summary>
        Private ReadOnly mLock As New Object

        Public Sub New(ByVal PortName As String, ByVal BaudRate As Integer, ByVal Parity As Parity, ByVal DataBits As Integer, ByVal StopBits As StopBits)
            Me.New(PortName, BaudRate, Parity, DataBits, StopBits, Handshake.None)
        End Sub

        Public Sub New(ByVal PortName As String, ByVal BaudRate As Integer, ByVal Parity As Parity, ByVal DataBits As Integer, ByVal StopBits As StopBits, ByVal Handshake As Handshake)
            mPortName = PortName
            mBaudRate = BaudRate
            mParity = Parity
            mDataBits = DataBits
            mStopBits = StopBits
            mHandshake = Handshake
        End Sub

        ''' <summary>
        ''' A port closed outside ClosePort also reads as disconnected.
        ''' </summary>
        Public Overrides ReadOnly Property IsConnected As Boolean
            Get
                Dim Port As SerialPort = mPort
                Return Port IsNot Nothing AndAlso Port.IsOpen
            End Get
        End Property

        Public Overrides Function Connect() As Boolean
            SyncLock mLock
                If IsConnected Then Return True
                Try
                    Dim Port As New SerialPort(mPortName, mBaudRate, mParity, mDataBits, mStopBits)
                    Port.Handshake = mHandshake
                    Port.ReadTimeout = READ_TIMEOUT_MS
                    Port.WriteTimeout = WRITE_TIMEOUT_MS
                    ' Open throws for a missing or busy port. The Catch then logs it and returns
                    ' False, leaving mPort unchanged.
                    Port.Open()
                    mPort = Port
                    ' Reset before the reader starts, because a previous Disconnect left it True
                    ' and the new loop would end at once.
                    mStopReading = False
                    mReader = New System.Threading.Thread(AddressOf ReadLoop)
                    mReader.IsBackground = True
                    mReader.Name = "Serial Rx " & mPortName
                    mReader.Start(Port)
                Catch ex As Exception
                    AppLogger.LogMsg(LogLevel.Error, "SerialConnection.Connect {0}: {1}", mPortName, ex.Message)
                    Return False
                End Try
            End SyncLock
            ' Raised outside mLock. A second Connect while connected has already returned without
            ' an event.
            OnConnectionStatusChanged(True)
            Return True
        End Function

        Private Sub ReadLoop(ByVal State As Object)
            Dim Port As SerialPort = DirectCast(State, SerialPort)
            Dim Buffer(1023) As Byte
            While Not mStopReading
                Try
                    ' Read blocks for at most READ_TIMEOUT_MS. The TimeoutException when nothing
                    ' arrives just starts the loop again.
                    Dim Count As Integer = Port.Read(Buffer, 0, Buffer.Length)
                    If Count > 0 Then OnDataRx(Buffer, Count)
                Catch ex As TimeoutException
                Catch ex As Exception
                    ' Once Disconnect has set the flag, a failing read is expected and is neither
                    ' logged nor closed here.
                    If Not mStopReading Then
                        ' The port failed (e.g. the device went away): close it and report.
                        AppLogger.LogMsg(LogLevel.Error, "SerialConnection {0}: read failed: {1}", mPortName, ex.Message)
                        ClosePort(Port)
                    End If
                    ' Any other exception ends the loop, whichever branch handled it.
                    Exit While
                End Try
            End While
        End Sub

        Public Overrides Sub Disconnect()
            Dim Port As SerialPort = mPort
            If Port Is Nothing Then Return
            ' The order matters: first the flag, then a join of up to 500 ms (5 * 100) so the
            ' reader leaves at its next timeout, then the close.
            mStopReading = True
            Dim Reader As System.Threading.Thread = mReader
            ' Skipped on the reader thread itself, for example when a handler calls Disconnect.
            If Reader IsNot Nothing AndAlso Reader IsNot System.Threading.Thread.CurrentThread Then Reader.Join(READ_TIMEOUT_MS * 5)
            ClosePort(Port)
        End Sub

        Private Sub ClosePort(ByVal Port As SerialPort)
            SyncLock mLock
                ' Only the first closer of this port goes on, so the False event fires once,
                ' whether Disconnect or ReadLoop got here first.
                If mPort IsNot Port Then Return
                mPort = Nothing
            End SyncLock
            Try
                ' Close errors are ignored so the status event still fires.
                Port.Close()
            Catch ex As Exception
            End Try
            OnConnectionStatusChanged(False)
        End Sub

        Public Overrides Function Send(ByVal Buffer() As Byte, ByVal Size As Integer) As Boolean
            Try
                ' The check and the write share mLock, so mPort is not cleared between them. A
                ' write held up to WRITE_TIMEOUT_MS holds the lock that long.
                SyncLock mLock
                    If Not IsConnected Then Return False
                    mPort.Write(Buffer, 0, Size)
                End SyncLock
                Return True
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "SerialConnection.Send {0}: {1}", mPortName, ex.Message)
                Return False
            End Try
        End Function
    End Class
End Namespace
