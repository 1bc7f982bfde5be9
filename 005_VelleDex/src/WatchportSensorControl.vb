' Runs a background worker that connects to a temperature and humidity sensor by COM port, by FTDI
' USB serial number or by a port search, polls both readings, and raises events when the
' connection, the control state or either reading changes. Callers send requests to the worker
' through mEventQueue, which is drained only while connected. While disconnected, each pass makes
' one attempt through InitEntry, and repeated failures end in Faulted or Aborted. While polling is
' on, the manual-reset mPollSensorEvent makes ThreadMain's main wait return at once, and a second
' wait of mSensorPollTime_ms sets the gap between reads. Each reading lives in its own object,
' which doubles as the lock shared with the matching property.
Imports System.IO.Ports
Imports System.Threading
Imports RenleTro.Threading
Imports RenleTro.Utility
Imports RenleTro.Logger
Imports RenleTro.Digi.Watchport
Imports RenleTro.FTDI
Public Class WatchportSensorControl : Inherits ThreadManager

#Region "Class definitions"
    ''' <summary>
    ''' Carries a request from caller threads to the worker through mEventQueue. ProcessEvent
    ''' switches only on EventId; Data appears only in ToString, e.g. "PollSensorStop" or
    ''' "PollSensorStop: 3" when Data is 3.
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

    ''' <summary>
    ''' Values reported through StatusChange and readable through CurrentState; mCurrentState starts
    ''' at Stopped.
    ''' </summary>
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
    Public Delegate Sub StatusChangeDelegate(ByVal sender As WatchportSensorControl, ByVal Status As CtrlState)
    Public Delegate Sub TemperatureChangeDelegate(ByVal sender As WatchportSensorControl, ByVal TempF As Double)
    Public Delegate Sub HumidityChangeDelegate(ByVal sender As WatchportSensorControl, ByVal Humidity As Integer)
    Public Delegate Sub DeviceInformationChangeDelegate(ByVal sender As WatchportSensorControl, ByVal DeviceName As String)

    Public Event ConnectionStatusChanged As ConnectionStatusChangedDelegate
    Public Event StatusChange As StatusChangeDelegate
    Public Event TemperatureChange As TemperatureChangeDelegate
    Public Event HumidityChange As HumidityChangeDelegate
    Public Event DeviceInformationChange As DeviceInformationChangeDelegate
#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Setting the port clears the serial number, and setting the serial number clears the port, so
    ''' InitEntry uses one source; the serial number is checked first.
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
    ''' Read without locking from any thread; StopPollingSensor uses it to choose between signalling
    ''' directly and queuing.
    ''' </summary>
    Public ReadOnly Property CurrentState As CtrlState
        Get
            Return mCurrentState
        End Get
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

    ''' <summary>
    ''' True after a successful connection or a processed stop request, false once a start request
    ''' is processed.
    ''' </summary>
    Public ReadOnly Property IsIdle() As Boolean
        Get
            Return mIsIdle
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "TempHum Sensor Mgr"
        End Get
    End Property

    ''' <summary>
    ''' Reads under the lock the poller holds while it updates the temperature; Double.MinValue
    ''' means there is no reading object.
    ''' </summary>
    Public ReadOnly Property CurrentTemperature() As Double
        Get
            Dim temp As Double
            If mCurrentTemp IsNot Nothing Then
                SyncLock mCurrentTemp
                    temp = mCurrentTemp.TemperatureF
                End SyncLock
            Else
                Return Double.MinValue
            End If
            Return temp
        End Get

    End Property

    ''' <summary>
    ''' Reads under the humidity object's own lock; -1 means there is no reading object.
    ''' </summary>
    Public ReadOnly Property CurrentHumidity() As Integer
        Get
            Dim _hum As Integer
            If mCurrentHumidity IsNot Nothing Then
                SyncLock mCurrentHumidity
                    _hum = mCurrentHumidity.Humidity
                End SyncLock
            Else
                Return -1
            End If
            Return _hum
        End Get

    End Property
#End Region

#Region "Public Methods"


    ''' <summary>
    ''' The interval becomes the gap between reads in ThreadMain; e.g. 1000 gives roughly one read
    ''' per second plus the time the reads take. The request itself is handled only on a connected
    ''' pass.
    ''' </summary>
    Public Sub StartPollingSensor(ByVal Interval_ms As Integer)
        mSensorPollTime_ms = Interval_ms
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.PollSensorStart))
    End Sub

    ''' <summary>
    ''' Returns True at once, without stopping anything, when not connected. Otherwise it requests a
    ''' stop and blocks up to Timeout_ms for mPollSensorStopped, and returns False with a logged
    ''' warning if that signal does not come.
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

    ''' <summary>
    ''' In Faulted or Initializing the worker may be in the reconnect path, which never drains the
    ''' queue, so shutdown is signalled directly and mPollSensorStopped is set here for a
    ''' StopPollingSensorWithWait caller.
    ''' </summary>
    Public Sub StopPollingSensor()
        If (mCurrentState = CtrlState.Faulted) Or (mCurrentState = CtrlState.Initializing) Then
            ShutdownEvent.Set()
            mPollSensorStopped.Set()
        Else
            ' In any other state the stop goes through the queue and takes effect once the worker
            ' drains it on a connected pass.
            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.PollSensorStop))
        End If
    End Sub

#End Region

#Region "Member variables"
    'Member variables
    Protected Const MIN_WAKEUP_INTERVAL_MS As Integer = 10000
    Protected Const MAX_WAKEUP_INTERVAL_MS As Integer = 60000
    Protected Const DEFAULT_WAKEUP_INTERVAL_MS = 60000
    ''' <summary>
    ''' Timeout of the main wait in ThreadMain; after this long with nothing signalled, the worker
    ''' rechecks the device name.
    ''' </summary>
    Protected mWakeupInterval As Integer = DEFAULT_WAKEUP_INTERVAL_MS
    Protected mSensorComm As WatchportHComm
    Protected mComPort As String = ""
    Protected mSerialNumber As String = ""

    Protected mDeviceName As String
    ''' <summary>
    ''' Latest temperature; the object is also the lock shared with CurrentTemperature.
    ''' </summary>
    Private mCurrentTemp As New WatchportHComm.Temperature
    ''' <summary>
    ''' Latest humidity, locked separately from the temperature so the two reads do not block each
    ''' other.
    ''' </summary>
    Private mCurrentHumidity As New WatchportHComm.RelativeHumidity
    Protected mSensorPollTime_ms As Integer = 1000
    Protected mTimeOutCounter As Integer = 0
    Protected mEventQueue As BlockingQueue(Of CtrlEvent)
    Protected mCurrentState As CtrlState = CtrlState.Stopped
    Protected mIsIdle As Boolean = False
    ''' <summary>
    ''' Manual-reset, so it stays signalled and keeps the main wait returning index 2 until
    ''' PollSensorStop resets it.
    ''' </summary>
    Protected mPollSensorEvent As ManualResetEvent
    ''' <summary>
    ''' Auto-reset: each Set releases a single waiter in StopPollingSensorWithWait.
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

    ''' <summary>
    ''' Same loop as the pressure monitor. After each poll the worker waits the poll interval,
    ''' ended early by shutdown or a queued request.
    ''' </summary>
    Protected Overrides Sub ThreadMain()
        Dim shutDown As Boolean = False
        Dim Terminated As Boolean
        Dim eventIndex As Integer = -1
        Dim failcount As Integer
        ' WaitAny returns the lowest signalled index, so shutdown (0) beats a queued request (1),
        ' which beats polling (2).
        Dim waitEventList As WaitHandle() = New WaitHandle() {ShutdownEvent, mEventQueue.WaitDequeue, mPollSensorEvent}
        Terminated = False
        failcount = 0

        Do

            Try
                ' The check lasts only 1 ms; the spacing between reads comes from the wait after
                ' each poll instead.
                If ShutdownEvent.WaitOne(1) Then
                    shutDown = True
                    mPollSensorEvent.Reset()
                    ' Continue Do still evaluates the Loop While condition, so setting shutDown
                    ' ends the loop.
                    Continue Do
                ElseIf Not IsConnected Then
                    InitEntry()
                    ' failcount counts consecutive failed reconnect attempts and is reset on a
                    ' successful connection. From the 11th consecutive failure on, the state is
                    ' left Faulted after InitEntry returns.
                    If IsConnected Then
                        failcount = 0
                    Else
                        failcount += 1
                    End If
                    If failcount > 10 Then
                        SetState(CtrlState.Faulted)
                    End If
                Else
                    ' All pending requests are handled in queue order before the next wait.
                    Do While Not mEventQueue.IsEmpty
                        ProcessEvent(mEventQueue.Dequeue)
                    Loop
                End If

                eventIndex = WaitHandle.WaitAny(waitEventList, mWakeupInterval, False)

                Select Case eventIndex
                    ' Shutdown or a queued request: the next pass handles it.
                    Case 0, 1
                    Case 2
                        'wait the poll interval between sensor reads
                        PollTempHumSensor()
                        ' This wait leaves out mPollSensorEvent, which would otherwise end it at
                        ' once, but keeps shutdown and the queue so a stop is not held up by a
                        ' long poll interval.
                        WaitHandle.WaitAny(New WaitHandle() {ShutdownEvent, mEventQueue.WaitDequeue}, mSensorPollTime_ms, False)
                    ' A failed device-name query counts as a lost connection, so the next pass
                    ' goes back through InitEntry.
                    Case WaitHandle.WaitTimeout
                        'check cxn again in case the device isn't plugged in
                        If mSensorComm IsNot Nothing AndAlso Not mSensorComm.GetDeviceName(mDeviceName) Then
                            SetState(CtrlState.Faulted)
                            Disconnect()
                        End If
                    Case Else
                End Select
            Catch ex As Exception
                ' Logs the full exception text, stack trace included; the state becomes Faulted
                ' and the loop keeps running.
                SetState(CtrlState.Faulted)
                AppLogger.LogMsg(LogLevel.ERROR, "WatchportSensorControl: Exception in ThreadMain: {0}", ex.ToString)
            End Try

        Loop While Not shutDown

        ' Reached only after shutdown; Disconnect raises ConnectionStatusChanged(False) even when
        ' already disconnected.
        Disconnect()
        SetState(CtrlState.Stopped)
    End Sub

    ''' <summary>
    ''' StatusChange fires only on a real transition, on the calling thread, and before
    ''' mCurrentState is updated, so CurrentState still returns the old value inside a handler.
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
    ''' PollSensorStart is processed. On failure it waits up to 1000 ms, ended early by shutdown,
    ''' and counts the miss.
    ''' </summary>
    Private Sub InitEntry()
        Dim terminated As Boolean
        Dim ConnectResult As String
        Dim BaudRate As UInteger
        ConnectResult = Nothing
        BaudRate = 9600

        SetState(CtrlState.Initializing)

        If Not String.IsNullOrEmpty(mSerialNumber) Then
            ConnectResult = ConnectToSerialNumber(mSerialNumber)
        ElseIf Not String.IsNullOrEmpty(mComPort) Then
            ConnectResult = Connect(mComPort)
        Else
            ConnectResult = "No ComPort or SerialNumber Set"
            ' With neither source set, FindSensor is given mComPort and, if it reports a sensor,
            ' Connect opens mComPort as it stands after the call.
            If WatchportHComm.FindSensor(mComPort) Then
                ConnectResult = Connect(mComPort)
            End If
        End If

        ' The connect helpers return Nothing on success and a message on failure, so any non-empty
        ' result is a failed attempt.
        If Not String.IsNullOrEmpty(ConnectResult) Then
            SetState(CtrlState.Faulted)
            terminated = ShutdownEvent.WaitOne(1000)
        End If

        terminated = False

        If Not mSensorComm Is Nothing Then

            If mSensorComm.IsConnected Then
                RaiseEvent ConnectionStatusChanged(True)
                ' The connection is announced together with the name the comm object reports.
                RaiseEvent DeviceInformationChange(Me, mSensorComm.DeviceName)
                mIsIdle = True
                mTimeOutCounter = 0

            Else
                RaiseEvent ConnectionStatusChanged(False)
                mTimeOutCounter += 1
                ' Example: the first three consecutive misses only raise
                ' ConnectionStatusChanged(False). The fourth makes the counter 4, sets Aborted and
                ' asks the worker to shut down.
                If mTimeOutCounter > 3 Then     '20 seconds
                    SetState(CtrlState.Aborted)
                    ShutdownWithWait(100)
                End If
            End If
        Else
            RaiseEvent ConnectionStatusChanged(False)
            mTimeOutCounter += 1
            If mTimeOutCounter > 3 Then     '20 seconds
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
            mSensorComm = New WatchportHComm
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
            mSensorComm = New WatchportHComm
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
    ''' Always raises ConnectionStatusChanged(False) and returns 0.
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
    ''' Each reading raises its own event only when its read succeeds and the value differs from the
    ''' previous one. A failed temperature read does not prevent the humidity read.
    ''' </summary>
    Private Sub PollTempHumSensor()
        Dim temperatureChanged As Boolean
        Dim humidityChanged As Boolean
        Dim temperature As Double
        Dim humidity As Integer

        ' Previous values are taken before either lock, for comparison after the reads.
        temperature = mCurrentTemp.TemperatureF
        humidity = mCurrentHumidity.Humidity

        SyncLock mCurrentTemp
            ' And evaluates both sides, GetTemperature first. Example: previous 72.5 and a
            ' successful read of 72.5 raise nothing; a read of 73.0 raises
            ' TemperatureChange(73.0).
            temperatureChanged = mSensorComm.GetTemperature(mCurrentTemp) And temperature <> mCurrentTemp.TemperatureF
        End SyncLock

        If temperatureChanged Then
            RaiseEvent TemperatureChange(Me, mCurrentTemp.TemperatureF)
        End If


        SyncLock mCurrentHumidity
            ' Example: previous 40 and a successful read of 41 raise HumidityChange(41); a failed
            ' read raises nothing whatever the object now holds.
            humidityChanged = mSensorComm.GetHumidity(mCurrentHumidity) And humidity <> mCurrentHumidity.Humidity
        End SyncLock

        If humidityChanged Then
            RaiseEvent HumidityChange(Me, mCurrentHumidity.Humidity)
        End If
    End Sub

#End Region


End Class
