' Stand-in for the Omega OMB-DAQ-2401 .NET driver (namespace Omega.Daq), which cannot be had here.
' It reports one connected device with 8 thermocouple channels. Once armed, a timer takes one scan
' every 1/ScanRate seconds and queues it in the StreamingFifo: one Double per channel of the scan
' group, in scan-group order. The temperatures come from a text file: path in env var
' OMEGA_DAQ_CHANNELS, else omega_daq_channels.txt in the program's base directory; numbers in
' degrees Celsius, separated by whitespace or commas, one per channel 1 to 8. The file is read at
' every scan, so a run can change it. A channel without a number (or with a word such as "open")
' has no reading and gives Double.MaxValue. No file at all gives 8 channels at 22.0.

Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Threading

Namespace Omega.Daq

    Public Enum ThermocoupleUnits
        Celsius = 0
        Fahrenheit = 1
    End Enum

    ''' <summary>Input ranges; the driver numbers them 0 to 17.</summary>
    Public Enum InputRange
        B030Mv = 0
        Thermocouple_NIST_Type_T = 17
    End Enum

    Public Enum ChannelMode
        Differential = 0
        DiffInput = 1
        HighImpedance = 2
    End Enum

    ''' <summary>The result of a driver call.</summary>
    Public Class DaqError
        Private mMessage As String

        Friend Sub New(ByVal message As String)
            mMessage = message
        End Sub

        Friend Shared ReadOnly Property None() As DaqError
            Get
                Return New DaqError(Nothing)
            End Get
        End Property

        Public ReadOnly Property IsError() As Boolean
            Get
                Return mMessage IsNot Nothing
            End Get
        End Property

        Public Overrides Function ToString() As String
            If mMessage Is Nothing Then Return "No error"
            Return mMessage
        End Function
    End Class

    Public Class ChannelConfiguration
        Public Property InputRange As InputRange = InputRange.Thermocouple_NIST_Type_T
        Public Property ChannelMode As ChannelMode = ChannelMode.Differential
    End Class

    Public Class Channel
        Friend Number As Integer

        Public Sub New(ByVal number As Integer, ByVal configuration As ChannelConfiguration)
            Me.Number = number
        End Sub
    End Class

    Public Class Trigger
        ''' <summary>A trigger the software gives: the scan starts at Arm and stops at Disarm.</summary>
        Public Shared Function CreateSoftwareManual() As Trigger
            Return New Trigger()
        End Function
    End Class

    ''' <summary>The scans taken since Arm, oldest first.</summary>
    Public Class StreamingFifo
        Private mScans As New Queue(Of Double())

        Public ReadOnly Property Count() As Integer
            Get
                SyncLock mScans
                    Return mScans.Count
                End SyncLock
            End Get
        End Property

        Public Function Dequeue() As Double()
            SyncLock mScans
                Return mScans.Dequeue()
            End SyncLock
        End Function

        Friend Sub Enqueue(ByVal scan As Double())
            SyncLock mScans
                mScans.Enqueue(scan)
            End SyncLock
        End Sub
    End Class

    Public Class Device
        Private Const CHANNEL_COUNT As Integer = 8
        Private Const DEFAULT_TEMPERATURE As Double = 22.0
        Private Const MAX_SAMPLES_PER_SECOND As Double = 1000

        ' The one device on this machine; every search finds the same one.
        Private Shared ReadOnly mTheDevice As New Device()

        Private ReadOnly mLock As New Object
        Private mConnected As Boolean
        Private mScanGroup As Channel()
        Private mScanRate As Double
        Private mStartTrigger As Trigger
        Private mStopTrigger As Trigger
        Private mFifo As StreamingFifo
        Private mTimer As Timer
        Private mLastReading As Double()

        Public Property ThermocoupleUnits As ThermocoupleUnits = ThermocoupleUnits.Celsius

        Private Sub New()
        End Sub

        Public Shared Function FindConnectedDevices() As IList(Of Device)
            Return New List(Of Device) From {mTheDevice}
        End Function

        Public ReadOnly Property IsConnected() As Boolean
            Get
                Return mConnected
            End Get
        End Property

        Public Function Connect() As DaqError
            mConnected = True
            Return DaqError.None
        End Function

        Public Function Disconnect() As DaqError
            Disarm()
            mConnected = False
            Return DaqError.None
        End Function

        Public Function SetScanGroup(ByVal channels As Channel()) As DaqError
            If Not mConnected Then Return New DaqError("Device is not connected")
            If channels Is Nothing OrElse channels.Length = 0 Then Return New DaqError("Scan group is empty")
            For Each ch As Channel In channels
                If ch Is Nothing OrElse ch.Number < 1 OrElse ch.Number > CHANNEL_COUNT Then
                    Return New DaqError("Channel number must be 1 to " & CHANNEL_COUNT)
                End If
            Next
            mScanGroup = channels
            Return DaqError.None
        End Function

        Public Function SetScanRate(ByVal scansPerSecond As Double) As DaqError
            If Not mConnected Then Return New DaqError("Device is not connected")
            Dim channels As Integer = If(mScanGroup Is Nothing, 1, mScanGroup.Length)
            If scansPerSecond <= 0 OrElse scansPerSecond * channels > MAX_SAMPLES_PER_SECOND Then
                Return New DaqError("Scan rate out of range: " & scansPerSecond)
            End If
            mScanRate = scansPerSecond
            Return DaqError.None
        End Function

        Public Function SetStartTrigger(ByVal trig As Trigger) As DaqError
            If trig Is Nothing Then Return New DaqError("No start trigger")
            mStartTrigger = trig
            Return DaqError.None
        End Function

        Public Function SetStopTrigger(ByVal trig As Trigger) As DaqError
            If trig Is Nothing Then Return New DaqError("No stop trigger")
            mStopTrigger = trig
            Return DaqError.None
        End Function

        ''' <summary>
        ''' Starts scanning (the software-manual start trigger fires at Arm) and gives the FIFO
        ''' the scans go to.
        ''' </summary>
        Public Function Arm(ByRef fifo As StreamingFifo) As DaqError
            SyncLock mLock
                If Not mConnected Then Return New DaqError("Device is not connected")
                If mScanGroup Is Nothing Then Return New DaqError("No scan group set")
                If mScanRate <= 0 Then Return New DaqError("No scan rate set")
                If mStartTrigger Is Nothing OrElse mStopTrigger Is Nothing Then Return New DaqError("No trigger set")
                StopTimer()
                mFifo = New StreamingFifo()
                fifo = mFifo
                Dim periodMs As Integer = Math.Max(1, CInt(Math.Round(1000 / mScanRate)))
                mTimer = New Timer(AddressOf TakeScan, Nothing, periodMs, periodMs)
            End SyncLock
            Return DaqError.None
        End Function

        ''' <summary>Stops scanning (the software-manual stop trigger fires at Disarm).</summary>
        Public Function Disarm() As DaqError
            SyncLock mLock
                StopTimer()
            End SyncLock
            Return DaqError.None
        End Function

        Private Sub StopTimer()
            If mTimer IsNot Nothing Then
                mTimer.Dispose()
                mTimer = Nothing
            End If
        End Sub

        Private Sub TakeScan(ByVal state As Object)
            SyncLock mLock
                If mTimer Is Nothing Then Exit Sub
                Dim reading As Double() = ReadChannels()
                Dim scan(mScanGroup.Length - 1) As Double
                For i As Integer = 0 To mScanGroup.Length - 1
                    Dim value As Double = reading(mScanGroup(i).Number - 1)
                    If value <> Double.MaxValue AndAlso ThermocoupleUnits = ThermocoupleUnits.Fahrenheit Then
                        value = value * 9 / 5 + 32
                    End If
                    scan(i) = value
                Next
                mFifo.Enqueue(scan)
            End SyncLock
        End Sub

        ''' <summary>Channel 1 to 8 temperatures in Celsius from the channel file.</summary>
        Private Function ReadChannels() As Double()
            Dim path As String = Environment.GetEnvironmentVariable("OMEGA_DAQ_CHANNELS")
            If String.IsNullOrEmpty(path) Then
                path = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "omega_daq_channels.txt")
            End If

            Dim values(CHANNEL_COUNT - 1) As Double
            If Not File.Exists(path) Then
                For i As Integer = 0 To CHANNEL_COUNT - 1
                    values(i) = DEFAULT_TEMPERATURE
                Next
                Return values
            End If

            Dim text As String
            Try
                text = File.ReadAllText(path)
            Catch ex As IOException
                text = Nothing
            End Try
            ' A file caught while it is being rewritten keeps the last reading.
            If String.IsNullOrWhiteSpace(text) AndAlso mLastReading IsNot Nothing Then Return mLastReading

            Dim tokens As String() = If(text, "").Split(New Char() {" "c, ","c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            For i As Integer = 0 To CHANNEL_COUNT - 1
                values(i) = Double.MaxValue
                If i < tokens.Length Then
                    Dim v As Double
                    If Double.TryParse(tokens(i), NumberStyles.Float, CultureInfo.InvariantCulture, v) Then values(i) = v
                End If
            Next
            mLastReading = values
            Return values
        End Function
    End Class

End Namespace
