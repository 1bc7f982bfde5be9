Imports System.Net.Sockets
Imports RenleTro.Logger

Namespace Communications
    ''' <summary>
    ''' TCP client transport. A reader thread raises DataRx/LineRx; ConnectionStatusChanged is raised
    ''' on connect, on Disconnect and when the other end closes. Send may be called from several
    ''' threads at once.
    ''' </summary>
    Public Class EthernetConnection
        Inherits ByteStreamIO

        Private mIPAddress As String
        Private mPort As Integer
        ''' <summary>
        ''' Non-Nothing exactly while connected. IsConnected reads it without the lock.
        ''' </summary>
        Private mClient As TcpClient
        ''' <summary>
        ''' Set before mClient in Connect, so a visible client always has its stream. Send checks
        ''' this field, not mClient.
        ''' </summary>
        Private mStream As NetworkStream
        Private mReader As System.Threading.Thread
        ''' <summary>
        ''' mLock guards the swap of mClient and mStream in Connect and CloseClient. mSendLock keeps
        ''' concurrent writes from interleaving their bytes.
        ''' </summary>
        Private ReadOnly mLock As New Object
        Private ReadOnly mSendLock As New Object

        Public Sub New(ByVal IPAddress As String, ByVal Port As Integer)
            mIPAddress = IPAddress
            mPort = Port
        End Sub

        Public Overrides ReadOnly Property IsConnected As Boolean
            Get
                Return mClient IsNot Nothing
            End Get
        End Property

        ''' <summary>
        ''' When already connected, this returns True without reconnecting, even if the address or
        ''' port changed.
        ''' </summary>
        Public Overloads Function Connect(ByVal IPAddress As String, ByVal Port As Integer) As Boolean
            mIPAddress = IPAddress
            mPort = Port
            Return Connect()
        End Function

        Public Overrides Function Connect() As Boolean
            SyncLock mLock
                ' A second Connect raises no status event.
                If IsConnected Then Return True
                Dim Client As New TcpClient()
                Try
                    ' Sends small commands at once instead of holding them back to coalesce.
                    Client.NoDelay = True
                    Client.Connect(mIPAddress, mPort)
                    mStream = Client.GetStream()
                    mClient = Client
                    mReader = New System.Threading.Thread(AddressOf ReadLoop)
                    mReader.IsBackground = True
                    mReader.Name = "Ethernet Rx " & mIPAddress & ":" & mPort
                    ' The reader gets this client object, so after a reconnect an old reader can
                    ' only close its own client.
                    mReader.Start(Client)
                Catch ex As Exception
                    ' No status event is raised on failure, and mClient stays Nothing.
                    Client.Close()
                    AppLogger.LogMsg(LogLevel.Error, "EthernetConnection.Connect {0}:{1}: {2}", mIPAddress, mPort, ex.Message)
                    Return False
                End Try
            End SyncLock
            ' Raised outside mLock, so handlers run without holding it.
            OnConnectionStatusChanged(True)
            Return True
        End Function

        Private Sub ReadLoop(ByVal State As Object)
            Dim Client As TcpClient = DirectCast(State, TcpClient)
            Dim Buffer(4095) As Byte
            Try
                Dim Stream As NetworkStream = Client.GetStream()
                Do
                    ' Blocks until data arrives. A result of 0 means the other end closed.
                    Dim Count As Integer = Stream.Read(Buffer, 0, Buffer.Length)
                    If Count <= 0 Then Exit Do
                    ' The next read reuses the buffer, so handlers must copy whatever they keep.
                    OnDataRx(Buffer, Count)
                Loop
            Catch ex As Exception
            End Try
            ' The other end closed, or Disconnect closed the socket (then this does nothing).
            CloseClient(Client)
        End Sub

        Public Overrides Sub Disconnect()
            ' Closing the socket first makes the reader's blocking Read fail, so that thread can
            ' end before the join.
            Dim Client As TcpClient = mClient
            If Client Is Nothing Then Return
            CloseClient(Client)
            Dim Reader As System.Threading.Thread = mReader
            ' Not joined when Disconnect runs on the reader thread, for example from a LineRx
            ' handler, because it would then wait on itself.
            If Reader IsNot Nothing AndAlso Reader IsNot System.Threading.Thread.CurrentThread Then Reader.Join(1000)
        End Sub

        ''' <summary>
        ''' Closes this client once and reports the change.
        ''' </summary>
        Private Sub CloseClient(ByVal Client As TcpClient)
            SyncLock mLock
                ' Only the call that still finds this client current goes on, so the False event
                ' fires once per connection.
                If mClient IsNot Client Then Return
                mClient = Nothing
                mStream = Nothing
            End SyncLock
            Client.Close()
            OnConnectionStatusChanged(False)
        End Sub

        Public Overrides Function Send(ByVal Buffer() As Byte, ByVal Size As Integer) As Boolean
            ' A local copy: if CloseClient clears the field meanwhile, the write hits a closed
            ' stream, throws and returns False.
            Dim Stream As NetworkStream = mStream
            If Stream Is Nothing Then Return False
            Try
                SyncLock mSendLock
                    Stream.Write(Buffer, 0, Size)
                End SyncLock
                Return True
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "EthernetConnection.Send {0}:{1}: {2}", mIPAddress, mPort, ex.Message)
                Return False
            End Try
        End Function
    End Class
End Namespace
