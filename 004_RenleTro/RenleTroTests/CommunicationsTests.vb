Imports System.Collections
Imports System.Text
Imports System.Threading
Imports RenleTro.Communications
Imports Xunit

Public Class CommunicationsTests

    ''' <summary>
    ''' Feeds bytes straight into the ByteStreamIO receive path.
    ''' </summary>
    Private Class FedStream
        Inherits ByteStreamIO
        ''' <summary>
        ''' Always reports connected, so Dispose would call Disconnect, which does nothing here.
        ''' </summary>
        Public Overrides ReadOnly Property IsConnected As Boolean = True
        Public Overrides Function Connect() As Boolean
            Return True
        End Function
        Public Overrides Sub Disconnect()
        End Sub
        Public Overrides Function Send(ByVal Buffer() As Byte, ByVal Size As Integer) As Boolean
            Return False
        End Function
        ''' <summary>
        ''' Appends four extra bytes but passes a count that leaves them out, so the lines come out
        ''' clean only if OnDataRx reads no further than Count.
        ''' </summary>
        Public Sub Feed(ByVal Text As String)
            Dim Bytes() As Byte = Encoding.ASCII.GetBytes(Text & "JUNK")
            OnDataRx(Bytes, Bytes.Length - 4)
        End Sub
    End Class

    <Fact>
    Public Sub LinesSplitAtMultiCharDelimiterAcrossReads()
        ' A three-character delimiter, so a lone CR LF inside a reply is not a delimiter and stays
        ' in the line.
        Dim Stream As New FedStream With {.LineDelimiter = vbCrLf & ">"}
        Dim Lines As New List(Of String)
        AddHandler Stream.LineRx, Sub(Sender, Line) Lines.Add(Line)

        ' This read ends with only the first character of the delimiter, so no line is complete
        ' yet.
        Stream.Feed("ID" & vbCrLf & "FW 1" & vbCr)
        Assert.Empty(Lines)
        Stream.Feed(vbLf)
        ' The leading ">" completes the delimiter begun two reads earlier and releases the first
        ' line. The text after it gives one more line and leaves "0.0 PSIG" with CR LF pending.
        Stream.Feed(">12.5 PSIG" & vbCrLf & ">" & "0.0 PSIG" & vbCrLf)
        ' Only this last byte closes the third line.
        Stream.Feed(">")

        Assert.Equal({"ID" & vbCrLf & "FW 1", "12.5 PSIG", "0.0 PSIG"}, Lines)
    End Sub

    <Fact>
    Public Sub PortSorterOrdersByPrefixThenNumber()
        ' Prefixes are compared ordinally, ignoring case, so "/dev/..." sorts before "COM" and
        ' "ttyS" before "ttyUSB". The bare "COM" counts as number -1, which puts it ahead of COM1.
        Dim Ports() As String = {"COM10", "/dev/ttyUSB1", "COM2", "/dev/ttyS0", "COM1", "/dev/ttyUSB0", "COM"}
        Array.Sort(Ports, New PortSorter)
        Assert.Equal({"/dev/ttyS0", "/dev/ttyUSB0", "/dev/ttyUSB1", "COM", "COM1", "COM2", "COM10"}, Ports)
    End Sub

    ''' <summary>
    ''' The other end going away is reported, and sending afterwards fails instead of throwing.
    ''' </summary>
    <Fact>
    Public Sub EthernetReportsRemoteClose()
        Using Device As New DeviceEndpoint(vbCr, Function(Cmd) {Cmd & vbCr})
            Dim Link As New EthernetConnection("127.0.0.1", Device.Port)
            Dim Closed As New ManualResetEvent(False)
            Dim Lines As New Concurrent.ConcurrentQueue(Of String)
            AddHandler Link.ConnectionStatusChanged, Sub(Sender, IsUp) If Not IsUp Then Closed.Set()
            AddHandler Link.LineRx, Sub(Sender, Line) Lines.Enqueue(Line)
            Link.LineDelimiter = vbCr

            Assert.True(Link.Connect())
            Assert.True(Link.Send("ping" & vbCr))
            SpinWait.SpinUntil(Function() Lines.Count > 0, 2000)
            Assert.Equal({"ping"}, Lines)

            ' Closing the device side makes the reader's Read return 0, which runs CloseClient and
            ' raises the False status.
            Device.DropClient()
            Assert.True(Closed.WaitOne(2000))
            Assert.False(Link.IsConnected)
            Assert.False(Link.Send("x"))
        End Using
    End Sub

End Class
