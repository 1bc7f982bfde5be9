' Holds the state of one valve under test: its number, pins, current test phase, result, cycle
' status, counts and the times of its open, close, verification and failure steps. The constructor
' fills it from a profile valve-test row and looks up the valve's ID through GetValveID, which
' queries the database synchronously during construction. The properties and public counters are
' plain storage with no checks on the values set. The ManualResetEvent starts unsignaled so that
' other code can signal it and wait on it.
Imports System.Threading
Imports RenleTro.Logger

Public Class clsValve
    Private mValveNbr As Integer
    Private mValveID As String
    ''' <summary>
    ''' Phase, result and cycle status use enums declared in clsValveTest and are exposed through
    ''' the matching properties below.
    ''' </summary>
    Private mValveTestPhase As clsValveTest.TestSequence
    Private mTestResult As clsValveTest.TestResult
    Private mCycleStatus As clsValveTest.CycleStat
    Private mValveTestCount As Integer
    Private mControlPin As Integer
    Private mFeedBackPin As Integer
    Private mResultMstrKey As Integer

    ''' <summary>
    ''' Timestamps for each step of a cycle; they hold DateTime.MinValue until assigned through
    ''' their properties.
    ''' </summary>
    Private mOpenValveTime As DateTime
    Private mOpenVerificationTime As DateTime
    Private mCloseValveTime As DateTime
    Private mCloseVerificationTime As DateTime
    Private mFailTime As DateTime

    ''' <summary>
    ''' Public so that code outside this class can set, reset and wait on it; it is created
    ''' unsignaled in the constructor.
    ''' </summary>
    Public mreCommandIssued As ManualResetEvent

    Public Property ValveNbr() As Integer
        Get
            Return mValveNbr
        End Get
        Set(ByVal value As Integer)
            mValveNbr = value
        End Set
    End Property

    Public Property ValveID As String
        Get
            Return mValveID
        End Get
        Set(value As String)
            mValveID = value
        End Set
    End Property

    Public Property TestResult As clsValveTest.TestResult
        Get
            Return mTestResult
        End Get
        Set(value As clsValveTest.TestResult)
            mTestResult = value
        End Set
    End Property

    Public Property ValveTestPhase As clsValveTest.TestSequence
        Get
            Return mValveTestPhase
        End Get
        Set(ByVal value As clsValveTest.TestSequence)
            mValveTestPhase = value
        End Set
    End Property

    Public Property ValveTestCount() As Integer
        Get
            Return mValveTestCount
        End Get
        Set(ByVal value As Integer)
            mValveTestCount = value
        End Set
    End Property

    Public Property FeedBackPin() As Integer
        Get
            Return mFeedBackPin
        End Get
        Set(ByVal value As Integer)
            mFeedBackPin = value
        End Set
    End Property

    Public Property ControlPin() As Integer
        Get
            Return mControlPin
        End Get
        Set(ByVal value As Integer)
            mControlPin = value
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

    Public Property FailTime As DateTime
        Get
            Return mFailTime
        End Get
        Set(value As DateTime)
            mFailTime = value
        End Set
    End Property

    Public Property CycleStatus As clsValveTest.CycleStat
        Get
            Return mCycleStatus
        End Get
        Set(value As clsValveTest.CycleStat)
            mCycleStatus = value
        End Set
    End Property

    ''' <summary>
    ''' Public tallies starting at 0; nothing in this class changes them.
    ''' </summary>
    Public TestCount As Integer = 0
    Public PassCount As Integer = 0
    Public FailCount As Integer = 0

    Public Sub New(ByVal pRwProfValveTestDtl As dsSolvenexEnvironmentTest.ProfileValveTestDtlRow, ByVal pResultMstrKey As Integer)
        mValveNbr = pRwProfValveTestDtl.ValveNbr
        ' An empty string results when the lookup finds no single match or throws.
        mValveID = GetValveID(pResultMstrKey, mValveNbr)
        mValveTestCount = 0
        mreCommandIssued = New ManualResetEvent(False)

        ' A null Controlpin falls back to the valve number, so valve 3 with no pin set uses pin 3;
        ' FeedBackPin below defaults the same way.
        If Not pRwProfValveTestDtl.IsControlpinNull Then
            mControlPin = pRwProfValveTestDtl.Controlpin
        Else
            mControlPin = pRwProfValveTestDtl.ValveNbr
        End If
        If Not pRwProfValveTestDtl.IsFeedBackPinNull Then
            mFeedBackPin = pRwProfValveTestDtl.FeedBackPin
        Else
            mFeedBackPin = pRwProfValveTestDtl.ValveNbr
        End If

    End Sub

    Public Function GetValveID(ByVal pResultMstrKey As Integer, ByVal pValveNbr As Integer) As String
        Dim strValveID As String = ""

        Try
            Dim taResVlvID As New dsSolvenexEnvironmentTestTableAdapters.ResultValveIDTableAdapter
            ' The connection string comes from the application settings and replaces the adapter's
            ' own before the fill.
            taResVlvID.Connection.ConnectionString = My.Settings.SettingsConnectionString
            Dim tblResVlvID As New dsSolvenexEnvironmentTest.ResultValveIDDataTable
            tblResVlvID.Clear()
            ' Passes the valve number, the record type "VALVE" and the master key as the query
            ' parameters, in that order.
            taResVlvID.FillByMstrKeyValveNbrRecType(tblResVlvID, pValveNbr, "VALVE", pResultMstrKey)
            taResVlvID.Connection.Close()

            ' Only an exact single match is accepted; zero or several rows leave the empty string.
            If tblResVlvID.Rows.Count = 1 Then
                Dim rw_ResVlvID As dsSolvenexEnvironmentTest.ResultValveIDRow
                rw_ResVlvID = tblResVlvID(0)
                strValveID = rw_ResVlvID.ValveID
                Return strValveID
            End If
        Catch ex As Exception
            ' Exceptions from the query are logged and not rethrown, so construction still
            ' completes with an empty ID.
            AppLogger.LogMsg(LogLevel.Error, "clsValveTest.GetValveID: Exception:" & ex.ToString)
        End Try

        ' Reached when there is no unique match or after a logged exception, and returns "".
        Return strValveID

    End Function

End Class
