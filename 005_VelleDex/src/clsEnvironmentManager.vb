' Runs an environmental chamber test on a worker thread. It walks the profile detail steps of a
' profile master row, switches heat, cool and mist outputs by raising events, and writes result
' detail rows to the database. Callers set rwProfileMstr and rwResultMaster, load the steps with
' GetEnvironmentDetlRows, and then start the thread. ThreadMain runs InitEntry, which arms four
' timers and starts the first cycle; after that, commands and reading changes travel through
' mEventQueue and ProcessEvent handles them on the worker thread. SetStepStatus decides when a
' step is finished, EndStep advances to the next step, the next cycle or completion, and
' ShutdownEvent ends the loop.
Imports RenleTro.Utility
Imports RenleTro.Threading
Imports RenleTro.Logger
''' <summary>
''' Runs on the thread managed by the base class, which supplies ShutdownEvent and Shutdown and
''' calls the ThreadMain override below.
''' </summary>
Public Class clsEnvironmentManager
    Inherits RenleTro.Threading.ThreadManager

    ''' <summary>
    ''' These events are how listeners learn what happens. The three OnOff events carry an output
    ''' pin and the wanted state, EnvironmentStepChange carries the profile detail row to display,
    ''' and InputChanged fires when a step completes.
    ''' </summary>
    Public Event StatusChange As StatusChangeDelegate
    Public Event InputChanged As InputChangedDelegate
    Public Event HeatOnOff As HeatOnOffDelegate
    Public Event CoolOnOff As CoolOnOffDelegate
    Public Event MistOnOff As MistOnOffDelegate
    Public Event EnvironmentStepChange As EnvironmentStepChangeDelegate

    ''' <summary>
    ''' InitEntry moves mCurrentState from Stopped to Initializing and then Running. It becomes
    ''' Faulted when ThreadMain catches an exception, Shutdown in EndEnvironmentCycle, and Stopped
    ''' when the thread loop ends.
    ''' </summary>
    Public Enum CtrlState
        Idle
        Initializing
        Running
        TestingValve
        Stopped
        Shutdown
        Faulted
    End Enum

    ''' <summary>
    ''' Ids carried through mEventQueue. ProcessEvent has cases for only some of them; ids without a
    ''' case, such as PresureChanged, are dequeued and ignored.
    ''' </summary>
    Public Enum CtrlEventId
        EnvironmentCycleStarted
        EnvironmentCycleComplete
        EnvironmentCycleFailed
        EnvironmentCondition
        HeatOn
        HeatOff
        CoolOn
        CoolOff
        MistOn
        MistOff
        CheckTemp
        TemperatureChanged
        HumidityChanged
        PresureChanged
        TurnOn
        TurnOff
        TurnOnMist
        TurnOffMist
        StepRunning
        StepComplete
        StepFailed
        StatusChange
        MaxTimeOut
        WriteEnvironmentResult
        ShutDownTest
        TestComplete
    End Enum

    ''' <summary>
    ''' Queue item that pairs an id with an optional payload. The payload is an output pin number
    ''' for the switch commands, a reason string for ShutDownTest, text for WriteEnvironmentResult
    ''' and a CtrlState for StatusChange.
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

        ''' <summary>
        ''' Gives text such as "MistOn: 3" when Data is set, or just the id name when Data is
        ''' Nothing.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim sRetStr As String

            sRetStr = EventId.ToString()
            If Data IsNot Nothing Then sRetStr &= ": " & Data.ToString()

            Return sRetStr
        End Function
    End Class

    ''' <summary>
    ''' Single channel from every producer to the worker thread. Producers are the property setters,
    ''' the timer callbacks on pool threads and the step logic; ThreadMain dequeues and passes each
    ''' item to ProcessEvent.
    ''' </summary>
    Protected mEventQueue As BlockingQueue(Of CtrlEvent)

    Protected Const MIN_WAKEUP_INTERVAL_MS As Integer = 10000
    Protected Const MAX_WAKEUP_INTERVAL_MS As Integer = 60000
    Protected Const DEFAULT_WAKEUP_INTERVAL_MS As Integer = 60000

    Protected Const ThreadSleep As Integer = 250

    ''' <summary>
    ''' Longest time ThreadMain blocks in WaitAny before it loops again, 60,000 ms unless changed.
    ''' </summary>
    Protected mWakeupInterval As Integer = DEFAULT_WAKEUP_INTERVAL_MS
    ''' <summary>
    ''' Stays False until InitEntry completes without an exception, so ThreadMain calls InitEntry
    ''' again on every pass until setup succeeds.
    ''' </summary>
    Protected Initialized As Boolean = False

    Protected mCurrentState As CtrlState = CtrlState.Stopped

    ''' <summary>
    ''' Working dataset. ProfileDetail holds the steps loaded by GetEnvironmentDetlRows and walked
    ''' by Init_Step; ResultDetail is a staging table for rows sent through taResultDtl.
    ''' </summary>
    Private dsSolvenex As New dsSolvenexEnvironmentTest
    Private taProfileMaster As New dsSolvenexEnvironmentTestTableAdapters.ProfileMasterTableAdapter
    Private mrwProfileMstr As dsSolvenexEnvironmentTest.ProfileMasterRow

    'Current Profile Valve Test Detail record
    Private taProfileDetail As New dsSolvenexEnvironmentTestTableAdapters.ProfileDetailTableAdapter
    ''' <summary>
    ''' Detail row of the step in progress. Its _Step goes into result rows, and its Description is
    ''' overwritten with shutdown or completion text before EnvironmentStepChange is raised.
    ''' </summary>
    Private mrwCurrentProfileDtl As dsSolvenexEnvironmentTest.ProfileDetailRow

    'Current Result record
    Private taResultMstr As New dsSolvenexEnvironmentTestTableAdapters.ResultMasterTableAdapter
    ''' <summary>
    ''' Result master row; every result detail row written here takes its ResultMstrKey. It must be
    ''' set before the thread starts.
    ''' </summary>
    Private mrwResultMstr As dsSolvenexEnvironmentTest.ResultMasterRow

    'Current Result Detail record for valve test
    Private taResultDtl As New dsSolvenexEnvironmentTestTableAdapters.ResultDetailTableAdapter

    ''' <summary>
    ''' Thermocouple channel names for the current result master. InitEntry fills it once, and
    ''' WriteThermalCoupleResults matches it by ValveNbr.
    ''' </summary>
    Private mtblResultValveID As New dsSolvenexEnvironmentTest.ResultValveIDDataTable
    Private mrwResultValveID As dsSolvenexEnvironmentTest.ResultValveIDRow
    Private taResultValveID As New dsSolvenexEnvironmentTestTableAdapters.ResultValveIDTableAdapter

    'Test operation Vars
    Private mHeatOutputPin As Integer
    Private mCoolOutputPin As Integer
    Private mMistOutputPin As Integer
    ''' <summary>
    ''' Read from settings in InitEntry. When it is False, each cooling command path is skipped and
    ''' CheckTemp falls back to switching heat off or writing a warning record.
    ''' </summary>
    Private mCoolIsEnabled As Boolean

    ''' <summary>
    ''' Latest readings pushed in through the public properties; result rows copy these values at
    ''' the moment they are written.
    ''' </summary>
    Private mCurrentTemp As Double
    Private mCurrentHumidity As Double
    Private mCurrentPressure As Double

    ''' <summary>
    ''' Number of the cycle in progress. It starts at 0, ProcessEnvironmentCycle increments it at
    ''' the start of each cycle, and EndStep compares it with CycleCount.
    ''' </summary>
    Private mCurrentProfCycle As Integer
    ''' <summary>
    ''' Highest _Step in the loaded profile. EndStep treats a step that is not below this value as
    ''' the last step of a cycle.
    ''' </summary>
    Private mProfileDtl_LastStep As Integer

    ''' <summary>
    ''' Max run time timer. It fires at most once per arming, because its callback disarms it before
    ''' queuing the shutdown.
    ''' </summary>
    Private tmrMaxTime As Threading.Timer
    Dim tmrMaxTime_Enabled As Boolean = False
    Dim tmrMaxTime_Interval As Integer
    Private tcbMaxTime As New Threading.TimerCallback(AddressOf tmrMaxTime_Tick)

    ''' <summary>
    ''' Times the temperature phase of a step. TurnOn, TurnOff, or a Maintain temperature that is
    ''' inside its band starts it, and its tick marks that phase complete.
    ''' </summary>
    Private tmrStep As Threading.Timer
    Public tmrStep_Enabled As Boolean = False
    Public tmrStep_Interval As Integer
    ''' <summary>
    ''' Set by tmrStep_Start to the moment the current step timer began.
    ''' </summary>
    Public tmrStep_StartTime As Date
    Private tcbStep As New Threading.TimerCallback(AddressOf tmrStep_Tick)

    ''' <summary>
    ''' Humidity counterpart of tmrStep. TurnOnMist, TurnOffMist or a Maintain humidity inside its
    ''' band starts it.
    ''' </summary>
    Private tmrStepHumid As Threading.Timer
    Public tmrStepHumid_Enabled As Boolean = False
    Public tmrStepHumid_Interval As Integer
    Public tmrStepHumid_StartTime As Date
    Private tcbStepHumid As New Threading.TimerCallback(AddressOf tmrStepHumid_Tick)

    ''' <summary>
    ''' Periodic timer that queues EnvironmentCondition, so chamber and thermocouple readings are
    ''' logged at the profile's log frequency.
    ''' </summary>
    Private tmrEnvCond As Threading.Timer
    Dim tmrEnvCond_Enabled As Boolean = False
    Dim tmrEnvCond_Interval As Integer
    Private tcbEnvCond As New Threading.TimerCallback(AddressOf tmrEnvCond_Tick)

    ''' <summary>
    ''' Record the last command sent for each output. ProcessEvent uses them to drop repeated On or
    ''' Off commands, and the shutdown paths use them to choose which outputs to switch off.
    ''' </summary>
    Dim HeatIsOn As Boolean = False
    Dim CoolIsOn As Boolean = False
    Dim MistIsOn As Boolean = False

    ''' <summary>
    ''' Set while CheckTemp or CheckHumid runs; a change event handled in the meantime is skipped
    ''' instead of being checked again.
    ''' </summary>
    Dim CheckingTemp As Boolean = False
    Dim CheckingHumid As Boolean = False

    ''' <summary>
    ''' Step being run. Init_Step replaces it, ProcessEnvironmentCycle clears it at the start of
    ''' each cycle, and SetStepStatus locks it while deciding whether the step is done.
    ''' </summary>
    Public CurStep As TestStep
    ''' <summary>
    ''' Step just finished; Init_Step looks for the row whose _Step is one higher than this one's.
    ''' </summary>
    Private PrevStep As TestStep

    Public Sub New()
        ' The queue is created before anything can enqueue, because the property setters write to
        ' it as soon as a reading changes.
        mEventQueue = New BlockingQueue(Of CtrlEvent)(100)
        Set_DBConnectionString()
    End Sub

    ''' <summary>
    ''' Seeds temperature and humidity through the fields instead of the properties, so no change
    ''' events are queued before the thread starts.
    ''' </summary>
    Public Sub New(ByVal ptblProfValveTestDtl As dsSolvenexEnvironmentTest.ProfileValveTestDtlDataTable, ByVal pCurntTemp As Double, ByVal pCurntHumid As Double)
        mEventQueue = New BlockingQueue(Of CtrlEvent)(100)
        mCurrentTemp = pCurntTemp
        mCurrentHumidity = pCurntHumid
        Set_DBConnectionString()
    End Sub

    ''' <summary>
    ''' Points every table adapter at the same connection string from settings, so all reads and
    ''' writes go to one database.
    ''' </summary>
    Private Sub Set_DBConnectionString()
        taProfileMaster.Connection.ConnectionString = My.Settings.SettingsConnectionString
        taProfileDetail.Connection.ConnectionString = My.Settings.SettingsConnectionString
        taResultMstr.Connection.ConnectionString = My.Settings.SettingsConnectionString
        taResultDtl.Connection.ConnectionString = My.Settings.SettingsConnectionString
        taResultValveID.Connection.ConnectionString = My.Settings.SettingsConnectionString
    End Sub

    Public Property CurrentTemp() As Double
        Get
            Return mCurrentTemp
        End Get
        Set(ByVal value As Double)
            ' An equal reading is ignored. Only a real change queues TemperatureChanged, which
            ' ProcessEvent turns into a CheckTemp call on the worker thread.
            If mCurrentTemp <> value Then
                mCurrentTemp = value
                mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.TemperatureChanged))
            End If
        End Set
    End Property

    Public Property CurrentHumidity() As Double
        Get
            Return mCurrentHumidity
        End Get
        Set(ByVal value As Double)
            ' Same rule as CurrentTemp: a changed value queues HumidityChanged, which leads to a
            ' CheckHumid call.
            If mCurrentHumidity <> value Then
                mCurrentHumidity = value
                mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.HumidityChanged))
            End If
        End Set
    End Property

    Public Property CurrentPressure() As Double
        Get
            Return mCurrentPressure
        End Get
        Set(ByVal value As Double)
            ' A changed pressure queues PresureChanged. ProcessEvent has no case for it, so
            ' pressure appears only in the result rows.
            If mCurrentPressure <> value Then
                mCurrentPressure = value
                mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.PresureChanged))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Profile being run. InitEntry reads its timer fields, and EndStep and ProcessEnvironmentCycle
    ''' read CycleCount and ProfileName, so it must be set before the thread starts.
    ''' </summary>
    Public Property rwProfileMstr() As dsSolvenexEnvironmentTest.ProfileMasterRow
        Get
            Return mrwProfileMstr
        End Get
        Set(ByVal value As dsSolvenexEnvironmentTest.ProfileMasterRow)
            mrwProfileMstr = value
        End Set
    End Property

    Public Property rwCurrentProfileDtl() As dsSolvenexEnvironmentTest.ProfileDetailRow
        Get
            Return mrwCurrentProfileDtl
        End Get
        Set(ByVal prwProfileDtl As dsSolvenexEnvironmentTest.ProfileDetailRow)
            mrwCurrentProfileDtl = prwProfileDtl
        End Set
    End Property

    Public Property rwResultMaster() As dsSolvenexEnvironmentTest.ResultMasterRow
        Get
            Return mrwResultMstr
        End Get
        Set(ByVal pResultMstr As dsSolvenexEnvironmentTest.ResultMasterRow)
            mrwResultMstr = pResultMstr
        End Set
    End Property

    Public Property CurrentProfCycle() As Integer
        Get
            Return mCurrentProfCycle
        End Get
        Set(value As Integer)
            mCurrentProfCycle = value
        End Set
    End Property

    ''' <summary>
    ''' GetEnvironmentDetlRows normally sets this value; setting it here changes where EndStep ends
    ''' a cycle.
    ''' </summary>
    Public Property ProfileDtl_LastStep() As Integer
        Get
            Return mProfileDtl_LastStep
        End Get
        Set(value As Integer)
            mProfileDtl_LastStep = value
        End Set
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Environment Test Manager"
        End Get
    End Property

    ''' <summary>
    ''' Queues the shutdown instead of acting directly, so outputs are switched off on the worker
    ''' thread in queue order. A pType of "Shutdown-MaxTimeOut" or "Shutdown-MaxErrors" selects the
    ''' matching message and record type; any other value, including the empty default, is recorded
    ''' as a user stop.
    ''' </summary>
    Public Sub ShutDownEnvironment(Optional ByVal pType As String = "")
        Try
            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.ShutDownTest, pType))
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERR, "clsEnvironmentManager.ShutDownEnvironment: Exception: {0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Queues TestComplete, so the worker thread switches the outputs off, records completion and
    ''' ends its loop.
    ''' </summary>
    Public Sub TestComplete()
        Try
            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.TestComplete))
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERR, "clsEnvironmentManager.ShutDownEnvironment: Exception: {0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each pass first waits up to 100 ms on ShutdownEvent; once it is set, the loop ends and the
    ''' state becomes Stopped. Until InitEntry succeeds, a pass does nothing else. After that, a
    ''' pass drains the queue and then blocks in WaitAny until ShutdownEvent is set, the queue
    ''' handle is signalled or mWakeupInterval passes.
    ''' </summary>
    Protected Overrides Sub ThreadMain()
        ' Index 0 is ShutdownEvent and index 1 is the queue handle; WaitAny returns one of these
        ' indexes or WaitTimeout.
        Dim WaitHandles() As Threading.WaitHandle = {ShutdownEvent, mEventQueue.WaitDequeue}
        Dim StopThread As Boolean = False
        Dim TimeoutCtr As Integer = 0
        Dim dwReturn As Integer = -1

        Do
            Try
                If ShutdownEvent.WaitOne(100, False) Then
                    StopThread = True
                    Continue Do
                End If

                ' Initialize Entry ----------------------------------------------------------------------------
                If Not Initialized Then
                    InitEntry()
                Else
                    ' Drains everything queued, including events that the handlers queue while
                    ' running, but stops as soon as ShutdownEvent is set, leaving any later events
                    ' unhandled.
                    Do While Not mEventQueue.IsEmpty AndAlso Not ShutdownEvent.WaitOne(0, False)
                        ProcessEvent(mEventQueue.Dequeue())
                    Loop

                    ' Every return value leads back to the top of the loop, where the shutdown
                    ' check and the drain run again.
                    dwReturn = Threading.WaitHandle.WaitAny(WaitHandles, mWakeupInterval, False)

                    Select Case dwReturn
                        Case 0
                        Case 1
                        Case Threading.WaitHandle.WaitTimeout
                            ' timeout
                    End Select
                End If

            Catch ex As Exception
                ' An exception that escapes a pass marks the manager Faulted, but the loop keeps
                ' running and the next pass continues as normal.
                SetState(CtrlState.Faulted)
                RaiseEvent StatusChange(Me, CtrlState.Faulted)
                AppLogger.LogMsg(LogLevel.ERR, "clsEnvironmentManager.ThreadMain: Exception in ThreadMain: {0}", ex.Message)
            End Try
        Loop Until StopThread
        SetState(CtrlState.Stopped)
        RaiseEvent StatusChange(Me, CtrlState.Stopped)
    End Sub

    ''' <summary>
    ''' Called only from ThreadMain, on the worker thread. A switch command that matches the current
    ''' flag exits without raising the event or writing a record. Exceptions from any case are
    ''' logged, and that event is dropped.
    ''' </summary>
    Private Sub ProcessEvent(ByVal Ev As CtrlEvent)
        Dim RecType As String
        Dim RecDesc As String = ""
        Dim ResultDesc As String
        Dim ShutdownReason As String

        Try
            'Select action
            Select Case Ev.EventId

                Case CtrlEventId.CoolOn
                    ' Ev.Data is the pin given when the command was queued. The flag is set last,
                    ' so if a handler throws, CoolIsOn stays unchanged and the catch below logs
                    ' the error.
                    If CoolIsOn = True Then Exit Sub
                    RaiseEvent CoolOnOff(Ev.Data, True)
                    RecDesc = String.Format("Cool On:  CurntStep={0}", CurStep._Step)
                    WriteResultDtlRec("Env-ChgCmd", RecDesc)
                    CoolIsOn = True

                Case CtrlEventId.CoolOff
                    If CoolIsOn = False Then Exit Sub
                    RaiseEvent CoolOnOff(Ev.Data, False)
                    RecDesc = String.Format("Cool Off:  CurntStep={0}", CurStep._Step)
                    WriteResultDtlRec("Env-ChgCmd", RecDesc)
                    CoolIsOn = False

                Case CtrlEventId.HeatOn
                    If HeatIsOn = True Then Exit Sub
                    RaiseEvent HeatOnOff(Ev.Data, True)
                    RecDesc = String.Format("Heat On:  CurntStep={0}", CurStep._Step)
                    WriteResultDtlRec("Env-ChgCmd", RecDesc)
                    HeatIsOn = True

                Case CtrlEventId.HeatOff
                    If HeatIsOn = False Then Exit Sub
                    RaiseEvent HeatOnOff(Ev.Data, False)
                    RecDesc = String.Format("Heat Off:  CurntStep={0}", CurStep._Step)
                    WriteResultDtlRec("Env-ChgCmd", RecDesc)
                    HeatIsOn = False

                Case CtrlEventId.MistOn
                    If MistIsOn = True Then Exit Sub
                    RaiseEvent MistOnOff(Ev.Data, True)
                    RecDesc = String.Format("Mist On:  CurntStep={0}", CurStep._Step)
                    WriteResultDtlRec("Env-ChgCmd", RecDesc)
                    MistIsOn = True

                Case CtrlEventId.MistOff
                    If MistIsOn = False Then Exit Sub
                    RaiseEvent MistOnOff(Ev.Data, False)
                    RecDesc = String.Format("Mist Off:  CurntStep={0}", CurStep._Step)
                    WriteResultDtlRec("Env-ChgCmd", RecDesc)
                    MistIsOn = False

                Case CtrlEventId.TemperatureChanged
                    ' CheckTemp reads the field rather than a value stored in the event, so it
                    ' uses the newest reading at the time the event is handled.
                    If CheckingTemp = True Then Exit Sub
                    CheckTemp(mCurrentTemp)

                Case CtrlEventId.HumidityChanged
                    If CheckingHumid = True Then Exit Sub
                    CheckHumid(mCurrentHumidity)

                ' Timed step. Source picks heating, or cooling when cooling is enabled, and the
                ' step timer starts whether or not an output was switched. NbrMinutes is scaled by
                ' TimeInterval: 30 with SECONDS gives 30,000 ms, 2 with HOURS gives 7,200,000 ms,
                ' and any other value is treated as minutes.
                Case CtrlEventId.TurnOn
                    If CurStep.Source = "Heating" Then
                        RaiseEvent HeatOnOff(mHeatOutputPin, True)
                        RecDesc = String.Format("TurnOn Heat:  CurntStep={0}", CurStep._Step)
                        WriteResultDtlRec("Env-ChgCmd", RecDesc)
                        HeatIsOn = True
                    ElseIf mCoolIsEnabled = True AndAlso CurStep.Source = "Cooling" Then
                        RaiseEvent CoolOnOff(mCoolOutputPin, True)
                        RecDesc = String.Format("TurnOn Cool:  CurntStep={0}", CurStep._Step)
                        WriteResultDtlRec("Env-ChgCmd", RecDesc)
                        CoolIsOn = True
                    End If
                    'Set the Step timer
                    tmrStep_Enabled = True
                    tmrStep_Interval = CurStep.NbrMinutes * 60 * 1000
                    If CurStep.TimeInterval = "SECONDS" Then
                        tmrStep_Interval = CurStep.NbrMinutes * 1000
                    ElseIf CurStep.TimeInterval = "MINUTES" Then
                        tmrStep_Interval = CurStep.NbrMinutes * 60 * 1000
                    ElseIf CurStep.TimeInterval = "HOURS" Then
                        tmrStep_Interval = CurStep.NbrMinutes * 60 * 60 * 1000
                    End If
                    tmrStep_Start()

                ' Counterpart of TurnOn for a timed off period. The chosen output is switched off,
                ' and the same step timer measures how long it stays off.
                Case CtrlEventId.TurnOff
                    If CurStep.Source = "Heating" Then
                        RaiseEvent HeatOnOff(mHeatOutputPin, False)
                        RecDesc = String.Format("TurnOff Heat:  CurntStep={0}", CurStep._Step)
                        WriteResultDtlRec("Env-ChgCmd", RecDesc)
                        HeatIsOn = False
                    ElseIf mCoolIsEnabled = True AndAlso CurStep.Source = "Cooling" Then
                        RaiseEvent CoolOnOff(mCoolOutputPin, False)
                        RecDesc = String.Format("TurnOff Cool:  CurntStep={0}", CurStep._Step)
                        WriteResultDtlRec("Env-ChgCmd", RecDesc)
                        CoolIsOn = False
                    End If
                    'Set the Step timer
                    tmrStep_Enabled = True
                    tmrStep_Interval = CurStep.NbrMinutes * 60 * 1000
                    tmrStep_Interval = CurStep.NbrMinutes * 60 * 1000
                    If CurStep.TimeInterval = "SECONDS" Then
                        tmrStep_Interval = CurStep.NbrMinutes * 1000
                    ElseIf CurStep.TimeInterval = "MINUTES" Then
                        tmrStep_Interval = CurStep.NbrMinutes * 60 * 1000
                    ElseIf CurStep.TimeInterval = "HOURS" Then
                        tmrStep_Interval = CurStep.NbrMinutes * 60 * 60 * 1000
                    End If
                    'Set the Step timer
                    tmrStep_Start()

                ' Timed mist. Unlike TurnOn there is no source test, so the mist output is
                ' switched on here every time. tmrStepHumid is then scaled from NbrMinutesHumid
                ' and TimeIntervalHumid: 45 with SECONDS gives 45,000 ms.
                Case CtrlEventId.TurnOnMist
                    RaiseEvent MistOnOff(mMistOutputPin, True)
                    RecDesc = String.Format("TurnOn Mist:  CurntStep={0}", CurStep._Step)
                    WriteResultDtlRec("Env-ChgCmd", RecDesc)
                    MistIsOn = True

                    'Set the Step timer
                    tmrStepHumid_Interval = CurStep.NbrMinutesHumid * 60 * 1000
                    If CurStep.TimeIntervalHumid = "SECONDS" Then
                        tmrStepHumid_Interval = CurStep.NbrMinutesHumid * 1000
                    ElseIf CurStep.TimeIntervalHumid = "MINUTES" Then
                        tmrStepHumid_Interval = CurStep.NbrMinutesHumid * 60 * 1000
                    ElseIf CurStep.TimeIntervalHumid = "HOURS" Then
                        tmrStepHumid_Interval = CurStep.NbrMinutesHumid * 60 * 60 * 1000
                    End If
                    tmrStepHumid_Start()

                ' Switches mist off and times the off period with tmrStepHumid; the humidity phase
                ' ends when that timer ticks.
                Case CtrlEventId.TurnOffMist
                    RaiseEvent MistOnOff(mMistOutputPin, False)
                    RecDesc = String.Format("TurnOff Mist:  CurntStep={0}", CurStep._Step)
                    WriteResultDtlRec("Env-ChgCmd", RecDesc)
                    MistIsOn = False

                    'Set the Step timer
                    tmrStepHumid_Interval = CurStep.NbrMinutesHumid * 60 * 1000
                    If CurStep.TimeIntervalHumid = "SECONDS" Then
                        tmrStepHumid_Interval = CurStep.NbrMinutesHumid * 1000
                    ElseIf CurStep.TimeIntervalHumid = "MINUTES" Then
                        tmrStepHumid_Interval = CurStep.NbrMinutesHumid * 60 * 1000
                    ElseIf CurStep.TimeIntervalHumid = "HOURS" Then
                        tmrStepHumid_Interval = CurStep.NbrMinutesHumid * 60 * 60 * 1000
                    End If
                    'Set the Step timer
                    tmrStepHumid_Start()

                ' Periodic log queued by tmrEnvCond. It writes one row with the chamber readings,
                ' then one row per thermocouple channel taken from Globals.gTCTemperature.
                Case CtrlEventId.EnvironmentCondition
                    WriteResultDtlRec("Env-Condition", "Environmental Statistics at " & Now.ToShortDateString & " - " & Now.ToLongTimeString)
                    WriteThermalCoupleResults(Globals.gTCTemperature)

                ' Queued by SetStepStatus. The record is written before EndStep, so it still
                ' carries the finished step's number; EndStep may replace CurStep and
                ' mrwCurrentProfileDtl.
                Case CtrlEventId.StepComplete
                    RecDesc = String.Format("Step completed:  CurntStep={0}", CurStep._Step)
                    WriteResultDtlRec("Environment Step Complete", RecDesc)

                    EndStep()
                ' Outputs are switched off only when their flags say they are on. Setting
                ' ShutdownEvent ends the drain, so no event still in the queue is handled.
                Case CtrlEventId.TestComplete
                    'Shutdown all heating, cooling, and mist
                    If MistIsOn Then RaiseEvent MistOnOff(mMistOutputPin, False)
                    If HeatIsOn Then RaiseEvent HeatOnOff(mHeatOutputPin, False)
                    If mCoolIsEnabled AndAlso CoolIsOn Then RaiseEvent CoolOnOff(mCoolOutputPin, False)

                    'Send event shutdown environmental status to UI
                    mrwCurrentProfileDtl.Description = "Test Complete"
                    RaiseEvent EnvironmentStepChange(mrwCurrentProfileDtl)

                    'Write Result Detail Record
                    WriteResultDtlRec("Env-TestComplete", "Environmental Controls shutdown at " & Now.ToShortDateString & " " & Now.ToLongTimeString)

                    'Trigger ending of Environment Manager thread
                    ShutdownEvent.Set()

                ' Relays a state change queued by EndEnvironmentCycle, so listeners receive it
                ' from the worker thread.
                Case CtrlEventId.StatusChange
                    RaiseEvent StatusChange(Me, Ev.Data)

                ' Writes a record whose RecordType is the payload text, such as the warning
                ' CheckTemp queues when the temperature is high and cooling is disabled.
                Case CtrlEventId.WriteEnvironmentResult
                    ResultDesc = ""
                    If Not Ev.Data Is Nothing Then ResultDesc = Ev.Data.ToString()
                    WriteResultDtlRec(ResultDesc)

                ' Only relabels the current step for display. tmrMaxTime_Tick queues ShutDownTest
                ' with a reason, and that case is where the run actually stops.
                Case CtrlEventId.MaxTimeOut
                    mrwCurrentProfileDtl.Description = "Shutdown-MaxTimeOut"
                    RecType = "Env-MaxTimeOut"
                    RaiseEvent EnvironmentStepChange(mrwCurrentProfileDtl)

                ' Three outcomes from the reason. "Shutdown-MaxTimeOut" gives Env-MaxTimeOut,
                ' "Shutdown-MaxErrors" gives Env-MaxErrors with a "Maximum Errors" description,
                ' and anything else, including an empty reason, counts as a user stop.
                Case CtrlEventId.ShutDownTest
                    ShutdownReason = ""
                    ' Data arrives as Object and is converted implicitly to the string compared
                    ' below.
                    If Not Ev.Data Is Nothing Then ShutdownReason = Ev.Data
                    'Shutdown all heating, cooling, and mist due to user shutdown
                    If MistIsOn Then RaiseEvent MistOnOff(mMistOutputPin, False)
                    If HeatIsOn Then RaiseEvent HeatOnOff(mHeatOutputPin, False)
                    If mCoolIsEnabled = True And CoolIsOn Then RaiseEvent CoolOnOff(mCoolOutputPin, False)

                    'Send event to UI with the shutdown status
                    mrwCurrentProfileDtl.Description = "Test Stopped at Users Request"
                    RecType = "Env-UserShutdown"
                    If ShutdownReason = "Shutdown-MaxTimeOut" Then
                        mrwCurrentProfileDtl.Description = "Shutdown-MaxTimeOut"
                        RecType = "Env-MaxTimeOut"
                    ElseIf ShutdownReason = "Shutdown-MaxErrors" Then
                        mrwCurrentProfileDtl.Description = "Shutdown-Maximum Errors"
                        RecType = "Env-MaxErrors"
                    End If
                    RaiseEvent EnvironmentStepChange(mrwCurrentProfileDtl)
                    'Write Result Detail Record
                    WriteResultDtlRec(RecType, "Environmental Controls shutdown at " & Now.ToShortDateString & " " & Now.ToLongTimeString)

                    'Trigger ending of Environment Manager thread
                    ShutdownEvent.Set()
                    Exit Select
            End Select
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ERR, "clsEnvironmentManager.ProcessEvent:  {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread before any queued event is handled. It loads the output pins,
    ''' creates the four timers, arms the max run time and logging timers from the profile master,
    ''' and then starts the first cycle. Initialized is set and the state becomes Running only after
    ''' all of that completes.
    ''' </summary>
    Private Sub InitEntry()
        Try
            mCurrentState = CtrlState.Initializing

            mHeatOutputPin = My.Settings.HeatOutputPin
            mCoolOutputPin = My.Settings.CoolOutputPin
            mMistOutputPin = My.Settings.MistOutputPin
            mCoolIsEnabled = My.Settings.CoolEnabled

            'Create a new continous timer for writing Environmental Status
            tmrEnvCond = New System.Threading.Timer(tcbEnvCond)

            'Create a new timer for Max Run Time
            tmrMaxTime = New System.Threading.Timer(tcbMaxTime)

            'Create a new timer for Step intervals - used to simulate heating or cooling for a specified period of time
            tmrStep = New System.Threading.Timer(tcbStep)

            'Create a new timer for a specified time prior to checking humidity different than temperature
            tmrStepHumid = New System.Threading.Timer(tcbStepHumid)

            ' Milliseconds per unit of LogEnvironmentFreq. It stays 1000, meaning seconds, when
            ' LogEnvironmentUOM is null or is neither MINUTES nor HOURS.
            Dim tmrEnvCond_IntervalUOM As Integer = 1000

            If Not mrwProfileMstr Is Nothing Then

                ' Channel names are loaded only when a stored result master with a key above 0
                ' exists. Otherwise the table stays empty, and WriteThermalCoupleResults uses
                ' generic channel descriptions.
                If Not rwResultMaster Is Nothing Then
                    If rwResultMaster.ResultMstrKey > 0 Then
                        taResultValveID.FillByMstrKeyRecType(mtblResultValveID, rwResultMaster.ResultMstrKey, "THERMALCOUPLE")
                    End If
                End If

                ' A MaxRunTime of -1 means no limit. Otherwise the value is scaled by MaxTimeUOM,
                ' defaulting to minutes: 90 Minutes gives 5,400,000 ms, 2 Hours gives 7,200,000 ms
                ' and 1 Days gives 86,400,000 ms. A null MaxRunTime gives one hour.
                If Not mrwProfileMstr.IsMaxRunTimeNull Then
                    If mrwProfileMstr.MaxRunTime = -1 Then
                        tmrMaxTime_Interval = -1
                    ElseIf mrwProfileMstr.IsMaxTimeUOMNull Then
                        tmrMaxTime_Interval = mrwProfileMstr.MaxRunTime * 60 * 1000
                    Else
                        Select Case mrwProfileMstr.MaxTimeUOM
                            Case "Minutes"
                                tmrMaxTime_Interval = mrwProfileMstr.MaxRunTime * 60 * 1000
                            Case "Hours"
                                tmrMaxTime_Interval = mrwProfileMstr.MaxRunTime * 60 * 60 * 1000
                            Case "Days"
                                tmrMaxTime_Interval = mrwProfileMstr.MaxRunTime * 60 * 60 * 24 * 1000
                            Case Else
                                tmrMaxTime_Interval = mrwProfileMstr.MaxRunTime * 60 * 1000
                        End Select
                    End If
                Else
                    'Default to 60 minutes interval
                    tmrMaxTime_Interval = 3600000
                End If

                ' -1 for both arguments is Timeout.Infinite, which leaves the timer disarmed.
                ' Otherwise the interval serves as both the first due time and the period, and the
                ' tick disarms the timer after it first fires.
                If tmrMaxTime_Interval = -1 Then
                    tmrMaxTime.Change(-1, -1)
                Else
                    tmrMaxTime.Change(tmrMaxTime_Interval, tmrMaxTime_Interval)
                    tmrMaxTime_Enabled = True
                End If

                ' This comparison ignores case, unlike the MaxTimeUOM test above. A
                ' LogEnvironmentFreq of 5 with MINUTES gives 300,000 ms between log entries.
                If Not mrwProfileMstr.IsLogEnvironmentUOMNull Then
                    If mrwProfileMstr.LogEnvironmentUOM.ToUpper = "MINUTES" Then
                        tmrEnvCond_IntervalUOM = 60000
                    ElseIf mrwProfileMstr.LogEnvironmentUOM.ToUpper = "HOURS" Then
                        tmrEnvCond_IntervalUOM = 3600000
                    Else
                        tmrEnvCond_IntervalUOM = 1000
                    End If
                End If
                If Not mrwProfileMstr.IsLogEnvironmentFreqNull Then
                    tmrEnvCond_Interval = mrwProfileMstr.LogEnvironmentFreq * tmrEnvCond_IntervalUOM
                Else
                    'Default to 5 minutes interval
                    tmrEnvCond_Interval = 300000
                End If
            End If

            ' Armed even when no profile master is set. In that case tmrEnvCond_Interval is still
            ' 0, and a zero due time with a zero period makes the timer fire once immediately and
            ' not repeat.
            tmrEnvCond.Change(tmrEnvCond_Interval, tmrEnvCond_Interval)


            ' Starts cycle 1 while Initialized is still False. Any events this queues wait until
            ' the drain on the next pass of ThreadMain.
            ProcessEnvironmentCycle()

            ' If an exception is caught above, these lines are skipped, and the next pass of
            ' ThreadMain runs the whole setup again.
            Initialized = True
            mCurrentState = CtrlState.Running

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ERR, "clsEnvironmentManager.InitEntry:  {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' StatusChange is raised only when the state actually changes; the field is written in either
    ''' case.
    ''' </summary>
    Protected Sub SetState(ByVal NewState As CtrlState)
        If mCurrentState <> NewState Then
            RaiseEvent StatusChange(Me, NewState)
        End If

        mCurrentState = NewState
    End Sub

    ''' <summary>
    ''' Finds the profile detail row numbered one past PrevStep and makes it CurStep. A phase whose
    ''' action is "None" starts Idle, so SetStepStatus can end the step on the other phase alone.
    ''' Time-driven phases queue their switch command, and temperature- or humidity-driven phases
    ''' are checked at once against the current readings. If no row has the next number, CurStep is
    ''' left as it was.
    ''' </summary>
    Private Sub Init_Step()

        ' When CurStep is Nothing, as at the start of a cycle, the search counts from the _Step of
        ' a newly constructed TestStep.
        PrevStep = New TestStep
        If Not CurStep Is Nothing Then PrevStep = CurStep
        Dim rwProfileDtl As dsSolvenexEnvironmentTest.ProfileDetailRow

        For Each rwProfileDtl In dsSolvenex.ProfileDetail.Rows
            If rwProfileDtl._Step = PrevStep._Step + 1 Then
                mrwCurrentProfileDtl = rwProfileDtl
                CurStep = Nothing
                CurStep = New TestStep(rwProfileDtl)
                CurStep.Status = TestStep.StepStatus.Running
                If CurStep.Action = "None" Then
                    CurStep.TempPhaseStat = TestStep.PhaseStatus.Idle
                Else
                    CurStep.TempPhaseStat = TestStep.PhaseStatus.Running
                End If
                If CurStep.ActionHumid = "None" Then
                    CurStep.HumidPhaseStat = TestStep.PhaseStatus.Idle
                Else
                    CurStep.HumidPhaseStat = TestStep.PhaseStatus.Running
                End If
                ' Raised before any command is queued, so listeners see the new step before its
                ' first switch command is handled.
                RaiseEvent EnvironmentStepChange(rwProfileDtl)

                If CurStep.StepEvent = TestStep.StepActionEvent.Time Then
                    If CurStep.Action = "Turn On" Then
                        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.TurnOn))
                    ElseIf CurStep.Action = "Turn Off" Then
                        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.TurnOff))
                    End If
                End If
                If CurStep.StepEventHumid = TestStep.StepActionEventHumid.Time Then
                    If CurStep.ActionHumid = "Turn On" Then
                        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.TurnOnMist))
                    ElseIf CurStep.ActionHumid = "Turn Off" Then
                        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.TurnOffMist))
                    End If
                End If
                ' Called directly instead of queued, so a step whose target is already met can be
                ' marked complete during Init_Step itself.
                If CurStep.StepEvent = TestStep.StepActionEvent.Temperature Then
                    CheckTemp(CurrentTemp)
                End If
                If CurStep.StepEventHumid = TestStep.StepActionEventHumid.Humidity Then
                    CheckHumid(CurrentHumidity)
                End If
                Exit For 'Exit for loop
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs on the worker thread when StepComplete is handled. Outputs still on are switched off,
    ''' then the run advances: to the next step if CurStep is below the last step, to a new cycle
    ''' while CycleCount is -1 or not yet reached, and otherwise to completion. With CycleCount 3,
    ''' after the last step of cycle 3 mCurrentProfCycle is 3, which is not below 3, so TestComplete
    ''' is queued.
    ''' </summary>
    Private Sub EndStep()
        Try
            ' In a single-line If, the statement after the colon belongs to the Then clause, so
            ' each flag is cleared only when its output was on.
            If HeatIsOn Then RaiseEvent HeatOnOff(mHeatOutputPin, False) : HeatIsOn = False
            If MistIsOn Then RaiseEvent MistOnOff(mMistOutputPin, False) : MistIsOn = False
            If mCoolIsEnabled = True And CoolIsOn Then RaiseEvent CoolOnOff(mCoolOutputPin, False) : CoolIsOn = False


            If CurStep._Step < mProfileDtl_LastStep Then
                Init_Step()
            Else
                If mrwProfileMstr.CycleCount = -1 Then
                    ProcessEnvironmentCycle()
                ElseIf mCurrentProfCycle < mrwProfileMstr.CycleCount Then
                    ProcessEnvironmentCycle()
                Else
                    ' The completion row is created from the table but never added to it. It only
                    ' carries the closing message, numbered one past the last step, through
                    ' EnvironmentStepChange.
                    Dim rwProfileDtl As dsSolvenexEnvironmentTest.ProfileDetailRow = dsSolvenex.ProfileDetail.NewProfileDetailRow
                    With rwProfileDtl
                        .ProfileKey = mrwProfileMstr.ProfileKey
                        ._Step = mProfileDtl_LastStep + 1
                        .Description = mrwProfileMstr.ProfileName & " Test has Completed!!!"
                        .EndEdit()
                    End With
                    ' Queued rather than run here, so it is handled after EndStep returns, later
                    ' in the same drain.
                    mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.TestComplete))
                    RaiseEvent EnvironmentStepChange(rwProfileDtl)
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ERR, "clsEnvironmentManager.EndStep:  {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a cycle. It increments the cycle counter, clears both steps so Init_Step begins from
    ''' the first row, forces every output off by the pin numbers in settings, and writes a Start of
    ''' Test record. Init_Step only queues its switch commands, so these off events are raised
    ''' before any command for the new step is handled; they do not change the HeatIsOn, CoolIsOn or
    ''' MistIsOn flags.
    ''' </summary>
    Private Sub ProcessEnvironmentCycle()
        mCurrentProfCycle = mCurrentProfCycle + 1
        CurStep = Nothing
        PrevStep = Nothing
        Init_Step()
        RaiseEvent HeatOnOff(My.Settings.HeatOutputPin, False)
        RaiseEvent CoolOnOff(My.Settings.CoolOutputPin, False)
        RaiseEvent MistOnOff(My.Settings.MistOutputPin, False)

        'Write Result Detail Record
        Dim rwResultDtl As dsSolvenexEnvironmentTest.ResultDetailRow = dsSolvenex.ResultDetail.NewResultDetailRow
        With rwResultDtl
            .ResultMstrKey = rwResultMaster.ResultMstrKey
            ' mrwCurrentProfileDtl is the row Init_Step just selected, so the record carries the
            ' first step of the cycle.
            .ProfileStep = mrwCurrentProfileDtl._Step
            .RecordType = "Environment"
            .Temperature = CurrentTemp
            .Humidity = CurrentHumidity
            .Pressure = CurrentPressure
            ' On the second of three cycles the description reads "Start of Test; Cycle 2 of 3";
            ' with a CycleCount of -1 it ends in "of -1".
            .Description = "Start of Test; Cycle " & mCurrentProfCycle.ToString & " of " & CStr(rwProfileMstr.CycleCount)
            .TimeStamp = Now()
            .EndEdit()
        End With

        dsSolvenex.ResultDetail.AddResultDetailRow(rwResultDtl)
        AppLogger.LogMsg(LogLevel.DEBUG, "clsEnvironmentManager.ProcessEnvironmentCycle:  Write Result Detail")
        taResultDtl.Update(dsSolvenex.ResultDetail)
        taResultDtl.Connection.Close()
    End Sub

    ''' <summary>
    ''' Writes an End of Test record with no step number. It then sets the state to Shutdown, queues
    ''' a StatusChange carrying that state and calls the base class Shutdown.
    ''' </summary>
    Private Sub EndEnvironmentCycle()
        Try
            Dim rwResultDtl As dsSolvenexEnvironmentTest.ResultDetailRow = dsSolvenex.ResultDetail.NewResultDetailRow
            With rwResultDtl
                .ResultMstrKey = rwResultMaster.ResultMstrKey
                .RecordType = "Environment"
                .Temperature = CurrentTemp
                .Humidity = CurrentHumidity
                .Pressure = CurrentPressure
                .Description = "End of Test; Cycle " & mCurrentProfCycle.ToString & " of " & CStr(mrwProfileMstr.CycleCount)
                .TimeStamp = Now()
                .EndEdit()
            End With

            AppLogger.LogMsg(LogLevel.DEBUG, "clsEnvironmentManager.EndEnvironmentCycle: -Write Result Detail - CurStep=  {0}", CurStep.StepEvent.ToString)
            dsSolvenex.ResultDetail.AddResultDetailRow(rwResultDtl)
            taResultDtl.Update(dsSolvenex.ResultDetail)
            taResultDtl.Connection.Close()

            mCurrentState = CtrlState.Shutdown
            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.StatusChange, mCurrentState))
            Shutdown()
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ERR, "clsEnvironmentManager.EndEnvironmentCycle:  {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a profile's steps into the dataset and records the highest _Step as the last step;
    ''' Init_Step and EndStep read what it loads, so it must run before the thread starts. With no
    ''' rows for the profile, it adds a default step 1 with both actions "None". Both phases then
    ''' start Idle, nothing in this class ends that step, and the run continues until a shutdown or
    ''' the max run time.
    ''' </summary>
    Public Sub GetEnvironmentDetlRows(ByVal pProfileMstrKey As Integer)
        Try
            dsSolvenex.ProfileDetail.Clear()
            taProfileDetail.FillByProfileKey(dsSolvenex.ProfileDetail, pProfileMstrKey)
            'if dsSolvenex.ProfileDetail contains rows return 
            If dsSolvenex.ProfileDetail.Count > 0 Then
                For Each rw As dsSolvenexEnvironmentTest.ProfileDetailRow In dsSolvenex.ProfileDetail
                    ' Only raises mProfileDtl_LastStep, so the result depends on the field
                    ' starting below the profile's step numbers, as the default 0 of a new
                    ' instance does.
                    If rw._Step > mProfileDtl_LastStep Then mProfileDtl_LastStep = rw._Step
                Next

            Else
                Dim rwProfileDtl As dsSolvenexEnvironmentTest.ProfileDetailRow = dsSolvenex.ProfileDetail.NewProfileDetailRow
                With rwProfileDtl
                    .ProfileKey = pProfileMstrKey
                    .ProfileDtlKey = 999999
                    ._Step = 1
                    .Action = "None"
                    .SetSourceNull()
                    .SetMinTargetTempNull()
                    .SetMaxTargetTempNull()
                    .SetNbrMinutesNull()
                    .Description = "Default - App Added"
                    .TimeStamp = Now()
                    .ActionHumid = "None"
                    .SetSourceHumidNull()
                    .SetMinTargetHumidNull()
                    .SetMaxTargetHumidNull()
                    .SetNbrMinutesHumidNull()
                    .SetTimeIntervalNull()
                    .SetTimeIntervalHumidNull()
                    .EndEdit()
                End With
                dsSolvenex.ProfileDetail.AddProfileDetailRow(rwProfileDtl)
                ' AcceptChanges marks the added row as unchanged, so a later adapter Update of
                ' this table does not send it to the database.
                dsSolvenex.ProfileDetail.AcceptChanges()
                mProfileDtl_LastStep = 1
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ERR, "clsEnvironmentManager.GetEnvironmentDetlRows:  {0}", ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Chooses heat and cool commands for a temperature-driven step and marks the temperature phase
    ''' complete. Commands are queued, not raised, so ProcessEvent applies them in order. It does
    ''' nothing unless CurStep is a running temperature-event step, and every exit path reaches the
    ''' last line, which clears CheckingTemp.
    ''' </summary>
    Private Sub CheckTemp(ByVal ActTemp As Double)

        Try
            CheckingTemp = True
            'Values outside spec?
            If CurStep Is Nothing Then Exit Try
            If CurStep.Status <> TestStep.StepStatus.Running Then Exit Try
            If CurStep.StepEvent <> TestStep.StepActionEvent.Temperature Then Exit Try
            ' A phase that is already complete only re-tests whether the whole step can end.
            If CurStep.TempPhaseStat = TestStep.PhaseStatus.Complete Then
                SetStepStatus()
                Exit Try

            ElseIf CurStep.Action = "Adjust" Then
                ' Adjust moves the reading to MinTargetTemp and completes when the reading meets
                ' or crosses it. With a target of 50, a reading of 45 queues heat, and a later
                ' reading above 50 while heat is on completes the phase. Starting above 50 with
                ' cooling enabled, cool is queued and a reading below 50 completes the phase; with
                ' cooling disabled, the phase completes at once.
                If ActTemp = CurStep.MinTargetTemp Then
                    ' Mark done, step complete, write result
                    CurStep.TempPhaseStat = TestStep.PhaseStatus.Complete
                    SetStepStatus()
                    Exit Try
                ElseIf ActTemp < CurStep.MinTargetTemp Then
                    'Check if Cooling is current running, if running the phase is complete
                    If CoolIsOn = True Then
                        CurStep.TempPhaseStat = TestStep.PhaseStatus.Complete
                        SetStepStatus()
                        Exit Try
                    End If
                    If HeatIsOn = False Then
                        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.HeatOn, mHeatOutputPin))
                    End If
                ElseIf ActTemp > CurStep.MinTargetTemp Then
                    'Check if Heating is current running, if running the phase is complete
                    If HeatIsOn = True Then
                        CurStep.TempPhaseStat = TestStep.PhaseStatus.Complete
                        SetStepStatus()
                        Exit Try
                    ElseIf mCoolIsEnabled = True Then
                        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.CoolOn, mCoolOutputPin))
                    Else
                        CurStep.TempPhaseStat = TestStep.PhaseStatus.Complete
                        SetStepStatus()
                        Exit Try
                    End If
                End If

            ElseIf CurStep.Action = "Maintain" Then
                ' Maintain holds the reading between MinTargetTemp and MaxTargetTemp with 0.1
                ' margins, and the phase ends only through tmrStep. With a band of 20 to 25, 20.05
                ' queues heat, and 24.95 queues cool, or heat off or a warning record when cooling
                ' is disabled.
                If ActTemp < CurStep.MinTargetTemp + 0.1 Then
                    'Start heating if not already running
                    If HeatIsOn = False Then
                        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.HeatOn, mHeatOutputPin))
                    End If

                ElseIf ActTemp > CurStep.MaxTargetTemp - 0.1 Then
                    'Start cooling, or stop heating if cooling is disabled
                    If mCoolIsEnabled = True Then
                        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.CoolOn, mCoolOutputPin))
                    ElseIf HeatIsOn = True Then
                        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.HeatOff, mHeatOutputPin))
                    Else
                        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.WriteEnvironmentResult, "Temp To High; Cooling Disabled"))
                    End If
                End If

                'Check time under temp
                If tmrStep_Enabled = False Then
                    ' Strict comparisons: with a band of 20 to 25, the hold timer starts only for
                    ' a reading above 20 and below 25. tmrStep_Enabled returns to False only in
                    ' the tick that completes the phase, so the timer starts once per step.
                    If ActTemp > CurStep.MinTargetTemp And ActTemp < CurStep.MaxTargetTemp Then
                        'Set the Step timer
                        tmrStep_Interval = CurStep.NbrMinutes * 60 * 1000
                        If CurStep.TimeInterval = "SECONDS" Then
                            tmrStep_Interval = CurStep.NbrMinutes * 1000
                        ElseIf CurStep.TimeInterval = "MINUTES" Then
                            tmrStep_Interval = CurStep.NbrMinutes * 60 * 1000
                        ElseIf CurStep.TimeInterval = "HOURS" Then
                            tmrStep_Interval = CurStep.NbrMinutes * 60 * 60 * 1000
                        End If
                        tmrStep_Enabled = True
                        tmrStep_Start()
                        WriteResultDtlRec("Env-ChgCmd", "Maintain Temperature Timer Started for " & tmrStep_Interval.ToString & " msec.")

                    End If
                End If
                ' Heat and cool are switched off at MidTargetTemp instead of at the band edges.
                ' These tests run on every reading, after the edge tests above.
                If HeatIsOn = True And ActTemp > CurStep.MidTargetTemp Then
                    'Shutdown Heating since above Mid Point
                    mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.HeatOff, mHeatOutputPin))
                End If
                If CoolIsOn = True And ActTemp < CurStep.MidTargetTemp AndAlso mCoolIsEnabled = True Then
                    'Shutdown Cooling since below Mid Point
                    mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.CoolOff, mCoolOutputPin))
                End If
            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERR, "clsEnvironmentManager.CheckTemp: Exception:" & ex.ToString)
        End Try
        CheckingTemp = False
    End Sub

    ''' <summary>
    ''' Humidity counterpart of CheckTemp, using mist only. It skips steps not driven by humidity,
    ''' and it skips a phase that is already complete without re-testing the step status as
    ''' CheckTemp does.
    ''' </summary>
    Private Sub CheckHumid(ByVal pActHumid As Double)

        Try
            CheckingHumid = True
            'Values outside spec?
            If CurStep Is Nothing Then Exit Try
            If CurStep.Status <> TestStep.StepStatus.Running Then Exit Try
            If CurStep.StepEventHumid <> TestStep.StepActionEventHumid.Humidity Then Exit Try
            If CurStep.HumidPhaseStat = TestStep.PhaseStatus.Complete Then Exit Try

            ' Adjust targets MinTargetPctHumid. Below it, mist is queued, and once mist is on, a
            ' reading above it completes the phase. Starting above the target with mist off,
            ' nothing happens until a reading equals the target or falls below it.
            If CurStep.ActionHumid = "Adjust" Then
                If pActHumid = CurStep.MinTargetPctHumid Then
                    ' Mark done, step complete, write result
                    CurStep.HumidPhaseStat = TestStep.PhaseStatus.Complete
                    SetStepStatus()
                    Exit Try
                ElseIf pActHumid < CurStep.MinTargetPctHumid Then
                    If MistIsOn = False Then
                        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.MistOn, mMistOutputPin))
                    End If
                ElseIf pActHumid > CurStep.MinTargetPctHumid Then
                    'Check if Mist is current running, if running the phase is complete
                    If MistIsOn = True Then
                        CurStep.HumidPhaseStat = TestStep.PhaseStatus.Complete
                        SetStepStatus()
                        Exit Try
                    End If
                End If

            ElseIf CurStep.ActionHumid = "Maintain" Then
                ' Maintain uses margins of 1 instead of 0.1. With a band of 40 to 60, 40.5 queues
                ' mist on and 59.5 queues mist off.
                If pActHumid < CurStep.MinTargetPctHumid + 1 Then
                    'Start mist if not already running
                    If MistIsOn = False Then mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.MistOn, mMistOutputPin))

                ElseIf pActHumid > CurStep.MaxTargetPctHumid - 1 Then
                    If MistIsOn = True Then mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.MistOff, mMistOutputPin))
                End If

                'Check time under Mist
                If tmrStepHumid_Enabled = False Then
                    ' The humidity hold timer starts only for a reading strictly inside the band,
                    ' 40 to 60 in the example above. tmrStepHumid_Start sets tmrStepHumid_Enabled,
                    ' so later readings do not restart it.
                    If pActHumid > CurStep.MinTargetPctHumid And pActHumid < CurStep.MaxTargetPctHumid Then
                        'Set the Step timer
                        tmrStepHumid_Interval = CurStep.NbrMinutesHumid * 60 * 1000
                        If CurStep.TimeIntervalHumid = "SECONDS" Then
                            tmrStepHumid_Interval = CurStep.NbrMinutesHumid * 1000
                        ElseIf CurStep.TimeIntervalHumid = "MINUTES" Then
                            tmrStepHumid_Interval = CurStep.NbrMinutesHumid * 60 * 1000
                        ElseIf CurStep.TimeIntervalHumid = "HOURS" Then
                            tmrStepHumid_Interval = CurStep.NbrMinutesHumid * 60 * 60 * 1000
                        End If
                        tmrStepHumid_Start()
                        WriteResultDtlRec("Env-ChgCmd", "Maintain Humidity Timer Started for " & tmrStepHumid_Interval.ToString & " msec.")

                    End If
                End If

            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERR, "clsEnvironmentManager.CheckHumid: Exception:" & ex.ToString)
        End Try
        CheckingHumid = False
    End Sub

    ''' <summary>
    ''' Called from CheckTemp, CheckHumid and both step timer callbacks after a phase changes. It
    ''' queues StepComplete instead of calling EndStep, so the move to the next step happens on the
    ''' worker thread.
    ''' </summary>
    Private Sub SetStepStatus()
        AppLogger.LogMsg(LogLevel.DEBUG, "clsEnvironmentManager.SetStepStatus: CurStep.TempPhaseStat={0}; CurStep.HumidPhaseStat={1}", CurStep.TempPhaseStat.ToString, CurStep.HumidPhaseStat.ToString)
        ' A step ends only when one phase is Complete and the other is Complete or Idle. And binds
        ' tighter than Or, so each pair is tested on its own. If both phases are Idle, or either
        ' is still Running, nothing happens here. The two step timers call this on pool threads,
        ' so the lock and the Status test let only the first caller end the step.
        SyncLock CurStep
            If CurStep.Status <> TestStep.StepStatus.Complete AndAlso (CurStep.TempPhaseStat = TestStep.PhaseStatus.Complete And CurStep.HumidPhaseStat = TestStep.PhaseStatus.Complete Or CurStep.TempPhaseStat = TestStep.PhaseStatus.Idle And CurStep.HumidPhaseStat = TestStep.PhaseStatus.Complete Or CurStep.TempPhaseStat = TestStep.PhaseStatus.Complete And CurStep.HumidPhaseStat = TestStep.PhaseStatus.Idle) Then
                ' Mark done, step complete, write result
                CurStep.Status = TestStep.StepStatus.Complete
                mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.StepComplete))
                ' InputChanged fires on the caller's thread, which is a pool thread when a step
                ' timer ended the phase.
                RaiseEvent InputChanged(TestStep.StepStatus.Complete)
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Writes one result row whose RecordType is pRecType and whose step number comes from CurStep.
    ''' ResultDetail is cleared first, so the Update sends only this row. Failures are logged and
    ''' swallowed, so a lost record does not stop the test.
    ''' </summary>
    Private Sub WriteResultDtlRec(Optional ByVal pRecType As String = "Environment")
        Try
            AppLogger.LogMsg(LogLevel.DEBUG, "clsEnvironmentManager.WriteTestResultRec: ")
            dsSolvenex.ResultDetail.Clear()
            Dim rwResultDtl As dsSolvenexEnvironmentTest.ResultDetailRow = dsSolvenex.ResultDetail.NewResultDetailRow
            With rwResultDtl
                .ResultMstrKey = rwResultMaster.ResultMstrKey
                .ProfileStep = CurStep._Step
                .RecordType = pRecType
                .Temperature = CurrentTemp
                .Humidity = CurrentHumidity
                .Pressure = CurrentPressure
                .Description = "Environment Test Record"
                .TimeStamp = Now()
                .EndEdit()
            End With
            dsSolvenex.ResultDetail.AddResultDetailRow(rwResultDtl)
            AppLogger.LogMsg(LogLevel.DEBUG, "clsEnvironmentManager.WriteTestResultRec: ")
            taResultDtl.Update(dsSolvenex.ResultDetail)
            taResultDtl.Connection.Close()
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERR, "clsEnvironmentManager.WriteResultDtlRec: Exception:" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Works like the overload above but takes the description from the caller, and it takes the
    ''' step number from mrwCurrentProfileDtl instead of CurStep.
    ''' </summary>
    Private Sub WriteResultDtlRec(ByVal pRecType As String, ByVal pRecDesc As String)
        Try
            dsSolvenex.ResultDetail.Clear()
            Dim rwResultDtl As dsSolvenexEnvironmentTest.ResultDetailRow = dsSolvenex.ResultDetail.NewResultDetailRow
            With rwResultDtl
                .ResultMstrKey = rwResultMaster.ResultMstrKey
                .ProfileStep = mrwCurrentProfileDtl._Step
                .RecordType = pRecType
                .Temperature = CurrentTemp
                .Humidity = CurrentHumidity
                .Pressure = CurrentPressure
                .Description = pRecDesc
                .TimeStamp = Now()
                .EndEdit()
            End With
            dsSolvenex.ResultDetail.AddResultDetailRow(rwResultDtl)
            taResultDtl.Update(dsSolvenex.ResultDetail)
            taResultDtl.Connection.Close()
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERR, "clsEnvironmentManager.WriteTestResultRec: Exception:" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one Env-Condition row per thermocouple channel and sends them all in one Update.
    ''' Channel n is the element at index n-1; an element equal to Double.MaxValue is skipped but
    ''' still counts as a channel. The last ResultValveID row whose ValveNbr is n supplies the
    ''' channel's ID and description. For example, {21.5, MaxValue, 23.0} gives rows for channels 1
    ''' and 3.
    ''' </summary>
    Private Sub WriteThermalCoupleResults(ByVal pTCTemperature() As Double)

        Try
            Dim Ch_ctr As Integer = 0
            Dim VldID As String = ""
            Dim VldDesc As String = ""
            dsSolvenex.ResultDetail.Clear()
            For Each pTCTemp As Double In pTCTemperature
                If pTCTemp = Double.MaxValue Then
                Else
                    If mtblResultValveID.Rows.Count > 0 Then
                        For Each rwResultVID As dsSolvenexEnvironmentTest.ResultValveIDRow In mtblResultValveID
                            If Ch_ctr + 1 = rwResultVID.ValveNbr Then
                                VldID = rwResultVID.ValveID
                                VldDesc = rwResultVID.ValveDescription
                            End If
                        Next
                    End If

                    Dim rwResultDtl As dsSolvenexEnvironmentTest.ResultDetailRow = dsSolvenex.ResultDetail.NewResultDetailRow
                    With rwResultDtl
                        .ResultMstrKey = rwResultMaster.ResultMstrKey
                        .ProfileStep = mrwCurrentProfileDtl._Step
                        .ValveNbr = Ch_ctr + 1
                        .ValveID = VldID
                        .RecordType = "Env-Condition"
                        .Temperature = pTCTemp
                        .Humidity = 0
                        .Pressure = 0
                        If VldDesc <> "" Then
                            .Description = VldDesc
                        Else
                            .Description = "Thermalcouple result for Channel " & (Ch_ctr + 1).ToString
                        End If
                        .TimeStamp = Now()
                        .EndEdit()
                    End With
                    dsSolvenex.ResultDetail.AddResultDetailRow(rwResultDtl)
                End If
                Ch_ctr = Ch_ctr + 1
                ' Reset on each pass, so a channel with no matching row does not take the previous
                ' channel's name.
                VldID = ""
                VldDesc = ""
            Next
            taResultDtl.Update(dsSolvenex.ResultDetail)
            taResultDtl.Connection.Close()
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERR, "clsEnvironmentManagerWriteThermalCoupleResults: Exception:" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The interval serves as both the due time and the period. tmrStep_Tick disarms the timer on
    ''' its first call, so each start produces one tick.
    ''' </summary>
    Private Sub tmrStep_Start()
        tmrStep_Enabled = True
        tmrStep_StartTime = Now
        tmrStep.Change(tmrStep_Interval, tmrStep_Interval)
    End Sub

    Private Sub tmrStepHumid_Start()
        tmrStepHumid_Enabled = True
        tmrStepHumid_StartTime = Now
        tmrStepHumid.Change(tmrStepHumid_Interval, tmrStepHumid_Interval)
    End Sub

    ''' <summary>
    ''' Runs on a thread pool thread. The phase flag is set here directly, and the off commands are
    ''' queued for the worker thread; SetStepStatus then decides under its lock whether the step
    ''' ends.
    ''' </summary>
    Private Sub tmrStep_Tick(ByVal sender As Object)
        tmrStep.Change(-1, -1)
        tmrStep_Enabled = False
        CurStep.TempPhaseStat = TestStep.PhaseStatus.Complete
        If HeatIsOn = True Then mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.HeatOff, mHeatOutputPin))
        If mCoolIsEnabled = True And CoolIsOn = True Then mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.CoolOff, mCoolOutputPin))
        SetStepStatus()
    End Sub

    ''' <summary>
    ''' Same pattern as tmrStep_Tick, for the humidity phase and the mist output.
    ''' </summary>
    Private Sub tmrStepHumid_Tick(ByVal sender As Object)
        tmrStepHumid.Change(-1, -1)
        tmrStepHumid_Enabled = False
        CurStep.HumidPhaseStat = TestStep.PhaseStatus.Complete
        If MistIsOn = True Then mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.MistOff, mMistOutputPin))
        SetStepStatus()
    End Sub

    ''' <summary>
    ''' Only queues the event; the logging itself happens on the worker thread in ProcessEvent.
    ''' </summary>
    Private Sub tmrEnvCond_Tick(ByVal sender As Object)
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.EnvironmentCondition))
    End Sub

    ''' <summary>
    ''' Disarms the timer first, so the shutdown is queued once per arming. The reason string
    ''' selects the max time messages in the ShutDownTest case.
    ''' </summary>
    Private Sub tmrMaxTime_Tick(ByVal sender As Object)
        tmrMaxTime.Change(-1, -1)
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.ShutDownTest, "Shutdown-MaxTimeOut"))
    End Sub

#Region "Delegates"
    ''' <summary>
    ''' Output events carry a pin number from settings and True to switch on or False to switch off.
    ''' Handlers run on the raising thread, which for these three events is the worker thread.
    ''' </summary>
    Public Delegate Sub HeatOnOffDelegate(ByVal pOutputPin As Integer, ByVal pOnOff As Boolean)
    Public Delegate Sub CoolOnOffDelegate(ByVal pOutputPin As Integer, ByVal pOnOff As Boolean)
    Public Delegate Sub MistOnOffDelegate(ByVal pOutputPin As Integer, ByVal pOnOff As Boolean)
    ''' <summary>
    ''' Raised only from SetStepStatus, with Complete, and possibly on a pool thread.
    ''' </summary>
    Public Delegate Sub InputChangedDelegate(ByVal InputChg As TestStep.StepStatus)
    Public Delegate Sub StatusChangeDelegate(ByVal sender As clsEnvironmentManager, ByVal Status As clsEnvironmentManager.CtrlState)
    ''' <summary>
    ''' Receives the row to display; its Description may already have been replaced with shutdown or
    ''' completion text.
    ''' </summary>
    Public Delegate Sub EnvironmentStepChangeDelegate(ByVal prwProfileDtl As dsSolvenexEnvironmentTest.ProfileDetailRow)
#End Region

End Class
