' Runs a valve test on its own worker thread: it builds one clsValveTest per valve group from
' profile rows, starts them, and routes all of their requests and hardware feedback through a
' single event queue. Other threads and the tests' own callbacks only enqueue CtrlEvent objects.
' ThreadMain drains the queue and ProcessEvent acts on each event, raising CycleValve for the
' subscriber that drives the outputs and signalling each valve's command-issued handle. The result
' writers read the profile-detail and result-master rows, and InitEntry gives rwProfileDetl about
' a second to be set. When every group reports Completed, or a shutdown arrives, open valves are
' closed, result detail rows are written through the ResultDetail table adapter, and the state
' moves to Complete or Stopped.
Imports System.Threading
Imports RenleTro
Imports RenleTro.Logger
Imports RenleTro.Threading
Imports RenleTro.Utility
Imports RenleTro.Omega
Imports VelleDex.clsValveTest
Imports VelleDex.dsSolvenexEnvironmentTest
Imports VelleDex.dsSolvenexEnvironmentTestTableAdapters
Imports VelleDex.clsValve
Public Class clsValveTestManager : Inherits ThreadManager

    ' Internal event queue used to marshall events to our thread context
    Protected mEventQueue As BlockingQueue(Of CtrlEvent)
    Protected Const MIN_WAKEUP_INTERVAL_MS As Integer = 10000
    Protected Const MAX_WAKEUP_INTERVAL_MS As Integer = 60000

    Protected Const DEFAULT_WAKEUP_INTERVAL_MS As Integer = 60000

    Protected Const ThreadSleep As Integer = 250
    ''' <summary>
    ''' WaitAny in ThreadMain uses this as its timeout, so an idle manager still loops at least once
    ''' per interval, 60 seconds by default.
    ''' </summary>
    Protected mWakeupInterval As Integer = DEFAULT_WAKEUP_INTERVAL_MS


#Region " Private variables "
    Protected mCurrentTemp As Double
    Protected mCurrentHumidity As Double
    Protected mCurrentPressure As Double
    Protected mCurrentState As CtrlState = CtrlState.Stopped
    Protected mTotalValveCycleCount As Integer = 0
    ''' <summary>
    ''' Set only by InitEntry after every test has been started; until then, each ThreadMain pass
    ''' calls InitEntry instead of draining the queue.
    ''' </summary>
    Protected Initialized As Boolean = False

#End Region

    Enum CtrlEventId
        StartTest
        CycleValveOn
        CycleValveOff
        ValveOpened
        ValveClosed
        ReceivedInput
        LostInput
        TestComplete
        TestFailed
        Shutdown
    End Enum

    Enum CtrlState
        Idle
        Initializing
        Running
        TestingValve
        Complete
        Stopped
        Faulted
    End Enum

    ''' <summary>
    ''' pControlPin is the output to drive, and pOnOff is True to energise it and False to release
    ''' it.
    ''' </summary>
    Public Delegate Sub CycleValveDelegate(pControlPin As Integer, pOnOff As Boolean)
    Public Event CycleValve As CycleValveDelegate

    ''' <summary>
    ''' Carries one queued request; Data depends on EventId: an InputChange for input events, a
    ''' clsValve for CycleValveOn/Off, a control pin for StartTest, or a shutdown-type string for
    ''' Shutdown.
    ''' </summary>
    Public Class CtrlEvent
        Public EventId As CtrlEventId
        Public Data As Object

        Public Sub New(EventId As CtrlEventId)
            Me.New(EventId, Nothing)
        End Sub

        Public Sub New(EventId As CtrlEventId, Data As Object)
            Me.EventId = EventId
            Me.Data = Data
        End Sub

        ''' <summary>
        ''' Produces the text used in logs, for example "Shutdown: Abort" when Data is the string
        ''' "Abort", or just "TestComplete" when Data is Nothing.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim s As String = EventId.ToString()
            If (Data IsNot Nothing) Then
                s += ": " + Data.ToString()
            End If
            Return s
        End Function
    End Class

    ' DB Dataset and table adapters
    Dim dsSolvenex As New dsSolvenexEnvironmentTest
    ''' <summary>
    ''' Both adapters get their connection string from Set_DBConnectionString in each constructor,
    ''' so every write uses the application settings database.
    ''' </summary>
    Dim taTestResult As New dsSolvenexEnvironmentTestTableAdapters.ResultMasterTableAdapter
    Dim taTestResultDtl As New dsSolvenexEnvironmentTestTableAdapters.ResultDetailTableAdapter

    ' DB data rows
    Protected mrwProfileMstr As ProfileMasterRow
    Protected mrwProfileDetl As ProfileDetailRow
    Protected mrwResultMstr As ResultMasterRow

    ''' <summary>
    ''' Raised by SetState before the new state is stored, so a handler that reads State still sees
    ''' the old value and must use the Status argument.
    ''' </summary>
    Public Delegate Sub StatusChangeDelegate(sender As clsValveTestManager, Status As CtrlState)
    Public Delegate Sub ValveCycleCompletedDelegate(pValveTest As clsValveTest)
    Public Delegate Sub ValveTestCompleteDelegate()

    Public Event StatusChange As StatusChangeDelegate
    Public Event ValveCycleComplete As ValveCycleCompletedDelegate

    Public Event ValveTestComplete As ValveTestCompleteDelegate

    ''' <summary>
    ''' Creates the queue before anything can enqueue to it; ValveList stays empty, so InitEntry has
    ''' no tests to start.
    ''' </summary>
    Sub New()

        Set_DBConnectionString()
        mEventQueue = New BlockingQueue(Of CtrlEvent)(100)


    End Sub
    ''' <summary>
    ''' The rows must be ordered by ValveGroup, because a new clsValveTest starts whenever the group
    ''' differs from the previous row's group. For groups 1,1,2 this gives two tests, with two
    ''' valves and one valve.
    ''' </summary>
    Sub New(ptblProfValveTestDtl As ProfileValveTestDtlDataTable, pCurntTemp As Double, pResultMstrKey As Integer)

        Set_DBConnectionString()
        mEventQueue = New BlockingQueue(Of CtrlEvent)(100)

        Dim current_valvegroup As Integer = -1
        Dim vt As clsValveTest = Nothing
        For Each prvt As ProfileValveTestDtlRow In ptblProfValveTestDtl.Rows
            ' current_valvegroup starts at -1, so the first row always opens a test unless its
            ' ValveGroup is itself -1; in that case vt stays Nothing and the row is skipped.
            If current_valvegroup <> prvt.ValveGroup Then
                current_valvegroup = prvt.ValveGroup()
                vt = New clsValveTest(prvt, pCurntTemp, pResultMstrKey)
                ValveList.Add(vt)
            End If

            ' Every row, including the one that opened the group, is added as a valve to the
            ' current test.
            If vt IsNot Nothing Then
                vt.AddValves(prvt, pResultMstrKey)
            End If
        Next

        ' ************ Build Command Issue Grouping Here ****************************
        Dim iCtr As Integer
        ' Each test gets an array holding its valves' command-issued handles, in ValvesInGroup
        ' order; a group with no valves gets a zero-length array.
        For Each vt In ValveList
            ReDim vt.mreCmndIssuedGrp(0 To vt.ValvesInGroup.Count - 1)
            iCtr = 0
            For Each cv As clsValve In vt.ValvesInGroup
                vt.mreCmndIssuedGrp(iCtr) = cv.mreCommandIssued
                iCtr += 1
            Next

        Next

    End Sub

    ''' <summary>
    ''' Points both result adapters at the configured connection before any insert in
    ''' WriteTestResultRec.
    ''' </summary>
    Private Sub Set_DBConnectionString()

        '  DB DAta TableAdapter
        taTestResult.Connection.ConnectionString = My.Settings.SettingsConnectionString
        taTestResultDtl.Connection.ConnectionString = My.Settings.SettingsConnectionString


    End Sub

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Valve Test Manager"
        End Get
    End Property

    Public ReadOnly Property State() As CtrlState
        Get
            Return mCurrentState
        End Get
    End Property

    ''' <summary>
    ''' Pushes the new temperature into every group test so their own records use the current
    ''' reading.
    ''' </summary>
    Public Property CurrentTemp() As Double
        Get
            Return mCurrentTemp
        End Get
        Set(value As Double)
            mCurrentTemp = value


            If ValveList IsNot Nothing Then
                For Each vt As clsValveTest In ValveList
                    vt.CurrentTemp = mCurrentTemp
                Next
            End If
        End Set
    End Property

    Public Property CurrentHumidity() As Double
        Get
            Return mCurrentHumidity
        End Get
        Set(value As Double)
            mCurrentHumidity = value
        End Set
    End Property

    Public Property CurrentPressure() As Double
        Get
            Return mCurrentPressure
        End Get
        Set(value As Double)
            mCurrentPressure = value
        End Set
    End Property


    ''' <summary>
    ''' Copies the profile's ValveTestCount into every group test; the value must not be Nothing,
    ''' because it is dereferenced right away.
    ''' </summary>
    Public Property rwProfileMstr() As ProfileMasterRow
        Get
            Return mrwProfileMstr
        End Get
        Set(value As ProfileMasterRow)
            mrwProfileMstr = value

            For Each vt As clsValveTest In ValveList
                vt.ValveTestCount = mrwProfileMstr.ValveTestCount
            Next

        End Set
    End Property

    ''' <summary>
    ''' Hands the profile step row to every group test; InitEntry waits for the tests to receive
    ''' this row before starting them.
    ''' </summary>
    Public Property rwProfileDetl() As ProfileDetailRow
        Get
            Return mrwProfileDetl
        End Get
        Set(value As ProfileDetailRow)
            mrwProfileDetl = value

            If ValveList IsNot Nothing Then
                For Each vt As clsValveTest In ValveList
                    vt.rwProfileDetl = mrwProfileDetl
                Next
            End If

        End Set
    End Property

    Public Property rwResultMstr() As ResultMasterRow
        Get
            Return mrwResultMstr
        End Get
        Set(value As ResultMasterRow)
            mrwResultMstr = value
        End Set
    End Property


    Public ReadOnly Property TotalValveCycleCount() As Integer
        Get
            Return mTotalValveCycleCount
        End Get
    End Property

    ''' <summary>
    ''' Can be called from any thread; the input change is only queued and is handled later on the
    ''' manager thread by ProcessEvent.
    ''' </summary>
    Public Sub ReceivedInput(pInputChg As InputChange)
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.ReceivedInput, pInputChg))

    End Sub
    Public Sub LostInput(pInputChg As InputChange)
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.LostInput, pInputChg))

    End Sub

    ''' <summary>
    ''' Filled by the table constructor; it is never Nothing, and it is the set of tests that
    ''' ProcessEvent and the completion check iterate.
    ''' </summary>
    Public ValveList As New List(Of clsValveTest)
    Public mRWTestValveDtl As ProfileValveTestDtlRow
    ''' <summary>
    ''' WriteTestResultRec(clsValve) writes a row only while the current profile step is at or below
    ''' this value.
    ''' </summary>
    Public ProfileDtl_LastStep As Integer

    Public Sub SetValvTestDetl(ByVal prwTestValveDtl As ProfileValveTestDtlRow)

        mRWTestValveDtl = prwTestValveDtl

    End Sub
    ''' <summary>
    ''' Queues the same event that the manager raises itself when all groups have completed, which
    ''' closes open valves and ends the thread.
    ''' </summary>
    Public Sub TestComplete()

        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.TestComplete))

    End Sub

    ''' <summary>
    ''' An empty pType queues a Shutdown with no data, and the stopped record's Description is then
    ''' empty; any other text is stored as that Description.
    ''' </summary>
    Public Sub ShutdownValveTestMgr(Optional pType As String = "")


        If pType = "" Then
            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.Shutdown))
        Else

            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.Shutdown, pType))

        End If


    End Sub

    ''' <summary>
    ''' Each pass checks ShutdownEvent for 100 ms, initialises once, drains every queued event, and
    ''' then blocks until shutdown, a queue signal or the wakeup timeout. Exceptions set Faulted but
    ''' do not end the loop.
    ''' </summary>
    Protected Overrides Sub ThreadMain()

        Const PowerDownWaitIntervalMS As Integer = 10000

        Dim PhaseWaitTime As Integer = 0

        ' Event array for WaitAny
        Dim EventArray() As System.Threading.WaitHandle = _
           New System.Threading.WaitHandle() _
            {ShutdownEvent, _
             mEventQueue.WaitDequeue _
            }

        Dim Shutdown As Boolean = False
        Dim Waited As Integer = -1
        Do

            Try
                ' Tested first on every pass, so once shutdown is signalled no further queued
                ' events are processed.
                If ShutdownEvent.WaitOne(100, False) Then
                    Shutdown = True
                    Continue Do
                End If


                If Not Initialized Then

                    InitEntry()

                Else


                    ' Everything queued is handled before waiting, so events queued during a
                    ' previous pass are not delayed until the next wakeup.
                    While Not mEventQueue.IsEmpty()

                        ProcessEvent(mEventQueue.Dequeue())

                    End While


                    ' The outcome only decides when the next pass starts; the Select cases take no
                    ' action because the top of the loop handles both shutdown and queued events.
                    Waited = WaitHandle.WaitAny(EventArray, mWakeupInterval, False)

                    Select Case Waited
                        Case 0
                            '   Shutdown event - handled above
                        Case 1
                            '  Event dequeued - handled above
                        Case WaitHandle.WaitTimeout
                    End Select


                End If
            Catch e As Exception
                SetState(CtrlState.Faulted)
                AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.ThreadMain: Exception in ThreadMain: {0}", e.Message)
            End Try
        Loop Until Shutdown

        ' Reached only after ShutdownEvent has been seen. Complete stays, so frmMain still sees a
        ' finished test when it handles ValveTestComplete after this thread has ended.
        If mCurrentState <> CtrlState.Complete Then SetState(CtrlState.Stopped)

    End Sub


    ''' <summary>
    ''' Runs only on the manager thread, so the valve, test and database work for different events
    ''' never overlaps. An exception from one event is logged and the remaining events are still
    ''' processed.
    ''' </summary>
    Private Sub ProcessEvent(Ev As CtrlEvent)

        Try

            AppLogger.LogMsg(LogLevel.Debug, "clsValveTestManager.ProcessEvent: Ev.eventid=" & Ev.EventId.ToString)
            Select Case Ev.EventId

                Case CtrlEventId.ReceivedInput
                    AppLogger.LogMsg(LogLevel.Debug, "clsValveTestManager.ProcessEvent: ReceivedInput")

                    ' Every group test gets the feedback pin index and decides for itself whether
                    ' it matches one of its valves.
                    Dim ic As InputChange = Ev.Data

                    For Each vt As clsValveTest In ValveList

                        AppLogger.LogMsg(LogLevel.Debug, "clsValveTestManager.ProcessEvent: ReceivedInput-vt.ReceivedValveResponse; Valve FeedBackPin=" & ic.Index.ToString())
                        vt.ReceivedValveResponse(ic.Index)

                    Next

                Case CtrlEventId.LostInput
                    AppLogger.LogMsg(LogLevel.Debug, "clsValveTestManager.ProcessEvent: LostInput")

                    Dim ic As InputChange = Ev.Data
                    ' Unlike ReceivedInput, the manager matches the pin to valves here and passes
                    ' each test the valve number whose FeedBackPin equals the index.
                    For Each vt As clsValveTest In ValveList
                        For Each vlv As clsValve In vt.ValvesInGroup
                            If vlv.FeedBackPin = ic.Index Then
                                AppLogger.LogMsg(LogLevel.Debug, "clsValveTestManager.ProcessEvent: LostInput-vt.LostInput; Valve#=" & vlv.ValveNbr.ToString())
                                vt.LostInput(vlv.ValveNbr)
                            End If

                        Next
                    Next

                Case CtrlEventId.CycleValveOn
                    AppLogger.LogMsg(LogLevel.Debug, "clsValveTestManager.ProcessEvent: CycleValveOn")
                    ' The output is switched first, and then every valve with the same ValveNbr in
                    ' any group has its command-issued handle set, so tests waiting on that handle
                    ' resume only after the output event is raised.
                    Dim cValve As clsValve = Ev.Data
                    ' Fire CycleValveEvent. Subscriber will handle setting the digital out.
                    RaiseEvent CycleValve(cValve.ControlPin, True)

                    For Each vt As clsValveTest In ValveList
                        For Each vlv As clsValve In vt.ValvesInGroup
                            If vlv.ValveNbr = cValve.ValveNbr Then
                                AppLogger.LogMsg(LogLevel.Debug, "clsValveTestManager.ProcessEvent: CycleValveOn - mreCmdIssued.set Valve#={0}", vlv.ValveNbr.ToString())
                                vlv.mreCommandIssued.Set()
                            End If

                        Next
                    Next


                Case CtrlEventId.CycleValveOff

                    AppLogger.LogMsg(LogLevel.Debug, "clsValveTestManager.ProcessEvent: CycleValveOff")
                    Dim cValve As clsValve = Ev.Data
                    ' Fire CycleValveEvent. Subscriber will handle setting the digital out.
                    RaiseEvent CycleValve(cValve.ControlPin, False)

                    For Each vt As clsValveTest In ValveList
                        For Each vlv As clsValve In vt.ValvesInGroup
                            If vlv.ValveNbr = cValve.ValveNbr Then
                                AppLogger.LogMsg(LogLevel.Debug, "clsValveTestManager.ProcessEvent: CycleValveOff - mreCmdIssued.set Valve#={0}", vlv.ValveNbr.ToString())
                                vlv.mreCommandIssued.Set()
                            End If

                        Next
                    Next

                ' Data must hold a control pin number; that pin is driven on through the
                ' CycleValve subscriber.
                Case CtrlEventId.StartTest
                    AppLogger.LogMsg(LogLevel.Debug, "clsValveTestManager.ProcessEvent: StartTest")
                    ' Fire CycleValveEvent. Subscriber will handle setting the digital out.
                    RaiseEvent CycleValve(CInt(Ev.Data), True)

                Case CtrlEventId.ValveOpened
                    AppLogger.LogMsg(LogLevel.Debug, "clsValveTestManager.ProcessEvent: ValveOpened")

                ' Only valves still in Open status are touched: their outputs are released and a
                ' shutdown detail row is written for each, and then their group test is stopped.
                Case CtrlEventId.TestComplete

                    ' Being sure to close any open valves from cancelled tests.
                    For Each vt As clsValveTest In ValveList
                        For Each vlv As clsValve In vt.ValvesInGroup
                            If vlv.CycleStatus = clsValveTest.CycleStat.Open Then
                                RaiseEvent CycleValve(vlv.ControlPin, False)
                                ' A valve caught mid-test is recorded as Incomplete, which
                                ' WriteTestResultRec stores as code 9.
                                If (vlv.ValveTestPhase = TestSequence.Testing) Then
                                    vlv.TestResult = clsValveTest.TestResult.Incomplete
                                End If
                                vt.ValveTestStat = Status.InActive
                                WriteTestResultRec(vlv, vt.VerificationType)
                                vt.StopTest()
                            End If
                        Next
                    Next

                    ' Complete is set first: frmMain reads State when it handles the event.
                    SetState(CtrlState.Complete)
                    RaiseEvent ValveTestComplete()

                    Shutdown()

                Case CtrlEventId.Shutdown

                    ' Data is optional; without it the stopped record's Description is an empty
                    ' string.
                    Dim pShutDownType As String = ""

                    If Ev.Data IsNot Nothing Then
                        pShutDownType = Ev.Data

                    End If

                    If ValveList IsNot Nothing Then
                        For Each vt As clsValveTest In ValveList
                            vt.StopTest()
                        Next
                    End If

                    ' One VCT-Stopped row is written per shutdown, after all tests are stopped, so
                    ' no valve row is written after it by this path.
                    WriteTestResultRec(pShutDownType)

                    SetState(CtrlState.Stopped)
                    Shutdown()

            End Select

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.ProcessEvent: Exception:" & ex.ToString)

        End Try


    End Sub

    ''' <summary>
    ''' Wires each test's callbacks to this manager before starting it, so no ValveCycle request can
    ''' be missed. If an exception escapes, Initialized stays False and ThreadMain calls InitEntry
    ''' again on its next pass.
    ''' </summary>
    Private Sub InitEntry()

        Try

            ' Assigned directly rather than through SetState, so no StatusChange is raised for
            ' Initializing.
            mCurrentState = CtrlState.Initializing

            For Each vt As clsValveTest In ValveList
                AddHandler vt.ValveCycle, AddressOf mValveTest_ValveCycle
                AddHandler vt.ValveCycleTestComplete, AddressOf mValveTest_ValveCycleTestComplete

                Dim timerCtr As Integer = 0
                ' Polls every 100 ms for up to 10 tries, about one second, and then starts the
                ' test even if the row is still missing.
                While vt.rwProfileDetl Is Nothing
                    System.Threading.Thread.Sleep(100)

                    timerCtr += 1
                    If timerCtr = 10 Then
                        Exit While
                    End If
                End While

                vt.StartTest()
            Next

            Initialized = True
            SetState(CtrlState.Running)

        Catch ex As Exception

            MsgBox(ex.ToString)

            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.InitEntry: Exception:" & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Called on the test's thread; it only queues the request, so the output is switched and the
    ''' handle set on the manager thread.
    ''' </summary>
    Private Sub mValveTest_ValveCycle(pclsValve As clsValve, pOnOff As Boolean)

        If pOnOff = True Then
            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.CycleValveOn, pclsValve))
        Else
            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.CycleValveOff, pclsValve))
        End If


    End Sub

    ''' <summary>
    ''' A single group finishing one cycle passes TestAllComplete False, and its ValveCycleComplete
    ''' subscriber writes the cycle record. A group that has finished all its cycles passes True and
    ''' triggers the whole-test check.
    ''' </summary>
    Private Sub mValveTest_ValveCycleTestComplete(pValveTest As clsValveTest, TestAllComplete As Boolean)

        Try

            Dim vt As clsValveTest = pValveTest

            If TestAllComplete = False Then
                ' DB writing is handled in the event trapper for this event in FRM

                RaiseEvent ValveCycleComplete(vt)

                For Each vd As clsValve In vt.ValvesInGroup

                Next

            End If

            AppLogger.LogMsg(LogLevel.Debug, "clsValveTestManager.mValveTest_ValveCycleTestComplete: RaisedEvent ValveCycleComplete RecordType=" & pValveTest.RecordType)


            ' TestComplete is queued only when every group is Completed. With two groups, the
            ' first to finish sees the other still running and does nothing; the second finds both
            ' Completed and queues it.
            If TestAllComplete Then
                Dim allTestsComplete As Boolean = True
                For Each vtl As clsValveTest In ValveList
                    If vtl.ValveTestStat <> Status.Completed Then
                        allTestsComplete = False

                    End If

                Next

                If allTestsComplete = True Then
                    mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.TestComplete))
                End If

            End If


        Catch ex As Exception

            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.mValveTest_ValveCycleTestComplete: Exception:" & ex.ToString)

        End Try


    End Sub


    ''' <summary>
    ''' StatusChange fires only when the state actually changes, so repeated calls with the same
    ''' state are silent.
    ''' </summary>
    Protected Sub SetState(NewState As CtrlState)
        If mCurrentState <> NewState Then
            RaiseEvent StatusChange(Me, NewState)
        End If
        mCurrentState = NewState

    End Sub

    ''' <summary>
    ''' Writes one detail row for a single valve when the test ends with that valve still open. A
    ''' fresh table is used each call, so Update inserts only this row.
    ''' </summary>
    Public Sub WriteTestResultRec(pValve As clsValve, pVerifyType As String)

        Try


            ' Beyond the last profile step nothing is written and the method returns silently.
            If rwProfileDetl._Step <= ProfileDtl_LastStep Then

                Dim dtblDtl As New ResultDetailDataTable

                AppLogger.LogMsg(LogLevel.Debug, "clsValveTestManager.WriteTestResultRec: Record Type= ShuttingDown")

                Dim rwResDtl As ResultDetailRow = dtblDtl.NewResultDetailRow()
                With rwResDtl
                    .ResultMstrKey = rwResultMstr.ResultMstrKey
                    .ProfileStep = rwProfileDetl._Step
                    .ValveNbr = pValve.ValveNbr
                    .ValveID = pValve.ValveID
                    ' Result codes stored: Passed is 1, Incomplete is 9, and any other result is
                    ' 0.
                    If pValve.TestResult = clsValveTest.TestResult.Passed Then
                        .ValveTestResult = 1
                    ElseIf pValve.TestResult = clsValveTest.TestResult.Incomplete Then
                        .ValveTestResult = 9
                    Else
                        .ValveTestResult = 0
                    End If

                    .RecordType = "ValveTest-ShutDown"
                    .Temperature = Me.CurrentTemp
                    .Humidity = Me.CurrentHumidity
                    .Pressure = Me.CurrentPressure

                    Dim ts As TimeSpan
                    ' The match ignores case. Response time is the verification time minus the
                    ' command time for the chosen direction; for example, an open commanded at
                    ' 12.000 s and verified at 12.250 s stores 250.
                    If pVerifyType.ToUpper = "OPEN" Then
                        ts = pValve.OpenVerificationTime - pValve.OpenValveTime
                    Else
                        ts = pValve.CloseVerificationTime - pValve.CloseValveTime

                    End If
                    .ValveResponseTime = CDec(ts.TotalMilliseconds)

                    .Description = "Valve Test Complete - Shutting Down"
                    .TimeStamp = Now
                    .EndEdit()
                End With

                ' The row is added in Added state, so Update issues an insert for it; the
                ' connection is then closed explicitly.
                dtblDtl.AddResultDetailRow(rwResDtl)
                taTestResultDtl.Update(dtblDtl)

                taTestResultDtl.Connection.Close()

            End If

        Catch ex As Exception

            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.WriteTestResultRec: Exception:" & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the single VCT-Stopped row for a shutdown, with valve-specific columns null and the
    ''' shutdown type in Description. It reads rwResultMstr and rwProfileDetl, so both must already
    ''' be set.
    ''' </summary>
    Private Sub WriteTestResultRec(pShutType As String)


        Try
            AppLogger.LogMsgUncond(LogLevel.Debug, "clsValveTestManager.WriteTestResultRec: Record Type=VCT-Stopped pShutType=" & pShutType)

            ' dsSolvenex is reused across calls; clearing it keeps Update from resending rows
            ' from an earlier call.
            dsSolvenex.ResultDetail.Clear()
            Dim rwResDtl As ResultDetailRow = dsSolvenex.ResultDetail.NewResultDetailRow()
            With rwResDtl
                .ResultMstrKey = rwResultMstr.ResultMstrKey
                .ProfileStep = rwProfileDetl._Step
                .SetValveNbrNull()
                .SetValveIDNull()
                .SetValveTestResultNull()
                .RecordType = "VCT-Stopped"
                .Temperature = Me.CurrentTemp
                .Humidity = Me.CurrentHumidity
                .Pressure = Me.CurrentPressure
                .SetValveResponseTimeNull()
                .Description = pShutType
                .TimeStamp = Now
                .EndEdit()
            End With

            dsSolvenex.ResultDetail.AddResultDetailRow(rwResDtl)
            taTestResultDtl.Update(dsSolvenex.ResultDetail)


            taTestResultDtl.Connection.Close()

        Catch ex As Exception

            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.WriteTestResultRec: Exception:" & ex.ToString)
        End Try


    End Sub


End Class
