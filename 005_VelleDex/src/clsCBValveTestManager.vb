Imports RenleTro
Imports RenleTro.Threading
Imports RenleTro.Utility
Imports RenleTro.Communications
Imports RenleTro.Logger
Imports System.IO.Ports
Imports System.Threading
Imports System.Data
Imports VelleDex.dsSolvenexEnvironmentTest
Imports System.Xml.Serialization
Imports System.Configuration
Imports System.Data.SqlClient
Imports VelleDex.clsDataManager
Imports System.Timers


''' <summary>
''' Runs one worker thread that owns the serial link to the bus adapter. Public and Shared calls
''' only queue CtrlEvent items, and ThreadMain handles them one at a time, so serial sends, reply
''' parsing and result writes never overlap.
''' </summary>
Public Class clsCBValveTestManager
    Inherits ThreadManager


#Region "Members"
    ''' <summary>
    ''' This queue is Shared but is created in the instance constructor. Building a second manager
    ''' replaces the queue that every Shared SendCmd, EndTest and similar call writes to.
    ''' </summary>
    Protected Shared mEventQueue As BlockingQueue(Of CtrlEvent)  ' thread control manager
    Public Event StatusChange As StatusChangeDelegate
    Public Delegate Sub StatusChangeDelegate(sender As clsCBValveTestManager, Status As CtrlState)
#End Region

#Region "Fixed Values"
    Protected Const MIN_WAKEUP_INTERVAL_MS As Integer = 10000   ' minimum wakeup interval
    Protected Const MAX_WAKEUP_INTERVAL_MS As Integer = 60000   ' maximum wakeup interval
    Protected Const DEFAULT_WAKEUP_INTERVAL_MS As Integer = 60000 ' this is the default wakeup interval
    Protected Const ThreadSleep As Integer = 250     ' child thread should sleep this long per cycle
                                                     ' to ensure we don't hog the processor
#End Region

#Region "VaraibleS"
    Protected mWakeupInterval As Integer = DEFAULT_WAKEUP_INTERVAL_MS   ' time between "wakeups" (in milliseconds)
    Protected mCurrentState As CtrlState = CtrlState.Stopped 'by default it will be in stopped state
    Protected mTotalValveCycleCount As Integer = 0
    Protected Initialized As Boolean = False
#End Region

#Region "Communication Field"
    Public Class CtrlEvent
#Region "Members"
        Public EventId As CtrlEventId
        Public Data As Object   'additional data accompanying the message
#End Region
#Region "Constructors"
        Public Sub New(EventId As CtrlEventId)
            Me.New(EventId, Nothing)
        End Sub

        Public Sub New(EventId As CtrlEventId, Data As Object)
            Me.EventId = EventId
            Me.Data = Data
        End Sub
#End Region

#Region "Methods"
        'used by logger
        Public Overrides Function ToString() As String
            Dim rv As String = EventId.ToString()

            If Data IsNot Nothing Then
                rv &= ": " & Data.ToString()
            End If

            Return rv
        End Function
#End Region
    End Class
#End Region

#Region "Class level field"
    Protected mtblProfileMaster As ProfileMasterDataTable
    Protected mrwProfileMaster As ProfileMasterRow
    Protected mrwResultMaster As ResultMasterRow
    Protected mtblCanProfileDtl As CanProfileDtlDataTable
    Protected mrwCanProfileDtl As CanProfileDtlRow
    Protected mRsltMstrKey As Integer
    Public CANBusValve As clsCanBusValve
    Public ValveList As List(Of clsCanBusValve)
    Public ValveAddressList As List(Of String)
    Protected mCANBusCommandList As List(Of clsCanBusCommand) 'Contains all the Command executed by this particular Profile
    Protected mCanBusCommand As clsCanBusCommand
    Protected mCBSerialPort As SerialConnection
    Protected tmrCANBusCmd_TimeOut As System.Threading.Timer
    Protected tmr1 As System.Timers.Timer
    Protected mre_FindValve As ManualResetEvent
    Protected ValveAddressFound As Integer = -1
    Protected mCurrentCmd As String = String.Empty
#End Region

#Region "Events"
    'Notice events for this valvetestmanager must be handle CBValveIO event and other three event
    Public Enum CtrlEventId
        StartTest
        SendCanBusCommand
        ReceiveCanBusData
        LogTestData
        ValveCycleCompleted
        FindValves
        SetNewAddress
        ValveCommandTimedOut
        IssueShutdown
        TestComplete
        TestCancelled
        Shutdown
    End Enum

    Public Enum CtrlState
        Idle
        Initializing
        Running
        TestingValve
        Complete
        Cancelled
        Stopped
        Faulted
    End Enum

#End Region

#Region "Constructor"
    Public Sub New()
        'Will init the class variable 1st.
        mEventQueue = New BlockingQueue(Of CtrlEvent)(100) ' 100 is max queue size

        Dim mParity As Parity
        Dim mStopBits As StopBits
        Dim mHandshake As Handshake

        mParity = Parity.None
        mStopBits = StopBits.One
        mHandshake = Handshake.None

        ' Matching is exact and case-sensitive. An unknown setting keeps the default set above:
        ' Parity.None, StopBits.One or Handshake.None.
        Select Case My.Settings.SerialParity
            Case "None"
                mParity = Parity.None
            Case "Even"
                mParity = Parity.Even
            Case "Mark"
                mParity = Parity.Mark
            Case "Odd"
                mParity = Parity.Odd
            Case "Space"
                mParity = Parity.Space
        End Select

        Select Case My.Settings.SerialStopBits
            Case "One"
                mStopBits = StopBits.One
            Case "None"
                mStopBits = StopBits.None
            Case "OnePointFive"
                mStopBits = StopBits.OnePointFive
            Case "Two"
                mStopBits = StopBits.Two
        End Select

        Select Case My.Settings.SerialHandshake
            Case "None"
                mHandshake = Handshake.None
            Case "RequestToSend"
                mHandshake = Handshake.RequestToSend
            Case "RequestToSendXOnXOff"
                mHandshake = Handshake.RequestToSendXOnXOff
            Case "XOnXOff"
                mHandshake = Handshake.XOnXOff
        End Select

        mCBSerialPort = New SerialConnection(My.Settings.SerialComPort, _
                             My.Settings.SerialBaudRate, mParity, _
                             My.Settings.SerialDataBits, mStopBits, mHandshake)

        ' Replies are split on CR, matching the single CR that Send_Canbus_Command puts at the end
        ' of every command.
        mCBSerialPort.LineDelimiter = vbCr
        AddHandler mCBSerialPort.LineRx, AddressOf mCBSerialPort_LineRx

    End Sub


#End Region

#Region "Properties"
    Public Overrides ReadOnly Property Name As String
        Get
            Return "CB Valve Test Manager"
        End Get
    End Property

    Public ReadOnly Property State As CtrlState
        Get
            Return mCurrentState
        End Get
    End Property

    Public Property ProfileMaster As ProfileMasterDataTable
        Get
            Return mtblProfileMaster
        End Get
        Set(value As ProfileMasterDataTable)
            mtblProfileMaster = value
        End Set
    End Property
    Public Property ProfileMaster_Row As ProfileMasterRow
        Get
            Return mrwProfileMaster
        End Get
        Set(value As ProfileMasterRow)
            mrwProfileMaster = value
        End Set
    End Property
    Public Property ResultMaster_Row As ResultMasterRow
        Get
            Return mrwResultMaster
        End Get
        Set(value As ResultMasterRow)
            mrwResultMaster = value
        End Set
    End Property
    Public Property CanProfileDtl As CanProfileDtlDataTable
        Get
            Return mtblCanProfileDtl
        End Get
        Set(value As CanProfileDtlDataTable)
            mtblCanProfileDtl = value
        End Set
    End Property

#End Region

#Region "Methods Shutdown,Sendcommand, LogRsltDtl, CBValveCycleCompleted, EndTest"
    ''' <summary>
    ''' This cbvalve utilized by only SerialConnection.vb
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ShutdownCBValveTestMgr(Optional pType As String = "")

        ' pType travels as event data. The Shutdown case in ProcessEvent does not read it.
        If pType = "" Then
            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.Shutdown))
        Else
            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.Shutdown, pType))
        End If

    End Sub

    ''' <summary>
    ''' Overload Sendcommand
    ''' </summary>
    ''' <param name="ValveID"></param>
    ''' <param name="Cmnd"></param>
    ''' <remarks></remarks>

    Public Shared Sub SendCmd(ValveID As String, Cmnd As clsCanBusCommand)
        Try
            ' Placeholders are "XX" for the valve ID, "Z" for direction and "YYY" for position or
            ' frequency. Replace acts on every occurrence, so any literal Z or XX in the command
            ' text is substituted too.
            Dim tmpCommand As String = Cmnd.mCommandCode.Replace("XX", ValveID)
            tmpCommand = tmpCommand.Replace("Z", Cmnd.mCommandDirection)
            ' The test is on the unsubstituted code. Position is inserted unpadded, while
            ' frequency is padded to three digits, for example 5 gives "005".
            If Cmnd.mCommandCode.StartsWith("MOVE_TO_POSITION") Then
                tmpCommand = tmpCommand.Replace("YYY", Cmnd.mCommandPosition.ToString())
            Else
                tmpCommand = tmpCommand.Replace("YYY", Cmnd.mFrequency.ToString("000"))
            End If

            ' Carriage returns are stripped because Send_Canbus_Command appends exactly one.
            Dim CBCmnd As String = tmpCommand.Replace(vbCr, "")

            'Command and data both would be send
            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.SendCanBusCommand, CBCmnd))
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.SendCmd(ValveID, Cmnd as clsCanBusCommand: Exception: {0}", ex.Message)
        End Try
    End Sub

    Public Shared Sub SendCmd(ValveID As String, Cmnd As String)
        Try
            ' The CR added here is removed again in ProcessEvent before sending, so it never
            ' doubles.
            Dim CBCmnd As String = Cmnd & ValveID & vbCr

            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.SendCanBusCommand, CBCmnd))
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.SendCmd(ValveID, Cmnd as string): Exception: {0}", ex.Message)
        End Try
    End Sub

    Public Shared Sub SendCmd(Cmnd As String)
        Try
            Dim CBCmnd As String = Cmnd.Replace(vbCr, "")

            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.SendCanBusCommand, CBCmnd))
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.SendCmd(Cmnd as string): Exception: {0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This Shared sub called from main UI,This sub could be called when Valve Command time out
    ''' </summary>
    ''' <param name="ValveID"></param>
    ''' <remarks></remarks>
    Public Shared Sub ValveCommandTimedOut(ValveID As String)
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.ValveCommandTimedOut, ValveID))
    End Sub

    ''' <summary>
    ''' Shared Sun mainly called From the UI, it issue the instruction for the Valves List
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub GetValveList()
        Try

            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.FindValves))
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.GetValveList: Exception: {0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This is shared sub which called from Main UI, assign new address to the Valves
    ''' </summary>
    ''' <param name="OldAddr"></param>
    ''' <param name="NewAddr"></param>
    ''' <remarks></remarks>
    Public Shared Sub AssignNewValveAddr(OldAddr As String, NewAddr As String)
        Try
            ' Packed as two two-character addresses with a comma between them. The SetNewAddress
            ' handler reads characters 0-1 and 3-4, so each address must be exactly two
            ' characters.
            Dim ParamList As String = NewAddr & "," & OldAddr
            Dim Ev As New CtrlEvent(CtrlEventId.SetNewAddress, ParamList)
            mEventQueue.Enqueue(Ev)
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.AssignNewValveAddr: Exception: {0}", ex.Message)
        End Try

    End Sub
    Public Shared Sub LogRsltDtl(rwRsltDtl As ResultDetailRow)
        Try
            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.LogTestData, rwRsltDtl))
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.LogRsltDtl: Exception: {0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This function called from either Profile or ResultMaster form.
    ''' It pass ValveID and CompletedCycles along with.queued all these Event and then handles as but the CtrlEventId enumerated list defined above
    ''' </summary>
    ''' <param name="ValveID"></param>
    ''' <param name="CompletedCycles"></param>
    ''' <remarks></remarks>
    Public Shared Sub CBValveCycleCompleted(ValveID As String, CompletedCycles As Integer)
        Try
            ' Packed as "ValveID,Cycles". The handler falls back to 0 when the count is not
            ' numeric.
            Dim Ev As String = ValveID & "," & CompletedCycles.ToString()
            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.ValveCycleCompleted, Ev))
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.CBValveCycleCompleted: Exception: {0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This Shared sub Provides the way to call by PublicControlUI to call this constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub StartTesting()
        Try
            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.StartTest))
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This Shared sub indicates end of test
    ''' </summary>
    ''' <param name="ValveID"></param>
    ''' <remarks></remarks>
    Public Shared Sub EndTest(ValveID As String)
        Try
            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.TestComplete, ValveID))

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.EndTest: Exception: {0}", ex.Message)
        End Try
    End Sub

    Public Shared Sub IssueUserShutdown()
        Try
            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.IssueShutdown))
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.IssueUserShutdown: Exception: {0}", ex.Message)
        End Try
    End Sub

    Public Shared Sub CancelTest(ValveID As String)
        Try
            mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.TestCancelled, ValveID))

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.CancelTest: Exception: {0}", ex.Message)

        End Try
    End Sub

#End Region

#Region "Shared Events/Delegates- Propagate these upwards"
    'this delegate and event is defined and will call shared import from other form
    Public Shared Event CanBusResponse As CanBusResponseDelegatge
    Public Delegate Sub CanBusResponseDelegatge(ValveID As String, Success As Boolean, RetrunVal As String)
    Public Shared Event CanBusValveList As CanBusValveListDelegate
    Public Delegate Sub CanBusValveListDelegate(ByVal CBValveLst As List(Of clsCanBusValve))
    Public Shared Event CanBusCycleCompleted As CanBusCycleCompletedDelegate
    Public Delegate Sub CanBusCycleCompletedDelegate(ValveID As String, CycleCount As Integer)

#End Region
#Region "ThreadMain-Introduction of Private Method ProcessEvent"

    ''' <summary>
    ''' Each pass waits up to 100 ms on ShutdownEvent. Until the port connects, InitEntry is retried
    ''' on every pass. After that, each pass drains the queue and then sleeps until a new event,
    ''' shutdown, or mWakeupInterval ms (60000 by default).
    ''' </summary>
    Protected Overrides Sub ThreadMain()
        Dim RtrycntMain As Integer = 0
        ' Index 0 is shutdown and 1 is the queue, matching the cases WaitAny returns below.
        Dim WaitHandles(1) As WaitHandle
        WaitHandles(0) = ShutdownEvent
        WaitHandles(1) = mEventQueue.WaitDequeue

        Dim ExitThread As Boolean = False   ' don't assume we want to exit now
        Dim Idx As Integer = -1             ' where did we get our event?

        'This while loop look like the actual execution point.
        Do
            Try
                ' ThreadMain() main thread loop.  For this example, it checks first 
                ' if an abort is pending and exits the thread if so, then if the
                ' device is disconnected, it attempts to establish the connection. If
                ' it has, then it checks to see if event messages exist and processes
                ' each message until there are no more. Then it goes into a wait state
                ' waiting for either a new event message OR the retry interval to
                ' expire (if the device is disconnected). If neither the device is
                ' disconnected nor a new message is received before the retry interval 
                ' expires, then it is time to check for new data available that was
                ' not the result of an event message or command completion message.
                If (ShutdownEvent.WaitOne(100, False) = True) Then
                    ' need to shutdown
                    ExitThread = True
                ElseIf (Initialized = False) Then
                    ' Initialized becomes True only once the port connects, so until then no
                    ' queued event is processed.
                    InitEntry()


                Else
                    ' process all events currently in the queue
                    While (mEventQueue.IsEmpty = False)
                        ' IsEmpty is checked on every turn, so events queued while draining are
                        ' handled in the same pass.
                        ProcessEvent(mEventQueue.Dequeue())
                    End While

                    ' After waking, the loop checks ShutdownEvent again before draining, so a
                    ' shutdown wins over pending events.
                    Idx = WaitHandle.WaitAny(WaitHandles, mWakeupInterval, False)

                    Select Case Idx
                        Case WaitHandle.WaitTimeout
                            ' periodic wakeup expired...check for data

                        Case 0
                            ' shutdown requested
                        Case 1
                            ' queue event posted
                    End Select
                End If
            Catch ex As Exception
                ' The loop keeps running after an exception. The state stays Faulted until the
                ' next SetState call.
                SetState(CtrlState.Faulted)
                AppLogger.LogMsg(LogLevel.Fatal, "clsValveTestManager.ThreadMain: Exception in ThreadMain: {0}", ex.Message)

            End Try

        Loop Until ExitThread = True

        ' The port is closed only after the loop has exited.
        mCBSerialPort.Disconnect()

        mCBSerialPort.Dispose()

        SetState(CtrlState.Stopped)
    End Sub
    Private Sub ProcessEvent(Ev As CtrlEvent)
        Try
            Dim DataRecvd As String = String.Empty
            Dim Cmnd As String
            Dim ValveID As String
            Dim ValveAddr As String
            Dim OldAddress As String
            Dim rwRsltDtl As ResultDetailRow
            Dim TokenArr As String()
            Dim NewAddr As String
            Dim CompletedCycles As Integer

            ' DataRecvd stays empty when an event has no data, so the trace line below never calls
            ' ToString on Nothing.
            If Ev.Data IsNot Nothing Then
                DataRecvd = Ev.Data.ToString()
            End If

            AppLogger.LogMsg(LogLevel.Trace, "clsValveTestManager.ProcessEvent: Ev.eventid={0};  Ev.Data={1}", Ev.EventId.ToString(), DataRecvd.ToString())


            Select Case Ev.EventId


                Case CtrlEventId.StartTest
                    ' The state changes before any valve starts, so listeners see TestingValve
                    ' even if HandleStartTest then fails.
                    SetState(CtrlState.TestingValve)

                    HandleStartTest()

                Case CtrlEventId.SendCanBusCommand
                    'Code: Send Command to RS232
                    Cmnd = TryCast(Ev.Data, String)
                    ' A non-string payload makes TryCast return Nothing, and Replace then throws
                    ' into the catch below.
                    Cmnd = Cmnd.Replace(vbCr, "")

                    Send_Canbus_Command(Cmnd)


                Case CtrlEventId.ReceiveCanBusData
                    DataRecvd = Ev.Data.ToString()

                    If DataRecvd IsNot Nothing Then
                        HandleCanBusResponse(DataRecvd)
                    End If

                    'Shared Core Event receive Event from this class when Command TimeOut
                Case CtrlEventId.ValveCommandTimedOut
                    ValveID = Ev.Data.ToString()
                    Handle_ValveTestCommand_TimedOut(ValveID)

                Case CtrlEventId.FindValves

                    HandleFindValves()

                Case CtrlEventId.SetNewAddress
                    ValveAddr = TryCast(Ev.Data, String)

                    ' Expects text like "AA,BB". Shorter data, or Nothing from TryCast, throws and
                    ' is logged by the catch below.
                    NewAddr = ValveAddr.Substring(0, 2)
                    OldAddress = ValveAddr.Substring(3, 2)
                    Cmnd = String.Format("ASSIGN_VALVE_ADDRESS_{0}_{1}", NewAddr, OldAddress)
                    Cmnd = Cmnd.Replace(vbCr, "")
                    mCurrentCmd = Cmnd

                    Send_Canbus_Command(Cmnd)

                Case CtrlEventId.LogTestData
                    ' A payload that is not a ResultDetailRow throws InvalidCastException here.
                    rwRsltDtl = CType(Ev.Data, ResultDetailRow)

                    If clsDataManager.dmCanResultDetail.Insert(rwRsltDtl) = False Then
                        AppLogger.LogMsg(LogLevel.Fatal, "clsCBValveTestManager.ProcessEvent.LogTestData- Failed:  ValveId: {0}; Desc={1}", rwRsltDtl.ValveID, rwRsltDtl.Description)
                    End If

                Case CtrlEventId.ValveCycleCompleted
                    'this event fired at every end of cycle completion from Profiled for every valve
                    TokenArr = Ev.Data.ToString().Split(","c)
                    CompletedCycles = 0
                    ' Data without a comma makes TokenArr(1) throw, and the event is only logged.
                    If IsNumeric(TokenArr(1)) Then
                        CompletedCycles = CInt(TokenArr(1))
                    End If

                    HandleCanBusCycleCompleted(TokenArr(0), CompletedCycles)


                Case CtrlEventId.TestComplete
                    ValveID = Ev.Data.ToString()
                    HandleCanBusValveTestCompleted(ValveID)
                Case CtrlEventId.IssueShutdown
                    HandleIssueShutdown()

                Case CtrlEventId.TestCancelled
                    ValveID = Ev.Data.ToString()
                    HandleCanBusValveTestCancelled(ValveID)

                Case CtrlEventId.Shutdown
                    Shutdown()
            End Select

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.ProcessEvent: Exception: {0}", ex.Message)
        End Try
    End Sub

#End Region

#Region "Method- SendEvent,InitEntry, HandleCanBusResponse,CyclecompletedHandler,CompletedHandler"

    ''' <summary>
    ''' Runs only until the port connects. If Connect fails, the state stays Initializing and
    ''' ThreadMain retries on its next pass.
    ''' </summary>
    Private Sub InitEntry()
        Try
            ' Init Portion of this function is called one time for the 1st time run so that it will perform Initialization portion
            SetState(CtrlState.Initializing)
            mCBSerialPort.Connect()

            If mCBSerialPort.IsConnected Then

                If ValveList Is Nothing Then
                    ValveList = New List(Of clsCanBusValve)
                Else
                    ValveList.Clear()
                End If

                If ValveAddressList Is Nothing Then
                    ValveAddressList = New List(Of String)
                Else
                    ValveAddressList.Clear()
                End If

                If mCANBusCommandList IsNot Nothing Then
                    mCANBusCommandList.Clear()
                Else
                    mCANBusCommandList = New List(Of clsCanBusCommand)
                End If

                'Retrive the CanProfileDtl Info to store as local property.
                'Later it will be passed to ValveList for the execution
                If mtblCanProfileDtl IsNot Nothing Then
                    ' Commands keep the table's row order. No sorting by step happens here.
                    If mtblCanProfileDtl.Rows.Count > 0 Then

                        For Each row As CanProfileDtlRow In mtblCanProfileDtl.Rows
                            With row

                                mCanBusCommand = New clsCanBusCommand(.CanDtlKey, .CanProfileKey, ._Step, .CommandCode, .CommandTime, .CommandDirection, .CommandPosition, .CommandType, .TimeOut, .Frequency, .LogResult)
                                If mCanBusCommand IsNot Nothing Then
                                    mCANBusCommandList.Add(mCanBusCommand)
                                End If
                            End With
                        Next


                    End If '<mtblCanProfileDtl.Rows.Count > 0>

                End If '<mtblCanProfileDtl IsNot Nothing>
                Initialized = True
                SetState(CtrlState.Running)

            End If '<CBSerialPort.On>
        Catch ex As Exception
            ' MsgBox is modal, so the worker thread stops here until the box is closed.
            MsgBox(ex.ToString())
            AppLogger.LogMsg(LogLevel.Fatal, "clsValveTestManager.InitEntry: Exception:" & ex.ToString())
        End Try
    End Sub

    Private Sub SendEvent(EventCode As CtrlEventId, Optional Data As Object = Nothing)
        mEventQueue.Enqueue(New CtrlEvent(EventCode, Data))
    End Sub

    Private Sub SendEvent(Ev As CtrlEvent)
        mEventQueue.Enqueue(Ev)

    End Sub
#End Region

#Region "Method - Handle Canbus Response,CyclecompletedHandler,CompletedHandler,CurrentControlState"
    ''' <summary>
    ''' This routine do not check out every possible test for validation.
    ''' NAK /ACK attribute just checked not the return value with the sent Valve command
    ''' </summary>
    ''' <param name="DataRecvd"></param>
    ''' <remarks></remarks>
    Private Sub HandleCanBusResponse(DataRecvd As String)
        Try
            AppLogger.LogMsg(LogLevel.Trace, "clsValveTestManager.HandleCanBusResponse: DataRecvd: {0}", DataRecvd)
            'Rules are a) take the last sent command.
            'b) Match the leading 2 characters of the DataRecvd with ValveID in the ValveList collection for valve command; otherwise assume it's the ValveAddress
            'c)parse or manipulate the response message as needed by command
            'fire the event communicating this info to user or ValveLst.
            If DataRecvd.Trim() = "Starting" Then
                AppLogger.LogMsg(LogLevel.Trace, "clsValveTestManager.HandleCanBusResponse: 'Starting' Exit Sub")
                Return
            End If


            ' A line with "_" as its third character is a per-valve reply such as "05_ACK". Any
            ' other line is read as a valve list. A trimmed line under 3 characters throws here
            ' and is only logged.
            If DataRecvd.Trim().Substring(2, 1) = "_" Then
                AppLogger.LogMsg(LogLevel.Trace, "clsDBValveTestManager.HandleCanBusResponse - DataRecvd={0}", DataRecvd)


                Dim ValveID As String = (DataRecvd.Trim()).Substring(0, 2)
                AppLogger.LogMsg(LogLevel.Trace, "clsDBValveTestManager.HandleCanBusResponse - ValveID={0}", ValveID)

                Dim Success As Boolean = False
                Dim CrntCmd_ByValve As String = String.Empty
                For Each CBValve As clsCanBusValve In ValveList

                    AppLogger.LogMsg(LogLevel.Trace, "clsDBValveTestManager.HandleCanBusResponse(For Each CBValve As clsCanBusValve In ValveList) - CBValve.ValveID={0}", CBValve.ValveID)

                    Dim tmpDRVID As Integer = -1
                    Dim tmpCBVID As Integer = -1

                    ' IDs are compared as numbers, so "5" and "05" match. A non-numeric ID stays
                    ' -1 and never matches. If several valves match, the last one in ValveList
                    ' supplies the command.
                    If IsNumeric(ValveID) Then tmpDRVID = CInt(ValveID)
                    If IsNumeric(CBValve.ValveID) Then tmpCBVID = CInt(CBValve.ValveID)
                    If ValveID = "05" Then
                        AppLogger.LogMsg(LogLevel.Trace, "clsDBValveTestManager.HandleCanBusResponse(ValveID is 5) ")
                    End If

                    If (tmpDRVID <> -1) And (tmpCBVID <> -1) And (tmpDRVID = tmpCBVID) Then
                        CrntCmd_ByValve = CBValve.mCommandSent
                        AppLogger.LogMsg(LogLevel.Trace, "clsDBValveTestManager.HandleCanBusResponse(In ValveList ValveIDs match) - CrntCmd_ByValve={0}", CrntCmd_ByValve)

                    End If
                Next
                ' _NAK is tested first, so a reply containing both counts as a failure. A reply
                ' with neither leaves Success False.
                If DataRecvd.Contains("_NAK") Then
                    Success = False

                ElseIf DataRecvd.Contains("_ACK") Then
                    Success = True
                End If

                If CrntCmd_ByValve.StartsWith("GET_VALVE_POSITION_") Then
                    'positionFeedback
                    If IsNumeric(DataRecvd.Trim.Substring(3, 3)) Then
                        RaiseEvent CanBusResponse(ValveID, True, "Valve Position: " & DataRecvd.Trim.Substring(3, 3))
                    Else
                        RaiseEvent CanBusResponse(ValveID, False, "Get Valve Position Failed")
                    End If

                End If
                If CrntCmd_ByValve.StartsWith("GET_VALVE_STATE") Then
                    ' The state is everything after the "NN_" prefix.
                    Dim state As String = DataRecvd.Trim.Substring(3)

                    RaiseEvent CanBusResponse(ValveID, True, state)
                End If
                If CrntCmd_ByValve.StartsWith("GET_VALVE_SN") Then
                    If DataRecvd.Trim.Contains("_NAK") Then
                        RaiseEvent CanBusResponse(ValveID, False, "Nothing")
                    Else
                        ' The serial number is taken from character 7 onward of the trimmed reply.
                        Dim SerialNumber As String = DataRecvd.Trim.Substring(7)

                        RaiseEvent CanBusResponse(ValveID, True, SerialNumber)
                    End If
                End If
                'this will provide for validation the original sent command string for repeat case and exiting case.
                If mCurrentCmd.StartsWith("ASSIGN_VALVE_ADDRESS_") Then

                    ' "ASSIGN_VALVE_ADDRESS_" is 21 characters, so this takes the two characters
                    ' right after it. For example, "ASSIGN_VALVE_ADDRESS_03_07" gives "03".
                    RaiseEvent CanBusResponse((mCurrentCmd.Substring(21, 2)), Success, mCurrentCmd)
                    mCurrentCmd = String.Empty

                    ' Returning here also skips the generic ACK/NAK event below, so an address
                    ' assignment raises one event per reply.
                    Return 'we should return as previous logic will not work because of new Address assigned which did not identify original address in the list

                End If
                'Below code produce the movement of set of command when Success return true, thus it should be avoided for the geting valve /Setting valve
                'states,position
                If DataRecvd.Trim().EndsWith("_ACK") Or DataRecvd.Trim().EndsWith("_NAK") Then

                    RaiseEvent CanBusResponse(ValveID, Success, CrntCmd_ByValve)

                End If


            Else
                ' Valve list format is "ID,Address" entries separated by ";", for example
                ' "01,05;02,06;" gives two valves, and the empty text after the last ";" is
                ' skipped. Split always returns at least one element, so CanBusValveList is raised
                ' even when no valve is accepted.
                Dim tmpCBValveData As String() = Nothing
                tmpCBValveData = DataRecvd.Split(";"c)
                AppLogger.LogMsg(LogLevel.Trace, "Valves().count={0}", tmpCBValveData.Count().ToString())
                If tmpCBValveData.Count > 0 Then
                    'Delete all earlier ValveList item and Fill its list with CB valve profile

                    If ValveList IsNot Nothing Then : ValveList = Nothing : End If
                    ValveList = New List(Of clsCanBusValve)
                    For Each CBValve As String In tmpCBValveData
                        If Not String.IsNullOrEmpty(CBValve) Then 'check for blank next line
                            Dim tmpCB As String() = CBValve.Split(","c)
                            If Not String.IsNullOrEmpty(tmpCB(0)) Then 'check for blank ValveID in the Next line
                                If Not IsNumeric(tmpCB(0)) Then
                                    AppLogger.LogMsg(LogLevel.Trace, "tmpCB(0)is NOT NUMERIC")
                                Else
                                    AppLogger.LogMsg(LogLevel.Trace, "tmpCB(0) IS  NUMERIC")
                                    ' An entry is kept only with exactly two fields and a numeric
                                    ' ID, so "01,05,x" or "AB,05" is dropped.
                                    If tmpCB.Length = 2 And Not tmpCB(0).Trim = "" Then 'assure that there is both ValveID and ValveAddress in the list
                                        CANBusValve = New clsCanBusValve(tmpCB(0), tmpCB(1))
                                        ValveList.Add(CANBusValve)

                                    End If
                                End If
                            End If
                        End If

                    Next
                    AppLogger.LogMsg(LogLevel.Trace, "ValvesList().count={0}", ValveList.Count.ToString())

                    RaiseEvent CanBusValveList(ValveList)
                End If


            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.HandleCanBusResponse: Exception: {0}", ex.Message)
        End Try
    End Sub
    Protected Sub Handle_ValveTestCommand_TimedOut(ValveID As String)
        Dim CrntCmd_ByValve As String = String.Empty

        Try

            AppLogger.LogMsg(LogLevel.Trace, "clsDBValveTestManager.Handle_ValveTestCommand_TimedOut - ValveID={0}", ValveID)
            Dim Success As Boolean = False


            For Each CBValve As clsCanBusValve In ValveList

                ' Unlike HandleCanBusResponse, this compares IDs as strings, so "5" does not match
                ' "05". If nothing matches, the event carries an empty command. Success is always
                ' False.
                If ValveID = CBValve.ValveID Then 'overwrite the value eventually upto the  ValveID is the last one in the ValveList for that ValveID perform process 
                    CrntCmd_ByValve = CBValve.mCommandSent
                End If
            Next

            RaiseEvent CanBusResponse(ValveID, Success, CrntCmd_ByValve)

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.Handle_ValveTestCommand_TimedOut: Exception: {0}", ex.Message)
        End Try

    End Sub


    Protected Sub HandleCanBusCycleCompleted(ValveID As String, CyclesCompleted As Integer)
        Try
            RaiseEvent CanBusCycleCompleted(ValveID, CyclesCompleted)

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.HandleCanBusCycleCompleted: Exception: {0}", ex.Message)
        End Try
    End Sub
    Protected Sub HandleCanBusValveTestCompleted(ValveID As String)
        Try
            RaiseEvent CanBusResponse(ValveID, True, "Test Complete")

            ' The end time is written only when every valve in ValveList reports Completed. An
            ' empty ValveList counts as all complete.
            Dim AllTestComplete As Boolean = True
            For Each CBValve As clsCanBusValve In ValveList
                If CBValve.CanBusValveStatus <> clsCanBusValve.Status.Completed Then
                    AllTestComplete = False
                    Exit For
                End If
            Next

            If AllTestComplete Then
                SetState(CtrlState.Complete)
                'update resultMaster Row 
                mrwResultMaster.EndTime = Now
                ' EndEdit commits the pending edit before Update writes this single row through a
                ' fresh adapter.
                mrwResultMaster.EndEdit()
                Dim tmprMadapter As New dsSolvenexEnvironmentTestTableAdapters.ResultMasterTableAdapter
                tmprMadapter.Connection.ConnectionString = My.Settings.SettingsConnectionString
                tmprMadapter.Update(mrwResultMaster)
                tmprMadapter.Dispose()
                tmprMadapter = Nothing
            End If


        Catch ex As Exception

            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.HandleCanBusValveTestCompleted: Exception: {0}", ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' This only sets a flag on each valve and sends nothing on the bus.
    ''' </summary>
    Protected Sub HandleIssueShutdown()
        Try
            For Each CBValve As clsCanBusValve In ValveList
                CBValve.UserShutdown = True
            Next
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.HandleIssueShutdown: Exception: {0}", ex.Message)
        End Try
    End Sub

    Protected Sub HandleCanBusValveTestCancelled(ValveID As String)
        Try
            RaiseEvent CanBusResponse(ValveID, True, "Test Cancelled")

            ' Same rule as completion: every valve must report Cancelled before the end time is
            ' stamped.
            Dim AllTestCancelled As Boolean = True
            For Each CBValve As clsCanBusValve In ValveList
                If CBValve.CanBusValveStatus <> clsCanBusValve.Status.Cancelled Then
                    AllTestCancelled = False
                    Exit For
                End If
            Next

            If AllTestCancelled Then
                SetState(CtrlState.Cancelled)
                'update resultMaster Row 
                mrwResultMaster.EndTime = Now
                mrwResultMaster.EndEdit()
                Dim tmprMadapter As New dsSolvenexEnvironmentTestTableAdapters.ResultMasterTableAdapter
                tmprMadapter.Connection.ConnectionString = My.Settings.SettingsConnectionString
                tmprMadapter.Update(mrwResultMaster)
                tmprMadapter.Dispose()
                tmprMadapter = Nothing
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsValveTestManager.HandleCanBusValveTestCancelled: Exception: {0}", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' StatusChange is raised on the calling thread, usually the worker thread, and before
    ''' mCurrentState changes. A handler that reads State during the event sees the old value.
    ''' </summary>
    Protected Sub SetState(NewState As CtrlState)

        If mCurrentState <> NewState Then
            ' controller state is changing.  generate status change event.
            RaiseEvent StatusChange(Me, NewState)
        End If

        ' set our current state indicator
        mCurrentState = NewState

    End Sub
#End Region

#Region "Method to Handle Various Scenario-HandleFindValves,Serial port Event,starttest,firevalvecmnd Methods"

    ''' <summary>
    ''' Sends directly instead of going through Send_Canbus_Command. When the port is disconnected,
    ''' the request is dropped without notice. The reply arrives as a valve list line.
    ''' </summary>
    Protected Sub HandleFindValves()
        Try
            If mCBSerialPort.IsConnected Then
                Dim GetValvelstCmnd As String = "GET_VALVE_LIST" & vbCr
                mCBSerialPort.Send(GetValvelstCmnd)
            End If
        Catch ex As Exception

            AppLogger.LogMsg(LogLevel.Fatal, "clsCBValveTestManager.HandleFindValves: Exception:" & ex.ToString())
        End Try
    End Sub
    Protected Sub tmr1_Elapsed(sender As Object, events As System.Timers.ElapsedEventArgs)
        Try


        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Fatal, "clsCBValveTestManager.tmr1_Elapsed: Exception:" & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is parsed here. The line is queued so that parsing happens on the worker thread in
    ''' arrival order.
    ''' </summary>
    Protected Sub mCBSerialPort_LineRx(sender As ByteStreamIO, LineRecvd As String)

        Try

            AppLogger.LogMsg(LogLevel.Trace, "ClsCBValveTestManager.mCBSerialPort_LineRX DataRecvd={0}", LineRecvd)
            AppLogger.LogMsg(LogLevel.Trace, "ClsCBValveTestManager.mCBSerialPort_LineRX Send Event")
            SendEvent(CtrlEventId.ReceiveCanBusData, LineRecvd)

        Catch ex As Exception

            AppLogger.LogMsg(LogLevel.Fatal, "clsCBValveTestManager.mCBSerialPort_LineRx: Exception:" & ex.ToString())

        End Try
    End Sub

    ''' <summary>
    ''' Limit per valve is the cycle count when StopTestOn is "VALVE TEST CYCLES" (any case).
    ''' Otherwise it is MaxRunTime scaled by MaxTimeUOM (case-sensitive), for example 3 Hours gives
    ''' 180 and 2 Days gives 2880.
    ''' </summary>
    Protected Sub HandleStartTest()
        Try
            If ValveList IsNot Nothing Then
                If ValveList.Count > 0 Then
                    For Each CBValve As clsCanBusValve In ValveList
                        Dim stopTestLimit As Integer = -1
                        With CBValve
                            If mrwProfileMaster.StopTestOn.ToUpper = "VALVE TEST CYCLES" Then
                                stopTestLimit = mrwProfileMaster.ValveTestCount
                            ElseIf mrwProfileMaster.MaxTimeUOM = "Hours" Then
                                stopTestLimit = mrwProfileMaster.MaxRunTime * 60
                            ElseIf mrwProfileMaster.MaxTimeUOM = "Days" Then
                                stopTestLimit = mrwProfileMaster.MaxRunTime * 60 * 24
                            Else
                                stopTestLimit = mrwProfileMaster.MaxRunTime
                            End If
                            CBValve.InitValve(mrwProfileMaster.StopTestOn, stopTestLimit, mrwResultMaster.ResultMstrKey)

                            ' Every valve gets the same command list instance.
                            .CommandList = mCANBusCommandList
                        End With
                    Next '<Each Valve In ValveList>
                End If 'If ValveList.Count>0
            End If ' <Valvelist Is Nothing>

            ' All valves are initialised first and only then started, so none starts before every
            ' valve has its limits and command list.
            For Each CBValve As clsCanBusValve In ValveList
                CBValve.StartTest()
            Next

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Fatal, "clsCBValveTestManager.HandleStartTest: Exception:" & ex.ToString())
        End Try
    End Sub


    ''' <summary>
    ''' CR and LF are stripped and exactly one CR is appended. When the port is disconnected, the
    ''' command is dropped without notice.
    ''' </summary>
    Protected Sub Send_Canbus_Command(CBCommand As String)
        Try

            CBCommand = CBCommand.Replace(vbCr, "")
            CBCommand = CBCommand.Replace(vbLf, "")

            CBCommand = CBCommand & vbCr

            If mCBSerialPort.IsConnected Then

                mCBSerialPort.Send(CBCommand)
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Fatal, "clsCBValveTestManager.Send_Canbus_Command: Exception:" & ex.ToString())
        End Try
    End Sub
#End Region


End Class
