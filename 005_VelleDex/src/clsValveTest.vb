' Runs a timed open/close cycle test for one group of valves and records each step as a row in the
' ResultDetail table. A repeat object (clsRepeatTest) starts each cycle through RepeatTrigger. The
' cycle then moves through one-shot timers: open command, an optional wait for feedback under a
' timeout, the open hold, the close command, the close hold, and completion, which either re-arms
' the repeat or raises the final completion event. Valve feedback arrives through
' ReceivedValveResponse and LostInput, which advance each valve's phase and start the next timer
' once every valve has answered. VerificationType ("OPEN", "CLOSE" or anything else) decides which
' feedback is awaited, and each step writes a record through vtWriteTestResultRec, which reads the
' shared mRecordType and mDescription fields set just before the call.
Imports RenleTro.Logger

Public Class clsValveTest
    ''' <summary>
    ''' Phase of a cycle, kept both for the group (ValveTestPhase) and for each clsValve;
    ''' ReceivedValveResponse and LostInput test the per-valve value to decide whether every valve
    ''' has answered.
    ''' </summary>
    Public Enum TestSequence
        Start
        Closed
        Open
        WaitForOpenVerify
        ReceivedOpenVerify
        Testing
        Complete
        WaitForCloseVerify
        ReceivedCloseVerify
        Finished
        Stopped
    End Enum

    ''' <summary>
    ''' Only Active lets tmrRepeat_RepeatTrigger start a cycle; Complete_ValveCycleTest sets
    ''' Completed and StopTest sets InActive.
    ''' </summary>
    Public Enum Status
        Active
        InActive
        Completed
    End Enum

    ''' <summary>
    ''' Stored in result rows as 1 for Passed, 9 for Incomplete and 0 for Testing or Failed.
    ''' </summary>
    Public Enum TestResult
        Testing
        Passed
        Failed
        Incomplete
    End Enum

    ''' <summary>
    ''' Last command sent to a valve, or under OPEN verification the last feedback seen; StopTest
    ''' and Complete_ValveCycleTest send a close to valves still marked Open.
    ''' </summary>
    Public Enum CycleStat
        Open
        Close
    End Enum
    Public ValveTestResult As TestResult

    Public ValveTestPhase As TestSequence
    Private mValveGroupNbr As Integer
    Private mValveGroupDesc As String
    Private mVerificationType As String
    ''' <summary>
    ''' The timeout, open hold and close hold are held in milliseconds once the constructor has
    ''' converted them.
    ''' </summary>
    Private mTimeOut As Integer
    Private mOpenValue As Integer
    Private mOpenUOM As String
    Private mCloseValue As Integer
    Private mCloseUOM As String
    ''' <summary>
    ''' Number of cycles each valve must reach; -1 or less makes Complete_ValveCycleTest restart the
    ''' repeat source after every cycle.
    ''' </summary>
    Private mValveTestCount As Integer
    ''' <summary>
    ''' Key of the result master row, written into every detail row.
    ''' </summary>
    Private mResultMstrKey As Integer
    Private mOpenValveTime As DateTime
    Private mOpenVerificationTime As DateTime
    Private mCloseValveTime As DateTime
    Private mCloseVerificationTime As DateTime
    Private mValveTestStat As Status
    Private mRecordType As String
    Private mDescription As String
    Private mCurrentTemp As Double

    Private mCurrentValve As clsValve

    ''' <summary>
    ''' Group-level cycle counter, raised once per repeat trigger; per-valve counts live on each
    ''' clsValve.
    ''' </summary>
    Public TestCount As Integer = 0
    Public PassCount As Integer = 0
    Public FailCount As Integer = 0
    ''' <summary>
    ''' Source of RepeatTrigger, which starts each cycle; it is stopped while a cycle runs and
    ''' restarted when the cycle completes.
    ''' </summary>
    Private tmrRepeat As clsRepeatTest
    ''' <summary>
    ''' One-shot timers (AutoReset False) for the open hold, the close hold and the feedback
    ''' timeout; each fires once after Enabled is set to True.
    ''' </summary>
    Private stmrOpen As Timers.Timer
    Private stmrClose As Timers.Timer
    Private stmrTimeOut As Timers.Timer

    Private dsSolvenex As dsSolvenexEnvironmentTest
    ''' <summary>
    ''' Scratch table cleared before each write, so every Update sends only the row just added.
    ''' </summary>
    Private tblResltDtl As New dsSolvenexEnvironmentTest.ResultDetailDataTable
    Private tarsltdtl As New dsSolvenexEnvironmentTestTableAdapters.ResultDetailTableAdapter

    Public ValvesInGroup As List(Of clsValve)
    Protected mrwProfileMstr As dsSolvenexEnvironmentTest.ProfileMasterRow
    Protected mrwProfileDetl As dsSolvenexEnvironmentTest.ProfileDetailRow

    ''' <summary>
    ''' pOnOff True asks the handler to open the valve, False to close it.
    ''' </summary>
    Public Event ValveCycle As ValveCycleDelegate
    Public Delegate Sub ValveCycleDelegate(pclsValve As clsValve, pOnOff As Boolean)

    ''' <summary>
    ''' Raised with False once per valve at the end of every cycle, and with True once the whole
    ''' group has reached ValveTestCount.
    ''' </summary>
    Public Event ValveCycleTestComplete As ValveCycleTestCompleteDelegate
    Public Delegate Sub ValveCycleTestCompleteDelegate(pValveTest As clsValveTest, TestAllComplete As Boolean)
    ''' <summary>
    ''' Handles that tmrRepeat_RepeatTrigger and stmrOpen_tick wait on with WaitAll before arming
    ''' the timeout, so the timeout counts only from when every command is confirmed issued; this
    ''' class only reads the array.
    ''' </summary>
    Public mreCmndIssuedGrp() As System.Threading.ManualResetEvent

    Public Property CurrentValve As clsValve
        Get
            Return mCurrentValve
        End Get
        Set(value As clsValve)
            mCurrentValve = value
        End Set
    End Property

    Public Property ValveGroupNbr As Integer
        Get
            Return mValveGroupNbr
        End Get
        Set(value As Integer)
            mValveGroupNbr = value
        End Set
    End Property

    Public Property ValveGroupDesc As String
        Get
            Return mValveGroupDesc
        End Get
        Set(value As String)
            mValveGroupDesc = value
        End Set
    End Property

    Public Property VerificationType As String
        Get
            Return mVerificationType
        End Get
        Set(value As String)
            mVerificationType = value
        End Set
    End Property
    ''' <summary>
    ''' The setter takes seconds and stores milliseconds, so setting 5 makes the getter return 5000.
    ''' </summary>
    Public Property TimeOut As Integer
        Get
            Return mTimeOut
        End Get
        Set(value As Integer)
                mTimeOut = value * 1000
        End Set
    End Property
    Public Property OpenValue As Integer
        Get
            Return mOpenValue
        End Get
        Set(value As Integer)
            mOpenValue = value
        End Set
    End Property
    Public Property OpenUOM As String
        Get
            Return mOpenUOM
        End Get
        Set(value As String)
            mOpenUOM = value
        End Set
    End Property
    Public Property CloseValue As Integer
        Get
            Return mCloseValue
        End Get
        Set(value As Integer)
            mCloseValue = value
        End Set
    End Property
    Public Property CloseUOM As String
        Get
            Return mCloseUOM
        End Get
        Set(value As String)
            mCloseUOM = value
        End Set
    End Property
    Public Property ValveTestStat As Status
        Get
            Return mValveTestStat
        End Get
        Set(value As Status)
            mValveTestStat = value
        End Set
    End Property

    Public Property OpenValveTime As DateTime
        Get
            Return mOpenValveTime
        End Get
        Set(value As DateTime)
            mOpenValveTime = value
        End Set
    End Property
    Public Property OpenVerificationTime As DateTime
        Get
            Return mOpenVerificationTime
        End Get
        Set(value As DateTime)
            mOpenVerificationTime = value
        End Set
    End Property
    Public Property CloseValveTime As DateTime
        Get
            Return mCloseValveTime
        End Get
        Set(value As DateTime)
            mCloseValveTime = value
        End Set
    End Property
    Public Property CloseVerificationTime As DateTime
        Get
            Return mCloseVerificationTime
        End Get
        Set(value As DateTime)
            mCloseVerificationTime = value
        End Set
    End Property
    Public Property rwProfileMstr As dsSolvenexEnvironmentTest.ProfileMasterRow
        Get
            Return mrwProfileMstr
        End Get
        Set(value As dsSolvenexEnvironmentTest.ProfileMasterRow)
            mrwProfileMstr = value
        End Set
    End Property
    Public Property rwProfileDetl As dsSolvenexEnvironmentTest.ProfileDetailRow
        Get
            Return mrwProfileDetl
        End Get
        Set(value As dsSolvenexEnvironmentTest.ProfileDetailRow)
            mrwProfileDetl = value
        End Set
    End Property
    Public Property RecordType As String
        Get
            Return mRecordType
        End Get
        Set(value As String)
            mRecordType = value
        End Set
    End Property
    Public Property Description As String
        Get
            Return mDescription
        End Get
        Set(value As String)
            mDescription = value
        End Set
    End Property
    Public Property ValveTestCount As Integer
        Get
            Return mValveTestCount
        End Get
        Set(value As Integer)
            mValveTestCount = value
        End Set
    End Property
    Property CurrentTemp As Double
        Get
            Return mCurrentTemp
        End Get
        Set(value As Double)
            mCurrentTemp = value
            ' In Degrees repeat mode each new reading is passed to the repeat object so it can
            ' evaluate the change; in other modes the value is only stored.
            If tmrRepeat IsNot Nothing Then
                If tmrRepeat.RepeatType = clsRepeatTest.RepeatOptions.Degrees Then
                    tmrRepeat.CheckDegree(mCurrentTemp)
                End If
            End If
        End Set
    End Property

    Public Sub New()
        'do nothing
    End Sub

    ''' <summary>
    ''' Reads one profile detail row to build the repeat source and the three timers, converting
    ''' every duration to milliseconds. Any exception is logged and shown in a message box, and
    ''' fields assigned after the failing step, such as ValvesInGroup, stay unset.
    ''' </summary>
    Public Sub New(pRwProfValveTestDtl As dsSolvenexEnvironmentTest.ProfileValveTestDtlRow, pCurntTemp As Double, pResultMstrKey As Integer)
        AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.New")
        Try
            tarsltdtl.Connection.ConnectionString = My.Settings.SettingsConnectionString

            mResultMstrKey = pResultMstrKey

            ' DEGREES builds a temperature-based repeat from RepeatValue and the current
            ' temperature, TIMES builds a seconds repeat with value 0, and the remaining units use
            ' RepeatValue in that unit.
            If pRwProfValveTestDtl.RepeatIncrement.ToUpper = "DEGREES" Then
                tmrRepeat = New clsRepeatTest(pRwProfValveTestDtl.RepeatValue, pCurntTemp, clsRepeatTest.RepeatOptions.Degrees)

            ElseIf pRwProfValveTestDtl.RepeatIncrement.ToUpper = "TIMES" Then
                tmrRepeat = New clsRepeatTest(0, clsRepeatTest.RepeatOptions.Seconds)
            Else
                ' Text other than SECONDS, MINUTES or HOURS leaves mRepeatOpt at its default enum
                ' value.
                Dim mRepeatOpt As clsRepeatTest.RepeatOptions
                Select Case pRwProfValveTestDtl.RepeatIncrement.ToUpper
                    Case "SECONDS"
                        mRepeatOpt = clsRepeatTest.RepeatOptions.Seconds
                    Case "MINUTES"
                        mRepeatOpt = clsRepeatTest.RepeatOptions.Minutes
                    Case "HOURS"
                        mRepeatOpt = clsRepeatTest.RepeatOptions.Hours
                End Select
                tmrRepeat = New clsRepeatTest(pRwProfValveTestDtl.RepeatValue, mRepeatOpt)
            End If
            ' Wired after the branch, so every repeat mode reports through
            ' tmrRepeat_RepeatTrigger.
            AddHandler tmrRepeat.RepeatTrigger, AddressOf tmrRepeat_RepeatTrigger

            stmrOpen = New Timers.Timer
            AddHandler stmrOpen.Elapsed, AddressOf stmrOpen_tick
            stmrOpen.AutoReset = False

            stmrClose = New Timers.Timer
            AddHandler stmrClose.Elapsed, AddressOf stmrClose_Tick
            stmrClose.AutoReset = False

            stmrTimeOut = New Timers.Timer
            stmrTimeOut.AutoReset = False
            AddHandler stmrTimeOut.Elapsed, AddressOf stmrTimeOut_Tick

            With pRwProfValveTestDtl
                mVerificationType = .VerificationType
                ' Timeout seconds become milliseconds, e.g. 10 becomes 10000.
                mTimeOut = .TimeOut * 1000
                stmrTimeOut.Interval = CDbl(mTimeOut)
                AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.New - TimeOut timer Interval= {0}", stmrTimeOut.Interval.ToString)
                ' MINUTES and HOURS are scaled, and any other unit is taken as seconds: 2 MINUTES
                ' gives 120000, 1 HOURS gives 3600000 and 30 SECONDS gives 30000. The arithmetic
                ' is Integer, so anything beyond about 596 hours overflows and is caught below.
                If .OpenValveIncrement.ToUpper = "MINUTES" Then
                    mOpenValue = .OpenValveValue * 1000 * 60
                Else
                    If .OpenValveIncrement.ToUpper = "HOURS" Then
                        mOpenValue = .OpenValveValue * 1000 * 60 * 60
                    Else
                        mOpenValue = .OpenValveValue * 1000
                    End If

                End If
                mOpenUOM = .OpenValveIncrement
                stmrOpen.Interval = CDbl(mOpenValue)

                ' Same conversion for the close hold; the CloseValue setter used below stores the
                ' value unchanged.
                If .CloseValveIncrement.ToUpper = "MINUTES" Then
                    mCloseValue = .CloseValveValue * 1000 * 60
                Else
                    If .CloseValveIncrement.ToUpper = "HOURS" Then
                        CloseValue = .CloseValveValue * 1000 * 60 * 60
                    Else
                        CloseValue = .CloseValveValue * 1000
                    End If
                End If
                mCloseUOM = .CloseValveIncrement
                stmrClose.Interval = CDbl(CloseValue)

                ' Group number, also written as ValveNbr on group-level result rows.
                ValveGroupNbr = .ValveGroup

            End With

            ValvesInGroup = New List(Of clsValve)
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel._Error, "clsValveTest.New: Exception:" & ex.ToString)
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Builds a clsValve from the row and result key and appends it; each cycle iterates the list
    ''' as it stands when the timer fires.
    ''' </summary>
    Public Sub AddValves(pRwProfValveTestDtl As dsSolvenexEnvironmentTest.ProfileValveTestDtlRow, pResultMstrKey As Integer)
        Dim mclsValve As New clsValve(pRwProfValveTestDtl, pResultMstrKey)
        If mclsValve IsNot Nothing Then
            Me.ValvesInGroup.Add(mclsValve)
        End If

    End Sub

    ''' <summary>
    ''' Writes the group's start record and then arms the repeat source; the first cycle begins when
    ''' it raises RepeatTrigger.
    ''' </summary>
    Public Sub StartTest()
        'write start record
        'start repeat timer
        Try
            mRecordType = "ValveTest-Start"
            mDescription = "Valve Group = " & Me.ValveGroupNbr.ToString & "; Verification Type= " & Me.VerificationType
            vtWriteTestResultRec()
            tmrRepeat.StartRepeatInterval()
            AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.StartTest")
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel._Error, "clsValveTest.StartTest: Exception:" & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Starts one cycle: stops the repeat source, sends an open command to every valve, and then
    ''' either waits for open feedback under the timeout (OPEN) or starts the open hold at once (any
    ''' other type). Nothing happens unless ValveTestStat is Active.
    ''' </summary>
    Private Sub tmrRepeat_RepeatTrigger()

        Try
            If Me.ValveTestStat = Status.Active Then
                Me.tmrRepeat.StopTimer() 'stop repeat timer until all cycles are complete
                AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.tmrRepeat_RepeatTrigger: " & Me.ValveGroupNbr.ToString & "; Send Cmd to Open Valve")

                ' Group TestCount and every valve's TestCount rise by one here, which
                ' Complete_ValveCycleTest later compares against ValveTestCount.
                Me.TestCount += 1
                Me.mOpenValveTime = Now
                Me.ValveTestPhase = TestSequence.Start
                'open each valve in group
                For Each mclsValve As clsValve In ValvesInGroup
                    With mclsValve
                        'Increment test count
                        .TestCount += 1
                        .OpenValveTime = Now
                        .ValveTestPhase = TestSequence.Start
                        .CycleStatus = CycleStat.Open
                        ' Only under OPEN verification is a valve marked Testing and put into
                        ' WaitForOpenVerify, the state that ReceivedValveResponse and the timeout
                        ' act on.
                        If Me.VerificationType.ToUpper = "OPEN" Then
                            .TestResult = TestResult.Testing
                            .ValveTestPhase = TestSequence.WaitForOpenVerify
                        End If


                        Me.mRecordType = "VCT-Open Valve"
                        Me.mDescription = "Valve = " & .ValveNbr.ToString & ";  Test count=" & .TestCount.ToString & "; Cmd Issued to Open Valve."
                        Me.vtWriteTestResultRec(.ValveNbr)

                        'Pop event
                        .mreCommandIssued.Reset()
                        ' The valve's command event was reset just before this, so it can be
                        ' signalled again once the open command has gone out.
                        RaiseEvent ValveCycle(mclsValve, True)

                    End With
                Next mclsValve

                If Me.VerificationType.ToUpper = "OPEN" Then
                    Me.ValveTestResult = TestResult.Testing
                    Me.ValveTestPhase = TestSequence.WaitForOpenVerify
                    AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.tmrRepeat_RepeatTrigger: " & Me.ValveGroupNbr.ToString & "; Verification Type 'OPEN'; Starting TimeOut Timer")

                    AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.tmrRepeat_RepeatTrigger: " & Me.ValveGroupNbr.ToString & "; Verification Type 'OPEN'; Starting TimeOut Timer -Before WaitAll")

                    ' Blocks this timer thread until every handle in mreCmndIssuedGrp is set, so
                    ' the timeout starts only after all open commands are issued.
                    System.Threading.WaitHandle.WaitAll(Me.mreCmndIssuedGrp)
                    AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.tmrRepeat_RepeatTrigger: " & Me.ValveGroupNbr.ToString & "; Verification Type 'OPEN'; Starting TimeOut Timer -After WaitAll")
                    stmrTimeOut.Enabled = True
                Else
                    ' With no open feedback to wait for, the open hold starts immediately.
                    Me.StartOpenTimer()
                End If
            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel._Error, "clsValveTest.tmrRepeat_RepeatTrigger: Exception:" & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Public so ReceivedValveResponse can start the hold once every valve reports open; it
    ''' refreshes the group open time and writes a record with the hold length in milliseconds.
    ''' </summary>
    Public Sub StartOpenTimer()
        'start open timer
        Try
            AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.StartOpenTimer: " & Me.ValveGroupNbr.ToString & "; Open for: " & Me.mOpenValue.ToString)
            mOpenValveTime = Now
            stmrOpen.Enabled = True
            Me.mRecordType = "VCT-OpenTimer.Start " & Me.TestCount.ToString
            Me.mDescription = "Valve Open Time count down started for " & Me.mOpenValue.ToString & " (msec)."
            Me.vtWriteTestResultRec()
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel._Error, "clsValveTest.StartOpenTimer: Exception:" & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Runs when the open hold elapses and sends close to every valve. OPEN then goes straight to
    ''' the close hold, CLOSE waits for command confirmation and arms the timeout, and other types
    ''' also start the close hold.
    ''' </summary>
    Private Sub stmrOpen_tick(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)

        Try
            AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.tmrOpen_Tick: " & Me.ValveGroupNbr.ToString & "; Valve has been open for required time.")
            stmrOpen.Enabled = False
            For Each mclsValve As clsValve In ValvesInGroup
                mclsValve.mreCommandIssued.Reset()
                RaiseEvent ValveCycle(mclsValve, False)
                mclsValve.CycleStatus = CycleStat.Close
                ' Under CLOSE each valve becomes Testing, so the timeout can fail it if LostInput
                ' never reports it closed.
                If Me.VerificationType.ToUpper = "OPEN" Then
                    mclsValve.ValveTestPhase = TestSequence.WaitForCloseVerify
                ElseIf Me.VerificationType.ToUpper = "CLOSE" Then
                    mclsValve.TestResult = TestResult.Testing
                    mclsValve.ValveTestPhase = TestSequence.WaitForCloseVerify
                End If
            Next mclsValve


            mRecordType = "VCT-OpenTimeCompleted"
            mDescription = "Valve Group = " & Me.ValveGroupNbr.ToString & "; Test Count = " & Me.TestCount.ToString & ";  Valve has been open for required time.  Issue CMD to close Valve."
            Me.vtWriteTestResultRec()

            If Me.VerificationType.ToUpper = "OPEN" Then
                Me.ValveTestPhase = TestSequence.WaitForCloseVerify
                AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.tmrOpen_Tick: " & Me.ValveGroupNbr.ToString & "; Open for required time; Ready to Start Close Timer")
            ElseIf Me.VerificationType.ToUpper = "CLOSE" Then
                AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.tmrOpen_Tick: " & Me.ValveGroupNbr.ToString & "; Cmd Issued to Close Valve; wait for close.")
                Me.ValveTestResult = TestResult.Testing
                Me.ValveTestPhase = TestSequence.WaitForCloseVerify
                AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.tmrRepeat_RepeatTrigger: " & Me.ValveGroupNbr.ToString & "; Verification Type 'OPEN'; Starting TimeOut Timer -Before WaitAll")
                ' Under CLOSE the close hold is not started here; LostInput starts it once every
                ' valve has lost its input, or the timeout enables it.
                System.Threading.WaitHandle.WaitAll(mreCmndIssuedGrp)
                AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.tmrRepeat_RepeatTrigger: " & Me.ValveGroupNbr.ToString & "; Verification Type 'OPEN'; Starting TimeOut Timer -After WaitAll")
                Me.stmrTimeOut.Enabled = True

            End If

            ' OPEN and every type other than CLOSE go on to the close hold without waiting for
            ' close feedback.
            If Me.VerificationType.ToUpper <> "CLOSE" Then StartCloseTimer()

            AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.tmrOpen_Tick: " & Me.ValveGroupNbr.ToString & "; EndOfModule; RecType=" & Me.RecordType)

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel._Error, "clsValveTest.StmrOpen_tick: Exception:" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the group close time, arms the close hold and writes a record with its length in
    ''' milliseconds; called directly by stmrOpen_tick or by LostInput under CLOSE.
    ''' </summary>
    Private Sub StartCloseTimer()
        'start close timer
        Try
            mCloseValveTime = Now
            stmrClose.Enabled = True
            AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.StartCloseTimer: Valve Group = " & Me.ValveGroupNbr.ToString & "; Open for: " & Me.mCloseValue.ToString & "; RecType=" & Me.RecordType)
            mRecordType = "VCT-CloseTimerStart " & Me.TestCount.ToString
            mDescription = "Valve Close Time count down started for " & Me.mCloseValue.ToString & " (msec)."
            Me.vtWriteTestResultRec()
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel._Error, "clsValveTest.StartCloseTimer: Exception:" & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' The close hold has elapsed, so the cycle is finished.
    ''' </summary>
    Private Sub stmrClose_Tick(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)

        Try
            AppLogger.LogMsg(LogLevel.Debug, "clsValveTest. stmrClose_Tick: Valve Group " & Me.ValveGroupNbr.ToString & "; Valve has been closed for required time.; Rectype=" & Me.RecordType)
            stmrClose.Enabled = False
            Complete_ValveCycleTest()
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel._Error, "clsValveTest.stmrClose_Tick: Exception:" & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Fails each valve still in Testing and writes a failure record for it, then continues the
    ''' cycle. OPEN re-enables the open hold and CLOSE re-enables the close hold, so a valve that
    ''' never answers does not stall the group.
    ''' </summary>
    Private Sub stmrTimeOut_Tick(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)

        Try
            'turn off all active timers
            stmrTimeOut.Enabled = False
            ' All three timers stop first, so no hold expires while failures are being recorded.
            stmrClose.Enabled = False
            stmrOpen.Enabled = False

            AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.tmrTimeOut_Tick: " & Me.ValveGroupNbr.ToString)
            For Each mclsValve As clsValve In ValvesInGroup
                AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.tmrTimeOut_Tick: ValveNbr= {0}; ValveTestPhase= {1}; TestResult= {2}", mclsValve.ValveNbr.ToString, mclsValve.ValveTestPhase.ToString, mclsValve.TestResult.ToString)
                If mclsValve.TestResult = TestResult.Testing Then
                    AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.tmrTimeOut_Tick: " & mclsValve.ValveNbr.ToString & "; TimeOut timer fired- Valve Failed.")
                    mclsValve.TestResult = TestResult.Failed
                    mclsValve.ValveTestPhase = TestSequence.Finished
                    mclsValve.FailCount += 1
                    mclsValve.FailTime = Now
                    Me.RecordType = "VCT-ValveFailed"
                    Me.Description = "Valve " & mclsValve.ValveNbr.ToString & "; TestCount = " & Me.TestCount.ToString & ";  Valve did not respond in required time."
                    Me.vtWriteTestResultRec(mclsValve.ValveNbr)

                End If
            Next mclsValve

            If Me.VerificationType.ToUpper = "OPEN" Then
                ' Enabling the timer directly bypasses StartOpenTimer, so no open-timer record is
                ' written and mOpenValveTime keeps its value from the trigger.
                Me.stmrOpen.Enabled = True
                Exit Sub
            End If

            If Me.VerificationType.ToUpper = "CLOSE" Then Me.stmrClose.Enabled = True
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel._Error, "clsValvestmrTimeOut_Tick.New: Exception:" & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Ends one cycle. It finishes every valve, passes them when verification is NONE, writes a
    ''' completion record per valve, and closes failed valves still open. Then it either marks the
    ''' group Completed or re-arms the repeat source.
    ''' </summary>
    Private Sub Complete_ValveCycleTest()
        Try
            AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.Complete_ValveCycleTest")
            Dim mValvesCompleted As Integer = 0
            For Each mclsValve As clsValve In ValvesInGroup
                mclsValve.ValveTestPhase = TestSequence.Finished

                If Me.VerificationType.ToUpper = "NONE" Then
                    mclsValve.PassCount += 1
                    mclsValve.TestResult = TestResult.Passed
                End If

                mRecordType = "VCT-Complete"
                mDescription = "Test Results: Totl Tests = " & mclsValve.TestCount.ToString & "; Passed = " & mclsValve.PassCount.ToString & "; Failed = " & mclsValve.FailCount.ToString

                Me.vtWriteTestResultRec(mclsValve.ValveNbr)

                'Send test complete event
                If mclsValve.TestCount >= Me.ValveTestCount Then
                    ' Counts valves that reached the required cycles; with ValveTestCount 3, a
                    ' valve at TestCount 3 counts and one at 2 does not.
                    mValvesCompleted += 1
                End If
                ' Raised with False for every valve, so listeners get one notification per valve
                ' per cycle.
                RaiseEvent ValveCycleTestComplete(Me, False)
            Next mclsValve

            'close any valves that have not been closed before the timeout check
            'and set the test results
            For Each mclsValve As clsValve In ValvesInGroup

                ' A valve that failed while still recorded Open gets a close command here.
                If mclsValve.CycleStatus = CycleStat.Open And mclsValve.TestResult = TestResult.Failed Then
                    RaiseEvent ValveCycle(mclsValve, False)
                    mclsValve.CycleStatus = CycleStat.Close
                End If
            Next
            ' With ValveTestCount 3 and two valves both at TestCount 3, mValvesCompleted is 2,
            ' which meets the list count, so the group completes; if either were at 2 the repeat
            ' source would restart. A value of -1 or below always restarts.
            If Me.ValveTestCount > -1 Then
                If mValvesCompleted >= Me.ValvesInGroup.Count Then
                    'all valves in group have completed test.  
                    Me.ValveTestStat = Status.Completed
                    RaiseEvent ValveCycleTestComplete(Me, True)
                Else
                    tmrRepeat.StartRepeatInterval()
                End If

            ElseIf Me.ValveTestCount <= -1 Then
                tmrRepeat.StartRepeatInterval()
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel._Error, "clsValveTest.Complete_ValveCycleTest: Exception:" & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Stops every timer including the repeat source, writes a VCT-Stopped row per valve carrying
    ''' the group totals, and closes any valve recorded Open. It sets InActive last, so a later
    ''' repeat trigger does nothing.
    ''' </summary>
    Public Sub StopTest()

        Try
            AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.StopTest")
            stmrTimeOut.Enabled = False
            Me.tmrRepeat.StopTimer()
            stmrClose.Enabled = False
            stmrOpen.Enabled = False

            For Each mclsValve As clsValve In ValvesInGroup
                ValveTestPhase = TestSequence.Stopped
                ValveTestResult = TestResult.Incomplete
                mRecordType = "VCT-Stopped"
                mDescription = "Test Results: Totl Tests = " & TestCount.ToString & "; Passed = " & PassCount.ToString & "; Failed = " & FailCount.ToString
                Me.vtWriteTestResultRec(mclsValve.ValveNbr)

                'if valves group was opened, then close
                If mclsValve.CycleStatus = CycleStat.Open Then
                    RaiseEvent ValveCycle(mclsValve, False)
                End If
            Next mclsValve

            Me.ValveTestStat = Status.InActive

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel._Error, "clsValveTest.Complete_ValveCycleTest: Exception:" & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Handles a feedback pin going active. The matching valve's open verification time is stamped,
    ''' and the valve then advances according to the verification type. Once every valve is in
    ''' ReceivedOpenVerify or Open, the timeout stops, and under OPEN the open hold starts.
    ''' </summary>
    Public Sub ReceivedValveResponse(pPinNbr As Integer)
        'check if all TERs that are not open, have an OPEN response
        'if so start open timer
        Try
            AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.ReceivedValveResponse; Feedback Pin= {0}", pPinNbr.ToString)

            Dim ReceivedResponseAllValves As Boolean = True
            For Each vlv As clsValve In ValvesInGroup

                ' Valves are matched by FeedBackPin here, whereas LostInput matches by ValveNbr.
                If vlv.FeedBackPin = pPinNbr Then

                    'if verification type is open and testphase = ready to verify open (ie haven't received
                    'open response yet and it's not equal to testing_opentimer or testing_closetimer
                    vlv.OpenVerificationTime = Now

                    If Me.mVerificationType.ToUpper = "OPEN" Then
                        AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.ReceivedValveResponse -Verify Type=Open; ValveTestPhase= {0}", vlv.ValveTestPhase.ToString)
                        vlv.CycleStatus = CycleStat.Open
                        ' Only a valve still awaiting verification passes; a response after the
                        ' timeout (phase Finished) updates CycleStatus but not the counts.
                        If vlv.ValveTestPhase = TestSequence.WaitForOpenVerify Then
                            vlv.ValveTestPhase = TestSequence.ReceivedOpenVerify
                            vlv.PassCount += 1
                            vlv.TestResult = TestResult.Passed
                            mRecordType = "VCT-ReceivedInput"
                            mDescription = "Valve:  " & vlv.ValveNbr.ToString & " valve has opened"
                            vtWriteTestResultRec(vlv.ValveNbr)
                        End If

                    ElseIf mVerificationType.ToUpper = "CLOSE" Then
                        AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.ReceivedValveResponse -Verify Type=Close; ValveTestPhase= {0}", vlv.ValveTestPhase.ToString)
                        ' Under CLOSE an open response only moves the valve to Open, which the
                        ' all-valves check below accepts.
                        vlv.ValveTestPhase = TestSequence.Open
                    Else
                        vlv.ValveTestPhase = TestSequence.ReceivedOpenVerify
                        vlv.CycleStatus = CycleStat.Open
                    End If

                End If
                ' Checked for every valve, not only the matched one, so the group counts as
                ' answered only when all valves have responded.
                If vlv.ValveTestPhase <> TestSequence.ReceivedOpenVerify And vlv.ValveTestPhase <> TestSequence.Open Then
                    ReceivedResponseAllValves = False
                End If
            Next vlv

            If ReceivedResponseAllValves = True Then
                stmrTimeOut.Enabled = False
                If Me.mVerificationType.ToUpper = "OPEN" Then
                    Me.StartOpenTimer()
                ElseIf Me.mVerificationType.ToUpper = "CLOSE" Then
                    'Do Nothing at this point
                End If

            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel._Error, "clsValveTest.ReceivedValveResponse: Exception:" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Handles a valve's input dropping, matched by ValveNbr. Under CLOSE a valve awaiting close
    ''' verification passes and has its close time stamped. Once every valve is in
    ''' ReceivedOpenVerify or ReceivedCloseVerify, the timeout stops, and under CLOSE the close hold
    ''' starts.
    ''' </summary>
    Public Sub LostInput(pValveNbr As Integer)
        'Verify close verification, that all valves have have responded
        Try
            AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.LostInput; PinNbr= {0}", pValveNbr.ToString)
            Dim ReceivedResponseAllValves As Boolean = True
            For Each vlv As clsValve In ValvesInGroup
                If vlv.ValveNbr = pValveNbr Then
                    If Me.VerificationType.ToUpper = "OPEN" Then
                        ' Under OPEN a lost input only records that the valve is now closed.
                        vlv.CycleStatus = CycleStat.Close
                    ElseIf Me.VerificationType.ToUpper = "CLOSE" Then
                        AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.LostInput -Verify Type=Close; ValveTestPhase= {0}", vlv.ValveTestPhase.ToString)
                        If vlv.ValveTestPhase = TestSequence.WaitForCloseVerify Then

                            vlv.ValveTestPhase = TestSequence.ReceivedCloseVerify
                            vlv.PassCount += 1
                            vlv.TestResult = TestResult.Passed
                            vlv.CloseVerificationTime = Now
                        End If
                    End If

                    ' A record is written only for OPEN or CLOSE verification; other types change
                    ' no state here.
                    If Me.VerificationType.ToUpper = "OPEN" Or Me.VerificationType.ToUpper = "CLOSE" Then
                        mRecordType = "VCT-InputLost"
                        mDescription = "Valve Nbr = " & vlv.ValveNbr.ToString & "; TestCount = " & vlv.TestCount.ToString & ";  Verification Type = " & Me.VerificationType
                        AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.LostInput  RecType=: " & Me.RecordType & "  Desc=: " & Me.mDescription)
                        vtWriteTestResultRec(vlv.ValveNbr)
                    End If
                End If

                AppLogger.LogMsg(LogLevel.Debug, "ClsValveTest.LostInput-Test of ReceivedResponseAllValves - Valve#= {0}; Testphase= {1}", vlv.ValveNbr.ToString, vlv.ValveTestPhase.ToString)
                If vlv.ValveTestPhase <> TestSequence.ReceivedOpenVerify And vlv.ValveTestPhase <> TestSequence.ReceivedCloseVerify Then
                    ReceivedResponseAllValves = False
                    AppLogger.LogMsg(LogLevel.Debug, "ClsValveTest.LostInput-ReceivedResponseAllValves = 'False'")
                End If
            Next vlv

            If ReceivedResponseAllValves = True Then
                AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.LostInput -ReceivedResponseAllValves")
                stmrTimeOut.Enabled = False
                If Me.mVerificationType.ToUpper = "CLOSE" Then
                    Me.StartCloseTimer()
                End If
            End If
            
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel._Error, "clsValveTest.LostInput: Exception:" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one group-level row. ValveNbr holds the group number and the result is coded 1, 9 or
    ''' 0 from ValveTestResult. Readings come from the global temperature, humidity and pressure,
    ''' and RecordType and Description come from the shared fields set by the caller.
    ''' </summary>
    Public Sub vtWriteTestResultRec()
        Try
            AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.vtWriteTestResultRec: Record Type=" & Me.RecordType)
            Dim rwResultDtl As dsSolvenexEnvironmentTest.ResultDetailRow
            Dim tspValveRespTime As TimeSpan

            tblResltDtl.Clear()

            rwResultDtl = Me.tblResltDtl.NewResultDetailRow
            With rwResultDtl
                If IsNothing(Me.mResultMstrKey) Then AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.vtWriteTestResultRec: mResultMstrKey is null")
                .ResultMstrKey = Me.mResultMstrKey
                .ProfileStep = Me.rwProfileDetl._Step
                .ValveNbr = Me.ValveGroupNbr
                If Me.ValveTestResult = TestResult.Passed Then
                    .ValveTestResult = 1
                ElseIf Me.ValveTestResult = TestResult.Incomplete Then
                    .ValveTestResult = 9
                Else
                    .ValveTestResult = 0
                End If
                .RecordType = Me.RecordType
                .Temperature = CDec(gCurrentTemperature)
                .Humidity = CDec(gCurrentHumidity)
                .Pressure = CDec(gCurrentPressure)

                ' Response time is taken from the group open or close timestamps, but it is stored
                ' only on VCT-RECEIVEDINPUT rows; every other row stores zero.
                If Me.VerificationType.ToUpper = "OPEN" Then
                    tspValveRespTime = Me.OpenVerificationTime - Me.OpenValveTime
                ElseIf Me.VerificationType.ToUpper = "CLOSE" Then
                    tspValveRespTime = Me.CloseVerificationTime - Me.CloseValveTime
                End If

                .ValveResponseTime = Decimal.Zero
                If (Me.VerificationType.ToUpper = "OPEN" Or Me.VerificationType.ToUpper = "CLOSE") AndAlso Me.RecordType.ToUpper = "VCT-RECEIVEDINPUT" Then
                    .ValveResponseTime = CDec(tspValveRespTime.TotalMilliseconds)
                End If

                .Description = Me.Description
                .TimeStamp = Now
                .EndEdit()
            End With
            Me.tblResltDtl.AddResultDetailRow(rwResultDtl)

            If Me.tblResltDtl.Rows.Count > 0 Then
                ' Closing first leaves the connection closed, so the adapter's Update opens and
                ' closes it itself.
                Me.tarsltdtl.Connection.Close()
                tarsltdtl.Update(Me.tblResltDtl)
            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel._Error, "clsValveTest.vtWriteTestResultRec: Record Type=" & Me.RecordType)
            AppLogger.LogMsg(LogLevel._Error, "clsValveTest.vtWriteTestResultRec: Exception:" & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Writes one row for the valve whose ValveNbr matches, carrying its ValveID and its own result
    ''' and timestamps. If no valve matches, the table stays empty and nothing is written.
    ''' </summary>
    Public Sub vtWriteTestResultRec(pValveNbr As Integer)
        Try
            AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.vtWriteTestResultRec: Record Type=" & Me.RecordType)
            Dim rwResultDtl As dsSolvenexEnvironmentTest.ResultDetailRow
            Dim tspValveRespTime As TimeSpan

            tblResltDtl.Clear()

            rwResultDtl = Me.tblResltDtl.NewResultDetailRow
            For Each mclsValve As clsValve In Me.ValvesInGroup
                If pValveNbr = mclsValve.ValveNbr Then
                    With rwResultDtl
                        If IsNothing(Me.mResultMstrKey) Then AppLogger.LogMsg(LogLevel.Debug, "clsValveTest.vtWriteTestResultRec: mResultMstrKey is null")
                        .ResultMstrKey = Me.mResultMstrKey
                        .ProfileStep = Me.rwProfileDetl._Step
                        .ValveNbr = mclsValve.ValveNbr
                        .ValveID = mclsValve.ValveID
                        If mclsValve.TestResult = TestResult.Passed Then
                            .ValveTestResult = 1
                        ElseIf mclsValve.TestResult = TestResult.Incomplete Then
                            .ValveTestResult = 9
                        Else
                            .ValveTestResult = 0
                        End If
                        .RecordType = Me.RecordType
                        .Temperature = CDec(gCurrentTemperature)
                        .Humidity = CDec(gCurrentHumidity)
                        .Pressure = CDec(gCurrentPressure)

                        ' OPEN measures the open feedback delay and any other type the close
                        ' delay; opened at 10:00:00.000 and verified at 10:00:00.350 gives 350 ms.
                        ' The value is kept only on VCT-RECEIVEDINPUT rows.
                        If Me.VerificationType.ToUpper = "OPEN" Then
                            tspValveRespTime = mclsValve.OpenVerificationTime - mclsValve.OpenValveTime
                        Else
                            tspValveRespTime = mclsValve.CloseVerificationTime - mclsValve.CloseValveTime
                        End If
                        If Me.RecordType.ToUpper = "VCT-RECEIVEDINPUT" Then
                            .ValveResponseTime = CDec(tspValveRespTime.TotalMilliseconds)
                        Else
                            .ValveResponseTime = Decimal.Zero
                        End If

                        .Description = Me.Description
                        .TimeStamp = Now
                        .EndEdit()
                    End With
                    Me.tblResltDtl.AddResultDetailRow(rwResultDtl)
                End If
            Next mclsValve

            If tblResltDtl.Rows.Count > 0 Then
                tarsltdtl.Update(Me.tblResltDtl)
            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel._Error, "clsValveTest.vtWriteTestResultRec: Record Type=" & Me.RecordType)
            AppLogger.LogMsg(LogLevel._Error, "clsValveTest.vtWriteTestResultRec: Exception:" & ex.ToString)
        End Try

    End Sub

End Class
