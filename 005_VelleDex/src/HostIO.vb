''' <summary>
''' Maintains a connection to an I/O host through an EthernetConnection and runs all of its work on
''' one worker thread, ThreadMain. Callers queue output-change XML with SendOutPutMessage. The
''' connection's DataRx callback feeds raw bytes to a framing parser that queues each received
''' payload onto the same mMsgQueue. The worker thread connects or reconnects as needed and drains
''' the queue through ProcessMessage, which raises InputChanged for input changes and writes output
''' changes to the host. When a wait times out on a live connection, it sends a StatusPing. Frames
''' on the wire are a header "[type:channel:sequence:size]", a line feed, then size characters of
''' XML.
''' </summary>
Public Class DigitalIO
    Inherits RenleTro.Threading.ThreadManager
#Region "Events"
    Public Delegate Sub ConnectionStatusChangedDelegate(ByVal IsConnected As Boolean)
    Public Delegate Sub InputChangedDelegate(ByVal InputChg As InputChange)
    Public Event ConnectionStatusChanged As ConnectionStatusChangedDelegate
    Public Event InputChanged As InputChangedDelegate
#End Region
#Region "Mailboxes"
    ''' <summary>
    ''' Carries XML strings to the worker thread from two sources: outbound requests from
    ''' SendOutPutMessage and received payloads from ProcessRxData. ThreadMain waits on its
    ''' WaitDequeue handle.
    ''' </summary>
    Protected mMsgQueue As RenleTro.Utility.BlockingQueue(Of String)
#End Region
#Region "Private State Data"
    Private mTxSeqNum As Byte = 0
    Private mClient As RenleTro.Communications.EthernetConnection
    Private mConnected As Boolean = False
    Private mIPAddress As String
    Private mPort As Integer
    ''' <summary>
    ''' Longest idle wait in ThreadMain; if it expires while the client is connected, a StatusPing
    ''' is sent.
    ''' </summary>
    Private Const WAKEUP_INTERVAL_MS As Integer = 5000
    ''' <summary>
    ''' Receive parser state, kept between DataRx callbacks.
    ''' </summary>
    Private mRxStatus As New RxPacketState
#End Region

#Region "New, Start, Stop, Log, ThreadMain"
    Public Sub New(ByVal IPAddress As String, ByVal Port As Integer)
        mIPAddress = IPAddress
        mPort = Port
        mMsgQueue = New RenleTro.Utility.BlockingQueue(Of String)(10)
    End Sub
#End Region

#Region "Public Properties"
    Public ReadOnly Property IsConnected() As Boolean
        Get
            ' True only when a client exists and reports itself connected, so it is False before
            ' the first InitClient.
            Return Not (mClient Is Nothing OrElse Not mClient.IsConnected)
        End Get
    End Property
    Public ReadOnly Property RemoteEndPoint() As Net.IPEndPoint
        Get
            If (mClient Is Nothing) Then
                Return Nothing
            Else
                Return Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property RemoteIPAddress() As String
        Get
            Dim EndPt As Net.IPEndPoint = RemoteEndPoint()

            If (EndPt IsNot Nothing) Then
                Return EndPt.Address.ToString()
            Else
                Return Net.IPAddress.None.ToString()
            End If
        End Get
    End Property
    Public ReadOnly Property RemotePort() As Integer
        Get
            Dim EndPt As Net.IPEndPoint = RemoteEndPoint()

            If (EndPt IsNot Nothing) Then
                Return EndPt.Port
            Else
                Return 0
            End If
        End Get
    End Property
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "IO Control"
        End Get
    End Property
#End Region

    Public Sub SetOutPut(OutPin1 As Byte, State1 As Boolean)

    End Sub
    ''' <summary>
    ''' Builds the OutputChange XML by hand, with OnTime, OFFTime and Count fixed at 1, and queues
    ''' it instead of writing to the socket, so the send happens on the worker thread. For pin 3 set
    ''' True the State element holds "True". Any exception is swallowed, and the console line is
    ''' skipped when Enqueue throws.
    ''' </summary>
    Public Sub SendOutPutMessage(PinNumber As Byte, Status As Boolean)
        Dim StrData As String = ""

        Try
            StrData = "<OutputChange>"
            StrData = StrData & "<Index>" & PinNumber.ToString & "</Index>"
            StrData = StrData & "<State>" & Status.ToString & "</State>"
            StrData = StrData & "<OnTime>1</OnTime>"
            StrData = StrData & "<OFFTime>1</OFFTime>"
            StrData = StrData & "<Count>1</Count>"
            StrData = StrData & "</OutputChange>"
            mMsgQueue.Enqueue(StrData)

            Console.WriteLine("Pin: " & PinNumber.ToString & " - " & Status.ToString)
        Catch ex As Exception
        End Try

    End Sub
#Region "ThreadMain"
    ' Override of RenleTro.Threading.ThreadManager.MainThread()
    ' This is the thread for this manager.  All other threads should post messages to this thread's message queues
    ' instead of calling methods directly.
    Protected Overrides Sub ThreadMain()
        ' Index 0 is the shutdown handle and index 1 the queue, so WaitAny returns 0, 1 or
        ' WaitTimeout.
        Dim EventObjs() As Threading.WaitHandle = New Threading.WaitHandle() {ShutdownEvent, mMsgQueue.WaitDequeue}
        Dim bDone As Boolean = False
        ' InitClient sets this through ByRef to whether its connect attempt succeeded.
        ' ConnectionStatusChanged(False) is therefore raised once when a live connection drops,
        ' not again on each failed retry.
        Dim bPreviouslyConnected As Boolean = False
        ' Holds WaitAny's result (a handle index or the timeout code).
        Dim waitResult As Integer = -1

        Do
            Try
                ' Check for connection to host
                If (Not IsConnected) Then
                    If (bPreviouslyConnected) Then
                        RaiseEvent ConnectionStatusChanged(False)
                    End If
                    InitClient(bPreviouslyConnected)
                Else ' Connected -- process messages
                    ' Drains everything queued, outbound requests and received payloads alike,
                    ' before the thread waits again.
                    Do While (Not mMsgQueue.IsEmpty)
                        ProcessMessage(mMsgQueue.Dequeue)
                    Loop
                End If
            Catch ex As Exception
            End Try

            If (ShutdownEvent.WaitOne(0, False)) Then
                bDone = True
            Else
                ' With nothing queued, each pass takes about 5000 ms here plus the 100 ms in the
                ' loop condition, so pings or reconnect attempts come roughly every 5.1 s.
                waitResult = Threading.WaitHandle.WaitAny(EventObjs, WAKEUP_INTERVAL_MS, False)
                ' WaitTimeout means nothing was signalled. A failed ping forces a disconnect, so
                ' the next pass goes down the reconnect path.
                If (waitResult = Threading.WaitHandle.WaitTimeout AndAlso mClient.IsConnected AndAlso Not SendPacket("MSG", 1, New StatusPing().XmlSerialize())) Then
                    mClient.Disconnect()
                End If
            End If
        Loop While (Not ShutdownEvent.WaitOne(100, False))
    End Sub
#End Region

    Public Function SendPacket(ByVal Type As String, ByVal ChanNum As Integer, ByVal Payload As String) As Boolean
        ' For Type "MSG", channel 1, sequence 0 and a 40-character payload, this sends
        ' "[MSG:1:0:40]" then a line feed then the payload. The size counts string characters,
        ' while the receiver counts bytes, so the two agree only for ASCII payloads.
        Return Me.Send("[" & Type & ":" & ChanNum & ":" & mTxSeqNum & ":" & Payload.Length & "]" & ControlChars.Lf & Payload)
    End Function
    Private Function Send(ByVal Str As String) As Boolean
        Dim Buffer As Byte() = System.Text.Encoding.UTF8.GetBytes(Str)
        Return Send(Buffer, 0, Buffer.Length)
    End Function
    Private Function Send(ByVal Buffer As Byte(), ByVal Offset As Integer, ByVal Size As Integer) As Boolean
        Return mClient.Send(Buffer, Size)
    End Function


    ''' <summary>
    ''' Parser state is kept in mRxStatus between calls, so a frame may span several DataRx
    ''' buffers.
    ''' </summary>
    Private Sub ProcessRxData(ByVal RxData() As Byte, ByVal Count As Integer)
        Dim Idx As Integer
        Dim Status As RxPacketState = mRxStatus
        Dim C As Char

        Try
            ' RX data parsing state machine
            ' States:
            ' -- 0: Wait for start delim
            ' -- 1: Wait for type
            ' -- 2: Wait for chan #
            ' -- 3: Wait for message #
            ' -- 4: Wait for size
            ' -- 5: Wait for CR/LF
            ' -- 6: Get data
            For Idx = 0 To Count - 1
                ' Each byte becomes one character, so a multi-byte UTF-8 sequence arrives as
                ' several characters and counts as several toward Size.
                C = Chr(RxData(Idx))

                Select Case (Status.State)
                    Case 0 ' Wait for start delim
                        ' Bytes before '[' are dropped. On '[' the buffer is cleared so the type
                        ' starts empty. A character that breaks a header resets to state 0 without
                        ' being re-examined, even if it is '['.
                        If (C = "[") Then
                            Status.DataBuf.Length = 0
                            Status.State = 1
                        Else
                            Status.Reset()
                        End If
                    Case 1 ' Wait for Type
                        If (Char.IsLetter(C)) Then
                            Status.DataBuf.Append(C)
                        ElseIf (C = ":") Then
                            Status.Type = Status.DataBuf.ToString
                            Status.DataBuf.Length = 0
                            Status.State = 2
                        Else
                            Status.Reset()
                        End If
                    Case 2 ' Wait for chan #
                        If (Char.IsDigit(C)) Then
                            Status.DataBuf.Append(C)
                        ElseIf (C = ":") Then
                            ' An empty or too-large number, such as "[MSG:300:", makes CByte
                            ' throw. The Catch below then resets the parser, and the rest of this
                            ' buffer is skipped, not just the bad frame.
                            Status.ChanNum = CByte(Status.DataBuf.ToString)
                            Status.DataBuf.Length = 0
                            Status.State = 3
                        Else
                            Status.Reset()
                        End If
                    Case 3 ' Wait for message #
                        If (Char.IsDigit(C)) Then
                            Status.DataBuf.Append(C)
                        ElseIf (C = ":") Then
                            Status.MsgNum = CByte(Status.DataBuf.ToString)
                            Status.DataBuf.Length = 0
                            Status.State = 4
                        Else
                            Status.Reset()
                        End If
                    Case 4 ' Wait for size
                        If (Char.IsDigit(C)) Then
                            Status.DataBuf.Append(C)
                        ElseIf (C = "]") Then
                            Status.Size = CInt(Status.DataBuf.ToString)
                            Status.DataBuf.Length = 0
                            Status.State = 5
                        Else
                            Status.Reset()
                        End If
                    Case 5 ' Wait for CRLF (or LF)
                        ' At most one CR may come before the LF. A second CR, or anything else,
                        ' abandons the frame.
                        If (C = vbCr) Then
                            If (Status.DataBuf.Length = 0) Then
                                Status.DataBuf.Append(C)
                            Else
                                Status.Reset()
                            End If
                        ElseIf (C = vbLf) Then
                            If (Status.Size > 0) Then
                                Status.DataBuf.Length = 0
                                Status.State = 6
                            Else
                                ' No payload for this message -- post event and reset to look for a new msg
                                Status.DataBuf.Length = 0
                                mMsgQueue.Enqueue(Status.DataBuf.ToString)
                                Status.Reset()
                            End If
                        Else
                            Status.Reset()
                        End If
                    Case 6 ' Get data
                        ' Payload characters are collected until exactly Size are held. Any bytes
                        ' after them in the same buffer are parsed as the start of the next frame.
                        If (Status.DataBuf.Length < Status.Size) Then
                            Status.DataBuf.Append(C)
                        End If

                        ' Check for end of message
                        If (Status.DataBuf.Length = Status.Size) Then
                            ' Post event
                            mMsgQueue.Enqueue(Status.DataBuf.ToString)
                            Status.Reset()
                        End If
                    Case Else
                        Status.Reset()
                End Select
            Next
        Catch ex As Exception
            Status.Reset()
        End Try
    End Sub
    Private Sub ProcessMessage(ByVal XmlMsg As String)
        Dim Timestamp As Date = Now()

        If (XmlMsg IsNot Nothing) Then
            Try
                Dim XDoc As New Xml.XmlDocument
                Dim IChg As InputChange
                Dim OChg As OutputChange

                ' The document is parsed once only to read its root name. The matching type's
                ' Deserialize then parses the same text again.
                XDoc.LoadXml(XmlMsg)

                ' Look at the root node data to see what we have
                Select Case XDoc.DocumentElement.Name
                    Case "InputChange"
                        IChg = InputChange.Deserialize(XmlMsg)
                        ' Raised on the worker thread, so InputChanged handlers run there.
                        OnInputChanged(IChg)
                    Case "OutputChange"
                        OChg = OutputChange.Deserialize(XmlMsg)
                        ' An OutputChange taken from the queue, whether from SendOutPutMessage or
                        ' from the host, is written back out to the host by OnOutputChanged.
                        OnOutputChanged(OChg)
                    Case "Status"

                    ' Status and Ping roots are accepted and ignored.
                    Case "Ping"
                    Case Else
                        RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.Warning, "IOControl: Invalid Data Packet: '{0}'", XDoc.DocumentElement.Name)
                End Select

            Catch ex As Exception
                ' Exceptions are logged, not rethrown, so one malformed message does not stop
                ' ThreadMain from draining the rest of the queue.
                RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.Error, "IOControl: Exception in ProcessMessage: {0}", ex)
            End Try
        Else
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.Warning, "IOControl: Invalid Data Packet -- Empty!")
        End If
    End Sub
    Private Sub InitClient(ByRef Success As Boolean)
        Success = False
        If (mClient Is Nothing) Then
            ' The client and its handlers are created only once; later reconnect attempts reuse
            ' the same object.
            mClient = New RenleTro.Communications.EthernetConnection(mIPAddress, mPort)
            AddHandler mClient.ConnectionStatusChanged, AddressOf mClient_ConnectionStatusChanged
            AddHandler mClient.DataRx, AddressOf mClient_DataRx
        End If
        ' Clears any partial frame left from the previous connection so it is not joined to new
        ' data.
        mRxStatus.Reset()
        If (mClient.Connect(mIPAddress, mPort)) Then
            Success = True

            RaiseEvent ConnectionStatusChanged(True)
        End If
    End Sub
    Private Sub TermClient()
        If (mClient IsNot Nothing) Then
            ' Handlers are detached before Disconnect, so the client's own status change and any
            ' late data are not forwarded. The False event is raised explicitly instead.
            RemoveHandler mClient.ConnectionStatusChanged, AddressOf mClient_ConnectionStatusChanged
            RemoveHandler mClient.DataRx, AddressOf mClient_DataRx

            mClient.Disconnect()
            RaiseEvent ConnectionStatusChanged(False)
        End If
    End Sub


    Protected Sub OnInputChanged(ByVal IChg As InputChange)
        If (IChg Is Nothing) Then Return

        RaiseEvent InputChanged(IChg)
    End Sub
    Protected Sub OnOutputChanged(ByVal OChg As OutputChange)
        If (OChg Is Nothing) Then Return

        ' Sends the bracketed field list from ToString as UTF-8 without a SendPacket header.
        Send(OChg.ToString)

    End Sub


#Region "Client Event Handlers"
    Private Sub mClient_ConnectionStatusChanged(ByVal Sender As RenleTro.Communications.ByteStreamIO, ByVal IsConnected As Boolean)
        RaiseEvent ConnectionStatusChanged(IsConnected)
    End Sub
    Private Sub mClient_DataRx(ByVal Sender As RenleTro.Communications.ByteStreamIO, ByVal Data() As Byte, ByVal Count As Integer)
        ' Parsing happens on the client's callback; only finished payloads are passed to the
        ' worker thread through mMsgQueue.
        ProcessRxData(Data, Count)
    End Sub
#End Region

End Class
''' <summary>
''' Holds the framing parser's state: the current state number, the characters gathered for the
''' field being read, and the header values decoded so far.
''' </summary>
Class RxPacketState
    Public State As Integer = 0
    Public DataBuf As New System.Text.StringBuilder
    Public Type As String
    Public ChanNum, MsgNum As Byte
    Public Size As Integer

    ''' <summary>
    ''' Size is not cleared because state 4 always overwrites it before states 5 and 6 read it.
    ''' </summary>
    Public Sub Reset()
        State = 0
        DataBuf.Length = 0
        Type = Nothing
        ChanNum = 0
        MsgNum = 0
    End Sub
End Class
