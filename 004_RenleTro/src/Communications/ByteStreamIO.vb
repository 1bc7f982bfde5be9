Namespace Communications
    ''' <summary>
    ''' Base of the byte-stream transports. Received bytes go out as DataRx and are cut into lines
    ''' at LineDelimiter (which may be several characters and may arrive split across reads); each
    ''' LineRx line comes without its delimiter. Events are raised on the thread that receives.
    ''' </summary>
    Public MustInherit Class ByteStreamIO
        Implements IDisposable

        Public Event DataRx(ByVal Sender As ByteStreamIO, ByVal Data() As Byte, ByVal Count As Integer)
        Public Event LineRx(ByVal Sender As ByteStreamIO, ByVal Line As String)
        Public Event ConnectionStatusChanged(ByVal Sender As ByteStreamIO, ByVal IsConnected As Boolean)

        Private mLineDelimiter As String = vbCrLf
        Private ReadOnly mLineBuffer As New System.Text.StringBuilder

        Public MustOverride ReadOnly Property IsConnected As Boolean
        Public MustOverride Function Connect() As Boolean
        Public MustOverride Sub Disconnect()
        Public MustOverride Function Send(ByVal Buffer() As Byte, ByVal Size As Integer) As Boolean

        ''' <summary>
        ''' Sends the text as ASCII.
        ''' </summary>
        Public Function Send(ByVal Text As String) As Boolean
            Dim Buffer() As Byte = System.Text.Encoding.ASCII.GetBytes(Text)
            Return Send(Buffer, Buffer.Length)
        End Function

        Public Property LineDelimiter As String
            Get
                Return mLineDelimiter
            End Get
            Set(ByVal value As String)
                mLineDelimiter = value
            End Set
        End Property

        ''' <summary>
        ''' Raises DataRx, then one LineRx per completed line. Each byte becomes one character.
        ''' </summary>
        Protected Sub OnDataRx(ByVal Data() As Byte, ByVal Count As Integer)
            RaiseEvent DataRx(Me, Data, Count)
            Dim Lines As New List(Of String)
            SyncLock mLineBuffer
                For i As Integer = 0 To Count - 1
                    mLineBuffer.Append(ChrW(Data(i)))
                Next
                Dim Delimiter As String = mLineDelimiter
                If Not String.IsNullOrEmpty(Delimiter) Then
                    Dim Text As String = mLineBuffer.ToString()
                    Dim Start As Integer = 0
                    Dim Found As Integer = Text.IndexOf(Delimiter, Start, StringComparison.Ordinal)
                    While Found >= 0
                        Lines.Add(Text.Substring(Start, Found - Start))
                        Start = Found + Delimiter.Length
                        Found = Text.IndexOf(Delimiter, Start, StringComparison.Ordinal)
                    End While
                    mLineBuffer.Remove(0, Start)
                End If
            End SyncLock
            For Each Line As String In Lines
                RaiseEvent LineRx(Me, Line)
            Next
        End Sub

        Protected Sub OnConnectionStatusChanged(ByVal IsConnected As Boolean)
            RaiseEvent ConnectionStatusChanged(Me, IsConnected)
        End Sub

        ''' <summary>
        ''' Disconnects if still connected.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If IsConnected Then Disconnect()
        End Sub
    End Class
End Namespace
