' Decides when a repeating test step is due, by elapsed time or by temperature drift, and signals
' it through the RepeatTrigger event. The time constructor builds a one-shot timer whose interval
' TimerInterval derives from the unit and count; StartRepeatInterval arms it, and on elapse the
' handler disables it and raises the event, so the caller must start it again for each repeat. The
' degree constructor creates no timer; the caller instead feeds readings to CheckDegree, which
' raises the event once drift from the baseline exceeds the threshold.
Imports System.Timers
Imports RenleTro.Logger

Public Class clsRepeatTest

    Private stmrRepeat As System.Timers.Timer
    ''' <summary>
    ''' Threshold in whole degrees; a reading must differ from the baseline by more than this to
    ''' trigger.
    ''' </summary>
    Private DegreeChgTriggerValue As Integer
    Private DegreeChange As Double
    ''' <summary>
    ''' Baseline temperature that drift is measured against; moved to the current reading whenever a
    ''' trigger fires.
    ''' </summary>
    Private DegreeChange_LastVal As Double
    Private tmrIntervalValue As Integer
    ''' <summary>
    ''' In degree mode this flag is the only start/stop state, since no timer is created.
    ''' </summary>
    Private TimerRunning As Boolean = False

    Public Delegate Sub RepeatTriggerDelegate()

    Public Event RepeatTrigger As RepeatTriggerDelegate     'Raised when an entire repition sequence is completed

    Enum RepeatOptions
        Times = 0
        Seconds = 1
        Minutes = 2
        Hours = 3
        Degrees = 4
    End Enum

    Public RepeatType As RepeatOptions
    Public RepeatValue As Integer

    Public Sub New(ByVal pRepeatValue As Integer, ByVal pRepeatInterval As RepeatOptions)
        Try
            RepeatValue = pRepeatValue
            RepeatType = pRepeatInterval
            tmrIntervalValue = TimerInterval(RepeatType, RepeatValue)
            stmrRepeat = New System.Timers.Timer()
            AddHandler stmrRepeat.Elapsed, AddressOf stmrRepeat_Tick
            ' One-shot: the timer fires once per start.
            stmrRepeat.AutoReset = False
            stmrRepeat.Interval = tmrIntervalValue
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsRepeatTest.New: Exception:" & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Degree-mode constructor: leaves stmrRepeat unset, which is why StartTimer and StopTimer skip
    ''' the timer when RepeatType is Degrees.
    ''' </summary>
    Public Sub New(ByVal pDegreeChgValue As Integer, ByVal pCurrntTemp As Double, ByVal pRepeatInterval As RepeatOptions)
        Try
            DegreeChgTriggerValue = pDegreeChgValue
            DegreeChange_LastVal = pCurrntTemp
            RepeatType = pRepeatInterval

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsRepeatTest.New: Exception:" & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread, so RepeatTrigger handlers run off the caller's thread.
    ''' </summary>
    Private Sub stmrRepeat_Tick(ByVal source As Object, ByVal e As ElapsedEventArgs)
        Try
            StopTimer()
            RaiseEvent RepeatTrigger()
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsRepeatTest.stmrRepeat_Tick: Exception:" & ex.ToString)
        End Try
    End Sub

    Private Function TimerInterval(ByVal pRepeatOpt As RepeatOptions, ByVal pRepeatVal As Integer) As Integer
        ' Times and Degrees match no case below, so they keep -1.
        Dim intRet As Integer = -1

        Try
            Select Case pRepeatOpt
                Case RepeatOptions.Seconds
                    intRet = pRepeatVal * 1000
                ' For example, Minutes with 5 gives 5 * 1000 * 60 = 300000 ms.
                Case RepeatOptions.Minutes
                    intRet = pRepeatVal * 1000 * 60
                Case RepeatOptions.Hours
                    ' Above 596 hours the Integer product overflows; the exception is caught and
                    ' -1 is returned.
                    intRet = pRepeatVal * 1000 * 60 * 60
            End Select

            ' A count of 0 in a time unit becomes a 200 ms interval.
            If intRet = 0 Then
                intRet = 200
            End If
            Return intRet
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsRepeatTest.Function TimerInterval: Exception:" & ex.ToString)
            Return intRet
        End Try
    End Function


    ''************************************************************************************************************************
    ''************************************************************************************************************************
    '' Methods for public use
    ''************************************************************************************************************************
    ''************************************************************************************************************************

    Public Sub StartRepeatInterval()
        Try
            TimerRunning = True
            If RepeatType <> RepeatOptions.Degrees Then
                StartTimer()
            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsRepeatTest.StartRepeatInterval: Exception:" & ex.ToString)
        End Try
    End Sub

    Protected Sub StartTimer()
        Try
            TimerRunning = True
            If RepeatType <> RepeatOptions.Degrees Then
                stmrRepeat.Enabled = True
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsRepeatTest.StartTimer: Exception:" & ex.ToString)
        End Try
    End Sub

    Public Sub StopTimer()
        Try
            TimerRunning = False
            If RepeatType <> RepeatOptions.Degrees Then
                stmrRepeat.Enabled = False
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsRepeatTest.StopTimer: Exception:" & ex.ToString)
        End Try
    End Sub

    Public Sub CheckDegree(ByVal pCurntTemp As Double)
        Try
            ' While not running in degree mode, the baseline follows every reading, so drift stays
            ' 0 and nothing fires.
            If RepeatType = RepeatOptions.Degrees And Not TimerRunning Then
                DegreeChange_LastVal = pCurntTemp
            End If

            DegreeChange = Math.Abs(DegreeChange_LastVal - pCurntTemp)
            ' Strictly greater: with threshold 5 and baseline 20.0, a reading of 25.0 does not
            ' fire, while 25.5 fires and becomes the new baseline.
            If DegreeChange > DegreeChgTriggerValue Then
                DegreeChange_LastVal = pCurntTemp
                RaiseEvent RepeatTrigger()
            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsRepeatTest.CheckDegree: Exception:" & ex.ToString)
        End Try
    End Sub

End Class
