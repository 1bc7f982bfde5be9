' Drives an Omega 2401 thermocouple DAQ device from its own worker thread, inherited from
' ThreadManager. Other threads only place control requests on a blocking queue; ShutdownDAQ also
' signals ShutdownEvent directly before initialization. ThreadMain retries InitEntry until the
' device is found, connected and configured, then drains queued requests into ProcessEvent. While
' scans run, ProcessScans copies the newest FIFO scan into mTCTemperature and
' Globals.gTCTemperature. A lost connection clears Initialized, so the loop reinitializes.
' Connection changes, state changes and device errors are reported through the
' ConnectionStatusChanged, StatusChange and DAQErrorOccurred events.
Imports RenleTro.Threading
Imports Omega.Daq
Imports System.Threading
Imports RenleTro
Imports RenleTro.Logger
Imports RenleTro.Utility

''' <summary>
''' This class manages an Omega 2401 DAQ device in a separate background thread
''' and reads its thermocouple scans.
''' </summary>
''' <remarks></remarks>
Public Class clsOmega2401DAQ
    Inherits ThreadManager

    ''' <summary>
    ''' A queue of events to be processed by the CtrlThread
    ''' </summary>
    ''' <remarks></remarks>
    Protected mEventQueue As BlockingQueue(Of CtrlEvent)

    ''' <summary>
    ''' The queue exists from construction, so the request methods can enqueue before the worker
    ''' thread has initialized the device.
    ''' </summary>
    Public Sub New()
        mEventQueue = New BlockingQueue(Of CtrlEvent)(100)

    End Sub

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Omega 2401 DAQ Module"
        End Get
    End Property

    Public ReadOnly Property IsConnected() As Boolean
        Get
            ' Reports False until InitEntry has picked a device, as well as whenever that device
            ' is disconnected.
            If (mDAQ2401Device Is Nothing) OrElse (Not mDAQ2401Device.IsConnected) Then
                Return False
            Else
                Return True
            End If

        End Get


    End Property

    Public Property ScanRate() As Double
        Get
            Return mScanRate
        End Get
        Set(ByVal value As Double)
            Me.mScanRate = value
        End Set
    End Property

    Public Property NumChannels() As Integer
        Get
            Return mNumChannels
        End Get
        Set(ByVal Value As Integer)
            Me.mNumChannels = Value
        End Set
    End Property

    Public Property ThermalCoupleUnits() As ThermocoupleUnits
        Get
            Return mThermalCoupleUnits
        End Get
        Set(ByVal Value As ThermocoupleUnits)
            Me.mThermalCoupleUnits = Value
        End Set
    End Property

    Public Property InputRange() As Omega.Daq.InputRange
        Get
            Return mInputRange
        End Get
        Set(ByVal Value As Omega.Daq.InputRange)
            Me.mInputRange = Value
        End Set
    End Property

    Public Property ChannelMode() As Omega.Daq.ChannelMode
        Get
            Return mChannelMode
        End Get
        Set(ByVal Value As Omega.Daq.ChannelMode)
            Me.mChannelMode = Value
        End Set
    End Property

    Public Property StartTrigger() As Omega.Daq.Trigger
        Get
            Return mStartTrigger
        End Get
        Set(ByVal Value As Omega.Daq.Trigger)

            Me.mStartTrigger = Value
        End Set
    End Property

    Public Property StopTrigger() As Omega.Daq.Trigger
        Get
            Return mStopTrigger
        End Get
        Set(ByVal Value As Omega.Daq.Trigger)
            Me.mStopTrigger = Value
        End Set
    End Property

    ''' <summary>
    ''' Channels are numbered from 1: with eight readings, channel 8 returns element 7 and channel 9
    ''' returns 0. Channel 0 or below, or a call before any scan arrived (array is Nothing), throws
    ''' inside the Try and also returns 0. A returned 0 therefore cannot be told apart from a real
    ''' zero reading.
    ''' </summary>
    Function GetTCTemperature(ByVal pChannel As Integer) As Double

        Try

            If pChannel <= mTCTemperature.Length Then
                Return mTCTemperature(pChannel - 1)

            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0

        End Try

    End Function

    ''' <summary>
    ''' Returns the class's own array reference, which ProcessScans replaces with each new scan. It
    ''' returns Nothing before the first scan (through the caught exception) or if the scan is
    ''' empty.
    ''' </summary>
    Function GetTCTemperature() As Double()

        Try

            If mTCTemperature.Length > 0 Then
                Return mTCTemperature
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Only queues the request; the worker thread arms the device. Before initialization the queue
    ''' is not drained, so the request waits until InitEntry succeeds.
    ''' </summary>
    Public Sub BeginTCScans()
        Dim Ev As CtrlEvent
        Ev = New CtrlEvent(CtrlEventID.BeginTCScans)
        mEventQueue.Enqueue(Ev)
    End Sub

    Public Sub StopTCScans()
        Dim Ev As CtrlEvent
        Ev = New CtrlEvent(CtrlEventID.StopTCScans)
        mEventQueue.Enqueue(Ev)
    End Sub

    ''' <summary>
    ''' Pending requests are discarded so the shutdown is not processed behind them. Before
    ''' initialization the queue is never drained, so ShutdownEvent is set directly; the request is
    ''' still queued for the initialized case.
    ''' </summary>
    Public Sub ShutdownDAQ()
        Dim Ev As CtrlEvent
        Ev = New CtrlEvent(CtrlEventID.ShutdownDAQ)
        mEventQueue.Clear()

        If Not Initialized Then
            ShutdownEvent.Set()
        End If

        mEventQueue.Enqueue(Ev)

    End Sub

    ''' <summary>
    ''' Indicates the state of the control thread
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum CtrlState
        Initializing
        Idle
        Running
        Stopped
        Faulted
    End Enum

    ''' <summary>
    ''' Internal event type
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum CtrlEventID
        BeginTCScans
        StopTCScans
        ShutdownDAQ
    End Enum

    ''' <summary>
    ''' Queue item for the worker thread; Data is optional, and ToString adds it after the event
    ''' name for logging.
    ''' </summary>
    Public Class CtrlEvent
        Public EventId As CtrlEventID
        Public Data As Object
        Public Sub New(ByVal EventId As CtrlEventID)
            Me.New(EventId, Nothing)
        End Sub
        Public Sub New(ByVal EventId As CtrlEventID, ByVal Data As Object)
            Me.EventId = EventId
            Me.Data = Data
        End Sub
        Public Overrides Function ToString() As String
            Dim str As String = EventId.ToString
            If Data IsNot Nothing Then str &= ": " & Data.ToString
            Return str
        End Function
    End Class
    ''' <summary>
    ''' Minimum wakeup interval of the control thread in milliseconds
    ''' </summary>
    ''' <remarks></remarks>
    Protected Const MIN_WAKEUP_INTERVAL_MS As Integer = 10 * 1000
    ''' <summary>
    ''' Maximum wakeup interval of the control thread in milliseconds
    ''' </summary>
    ''' <remarks></remarks>
    Protected Const MAX_WAKEUP_INTERVAL_MS As Integer = 1000
    ''' <summary>
    ''' Default wakeup interval of the control thread in milliseconds
    ''' </summary>
    ''' <remarks></remarks>
    Protected Const DEFAULT_WAKEUP_INTERVAL_MS As Integer = 1000
    Protected Const ThreadSleep As Integer = 250
    ''' <summary>
    ''' The current wakeup interval of the control thread
    ''' </summary>
    ''' <remarks></remarks>
    Protected mWakeupInterval As Integer = DEFAULT_WAKEUP_INTERVAL_MS
    ''' <summary>
    ''' The state of the control thread
    ''' </summary>
    ''' <remarks></remarks>
    Protected mCurrentState As CtrlState = CtrlState.Stopped
    ''' <summary>
    ''' True once the DAQ device has been initialized
    ''' </summary>
    ''' <remarks></remarks>
    Protected Initialized As Boolean = False

    Protected mDAQ2401Device As Device
    Protected mChannelConfig As ChannelConfiguration
    Protected mAllDAQ2401s As IList(Of Device)
    Protected mScanRate As Double
    ''' <summary>
    ''' Counts InitEntry passes that found no device; ThreadMain resets it when an established
    ''' connection is lost.
    ''' </summary>
    Protected mTimeoutCounter As Integer = 0
    Protected mNumChannels As Integer
    Protected mThermalCoupleUnits As ThermocoupleUnits
    Protected mInputRange As Omega.Daq.InputRange
    Protected mChannelMode As Omega.Daq.ChannelMode
    Protected mStartTrigger As Trigger
    Protected mStopTrigger As Trigger
    Protected mScanGroup() As Channel
    Protected mStandardTest As DaqError
    ''' <summary>
    ''' Latest scan, replaced as a whole array rather than updated element by element.
    ''' </summary>
    Protected mTCTemperature() As Double
    Protected mResponse As DaqError
    ''' <summary>
    ''' ThreadMain reads this FIFO only while the state is Running and the reference is not Nothing.
    ''' </summary>
    Protected mFiFo As StreamingFifo
    ''' <summary>
    ''' The current DAQ connection status
    ''' </summary>
    ''' <remarks></remarks>
    Protected mConnectionStatus As System.Data.ConnectionState

    Public Delegate Sub ConnectionStatusChangedDelegate(ByVal IsConnected As Boolean)
    ''' <summary>
    ''' This event is thrown whenever the connection state of the DAQ device changes
    ''' </summary>
    ''' <remarks></remarks>
    Public Event ConnectionStatusChanged As ConnectionStatusChangedDelegate

    Public Delegate Sub StatusChangeDelegate(sender As clsOmega2401DAQ, Status As CtrlState)
    ''' <summary>
    ''' This event is thrown whenever the object's data status changes
    ''' </summary>
    ''' <remarks></remarks>
    Public Event StatusChange As StatusChangeDelegate

    Public Delegate Sub DAQErrorOccurredDelegate(DAQ_Error As DaqError)
    Public Event DAQErrorOccurred As DAQErrorOccurredDelegate



    ''' <summary>
    ''' Worker loop: each pass checks for shutdown, then either initializes or services requests and
    ''' scans, then sleeps until woken. After the loop exits, the device is disconnected and the
    ''' state is set to Stopped.
    ''' </summary>
    Protected Overrides Sub ThreadMain()

        ' Index 0 is the shutdown signal and index 1 is the queue's wait handle; WaitAny returns
        ' one of these indexes or WaitTimeout.
        Dim Events() As WaitHandle = New WaitHandle() {ShutdownEvent, mEventQueue.WaitDequeue}
        Dim Index As Integer
        Dim ShutdownFlag As Boolean = False

        Index = -1

        Do

            Try

                ' This 100 ms wait comes first in every pass. While uninitialized, it also paces
                ' the InitEntry retries.
                If ShutdownEvent.WaitOne(100, False) Then
                    ShutdownFlag = True
                    AppLogger.LogMsg(LogLevel.High, "clsOmeaga2401DQQ.ThreadMain - Shutdown Event-Shutdown Requested")

                Else


                    If Not Initialized Then
                        InitEntry()
                    Else

                        ' All queued requests are handled before scans are read, so a StopTCScans
                        ' or ShutdownDAQ takes effect in the same pass.
                        While Not mEventQueue.IsEmpty
                            ProcessEvent(mEventQueue.Dequeue)
                        End While

                        If mCurrentState = CtrlState.Running Then
                            If Not mFiFo Is Nothing AndAlso mFiFo.Count > 0 Then
                                ProcessScans()
                            End If
                        End If

                        ' Losing the device sends the loop back through InitEntry on the next
                        ' pass, with the no-device counter restarted from zero.
                        If Not mDAQ2401Device.IsConnected AndAlso Not ShutdownFlag Then

                            RaiseEvent ConnectionStatusChanged(False)

                            Initialized = False
                            mTimeoutCounter = 0

                        End If


                        ' The wait ends on shutdown, a new request or timeout. Every case is
                        ' handled the same way, because the next pass rechecks the shutdown signal
                        ' and the queue itself.
                        Index = WaitHandle.WaitAny(Events, mWakeupInterval, False)

                        Select Case Index
                            Case 0
                                ' ShutdownEvent
                            Case 1
                                ' Event Queue
                            Case WaitHandle.WaitTimeout
                                ' Wakeup timer
                        End Select

                    End If
                End If
            Catch ex As Exception
                ' The exception does not end the loop; the state is set to Faulted and the next
                ' pass carries on as before.
                SetState(CtrlState.Faulted)
                AppLogger.LogMsg(LogLevel.Critical, "clsOmega2401DAQ.ThreadMain: Exception in ThreadMain: {0}", ex.Message)
            End Try

        Loop Until ShutdownFlag

        If mDAQ2401Device IsNot Nothing Then mDAQ2401Device.Disconnect()

        Shutdown()
        SetState(CtrlState.Stopped)

    End Sub

    ''' <summary>
    ''' Finds connected devices, checks the configured settings and replaces invalid ones with
    ''' defaults, then connects to the first device and applies scan group, rate and triggers.
    ''' Initialized is set only when none of the device calls reports an error. Any early exit
    ''' leaves it False, so ThreadMain simply calls this again.
    ''' </summary>
    Private Sub InitEntry()
        Dim i As Integer
        Dim thisDAQ As Device
        Dim dblFreq As Double

        Try
            mCurrentState = CtrlState.Initializing
            SetState(mCurrentState)    ' Throws a status change event, indicating Initialization
            mAllDAQ2401s = Device.FindConnectedDevices

            If mAllDAQ2401s.Count > 0 Then
                ' Configure the base channel configuration
                If mNumChannels < 1 Or mNumChannels > 8 Then mNumChannels = 8

                mChannelConfig = New ChannelConfiguration()

                ' An input range outside 0 to 17 falls back to the NIST type T thermocouple range.
                If mInputRange >= 0 And mInputRange <= 17 Then
                    mChannelConfig.InputRange = mInputRange
                Else
                    mChannelConfig.InputRange = Omega.Daq.InputRange.Thermocouple_NIST_Type_T
                End If

                If mChannelMode >= Omega.Daq.ChannelMode.Differential And mChannelMode <= Omega.Daq.ChannelMode.HighImpedance Then
                    mChannelConfig.ChannelMode = mChannelMode
                Else
                    mChannelConfig.ChannelMode = Omega.Daq.ChannelMode.HighImpedance
                End If


                ' Caps the per-channel rate at 1000 divided by the channel count. With 8 channels
                ' the cap is 125: a rate of 200 becomes 125, 50 is kept, and 0 or a negative rate
                ' becomes 20. With 3 channels the cap rounds to 333.
                dblFreq = Math.Round(1000 / mNumChannels, 0)
                If mScanRate > 0 And mScanRate <= dblFreq Then
                ElseIf mScanRate > dblFreq Then
                    mScanRate = dblFreq
                Else
                    mScanRate = 20
                End If
                ' Set up the channels in the scan group (1 to NumberOfChannels)
                ReDim mScanGroup(mNumChannels - 1)
                ' Channels are numbered 1 to N, and all of them share the single configuration
                ' object built above.
                For i = 0 To mNumChannels - 1
                    mScanGroup(i) = New Channel(i + 1, mChannelConfig)
                Next i

                ' Units outside 0 to 1 become Fahrenheit. The choice is applied to every device
                ' found, though only the first one is used.
                If mThermalCoupleUnits < 0 Or mThermalCoupleUnits > 1 Then
                    mThermalCoupleUnits = ThermocoupleUnits.Fahrenheit
                End If

                If mStartTrigger Is Nothing Then
                    mStartTrigger = Trigger.CreateSoftwareManual()
                End If
                If mStopTrigger Is Nothing Then
                    mStopTrigger = Trigger.CreateSoftwareManual()
                End If
                For Each thisDAQ In Me.mAllDAQ2401s
                    thisDAQ.ThermocoupleUnits = mThermalCoupleUnits
                Next

                ' Only the first device found is connected and configured.
                mDAQ2401Device = mAllDAQ2401s(0)

                If Not mDAQ2401Device.IsConnected Then
                    RaiseEvent ConnectionStatusChanged(False)
                End If

                ' The 200 ms pause gives the device time to settle before the response and
                ' connection state are checked.
                mResponse = mDAQ2401Device.Connect()
                System.Threading.Thread.Sleep(200)

                If mResponse.IsError Then
                    RaiseEvent DAQErrorOccurred(mResponse)
                    Exit Sub
                End If

                ' If Connect reports no error but the device still shows as disconnected,
                ' configuration is skipped yet Initialized is set. ThreadMain's connection check
                ' then clears it again on the next pass.
                If mDAQ2401Device.IsConnected Then
                    RaiseEvent ConnectionStatusChanged(True)


                    ' Set the scan group on the device
                    mResponse = mDAQ2401Device.SetScanGroup(Me.mScanGroup)

                    If mResponse.IsError Then
                        RaiseEvent DAQErrorOccurred(mResponse)

                        Exit Sub
                    End If

                    ' Set the device's scan rate (samples per second)
                    mResponse = mDAQ2401Device.SetScanRate(mScanRate)

                    If mResponse.IsError Then
                        RaiseEvent DAQErrorOccurred(mResponse)

                        Exit Sub
                    End If

                    ' Set the device's start trigger and stop trigger
                    mResponse = mDAQ2401Device.SetStartTrigger(mStartTrigger)

                    If mResponse.IsError Then
                        RaiseEvent DAQErrorOccurred(mResponse)

                        Exit Sub
                    End If

                    mResponse = mDAQ2401Device.SetStopTrigger(mStopTrigger)

                    If mResponse.IsError Then
                        RaiseEvent DAQErrorOccurred(mResponse)

                        Exit Sub
                    End If


                    '-----------------------------
                End If
                Initialized = True
                mCurrentState = CtrlState.Idle
                SetState(mCurrentState)    ' Throws a status change event, indicating end of Initialization
            Else
                ' No device was found. After ten consecutive empty passes (counter above 9), the
                ' inherited Shutdown is called.
                RaiseEvent ConnectionStatusChanged(False)
                mTimeoutCounter += 1
                If mTimeoutCounter > 9 Then
                    Shutdown()
                End If

            End If
        Catch ex As Exception
            ' Exceptions are only logged; Initialized stays as it was, so an interrupted
            ' initialization is retried on the next pass.
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.Critical, "clsOmega2401DAQ.InitEntry: Exception:" & ex.ToString)
        End Try



    End Sub
    ''' <summary>
    ''' Runs on the worker thread. A device error raises DAQErrorOccurred and leaves the state
    ''' unchanged, so a failed Arm never reaches Running and scans are not read.
    ''' </summary>
    Private Sub ProcessEvent(ByVal Ev As CtrlEvent)
        Try
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.High, "clsOmega2401DAQ.ProcessEvent: Ev.eventid=" & Ev.EventId.ToString)
            Select Case Ev.EventId

                Case CtrlEventID.BeginTCScans

                    'Start the scan (arm the device)
                    mResponse = Me.mDAQ2401Device.Arm(mFiFo)


                    ' Pause after arming before the response is checked, as with Connect.
                    System.Threading.Thread.Sleep(200)

                    If mResponse.IsError Then
                        RaiseEvent DAQErrorOccurred(mResponse)

                        Exit Sub
                    End If

                    mCurrentState = CtrlState.Running
                    SetState(mCurrentState)

                Case CtrlEventID.StopTCScans

                    ' Disarm is used to stop the  scan or measurement cycle when it has
                    ' been started using Arm.
                    mResponse = Me.mDAQ2401Device.Disarm()

                    If mResponse.IsError Then
                        RaiseEvent DAQErrorOccurred(mResponse)

                        Exit Sub
                    End If

                    mCurrentState = CtrlState.Stopped
                    SetState(mCurrentState)

                ' ShutdownEvent is set only after a successful disconnect; the next pass's 100 ms
                ' wait sees it and ends the loop.
                Case CtrlEventID.ShutdownDAQ

                    mResponse = mDAQ2401Device.Disconnect()
                    If mResponse.IsError Then
                        RaiseEvent DAQErrorOccurred(mResponse)
                        Exit Sub
                    End If
                    RaiseEvent ConnectionStatusChanged(False)
                    ShutdownEvent.Set()

            End Select
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.Critical, "clsOmega2401DAQ.ProcessEvent: Exception:" & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Dequeues every waiting scan but keeps only the last one. If three scans are queued, only the
    ''' third remains in mTCTemperature and the global. Exceptions are swallowed.
    ''' </summary>
    Private Sub ProcessScans()
        Try

            If mFiFo.Count > 0 Then

                While mFiFo.Count > 0
                    mTCTemperature = mFiFo.Dequeue
                    Globals.gTCTemperature = mTCTemperature
                End While

            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Set the state of the control thread,
    ''' firing a StatusChangeEvent if there is a change)
    ''' </summary>
    ''' <param name="NewState"></param>
    ''' <remarks></remarks>
    Protected Sub SetState(ByVal NewState As CtrlState)

        ' When the state differs, StatusChange is raised twice, once before and once after the
        ' assignment; otherwise it is raised once. InitEntry and ProcessEvent assign mCurrentState
        ' before calling this, so their calls raise only the second event.
        If mCurrentState <> NewState Then RaiseEvent StatusChange(Me, NewState)
        mCurrentState = NewState
        RaiseEvent StatusChange(Me, mCurrentState)
    End Sub

End Class
