' Runs a background worker that connects to a pressure sensor by COM port or by FTDI USB serial
' number, polls it, and raises events when the connection, the control state or the pressure
' reading changes. Callers send requests to the worker through mEventQueue. The worker drains that
' queue only while connected; otherwise each pass retries the connection through InitEntry. While
' polling is on, mPollSensorEvent stays set, so each wait in ThreadMain returns at once and
' PollPressureSensor runs, with the 250 ms shutdown check spacing the reads. Set ComPort or
' SerialNumber before the worker first connects, then call StartPollingSensor.
Imports System.IO.Ports
Imports System.Threading
Imports RenleTro.Threading
Imports RenleTro.Utility
Imports RenleTro.Logger
Imports RenleTro.Digi.Watchport
Imports RenleTro.FTDI
Imports RenleTro.Omega

Public Class OmegaSensorControl : Inherits ThreadManager

#Region "Class definitions"
    ''' <summary>
    ''' Carries a request from caller threads to the worker through mEventQueue. ProcessEvent acts
    ''' only on EventId, and Data appears only in ToString, e.g. "PollSensorStart" alone or
    ''' "PollSensorStart: 5" when Data is 5.
    ''' </summary>
    Public Class CtrlEvent
        Public EventId As CtrlEventId
        Public Data As Object

        Public Sub New(ByVal EventId As CtrlEventId)
            Me.New(EventId, Nothing)
        End Sub

        Public Sub New(ByVal EventId As CtrlEventId, ByVal Data As Object)
            Me.EventId = EventId
            Me.Data = Data
        End Sub

        Public Overrides Function ToString() As String
            Dim temp As String
            temp = EventId.ToString
            If Data IsNot Nothing Then
                temp += ": " + Data.ToString
            End If
            Return temp
        End Function

    End Class

    Public Enum CtrlEventId
        PollSensorStart
        PollSensorStop
        GetSensorInfo
    End Enum

    Public Enum CtrlState
        Idle
        Initializing
        PollingSensor
        Stopped
        Faulted
        Aborted
    End Enum

#End Region

#Region "Events"
    Public Delegate Sub ConnectionStatusChangedDelegate(ByVal IsConnected As Boolean)
    Public Delegate Sub StatusChangeDelegate(ByVal sender As OmegaSensorControl, ByVal Status As CtrlState)
    Public Delegate Sub PressureChangeDelegate(ByVal sender As OmegaSensorControl, ByVal PressurePSIG As Double)
    Public Delegate Sub DeviceInformationChangeDelegate(ByVal sender As OmegaSensorControl, ByVal ReaderInfo As SensorComm.DeviceInformation)

    Public Event ConnectionStatusChanged As ConnectionStatusChangedDelegate
    Public Event StatusChange As StatusChangeDelegate
    Public Event PressureChange As PressureChangeDelegate
    Public Event DeviceInformationChange As DeviceInformationChangeDelegate
#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Setting the port clears the serial number, and setting the serial number clears the port, so
    ''' InitEntry has a single source to use; it checks the serial number first.
    ''' </summary>
    Public Property ComPort() As String
        Get
            Return mComPort
        End Get
        Set(ByVal value As String)
            mComPort = value
            mSerialNumber = Nothing
        End Set
    End Property

    Public Property SerialNumber() As String
        Get
            Return mSerialNumber
        End Get
        Set(ByVal value As String)
            mSerialNumber = value
            mComPort = Nothing
        End Set
    End Property

    ''' <summary>
    ''' False until a comm object exists and reports connected. ThreadMain uses this to choose
    ''' between reconnecting and draining the request queue.
    ''' </summary>
    Public ReadOnly Property IsConnected() As Boolean
        Get
            If mSensorComm Is Nothing OrElse Not mSensorComm.IsConnected Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public ReadOnly Property IsIdle() As Boolean
        Get
            Return mIsIdle
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Pressure Sensor Mgr"
        End Get
    End Property

    ''' <summary>
    ''' Reads under the same lock that the poller holds while it updates the reading; returns -1.0
    ''' only when there is no reading object.
    ''' </summary>
    Public ReadOnly Property CurrentPressure() As Double
        Get
            Dim pressure As Double
            If mCurrentPressure IsNot Nothing Then
                SyncLock mCurrentPressure
                    pressure = mCurrentPressure.PressurePSIG
                End SyncLock
            Else
                Return -1.0
            End If
            Return pressure
        End Get

    End Property

#End Region

#Region "Public Methods"


    ''' <summary>
    ''' The request is only queued here. The worker handles it only on a pass where the sensor is
    ''' connected, so polling can begin some time after this returns.
    ''' </summary>
    Public Sub StartPollingSensor(ByVal Interval_ms As Integer)
        mSensorPollTime_ms = Interval_ms
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.PollSensorStart))
    End Sub

    ''' <summary>
    ''' Returns True at once, without queuing anything, when not connected. Otherwise it queues a
    ''' stop and blocks up to Timeout_ms for the worker to signal mPollSensorStopped, and returns
    ''' False with a logged warning if that signal does not come.
    ''' </summary>
    Public Function StopPollingSensorWithWait(Optional ByVal Timeout_ms As Integer = 1500) As Boolean
        Dim terminated As Boolean = False
        'NOTE: Sensors disconnect the USB port for several seconds after power is removed
        'Do not reconnect the USB connector at this time
        If Not mSensorComm Is Nothing AndAlso mSensorComm.IsConnected Then
            StopPollingSensor()
            If mPollSensorStopped.WaitOne(Timeout_ms, False) Then
                terminated = True
            Else
                AppLogger.LogMsgUncond(LogLevel.WARNING, "StopPollingSensor Timeout")
            End If
        Else
            terminated = True
        End If
        Return terminated
    End Function

    Public Sub StopPollingSensor()
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.PollSensorStop))
    End Sub

#End Region

#Region "Member variables"
    'Member variables
    Protected Const MIN_WAKEUP_INTERVAL_MS As Integer = 10000
    Protected Const MAX_WAKEUP_INTERVAL_MS As Integer = 60000
    Protected Const DEFAULT_WAKEUP_INTERVAL_MS = 60000
    ''' <summary>
    ''' Timeout of the main wait in ThreadMain; when nothing is signalled for this long, the worker
    ''' rechecks the device.
    ''' </summary>
    Protected mWakeupInterval As Integer = DEFAULT_WAKEUP_INTERVAL_MS
    Protected mSensorComm As SensorComm
    Protected mComPort As String = ""
    Protected mSerialNumber As String = ""

    Protected mDeviceInfo As SensorComm.DeviceInformation
    ''' <summary>
    ''' Holds the latest reading and also serves as the lock object shared with CurrentPressure.
    ''' </summary>
    Private mCurrentPressure As New SensorComm.Pressure
    Protected mSensorPollTime_ms As Integer = 1000
    Protected mTimeOutCounter As Integer = 0
    Protected mEventQueue As BlockingQueue(Of CtrlEvent)
    Protected mCurrentState As CtrlState = CtrlState.Stopped
    Protected mIsIdle As Boolean = False
    ''' <summary>
    ''' Manual-reset, so once set it stays signalled and keeps ThreadMain polling until
    ''' PollSensorStop resets it.
    ''' </summary>
    Protected mPollSensorEvent As ManualResetEvent
    ''' <summary>
    ''' Auto-reset: each Set releases one waiter in StopPollingSensorWithWait and then clears
    ''' itself.
    ''' </summary>
    Protected mPollSensorStopped As AutoResetEvent
    Protected Const ThreadSleep = 250

#End Region

#Region "Methods"
    Public Sub New()
        mEventQueue = New BlockingQueue(Of CtrlEvent)(10)
        mPollSensorStopped = New AutoResetEvent(False)
        mPollSensorEvent = New ManualResetEvent(False)
    End Sub

    Protected Overrides Sub ThreadMain()
        Dim shutDown As Boolean = False
        Dim Terminated As Boolean
        Dim eventIndex As Integer = -1

        ' WaitAny returns the lowest signalled index, so shutdown (0) beats a queued request (1),
        ' which beats the polling signal (2).
        Dim waitEventList As WaitHandle() = New WaitHandle() {ShutdownEvent, mEventQueue.WaitDequeue, mPollSensorEvent}
        Terminated = False

        Do
            Try
                ' Continue Do still evaluates the Loop While condition, so setting shutDown ends
                ' the loop here.
                If ShutdownEvent.WaitOne(ThreadSleep) Then
                    shutDown = True
                    mPollSensorEvent.Reset()
                    Continue Do
                ElseIf Not IsConnected Then
                    InitEntry()
                Else
                    ' All pending requests are handled in queue order before the next wait.
                    Do While Not mEventQueue.IsEmpty
                        ProcessEvent(mEventQueue.Dequeue)
                    Loop
                End If

                eventIndex = WaitHandle.WaitAny(waitEventList, mWakeupInterval, False)

                Select Case eventIndex
                    Case 0, 1
                    ' Because the polling event stays set, this branch repeats on every pass until
                    ' a stop request resets it.
                    Case 2
                        '250ms wakeup time for polling sensor
                        PollPressureSensor()
                    ' A failed device-information query counts as a lost connection, so the next
                    ' pass goes back through InitEntry.
                    Case WaitHandle.WaitTimeout
                        'check cxn again in case the device isn't plugged in
                        If mSensorComm IsNot Nothing AndAlso Not mSensorComm.GetDeviceInformation(mDeviceInfo) Then
                            SetState(CtrlState.Faulted)
                            Disconnect()
                        End If
                    Case Else
                End Select
            Catch ex As Exception
                ' An exception marks the controller Faulted, but the loop keeps running and the
                ' next pass retries.
                SetState(CtrlState.Faulted)
                AppLogger.LogMsg(LogLevel.ERROR, "OmegaSensorControl: Exception in ThreadMain: {0}", ex.Message)
            End Try


        Loop While Not shutDown

        Disconnect()
        SetState(CtrlState.Stopped)
    End Sub

    ''' <summary>
    ''' StatusChange fires only on a real transition, on the calling thread (usually the worker),
    ''' and before the new state is stored.
    ''' </summary>
    Protected Sub SetState(ByVal NewState As CtrlState)
        If mCurrentState <> NewState Then
            RaiseEvent StatusChange(Me, NewState)
        End If
        mCurrentState = NewState
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. PollSensorStop signals the stop waiter and then calls the
    ''' inherited Shutdown; GetSensorInfo takes no action.
    ''' </summary>
    Private Sub ProcessEvent(ByVal Ev As CtrlEvent)
        Select Case Ev.EventId
            Case CtrlEventId.PollSensorStart
                mPollSensorEvent.Set()
                mIsIdle = False
                SetState(CtrlState.PollingSensor)
            Case CtrlEventId.PollSensorStop
                mPollSensorEvent.Reset()
                SetState(CtrlState.Idle)
                mIsIdle = True
                mPollSensorStopped.Set()
                Shutdown()
            Case CtrlEventId.GetSensorInfo
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Makes one connection attempt per call. On success the state stays Initializing until a
    ''' PollSensorStart is processed. On failure it backs off and counts the miss toward aborting.
    ''' </summary>
    Private Sub InitEntry()
        Dim terminated As Boolean
        Dim ConnectResult As String
        Dim BaudRate As UInteger
        ConnectResult = Nothing
        BaudRate = 9600

        SetState(CtrlState.Initializing)

        'Serial Number overrides ComPort in order to handle changes in USB ports
        If Not String.IsNullOrEmpty(mSerialNumber) Then
            ConnectResult = ConnectToSerialNumber(mSerialNumber)
        ElseIf Not String.IsNullOrEmpty(mComPort) Then
            ConnectResult = Connect(mComPort)
        Else
            ConnectResult = "No ComPort or SerialNumber Set"
            ' With neither source set, a sensor found by DetectUSBSensor is connected by serial
            ' number; otherwise the "No ComPort or SerialNumber Set" text stays as the failure
            ' result.
            If SensorComm.DetectUSBSensor(mSerialNumber) Then
                ConnectResult = ConnectToSerialNumber(mSerialNumber)
            End If
        End If

        ' The connect helpers return Nothing on success and a message on failure, so any non-empty
        ' result counts as a failed attempt.
        If Not String.IsNullOrEmpty(ConnectResult) Then
            SetState(CtrlState.Faulted)
            ' Back-off of up to 5000 ms that ends early if shutdown is signalled.
            terminated = ShutdownEvent.WaitOne(5000)
        End If

        terminated = False

        If Not mSensorComm Is Nothing Then

            If mSensorComm.IsConnected Then
                RaiseEvent ConnectionStatusChanged(True)
                RaiseEvent DeviceInformationChange(Me, mSensorComm.DeviceInfo)
                mIsIdle = True
                mTimeOutCounter = 0

            Else
                RaiseEvent ConnectionStatusChanged(False)
                mTimeOutCounter += 1
                ' Example: after 12 misses the counter is 12 and nothing happens. The 13th
                ' consecutive miss makes it 13, sets Aborted and asks the worker to shut down.
                If mTimeOutCounter > 12 Then    '60 seconds
                    SetState(CtrlState.Aborted)
                    ShutdownWithWait(100)
                End If
            End If
        Else
            RaiseEvent ConnectionStatusChanged(False)
            mTimeOutCounter += 1
            If mTimeOutCounter > 12 Then    '60 seconds
                SetState(CtrlState.Aborted)
                ShutdownWithWait(100)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reuses the existing comm object after disconnecting it, then opens the named port. Returns
    ''' "Failed to Connect" if it is not connected afterwards.
    ''' </summary>
    Private Function Connect(ByVal COMPort As String) As String
        If mSensorComm Is Nothing Then
            mSensorComm = New SensorComm
        Else
            mSensorComm.Disconnect()
        End If

        If Not String.IsNullOrEmpty(COMPort) Then
            mSensorComm.Connect(COMPort)
            If mSensorComm.IsConnected Then

            End If

        End If

        If Not mSensorComm.IsConnected Then
            Return "Failed to Connect"
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Follows the same pattern as Connect, but opens the device by FTDI serial number at 9600
    ''' baud, 8 data bits, no parity and 1 stop bit.
    ''' </summary>
    Private Function ConnectToSerialNumber(ByVal SerialNumber As String) As String
        If mSensorComm Is Nothing Then
            mSensorComm = New SensorComm
        Else
            mSensorComm.Disconnect()
        End If

        If Not String.IsNullOrEmpty(SerialNumber) Then
            Dim usbPort As FTDIUSBConnection

            usbPort = New FTDIUSBConnection(SerialNumber, 9600, FTDI.Data_Bits.BITS_8, FTDI.Parity.PARITY_NONE, FTDI.Stop_Bits.STOP_BITS_1)
            mSensorComm.Connect(usbPort)
        End If

        If Not mSensorComm.IsConnected Then
            Return "Failed to Connect"
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Always raises ConnectionStatusChanged(False), even when already disconnected, and returns 0.
    ''' </summary>
    Private Function Disconnect() As Integer
        If Not mSensorComm Is Nothing Then
            If mSensorComm.IsConnected Then
                mSensorComm.Disconnect()
            End If
        End If
        RaiseEvent ConnectionStatusChanged(False)
        Return 0
    End Function

    ''' <summary>
    ''' Raises PressureChange only when the read succeeds and the value differs from the previous
    ''' one. Example: with a previous value of 14.7, a successful read of 14.7 raises nothing, while
    ''' a read of 15.2 raises PressureChange(15.2).
    ''' </summary>
    Private Sub PollPressureSensor()
        Dim pressureChanged As Boolean

        Dim pressure As Double
        pressure = 0.0

        SyncLock mCurrentPressure
            If mCurrentPressure IsNot Nothing Then
                pressure = mCurrentPressure.PressurePSIG
            End If
            ' And evaluates both operands left to right, so GetPressure runs first and the
            ' comparison sees the freshly read value.
            pressureChanged = mSensorComm.GetPressure(mCurrentPressure) And pressure <> mCurrentPressure.PressurePSIG
        End SyncLock

        ' The event is raised after the lock is released, so handlers do not run while holding it.
        If pressureChanged Then
            RaiseEvent PressureChange(Me, mCurrentPressure.PressurePSIG)
        End If

    End Sub

#End Region


End Class
