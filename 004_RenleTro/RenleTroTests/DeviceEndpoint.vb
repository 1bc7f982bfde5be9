Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' A TCP endpoint on 127.0.0.1 that answers like a device: it cuts what it receives into commands
''' at Terminator and writes back the chunks Answer gives for each (one write per chunk, so a reply
''' can arrive split).
''' </summary>
Friend Class DeviceEndpoint
    Implements IDisposable

    Private ReadOnly mListener As New TcpListener(IPAddress.Loopback, 0)
    Private ReadOnly mTerminator As String
    Private ReadOnly mAnswer As Func(Of String, String())
    Private mClient As TcpClient

    Public Sub New(ByVal Terminator As String, ByVal Answer As Func(Of String, String()))
        mTerminator = Terminator
        mAnswer = Answer
        mListener.Start()
        Dim Worker As New System.Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        Worker.Start()
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return DirectCast(mListener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    ''' <summary>
    ''' Closes the accepted connection, as a device that goes away.
    ''' </summary>
    Public Sub DropClient()
        If mClient IsNot Nothing Then mClient.Close()
    End Sub

    Private Sub Serve()
        Try
            mClient = mListener.AcceptTcpClient()
            Dim Stream As NetworkStream = mClient.GetStream()
            Dim Pending As New StringBuilder
            Dim Buffer(255) As Byte
            Do
                Dim Count As Integer = Stream.Read(Buffer, 0, Buffer.Length)
                If Count <= 0 Then Exit Do
                Pending.Append(Encoding.ASCII.GetString(Buffer, 0, Count))
                Dim At As Integer = Pending.ToString().IndexOf(mTerminator)
                While At >= 0
                    Dim Command As String = Pending.ToString(0, At)
                    Pending.Remove(0, At + mTerminator.Length)
                    For Each Chunk As String In mAnswer(Command)
                        Dim Bytes() As Byte = Encoding.ASCII.GetBytes(Chunk)
                        Stream.Write(Bytes, 0, Bytes.Length)
                        System.Threading.Thread.Sleep(20)
                    Next
                    At = Pending.ToString().IndexOf(mTerminator)
                End While
            Loop
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mListener.Stop()
        DropClient()
    End Sub
End Class
