Imports RenleTro.Logger

''' <summary>
''' One instance drives one valve. RunCommand sends a command, and then either a reply or the
''' response timeout starts the command-time wait. When that wait ends, the next command runs or the
''' test stops. The timer handlers run on thread-pool threads, not the UI thread. The shared
''' CanBusResponse event keeps a reference to this instance until a shutdown removes the handler.
''' </summary>
Public Class clsCanBusValve

#Region "- Constants -"
    Public Const clsName As String = "CLS_CANBUS_VALVE"
#End Region

#Region "- Enumerations -"
    Public Enum Status
        Active
        InActive
        Completed
        Cancelled
    End Enum

    Public Enum TestResult
        Failed
        Passed
        Testing
        Incomplete
    End Enum
#End Region

#Region "- Class Level Variables -"
    '-------------------------------------------------------------------------------------------------------
    ' Class level declarations
    Private mValveID As String
    Private mValveSN As String
    Private mResponseTimeOut As Integer

    Private mCurrentCmd As clsCanBusCommand
    Private mCurrentCmdStep As Integer
    Private mCurrentCmdStartTime As DateTime
    Private mCurrentCmdTime As Integer

    Private mPreviousCmd As clsCanBusCommand
    Private mNextCmd As clsCanBusCommand
    Private mTotalTestCycles As Integer
    Private mCompletedTestCycles As Integer
    Private mStopTestOn As String = String.Empty
    Private mCycleTestStartTime As DateTime
    Private mTotalTestTime As Integer
    ''' <summary>
    ''' This holds the highest mStep in CommandList and is recomputed whenever the list is assigned.
    ''' </summary>
    Private mLastCycleStep As Decimal
    Private mCommandList As List(Of clsCanBusCommand)
    Private mStatus As Status
    Private mTestResult As TestResult
    Private mResultMstrKey As Integer
    Private mUserShutdown As Boolean = False

    ' log rtnRoutineData  for this valve test
    Private mTblDtlRslt As dsSolvenexEnvironmentTest.ResultDetailDataTable
    Private mRwDtlRslt As dsSolvenexEnvironmentTest.ResultDetailRow

    ''' <summary>Last command string sent to the valve</summary>
    Public mCommandSent As String = String.Empty
    '-------------------------------------------------------------------------------------------------------
#End Region

#Region "- Class Events -"
    '-------------------------------------------------------------------------------------------------------

    ''' <summary>Private Data Members</summary>
    Private tmrResponseTimeOut As Timers.Timer
    Private tmrCommandTime As Timers.Timer

    ''' <summary> property for Valve ID_</summary>
    Public ReadOnly Property ValveID() As String
        Get
            Return mValveID
        End Get
    End Property

    ''' <summary>Property for Current Command</summary>
    Public ReadOnly Property CurrentCmd() As clsCanBusCommand
        Get
            Return mCurrentCmd
        End Get
    End Property

    ''' <summary> property for Completed test cycles</summary>
    Public ReadOnly Property CompletedTestCycles() As Integer
        Get
            Return mCompletedTestCycles
        End Get
    End Property

    ''' <summary>Property for CanValve ID of this object</summary>
    Public Property SerialNumber() As String
        Get
            Return mValveSN
        End Get
        Set(ByVal value As String)
            mValveSN = value
        End Set
    End Property

    ''' <summary>Property result master key to enter test results for </summary>
    Public Property Result_MstrKey() As Integer
        Get
            Return mResultMstrKey
        End Get
        Set(ByVal value As Integer)
            mResultMstrKey = value
        End Set
    End Property

    ''' <summary>
    ''' Changing this after construction does not reassign the stored limits. The constructor or
    ''' InitValve splits the limit parameter only once.
    ''' </summary>
    Public Property StopTestOn() As String
        Get
            Return mStopTestOn
        End Get
        Set(ByVal value As String)
            mStopTestOn = value
        End Set
    End Property

    ''' <summary>dependant upon does on of: Valve Test Cycles, elapsed Time</summary>
    Public Property CanBusValveStatus() As Status
        Get
            Return mStatus
        End Get
        Set(value As Status)
            mStatus = value
        End Set
    End Property

    ''' <summary> the valve can be shutdown from either the 3 minute or 24 hour time out on the UI form
    ''' or by the user from the cancell button on the UI form.
    ''' this flag is used to determine a user shutdown</summary>
    Public Property UserShutdown() As Boolean
        Get
            Return mUserShutdown
        End Get
        Set(value As Boolean)
            mUserShutdown = value
        End Set
    End Property

    ''' <summary>dependant upon does on of: Valve Test Cycles, elapsed Time</summary>
    Public Property StopTestParm() As Integer
        Get
            ' An exact, case-sensitive match on "Valve Test Cycles" selects the cycle count. Any
            ' other text, including empty, reads the minute limit instead. Set StopTestOn before
            ' using this property, because changing StopTestOn later does not move a stored value
            ' into the other field.
            If mStopTestOn <> String.Empty AndAlso mStopTestOn = "Valve Test Cycles" Then
                Return mTotalTestCycles
            Else
                Return mTotalTestTime
            End If
        End Get
        Set(value As Integer)
            ' Writes only to the limit that the current StopTestOn selects. The other limit keeps
            ' whatever value it already had.
            If mStopTestOn <> String.Empty AndAlso mStopTestOn = "Valve Test Cycles" Then
                mTotalTestCycles = value
            Else
                mTotalTestTime = value
            End If
        End Set
    End Property

    ''' <summary>Link list defining the commands required to operate this value </summary>
    Public Property CommandList() As List(Of clsCanBusCommand)
        Get
            Return mCommandList
        End Get
        Set(ByVal value As List(Of clsCanBusCommand))
            mCommandList = value
            ' For a Decimal, Nothing is 0, so this scan keeps the highest mStep with a floor of 0.
            ' For example, steps 0, 1, 2, 3 give 3, and an empty list leaves 0. A cycle is counted
            ' each time a command with this step finishes.
            mLastCycleStep = Nothing
            ' find out how many commands define a complete cycle
            For Each CmdCanBus As clsCanBusCommand In mCommandList
                If CmdCanBus.mStep > mLastCycleStep Then
                    mLastCycleStep = CmdCanBus.mStep
                End If
            Next CmdCanBus
        End Set
    End Property
#End Region


#Region "- Constructor -"
    '------------------------------------------------------------------------------------------------------------------
    ' Class Initialization
    '------------------------------------------------------------------------------------------------------------------

    ''' <summary>
    ''' ClsCanBusValve - Constructor
    ''' </summary>
    ''' <param name="pValveID">String   - ID of this valve</param>
    ''' <param name="pStopTestOn">String   - What is the valve stop test on </param>
    ''' <param name="pStopTestParm">Decimal in minutes after which the valve is to be stopped</param>
    ''' <param name="pRsltMstrKey">Integer - current result master key</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub New(ByVal pValveID As String,
                   ByVal pStopTestOn As String,
                   ByVal pStopTestParm As Integer,
                   ByVal pRsltMstrKey As Integer)
        ' Failures are logged and not rethrown, so the caller can get back a partly built valve.
        Try
            ' def weather the the valve runs for mStopTestParm cycles or mStopTestParm Minutes
            mResultMstrKey = pRsltMstrKey
            ' Initialize instance data
            mValveID = pValveID
            '  what is valve stop test on - cycles or test time
            mStopTestOn = pStopTestOn
            ' Any value other than exactly "Valve Test Cycles" means a minute limit. The limit
            ' that is not used is set to 0.
            If mStopTestOn = "Valve Test Cycles" Then
                mTotalTestCycles = pStopTestParm
                mTotalTestTime = 0
            Else
                mTotalTestCycles = 0
                mTotalTestTime = pStopTestParm
            End If
            ' A new System.Timers.Timer starts disabled. RunCommand and the reply handlers set the
            ' real interval before enabling it.
            tmrCommandTime = New System.Timers.Timer(3000) ' 1000 = 1 sec
            AddHandler tmrCommandTime.Elapsed, AddressOf tmrCommandTime_Elapsed

            ' RunCommand sets the current command's timeout before this timer is enabled, so this
            ' starting interval is never used as a timeout.
            tmrResponseTimeOut = New System.Timers.Timer(4000) '  set a default time - it will get set again based on the command being reponded to
            AddHandler tmrResponseTimeOut.Elapsed, AddressOf tmrResponseTimeOut_Elapsed
            mCompletedTestCycles = 0
            mStatus = Status.InActive
            ' This table is only used to create rows. NewResultDetailRow returns a row detached
            ' from the table, and each row is handed to LogRsltDtl.
            mTblDtlRslt = New dsSolvenexEnvironmentTest.ResultDetailDataTable

            ' register my event handler
            AddHandler clsCBValveTestManager.CanBusResponse, AddressOf clsCBValveTestManager_CanbusResponse
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Exception in {0}-{1}.New:  Error={2}", clsName, mValveID, ex.Message & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' ClsCanBusValve - Constructor for when we want to create a valve only for its Valve ID and valve S/N
    ''' </summary>
    ''' <param name="pValveID">String   - ID of this valve</param>
    ''' <param name="pValveSerialNumber">String   - SerialNumber of this valve</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub New(ByVal pValveID As String,
                   ByVal pValveSerialNumber As String)
        ' This constructor creates no timers and does not subscribe to replies. Call InitValve
        ' before StartTest; otherwise RunCommand fails on the missing timer, and the failure is
        ' only logged.
        Try
            ' Initialize instance data
            mValveID = pValveID
            mValveSN = pValveSerialNumber

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Exception in {0}-{1}.New(pValveID, pValveSN):  Error={2}", clsName, mValveID, ex.Message & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' InitValve is the Public routine used if the ClsCanBusValve was instantiated using the simple New constructor
    ''' </summary>
    ''' <param name="pStopTestOn">ComboBox string selection of test stop parameter</param>
    ''' <param name="pStopTestParm">Decimal in minutes after which the valve is to be stopped</param>
    ''' <param name="pRsltMstrKey">Integer - current result master key</param>
    ''' <remarks></remarks>
    Public Sub InitValve(ByVal pStopTestOn As String,
                         ByVal pStopTestParm As Integer,
                         ByVal pRsltMstrKey As Integer)

        ' Each call creates new timers and adds another handler to the shared reply event. Call it
        ' once per valve, and never on a valve built with the full constructor, or each reply is
        ' handled more than once.
        Try
            ' def weather the the valve runs for mStopTestParm cycles or mStopTestParm Minutes
            ' Initialize instance data
            mResultMstrKey = pRsltMstrKey
            '  what is valve stop test on - cycles or test time
            mStopTestOn = pStopTestOn
            If mStopTestOn = "Valve Test Cycles" Then
                mTotalTestCycles = pStopTestParm
                mTotalTestTime = 0
            Else
                mTotalTestCycles = 0
                mTotalTestTime = pStopTestParm
            End If

            tmrCommandTime = New System.Timers.Timer(3000)
            AddHandler tmrCommandTime.Elapsed, AddressOf tmrCommandTime_Elapsed

            ' RunCommand sets the current command's timeout before this timer is enabled, so this
            ' starting interval is never used as a timeout.
            tmrResponseTimeOut = New System.Timers.Timer(5000)
            AddHandler tmrResponseTimeOut.Elapsed, AddressOf tmrResponseTimeOut_Elapsed

            mCompletedTestCycles = 0
            mStatus = Status.InActive
            mTblDtlRslt = New dsSolvenexEnvironmentTest.ResultDetailDataTable

            ' register my event handler
            AddHandler clsCBValveTestManager.CanBusResponse, AddressOf clsCBValveTestManager_CanbusResponse
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Exception in {0}-{1}.InitValve:  Error={2}", clsName, mValveID, ex.Message & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "User Methods"
    '-------------------------------------------------------------------------------------------------------
    '  Main Controlling Routine
    '-------------------------------------------------------------------------------------------------------

    ''' <summary>StartTest()  Read this valves Command List and start sending Commands to the valve via the Canbus</summary>
    ''' <remarks>
    ''' This routine is first called from the Canbus Test Manager object when the user presses the start test button on the Cambus test control form.
    ''' the clsCBValveTestManager goes through each valve and calls this routine on each valve individually for it to be tested
    ''' 
    ''' </remarks>
    Public Sub StartTest()
        ' Clearing mPreviousCmd makes RunCommand start from index 0, and mCycleTestStartTime is
        ' the origin for the minute limit. CommandList must be set first. After a shutdown,
        ' InitValve must run again before StartTest, because shutdown disposes the timers and
        ' removes the reply handler.
        Try
            mUserShutdown = False
            mPreviousCmd = Nothing
            mCycleTestStartTime = Now     ' -  this is used to determine when test reaches its timeout parm in minutes
            mStatus = Status.Active
            mPreviousCmd = Nothing
            mCompletedTestCycles = 0
            RunCommand()
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Exception in {0}-{1}.StartTest:  Error={2}", clsName, mValveID, ex.Message & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "Class Methods Low Level"
    '-------------------------------------------------------------------------------------------------------
    '-------------------------------------------------------------------------------------------------------

    ''' <summary>RunCommand() moves to the next command in the class command list, builds the command string
    ''' for this valve and sends it to the valve through the Canbus Test Manager</summary>
    ''' <remarks> 
    ''' called by - StartTest() and tmrCommandTime_Elapsed
    ''' </remarks>

    Private Sub RunCommand()
        Try
            ' The list is walked by index, not by mStep. With four commands the order is 0, 1, 2,
            ' 3, 0, 1 and so on. A Nothing mPreviousCmd, as StartTest leaves it, always restarts
            ' at index 0. The list must be set and hold at least one command; otherwise the
            ' indexing below throws, the error is only logged, and the valve sits idle.
            If mPreviousCmd Is Nothing Then
                'For each new valve tested, this is the first cycle of (command list)mSteps is 0
                ' get the first command in the command list
                mCurrentCmdStep = 0
            ElseIf mCurrentCmdStep < mCommandList.Count - 1 Then
                ' we are changing commands,  mCurrentCmdStep < mCommandLIst.count - 1;  that is we are not at the end 
                ' of a test cycle that repeats with step 0_
                mCurrentCmdStep += 1
            Else
                ' we are at the last command in a test cycle - reset to step 0 and start the next cycle
                mCurrentCmdStep = 0
            End If
            ' change to the next cycle
            If mPreviousCmd Is Nothing Then
                ' The first command has no earlier one, so mPreviousCmd is set to the first list
                ' entry as well.
                mPreviousCmd = mCommandList(0)
            Else
                mPreviousCmd = mCurrentCmd
            End If
            AppLogger.LogMsg(LogLevel.Trace, "{0}-RunCommand  ValveID={1};  mPreviousCmd={2}", clsName, mValveID, mPreviousCmd.mCommandCode)

            ' load the Class Command object variable with the currnt command 
            mCurrentCmd = mCommandList(mCurrentCmdStep)
            AppLogger.LogMsg(LogLevel.Trace, "{0}-RunCommand  ValveID={1}; mCurrentCmd={2}; CurrentCmdStep={3}", clsName, mValveID, mCurrentCmd.mCommandCode, mCurrentCmdStep.ToString)
            AppLogger.LogMsg(LogLevel.Trace, "{0}-RunCommand  mCurrentCmd.={1}; mCurrentCmd={2}; CurrentCmdStep={3}",
                             clsName, mCurrentCmd.mTimeOut.ToString, mCurrentCmd.mCommandTime.ToString)

            ' the test on the Command Time and Canresponse timers are seperate from each other
            tmrCommandTime.Interval = (mCurrentCmd.mCommandTime * 1000)
            ' clear out the current test results value
            mTestResult = TestResult.Testing

            ' prepare the answering command string
            Dim pCmdString As String
            ' pCmdString will still have the xx  number which needs to be replaced with the 3 digit valve number ie 001, 017, 101 etc
            pCmdString = mCurrentCmd.mCommandCode.Replace("XX", ValveID)
            ' if the mCurrentCmd.mCommandCode accepts a clockwise, counterwise parm
            If mCurrentCmd.mCommandCode.Contains("Z") Then
                ' Every uppercase Z in the built string becomes the direction digit, so Z may
                ' appear in a command code only as that placeholder. Direction is compared without
                ' regard to case. Any text other than the two names gives 0, the same as
                ' clockwise.
                If mCurrentCmd.mCommandDirection.ToUpper = "CLOCKWISE" Then
                    pCmdString = pCmdString.Replace("Z", "0")
                ElseIf mCurrentCmd.mCommandDirection.ToUpper = "COUNTER CLOCKWISE" Then
                    pCmdString = pCmdString.Replace("Z", "1")
                Else
                    pCmdString = pCmdString.Replace("Z", "0")
                End If
            End If
            ' MOVE_TO_POSITION commands fill YYY with the position; all other commands use the
            ' frequency. The format pads to at least three digits, so 7 becomes 007. A value of
            ' 1000 or more keeps all its digits and widens the string.
            If mCurrentCmd.mCommandCode.StartsWith("MOVE_TO_POSITION") Then
                pCmdString = pCmdString.Replace("YYY", mCurrentCmd.mCommandPosition.ToString("000"))
            Else
                pCmdString = pCmdString.Replace("YYY", mCurrentCmd.mFrequency.ToString("000"))
            End If

            ' this command (mCurrentCmd) is a key one,  the class time out and timer stuff kicks off from this
            mCurrentCmdStartTime = Now
            ' if the user has hit of the teste-up buttons on tCanBusTestControl form we need to stop here
            If mUserShutdown Then
                UserShutDownTest()
                Exit Sub
            End If
            ' if we have still not taken a user shutdown action here continue with test on valves
            ' this Public class sends the command for this Canbus Valve to the the Canbus Test Manager
            ' which disbatches the command to the valve.
            mCommandSent = pCmdString
            clsCBValveTestManager.SendCmd(pCmdString)

            ' eventually all commands will be acknowledged or fail automatically when the response time out timer expires
            ' mTimeOut is a command property
            tmrResponseTimeOut.Interval = (mCurrentCmd.mTimeOut * 1000)
            tmrResponseTimeOut.Enabled = True

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Exception in {0}-{1}.RunCommand:  Error={2}", clsName, mValveID, ex.Message & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "- tmrCommandTime_Elapsed() -"
    ''' <summary> tmrCommandTime is used to wait between commands and to time the length of the test cycle</summary>
    ''' <remarks>tmrCommandTime_Elapsed is activated for both WaitCommands and Active Commands
    ''' This timer wait the time in seconds as stated in the command
    ''' Once the command time expires and when the last step (as derined in the command) has been completed
    ''' the cycle total count is bumped up by 1 
    ''' When the defined number of cycles or test time is reached,  
    '''     1)this routine shuts down the timers
    '''     2)notifies the test manager class via the shut down Test call that it has completed all of its assigned cycles
    '''     3)This class then stops its own relationship with the test manager as a responder to messages coming from the test manager concerning this valve.
    ''' Otherwise it starts up with the next command in the command list
    ''' </remarks>
    Private Sub tmrCommandTime_Elapsed(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)
        Dim bStopTest As Boolean = False
        Dim sCompleteMsg As String = String.Empty
        Try
            ' Disable the timer first, because System.Timers.Timer repeats by default. Only a
            ' reply or a response timeout may start the next wait.
            tmrCommandTime.Enabled = False
            ' whenever the companies GMO valve goes into a move-to-position-Zero it needs to be headed to the
            ' default open position for Flow

            ' Below is what we expect to happen when a test cycle has ended.  This gets tricky in that when a command Execute 3 to move, Execute 4 to repositions to zero
            ' this may begin a new command 3 and we are not at the last Execute command.   If this valves test cycle ends after Execute 3 (moved to new position and
            ' before he has a chance to reposition to zero then we must wait for Execute 4 to send the the valve back to zero for the test cycle to actually end
            If mCurrentCmd.mStep = 2 Then
            End If
            AppLogger.LogMsg(LogLevel.Trace, "{0}-tmrCommandTime_Elapsed ValveID={1}; mCurrentCmd={2}; CurrentCmdStep={3}", clsName, mValveID, mCurrentCmd.mCommandCode, mCurrentCmdStep.ToString)
            AppLogger.LogMsg(LogLevel.Trace, "{0}-tmrCommandTime_Elapsed ValveID={1}; mCurrentCmd={2}; mCurrentCmd.mStep={3}; mLastCycleStep={4}", clsName, mValveID, mCurrentCmd.mCommandCode, mCurrentCmd.mStep.ToString, mLastCycleStep.ToString)
            ' if the current commad is has an mStep = mLastCycleStep,  then add 1 to the cycle complete count of this cycle test
            If mCurrentCmd.mStep = mLastCycleStep Then
                mCompletedTestCycles += 1    ' this variable is then looked at in CanBusMGR control routine clsCBValveTestManager_CanBusTestCycle for when to stop/end testng the valve 
                ' The manager receives the running count after each cycle. The decision to stop is
                ' still made below.
                clsCBValveTestManager.CBValveCycleCompleted(mValveID, mCompletedTestCycles)
                AppLogger.LogMsg(LogLevel.Trace, "{0}-tmrCommandTime_Elapsed ValveID={1}; mCompletedTestCycles={2}; CurrentCmdStep={3}", clsName, mValveID, mCurrentCmd.mCommandCode, mCurrentCmdStep.ToString)
            End If
            AppLogger.LogMsg(LogLevel.Trace, "{0}-tmrCommandTime_Elapsed ValveID={1}; mCurrentCmd.mStep={2}; mCompletedTestCycles={3}", clsName, mValveID, mCurrentCmd.mStep.ToString, mCompletedTestCycles.ToString)

            ' Canbus valve test over only when we compelete the number of cycles complete defined in the TestParam object
            If mStopTestOn = "Valve Test Cycles" Then
                ' This check runs after every command, not only at cycle ends. The count rises by
                ' one per cycle, so it meets the target exactly once.
                If mCompletedTestCycles = mTotalTestCycles Then
                    bStopTest = True
                    sCompleteMsg = String.Format("End Valve Test - Valve {0}; Total Test Cycles performed: {1}", ValveID, mCompletedTestCycles.ToString)
                End If
            Else        ' stop this on time elasped (# of minutes) parameter
                ' get a timespan struct sinc the start of the cycle test
                Dim ts As TimeSpan = Now.Subtract(mCycleTestStartTime)
                'test to see if have run length of time desired for this valve to be tested
                If ts.TotalMinutes > mTotalTestTime Then
                    bStopTest = True
                    sCompleteMsg = String.Format("End Valve Test - Valve {0}; Total Test Time: {1}", ValveID, mCompletedTestCycles.ToString)
                End If
            End If
            If bStopTest Then
                ShutdownTest()
            Else
                ' Run next command now  
                RunCommand()
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Exception in {0}-{1}.tmrCommandTime_Elapsed:  Error={2}", clsName, mValveID, ex.Message & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "- tmrResponseTimeOut_Elapsed() -"
    '------------------------------------------------------------------------------------------------------------------
    ' tmrResponseTimeOut is used when a valve has not answered within a given ammount of time as defined in each Command
    ' As such this time is a number of seconds given in each command
    ' We start a timer and then we wait for the valve to respond.
    ' When the Valve sends back its response it is recieved by the Canbus communication port object and sent on
    ' to the manager class, which raises the CanBusResponse event handled by this class.
    ' If the Valve did not respond in the time period specified in the Command object property (mTimeOut)
    ' this routine handles the time out.
    '------------------------------------------------------------------------------------------------------------------
    ''' <summary>tmrResponseTimeOut is used to check the time it takes for a valve to respond to a canBus command.
    ''' its enable is being controlled by class routine RunCommand
    ''' i.e. RunCommand sets its enable to true to activate it and it sets its enable to false when it is shutdown
    ''' the Elapsed method is activated after the command's time out amount of time
    ''' </summary>
    ''' <remarks>routine tmrResponseTimeOut_Elapsed logs the missing reply, notifies the test manager
    ''' and starts the wait before the next command</remarks>
    Private Sub tmrResponseTimeOut_Elapsed(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)

        Try
            ' The response from the valve can take from seconds to almost minutes
            AppLogger.LogMsg(LogLevel.Trace, "{0}-tmrResponseTimeOut_Elapsed ValveID={1}; mCurrentCmd={2}; CurrentCmdStep={3}", clsName, mValveID, mCurrentCmd.mCommandCode, mCurrentCmdStep.ToString)
            ' Disable the timer first, because System.Timers.Timer repeats by default. Otherwise
            ' this handler would fire again every timeout interval.
            tmrResponseTimeOut.Enabled = False

            ' if this valve is loging its results to the DB then we will log this event here
            If Me.mCurrentCmd.mLogResult = 1 Then
                HandleLogResult(mValveID, False, "Valve did not Reply", "")
            End If

            ' pass this 'bad' answer on to the test manager for processing
            clsCBValveTestManager.ValveCommandTimedOut(ValveID)

            ' set next command to start because we timed out waiting for the last command
            tmrCommandTime.Interval = (mCurrentCmd.mCommandTime * 1000)
            tmrCommandTime.Enabled = True
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Exception in {0}-{1}.tmrResponseTimeOut_Elapsed:  Error={2}", clsName, mValveID, ex.Message & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "- clsCBValve_CanbusResponse() -"
    ''' <summary>This routine handles canbus responses</summary>
    ''' <remarks>
    ''' See the tmrResponseTimeOut_Elapsed() routine for more information.
    ''' The response is recieved back from the Valve via an event raised by the test manager for all valves;
    ''' only the valve whose ID matches handles it.
    ''' </remarks>

    Private Sub clsCBValveTestManager_CanbusResponse(ByVal pValveID As String, ByVal pSuccess As Boolean, ByVal pRetrnRslt As String)
        Try
            AppLogger.LogMsg(LogLevel.Trace, "{0}-clsCBValveTestManager_CanbusResponse-01  pValveID={1}; pSuccess={2}; pRetrnRslt={3}", clsName, pValveID, pSuccess.ToString, pRetrnRslt)
            '  only if this class is the intended recipent of the message from the test manager then handle the event
            '  We have to filter out events being fired from Test Manager to all valves. Only the valve with its valve ID 
            '  which matches the incoming valve ID from the Test manager should be addressed by this class
            If pValveID = ValveID Then
                AppLogger.LogMsg(LogLevel.Trace, "{0}-clsCBValveTestManager_CanbusResponse-02  pValveID={1}; pSuccess={2}; pRetrnRslt={3}", clsName, pValveID, pSuccess.ToString, pRetrnRslt)

                ' turn off the response time out timer since we got a response
                tmrResponseTimeOut.Enabled = False

                ' if this valve is loging its results to the DB then we will log this event here
                If Me.mCurrentCmd.mLogResult = 1 Then
                    HandleLogResult(pValveID, pSuccess, pRetrnRslt)
                End If

                ' set command to start now
                tmrCommandTime.Interval = (mCurrentCmd.mCommandTime * 1000)
                tmrCommandTime.Enabled = True
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Exception in {0}-{1}.clsCBValveTestManager_CanbusResponse:  Error={2}", clsName, mValveID, ex.Message & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

#Region "- HandleLogResult() -"
    '------------------------------------------------------------------------------------------------------------------
    ' HandleLogResult
    '------------------------------------------------------------------------------------------------------------------
    ''' <summary>HandleLogResult</summary>
    ''' <param name="pValveID">String   - ID of this valve</param>
    ''' <param name="pSuccess">Boolean  - Response as to if the command was successful</param>
    ''' <param name="pRetrnRslt">Valve  - The Data as obtained from the Valve</param>
    ''' <remarks>
    ''' </remarks>
    Private Sub HandleLogResult(ByVal pValveID As String, ByVal pSuccess As Boolean, ByVal pRetrnRslt As String, Optional ByVal DescriptOvrRide As String = "")
        Dim sDescription As String
        Dim psDescriptonFrmt As String
        Dim ts As TimeSpan
        Dim enRsl As TestResult

        Try
            AppLogger.LogMsg(LogLevel.Trace, "{0}-HandleLogResult pValveID={1}; pSuccess={2}; pRetrnRslt={3}", clsName, pValveID, pSuccess.ToString, pRetrnRslt)
            enRsl = TestResult.Incomplete
            ' psDescriptonFrmt  has a {0} embedded in the string so that we can replace it with the result text.
            psDescriptonFrmt = mCurrentCmd.mCommandCode & "{0}"
            '   add its time and test results value to the test results DB table

            sDescription = String.Empty
            ' A non-empty override replaces the whole description, including the command code.
            ' pRetrnRslt must not be Nothing, because Trim is called on it below.
            If DescriptOvrRide <> "" Then
                sDescription = DescriptOvrRide
            Else
                If pRetrnRslt.Trim <> "" Then
                    ' The command code is used as the format string, so it must not contain { or
                    ' }. If it did, String.Format would throw and no row would be logged. For
                    ' example, code MOVE_TO_POSITION with result OK gives "MOVE_TO_POSITION;
                    ' Result = OK".
                    sDescription = String.Format(psDescriptonFrmt, "; Result = " & pRetrnRslt)
                Else
                    sDescription = String.Format(psDescriptonFrmt, String.Empty)
                End If
            End If

            If pSuccess Then
                enRsl = TestResult.Passed  ' 0 = Bad / Failed Test,  1 = Good Resuld returned from valve reponse
            Else
                enRsl = TestResult.Failed  ' 0 = Bad / Failed Test,  1 = Good Resuld returned from valve reponse
            End If
            '  find out how long it took for us to get the response back from the valve for this canbus command
            ts = Now.Subtract(mCurrentCmdStartTime)

            ' Each call makes a fresh row and replaces the previous one in mRwDtlRslt. The row is
            ' never added to mTblDtlRslt.
            mRwDtlRslt = mTblDtlRslt.NewResultDetailRow
            mRwDtlRslt.ResultMstrKey = mResultMstrKey
            mRwDtlRslt.ProfileStep = mCurrentCmd.mStep
            mRwDtlRslt.ValveID = ValveID
            mRwDtlRslt.ValveTestResult = enRsl
            mRwDtlRslt.RecordType = "CB Log Cmd Result"
            ' The time is stored as seconds with a fraction, so 2500 ms gives 2.5.
            mRwDtlRslt.ValveResponseTime = ts.TotalMilliseconds / 1000   '       ValveResponseTime = millionseconds  divide by 1000 milliseconds = 1 second
            mRwDtlRslt.Description = sDescription
            mRwDtlRslt.TimeStamp = Now
            mRwDtlRslt.EndEdit()
            ' log this result to the Result/ServiceHistory (ResultDetail) DB table via the test manager class
            clsCBValveTestManager.LogRsltDtl(mRwDtlRslt)

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Exception in {0}-{1}.HandleLogResult:  Error={2}", clsName, mValveID, ex.Message & vbNewLine & ex.ToString)
        End Try

    End Sub
#End Region

#Region "Shutdown test - User Requested"
    '------------------------------------------------------------------------------------------------------------------
    '  UserShutdown  - the user requested a close down of this valve Test
    '                This Command will have to be forced to end and a result logged to the result table (DB)
    '                because the user requested to end the test.
    '                So therefore we must log in the result manually here
    '                It notes that this test has ended because the user shutdown this one test.
    '                
    '  this routine acts on a user requested shutdown on one or
    '  ALL of the valves -  active or inactive - depends if the user press the cancel button
    '  or kills the program rather than pressing the cancel button on the canbus test manager control form
    '  the user shutdown flag on the clsCanbus obj is checked in RunCommand for a call to kill-shutdown the obj
    '------------------------------------------------------------------------------------------------------------------

    ''' <summary>shutdownTest closes all Events and stops all timers and shuts down the timer </summary>
    ''' <remarks></remarks>
    Private Sub UserShutDownTest()

        Try
            ' A cancellation always writes a row, whatever mLogResult is, and passes pSuccess as
            ' True. The cancel text travels as the result text, so the description is the command
            ' code followed by "; Result = Cancel Test - User Requested".
            AppLogger.LogMsg(LogLevel.Trace, "{0}-UserShutdownTest ", clsName)
            '  mark this test for this Valve as cancelled by the user
            mStatus = Status.Cancelled
            '  log this user cancellation to the result table (DB)
            HandleLogResult(mValveID, True, "Cancel Test - User Requested")
            '  tell the test manager that User shutdown this test
            clsCBValveTestManager.CancelTest(mValveID)
            ' to stop events coming in we need to shut down and terminate the timers
            '1) Disposes of the Timer objects so that they cannot be started again.
            '2) Unregisters the handlers.
            tmrCommandTime.Dispose()

            ' RemoveHandler still works after Dispose, because the timer objects still exist. An
            ' Elapsed call that is already queued may still run once.
            tmrResponseTimeOut.Dispose()
            ' do this to to kill the timer connection to our handler. - just in case we may experience memory leaks
            RemoveHandler tmrCommandTime.Elapsed, AddressOf tmrCommandTime_Elapsed

            ' do this to to kill the timer connection to our handler. - just in case we may experience memory leaks
            RemoveHandler tmrResponseTimeOut.Elapsed, AddressOf tmrResponseTimeOut_Elapsed

            ' do this to to kill the Events connection to our handler. - just in case we may experience memory leaks
            RemoveHandler clsCBValveTestManager.CanBusResponse, AddressOf clsCBValveTestManager_CanbusResponse

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Exception in {0}-{1}.UserShutDownTest:  Error={2}", clsName, mValveID, ex.Message & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "Shutdown test - Test Completes Normaly"
    '------------------------------------------------------------------------------------------------------------------
    '  We have to shut down this class when the proper number of test Cycles have been accomplished for this Valve
    '  to test date.  This test cycle count is either determined by Valve cycles or valve test duration time in minutes
    '  that was selected on the Valve Test Control form - method only called from routine tmrCommandTime_Elapsed()
    '------------------------------------------------------------------------------------------------------------------

    ''' <summary>shutdownTest closes all Events and stops all timers and shuts down the timer </summary>
    ''' <remarks></remarks>
    Private Sub ShutdownTest()

        Try
            ' A normal end writes no result row here; it only marks the valve Completed and calls
            ' EndTest.
            AppLogger.LogMsg(LogLevel.Trace, "{0}-ShutdownTest ", clsName)
            '  mark this test for this Valve as completed
            mStatus = Status.Completed
            '  tell the test manager that this valve test is over
            clsCBValveTestManager.EndTest(mValveID)

            ' to stop events coming in we need to shut down and terminate the timers
            '1) Disposes of the Timer objects so that they cannot be started again.
            '2) Unregisters the handlers.
            tmrCommandTime.Dispose()

            tmrResponseTimeOut.Dispose()
            ' do this to to kill the timer connection to our handler. - just in case we may experience memory leaks
            RemoveHandler tmrCommandTime.Elapsed, AddressOf tmrCommandTime_Elapsed

            'do this to to kill the timer connection to our handler. - just in case we may experience memory leaks
            RemoveHandler tmrResponseTimeOut.Elapsed, AddressOf tmrResponseTimeOut_Elapsed

            ' do this to to kill the Events connection to our handler. - just in case we may experience memory leaks
            RemoveHandler clsCBValveTestManager.CanBusResponse, AddressOf clsCBValveTestManager_CanbusResponse

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Exception in {0}-{1}.ShutdownTest:  Error={2}", clsName, mValveID, ex.Message & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

End Class
