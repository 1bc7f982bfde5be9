' Handles events from the temperature/humidity sensor, the Omega DAQ, the environment manager and
' the valve test manager, and turns them into UI updates, shared global values and digital output
' commands. Most handlers first check InvokeRequired and, when raised off the UI thread, re-post
' themselves with BeginInvoke and return, so the real work always runs on the form's thread.
' Readings flow into the running managers, step and completion events drive shutdown and result
' end-time recording, and valve, heat, cool and mist requests become OutputChange packets sent
' through mDigIOctrl. btnStartTest.Text doubles as the run flag that the clock timer reads, and
' errors are logged through AppLogger, not rethrown.
Imports RenleTro.Logger
Imports RenleTro
Imports RenleTro.Omega
Imports System.Xml.Serialization
Imports System.Data.SqlConnection
Imports System.Runtime
Imports System.Data.SqlClient


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Member Variables "
#End Region

#Region " Form Events "

    '****************************************************************************************************
    '   Provides event responses for environment chamber controls
    '****************************************************************************************************

    Private Sub mTempHumCtrl_TemperatureChange(ByVal sender As WatchportSensorControl, _
                                               ByVal TempF As Double)
        Try

            ' BeginInvoke is asynchronous, so the sensor thread returns at once and this same
            ' method runs again later on the UI thread, where InvokeRequired is False.
            If Me.InvokeRequired Then
                Dim d As New WatchportSensorControl.TemperatureChangeDelegate(AddressOf mTempHumCtrl_TemperatureChange)
                Me.BeginInvoke(d, New Object() {sender, TempF})
                Return
            End If
            ' "F1" rounds to one decimal place, so a reading of 72.456 shows as "72.5°F".
            lblCurrentTemperatureValue.Text = TempF.ToString("F1") & "°F"
            gCurrentTemperature = TempF
            Me.EnableStartTest()

            ' Readings are forwarded only while a manager exists and reports IsRunning; between
            ' tests they update the labels and globals only.
            If IsNothing(mValveTestMgr) = False AndAlso mValveTestMgr.IsRunning Then
                mValveTestMgr.CurrentTemp = TempF
            End If

            If IsNothing(mEnvironmentMgr) = False AndAlso mEnvironmentMgr.IsRunning Then
                mEnvironmentMgr.CurrentTemp = TempF
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ErrorMsg, "Error in frmMain.mTempHumCtrl_TemperatureChange:  Error={0}", _
                                   ex.ToString)
        End Try
    End Sub

    Private Sub mTempHumCtrl_HumidityChange(ByVal sender As WatchportSensorControl, _
                                            ByVal Humidity As Integer)
        Try
            If Me.InvokeRequired Then
                Dim d As New WatchportSensorControl.HumidityChangeDelegate(AddressOf mTempHumCtrl_HumidityChange)
                Me.BeginInvoke(d, New Object() {sender, Humidity})
                Return
            End If

            ' A reading of exactly 0 is stored and shown as 1, so the label, gCurrentHumidity and
            ' both managers never receive 0.
            If Humidity = 0 Then Humidity = 1

            gCurrentHumidity = Humidity
            Me.EnableStartTest()
            lblCurrentHumidityValue.Text = Humidity.ToString & "%"

            If IsNothing(mValveTestMgr) = False AndAlso mValveTestMgr.IsRunning Then
                mValveTestMgr.CurrentHumidity = Humidity
            End If

            If IsNothing(mEnvironmentMgr) = False AndAlso mEnvironmentMgr.IsRunning Then
                mEnvironmentMgr.CurrentHumidity = Humidity
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ErrorMsg, "Error in frmMain.mTempHumCtrl_HumidityChange:  Error={0}", _
                                   ex.ToString)
        End Try
    End Sub

    Private Sub EnvironmentStep_StatusChange(ByVal stat As TestStep.StepStatus)
        If stat = TestStep.StepStatus.Complete Then
        End If
    End Sub
    ''' <summary>
    ''' Stopped and Shutdown both stop the thermocouple scans and shut down the valve test manager
    ''' with an empty reason; any other state is ignored.
    ''' </summary>
    Private Sub Environment_StatusChange(ByVal pEnvMgr As clsEnvironmentManager, ByVal pCtrlType As clsEnvironmentManager.CtrlState)
        Try
            If Me.InvokeRequired Then
                Dim d As New clsEnvironmentManager.StatusChangeDelegate(AddressOf Environment_StatusChange)
                Me.BeginInvoke(d, New Object() {pEnvMgr, pCtrlType})
                Return
            End If

            Select Case pCtrlType
                Case clsEnvironmentManager.CtrlState.Stopped, clsEnvironmentManager.CtrlState.Shutdown
                    mOmegaDAQ.StopTCScans()
                    Call ShutdownValveTestMgr("")
            End Select

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ErrorMsg, "Error in frmMain.Environment_StatusChange:  Error={0}", _
                                   ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every environment step change; step numbers above zero update the step label and the
    ''' valve test manager, and the two named shutdown descriptions end the run early.
    ''' </summary>
    Private Sub Environment_StepChange(ByVal prwProfileDetail As dsSolvenexEnvironmentTest.ProfileDetailRow)
        Try

            If Me.InvokeRequired Then
                Dim d As New clsEnvironmentManager.EnvironmentStepChangeDelegate(AddressOf Environment_StepChange)
                Me.BeginInvoke(d, New Object() {prwProfileDetail})
                Return
            End If

            If prwProfileDetail._Step > 0 Then
                lblCurrentStepValue.Text = prwProfileDetail.Description
                lblCurrentStepValue.Visible = True
                lblCurrentStep.Visible = True

                If IsNothing(mValveTestMgr) = False Then
                    ' The valve test manager receives the current profile row even when it is not
                    ' running.
                    mValveTestMgr.rwProfileDetl = prwProfileDetail
                End If

                ' Matching is by exact, case-sensitive description text, so a profile row must use
                ' these strings to trigger a shutdown.
                If prwProfileDetail.Description = "Shutdown-MaxTimeOut" Then
                    'It is a shutdown step
                    'Shutdown Valve Test
                    Call ShutdownValveTestMgr("")

                    'Shutdown Environment controls
                    Call ShutdownEnvironmentControls("Shutdown-MaxTimeOut")

                    btnStartTest.Text = "Start Test"
                    ' ResultMstrKey is converted to Boolean, so any nonzero key records the end
                    ' time and a zero key skips it.
                    If rwResultMstr.ResultMstrKey Then Call ResultMasterEndTime(rwResultMstr.ResultMstrKey)

                ElseIf prwProfileDetail.Description = "Shutdown-Maximum Errors" Then
                    btnStartTest.Text = "Start Test"
                    If rwResultMstr.ResultMstrKey Then Call ResultMasterEndTime(rwResultMstr.ResultMstrKey)
                End If
            End If

            ' A step number past ProfileDtl_LastStep means the profile has run out of steps; the
            ' end time is recorded before the valve test and environment controls are shut down.
            If prwProfileDetail._Step > ProfileDtl_LastStep Then
                'Profile is completed
                If rwResultMstr.ResultMstrKey Then Call ResultMasterEndTime(rwResultMstr.ResultMstrKey)
                Call ShutdownValveTestMgr("Complete")
                ' Resetting the button text is what the clock timer reads as "no test running", so
                ' it hides the completion label on the next tick.
                btnStartTest.Text = "Start Test"
                Call ShutdownEnvironmentControls("Environmental Cycles Complete")
            End If

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ErrorMsg, "frmMain.Environment_StepChange Error: {0}", ex.ToString)
        End Try
    End Sub

    Private Sub mOmegaDAQ_ConnectionStatusChanged(ByVal IsConnected As Boolean)
        Try
            If Me.InvokeRequired Then
                Dim d As New clsOmega2401DAQ.ConnectionStatusChangedDelegate(AddressOf mOmegaDAQ_ConnectionStatusChanged)
                Me.BeginInvoke(d, New Object() {IsConnected})
                Return
            End If

            ' The connection flag is kept both in the form field and in the global, and the label
            ' colour gives green for connected and pink for not connected.
            If IsConnected Then
                mOmegaDAQIsConnected = True
                gOmegaDAQIsConnected = True
                lblTCConStat.Text = "Connected"
                lblTCConStat.BackColor = Color.LimeGreen
            Else
                mOmegaDAQIsConnected = False
                gOmegaDAQIsConnected = False
                lblTCConStat.Text = "Not Connected"
                lblTCConStat.BackColor = Color.LightPink
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ErrorMsg, "Error in frmMain.mDigIOCtrl_ConnectionStatusChanged:  Error={0}", _
                                   ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Stores the DAQ's reported state in the global gOmegaDAQState after marshalling to the UI
    ''' thread; unlike the other handlers it has no Try block.
    ''' </summary>
    Private Sub mOmegaDAQ_StateChanged(psender As clsOmega2401DAQ, _
                                       pStatus As clsOmega2401DAQ.CtrlState)
        If Me.InvokeRequired Then
            Dim d As New clsOmega2401DAQ.StatusChangeDelegate(AddressOf mOmegaDAQ_StateChanged)
            Me.BeginInvoke(d, New Object() {psender, pStatus})
            Return
        End If

        gOmegaDAQState = pStatus
    End Sub

    ''' <summary>
    ''' Each tick refreshes the clock, the test completion text, the current step countdown and the
    ''' thermocouple values via SetTCValues.
    ''' </summary>
    Private Sub tmrCurrentTime_Tick(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
            Handles tmrCurrentTime.Tick
        Try
            Dim Line1String As String = ""
            Dim Line2String As String = ""
            Dim StopDateTime As DateTime
            Dim TestTimeLeft As TimeSpan
            Dim tmpString As String

            lblCurrentTimeValue.Text = Now.ToShortDateString & "  " & Now.ToLongTimeString
            lblTimeLeft.Text = ""

            tmpString = " Time Remaining in Current Step:  "

            ' The button caption is the run flag: "Stop Test" means a test is in progress.
            If btnStartTest.Text = "Stop Test" Then
                ' The year check treats an unset StartTestTime (the DateTime default, year 1) as
                ' no test started, so no completion text is built.
                If StartTestTime.Year > 1900 AndAlso IsNothing(rwProfileMaster) = False Then

                    If rwProfileMaster.StopTestOn.ToUpper = "MAXIMUM TIME" Then
                        ' Any unit other than DAYS or HOURS, compared case-insensitively, is
                        ' treated as minutes.
                        If rwProfileMaster.MaxTimeUOM.ToUpper = "DAYS" Then
                            StopDateTime = StartTestTime.AddDays(rwProfileMaster.MaxRunTime)
                        ElseIf rwProfileMaster.MaxTimeUOM.ToUpper = "HOURS" Then
                            StopDateTime = StartTestTime.AddHours(rwProfileMaster.MaxRunTime)
                        Else
                            StopDateTime = StartTestTime.AddMinutes(rwProfileMaster.MaxRunTime)
                        End If

                        ' Example: start 10:00, MaxRunTime 2 HOURS, now 10:45 gives a stop time of
                        ' 12:00 and 1:15 left, so the Hours branch builds "1 Hours;  15 Minutes;
                        ' ". Once the stop time has passed, every component is zero or negative,
                        ' so only the non-positive seconds value is shown.
                        TestTimeLeft = StopDateTime - Now
                        If TestTimeLeft.Days > 0 Then
                            Line2String &= TestTimeLeft.Days.ToString & " Days;  "
                            Line2String &= TestTimeLeft.Hours.ToString & " Hours;  "
                            Line2String &= TestTimeLeft.Minutes.ToString & " Minutes;  "
                        ElseIf TestTimeLeft.Hours > 0 Then
                            Line2String &= TestTimeLeft.Hours.ToString & " Hours;  "
                            Line2String &= TestTimeLeft.Minutes.ToString & " Minutes;  "
                        ElseIf TestTimeLeft.Minutes > 0 Then
                            Line2String &= TestTimeLeft.Minutes.ToString & " Minutes;  "
                        Else
                            Line2String &= TestTimeLeft.Seconds.ToString & " Seconds "
                        End If
                        Line1String = String.Format("Test will complete after {0} {1}:  Time Remaining {2}", _
                                                    rwProfileMaster.MaxRunTime.ToString, _
                                                    rwProfileMaster.MaxTimeUOM, _
                                                    Line2String)
                        lblTestCompleteConstraint.Text = Line1String
                    ElseIf rwProfileMaster.StopTestOn.ToUpper = "ENVIRONMENT CYCLES" Then
                        ' Cycle-count and valve-count limits show only the target count, with no
                        ' countdown.
                        Line1String = String.Format("Test will complete after {0} {1}", _
                                                    rwProfileMaster.CycleCount.ToString, _
                                                    rwProfileMaster.StopTestOn)
                    Else
                        Line1String = String.Format("Test will complete after {0} {1}", _
                                                    rwProfileMaster.ValveTestCount.ToString, _
                                                    rwProfileMaster.StopTestOn)
                    End If
                End If
                ' Line1String is still empty when no start time or profile row is set, so the
                ' label is shown blank in that case.
                lblTestCompleteConstraint.Text = Line1String
                lblTestCompleteConstraint.Visible = True
            Else
                lblTestCompleteConstraint.Visible = False
            End If

            If IsNothing(mEnvironmentMgr) = False Then
                ' A positive cycle number is prepended, giving text such as "Environment Cycle: 3
                ' -   Time Remaining in Current Step:  ".
                If mEnvironmentMgr.CurrentProfCycle > 0 Then
                    tmpString = tmpString.Insert(0, "Environment Cycle: " & mEnvironmentMgr.CurrentProfCycle.ToString & "  -  ")
                End If

                If IsNothing(mEnvironmentMgr.CurStep) = False Then
                    ' Resetting to Nothing makes StopDateTime the DateTime minimum, which the
                    ' check below treats as "no step timer running".
                    StopDateTime = Nothing
                    If mEnvironmentMgr.tmrStep_Enabled Then
                        If IsDate(mEnvironmentMgr.tmrStep_StartTime) Then
                            StopDateTime = mEnvironmentMgr.tmrStep_StartTime.AddMilliseconds(mEnvironmentMgr.tmrStep_Interval)
                        End If
                    End If

                    ' The humidity step timer is read second, so when both timers are enabled its
                    ' stop time replaces the main step timer's.
                    If mEnvironmentMgr.tmrStepHumid_Enabled Then
                        If IsDate(mEnvironmentMgr.tmrStepHumid_StartTime) Then
                            StopDateTime = mEnvironmentMgr.tmrStepHumid_StartTime.AddMilliseconds(mEnvironmentMgr.tmrStepHumid_Interval)
                        End If
                    End If

                    ' IsDate is always true for a DateTime value, so the real test is that the
                    ' date is not the default minimum, meaning one of the step timers set it.
                    If IsDate(StopDateTime) AndAlso (StopDateTime.Date <> Nothing) Then
                        ' Example: tmrStep_StartTime 10:00 with an interval of 1,800,000 ms gives
                        ' a stop time of 10:30; at 10:20:15 the Minutes branch appends "9 Minutes;
                        ' 45 Seconds".
                        TimeLeft = StopDateTime - Now
                        If TimeLeft.Days > 0 Then
                            tmpString &= TimeLeft.Days.ToString & " Days;  "
                            tmpString &= TimeLeft.Hours.ToString & " Hours;  "
                            tmpString &= TimeLeft.Minutes.ToString & " Minutes;  "
                            tmpString &= TimeLeft.Seconds.ToString & " Seconds"
                        ElseIf TimeLeft.Hours > 0 Then
                            tmpString &= TimeLeft.Hours.ToString & " Hours;  "
                            tmpString &= TimeLeft.Minutes.ToString & " Minutes;  "
                            tmpString &= TimeLeft.Seconds.ToString & " Seconds"
                        ElseIf TimeLeft.Minutes > 0 Then
                            tmpString &= TimeLeft.Minutes.ToString & " Minutes;  "
                            tmpString &= TimeLeft.Seconds.ToString & " Seconds"
                        Else
                            tmpString &= TimeLeft.Seconds.ToString & " Seconds"
                        End If
                        lblTimeLeft.Text = tmpString
                    End If
                End If
            End If

            Call SetTCValues()

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ErrorMsg, "Error in frmMain.tmrCurrentTime_Tick:  Error={0}", _
                                   ex.ToString)
        End Try
    End Sub

#End Region

#Region " ValveTestControl Event Handlers "

    ''' <summary>
    ''' The valve test manager raises this from its own thread; after marshalling, CycleValve drives
    ''' the output pin and updates the valve's status label.
    ''' </summary>
    Private Sub mValveTestMgr_CycleValve(pControlPin As Integer, _
                                         pOnOff As Boolean)

        Try
            If Me.InvokeRequired Then
                Dim d As New clsValveTestManager.CycleValveDelegate(AddressOf mValveTestMgr_CycleValve)
                Me.BeginInvoke(d, New Object() {pControlPin, pOnOff})
                Return
            End If

            Call CycleValve(pControlPin, pOnOff)
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ErrorMsg, "Error in frmMain.mValveTestMgr_CycleValve:  Error={0}", ex.ToString)
        End Try
    End Sub

    Private Sub mValveTestMgr_ValveCycleComplete(ByVal pValveTest As clsValveTest)
        Dim vlv As clsValve

        Try
            If Me.InvokeRequired Then
                Dim d As New clsValveTestManager.ValveCycleCompletedDelegate(AddressOf mValveTestMgr_ValveCycleComplete)
                Me.BeginInvoke(d, New Object() {pValveTest})
                Return
            End If

            ' The result processing below walks the same ValvesInGroup collection and fills in
            ' each valve's label.
            For Each vlv In pValveTest.ValvesInGroup
            Next

            Call ProcessValveTestResult(pValveTest)

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ErrorMsg, "Error in frmMain.mValveTestMgr_ValveCycleComplete:  Error={0}", _
                                   ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The only state handled is Complete, and it currently has no action, so this handler changes
    ''' nothing on screen.
    ''' </summary>
    Private Sub mValveTestMgr_StatusChange(ByVal pValveTestMgr As clsValveTestManager, _
                                           ByVal pStatus As clsValveTestManager.CtrlState)
        Try
            If Me.InvokeRequired Then
                Dim d As New clsValveTestManager.StatusChangeDelegate(AddressOf mValveTestMgr_StatusChange)
                Me.BeginInvoke(d, New Object() {pValveTestMgr, pStatus})
                Return
            End If

            Select Case pStatus
                Case clsValveTestManager.CtrlState.Complete
                    'Ignore for now
            End Select
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ErrorMsg, "Error in frmMain. mValveTestMgr_StatusChange:  Error={0}", _
                                   ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds each valve's test label text from its TestCount and, unless VerificationType is NONE,
    ''' from its pass or fail time. Example: TestCount 12, Passed, OPEN gives "Cycles Completed: 12
    ''' - Passed at " followed by the open verification date and time.
    ''' </summary>
    Private Sub ProcessValveTestResult(ByVal pValveTest As clsValveTest)
        Dim lbl As Label
        ' Result is declared outside the loop, so a valve that neither passed nor failed shows an
        ' empty prefix with the previous valve's time, or the DateTime default for the first
        ' valve.
        Dim Result As DateTime
        Dim AppendString As String _
            , TimeStr As String
        Dim vlv As clsValve
        Dim vt As clsValve

        Try
            For Each vlv In pValveTest.ValvesInGroup
                ' If no matching label is found, lbl is Nothing and setting its text throws; the
                ' Catch then logs it and the remaining valves in the group are not updated.
                lbl = GetLabelCtrl(vlv.ValveNbr, "Test")
                AppendString = "Cycles Completed: " & vlv.TestCount.ToString & " - "
                TimeStr = ""
                If pValveTest.VerificationType.ToUpper <> "NONE" Then
                    For Each vt In pValveTest.ValvesInGroup
                    Next
                    If vlv.TestResult = clsValveTest.TestResult.Passed Then

                        ' Verification type is compared case-insensitively; any type other than
                        ' OPEN or NONE uses the close verification time.
                        If pValveTest.VerificationType.ToUpper = "OPEN" Then
                            Result = vlv.OpenVerificationTime
                        Else
                            Result = vlv.CloseVerificationTime
                        End If
                        TimeStr = "Passed at "

                    ElseIf vlv.TestResult = clsValveTest.TestResult.Failed Then

                        Result = vlv.FailTime
                        TimeStr = "Failed at "

                    End If
                Else
                    ' With no verification, the label shows the time of this call, not a time
                    ' taken from the valve.
                    Result = Now
                    TimeStr = "at "
                End If

                lbl.Text = AppendString & TimeStr & Result.ToShortDateString & " " & Result.ToLongTimeString

            Next
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ErrorMsg, "Error in frmMain.ProcessValveTestResult:  Error={0}", _
                                   ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Raised when the required valve cycles are done; it shuts down environment control if a
    ''' manager exists, records the end time for a nonzero key and resets the button so the timer
    ''' stops treating the test as running.
    ''' </summary>
    Private Sub mValveTestMgr_ValveTestComplete()
        Try
            If Me.InvokeRequired Then
                Dim d As New clsValveTestManager.ValveTestCompleteDelegate(AddressOf mValveTestMgr_ValveTestComplete)
                ' The delegate takes no arguments, so BeginInvoke is called without an argument
                ' array.
                Me.BeginInvoke(d)
                Return
            End If

            'Shutdown Environment controls
            If IsNothing(mEnvironmentMgr) = False Then
                Call ShutdownEnvironmentControls("Valve Cycles Complete")
            End If

            If rwResultMstr.ResultMstrKey Then Call ResultMasterEndTime(rwResultMstr.ResultMstrKey)

            lblCurrentStepValue.Text = "Test Complete: The required Valve Cycles have completed."
            btnStartTest.Text = "Start Test"
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ErrorMsg, "Error in frmMain.mValveTestMgr_ValveTestComplete:  Error={0}", _
                                   ex.ToString)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Sends the on/off command for one digital output pin and shows the new state on the matching
    ''' valve status label.
    ''' </summary>
    Private Sub CycleValve(ByVal ControlPin As Integer, _
                           ByVal OnOff As Boolean)
        Try
            Dim ctrlPin As Byte
            Dim oc As OutputChange
            Dim ValveLbl As Label
            Dim ValveNumber As Integer = -1
            Dim vStatus As ValveStatus

            ' The control pin is the digital output. CByte throws for values outside 0 to 255,
            ' and that error is logged by the Catch below.
            ctrlPin = CByte(ControlPin)
            ' The pin and state are wrapped in an OutputChange and sent as its XML serialization
            ' through mDigIOctrl.
            oc = New OutputChange(ctrlPin, OnOff)

            mDigIOctrl.SendPacket("Msg", 1, oc.XmlSerialize)
            If OnOff Then
                vStatus = ValveStatus.Valve_On
            Else
                vStatus = ValveStatus.Valve_Off
            End If

            ' The last ProfileValveTestDtl row whose Controlpin matches wins; if none matches,
            ' ValveNumber stays -1 and labels are matched against "-1".
            For Each vlv As dsSolvenexEnvironmentTest.ProfileValveTestDtlRow In dsSolvenex.ProfileValveTestDtl
                If ControlPin = vlv.Controlpin Then
                    ValveNumber = vlv.ValveNbr
                End If
            Next
            For Each Ctrl As Control In gbControls.Controls
                If TypeOf Ctrl Is Label Then
                    ValveLbl = CType(Ctrl, Label)
                    ' Labels are matched by name prefix and by ending with the valve number's
                    ' digits, and every match is updated, not just the first.
                    If ValveLbl.Name.StartsWith("lblValveStatus") AndAlso _
                            ValveLbl.Name.EndsWith(ValveNumber.ToString) Then
                        ValveLbl.Text = vStatus.ToString
                    End If
                End If
            Next
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ErrorMsg, "Error in frmMain.CycleValve:  Error={0}", _
                                   ex.ToString)
        End Try

    End Sub
#Region " Environment Chamber Control Event Handlers "

    ''' <summary>
    ''' Heating and cooling are kept exclusive: turning heat on while cooling is on first turns
    ''' cooling off on the configured cool pin.
    ''' </summary>
    Private Sub Heat_OnOff(ByVal pOutputPin As Integer, _
                           ByVal TurnOn As Boolean)
        Dim oc As OutputChange
        Try
            If Me.InvokeRequired Then
                Dim d As New clsEnvironmentManager.HeatOnOffDelegate(AddressOf Heat_OnOff)
                Me.BeginInvoke(d, New Object() {pOutputPin, TurnOn})
                Return
            End If

            ' The nested Cool_OnOff call passes False, so it never calls back into Heat_OnOff and
            ' cannot loop.
            If TurnOn And CoolIsOn Then Cool_OnOff(CByte(My.Settings.CoolOutputPin), False)

            oc = New OutputChange(CByte(pOutputPin), TurnOn)
            mDigIOctrl.SendPacket("Msg", 1, oc.XmlSerialize)
            ' HeatIsOn is set after the packet is sent, and both labels are refreshed because the
            ' interlock may have changed CoolIsOn.
            HeatIsOn = TurnOn
            SetHeatingLabelValue(HeatIsOn)
            SetCoolingLabelValue(CoolIsOn)
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ErrorMsg, "Error in frmMain.Heat_OnOff:  Error={0}", _
                                   ex.ToString)
        End Try


    End Sub

    Private Sub Cool_OnOff(ByVal pOutputPin As Integer, _
                           ByVal TurnOn As Boolean)
        Dim oc As OutputChange
        Try
            If Me.InvokeRequired Then
                Dim d As New clsEnvironmentManager.CoolOnOffDelegate(AddressOf Cool_OnOff)
                Me.BeginInvoke(d, New Object() {pOutputPin, TurnOn})
                Return
            End If
            ' With cooling disabled in settings the whole request is ignored, including off
            ' requests, so CoolIsOn and the cool output are left as they were.
            If My.Settings.CoolEnabled = False Then Exit Sub
            ' Mirror of the heat interlock: turning cooling on first turns heating off on the
            ' configured heat pin, and passing False keeps the calls from recursing.
            If TurnOn And HeatIsOn Then Heat_OnOff(CByte(My.Settings.HeatOutputPin), False)
            oc = New OutputChange(CByte(pOutputPin), TurnOn)
            ' CoolIsOn is updated before the packet is sent, the reverse of the heat routine's
            ' order.
            CoolIsOn = TurnOn
            mDigIOctrl.SendPacket("Msg", 1, oc.XmlSerialize)
            SetHeatingLabelValue(HeatIsOn)
            SetCoolingLabelValue(CoolIsOn)
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ErrorMsg, "Error in frmMain.Cool_OnOff:  Error={0}", _
                                   ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Misting has no interlock with heating or cooling; it only sends the pin change, records
    ''' MistIsOn and refreshes the misting label.
    ''' </summary>
    Private Sub Mist_OnOff(ByVal pOutputPin As Integer, _
                           ByVal TurnOn As Boolean)
        Dim oc As OutputChange
        Try
            If Me.InvokeRequired Then
                Dim d As New clsEnvironmentManager.MistOnOffDelegate(AddressOf Mist_OnOff)
                Me.BeginInvoke(d, New Object() {pOutputPin, TurnOn})
                Return
            End If

            oc = New OutputChange(CByte(pOutputPin), TurnOn)
            MistIsOn = TurnOn
            mDigIOctrl.SendPacket("Msg", 1, oc.XmlSerialize)
            SetMistingLabelValue(MistIsOn)
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ErrorMsg, "frmMain.Mist_OnOff Error: {0}", ex.ToString)
        End Try


    End Sub

#End Region

    ''' <summary>
    ''' Returns the first control in gbControls whose name starts with lblValveStatus (type
    ''' "Status") or lblValveTest (any other type) and ends with the valve number's digits, or
    ''' Nothing when none matches.
    ''' </summary>
    Private Function GetLabelCtrl(ByVal pValveNbr As Integer, _
                                  ByVal pLabelType As String) As Label
        Dim lbl As Label
        Try
            lbl = Nothing

            For Each Ctrl As Control In gbControls.Controls
                If pLabelType = "Status" Then
                    If Ctrl.Name.StartsWith("lblValveStatus") Then
                        If Ctrl.Name.EndsWith(pValveNbr.ToString) Then
                            ' CType throws if a matching name belongs to a non-Label control; the
                            ' Catch logs it and the method returns Nothing.
                            lbl = CType(Ctrl, Label)
                            Exit For
                        End If
                    End If
                Else    'Must be lblValveTest Ctrl
                    If Ctrl.Name.StartsWith("lblValveTest") Then
                        If Ctrl.Name.EndsWith(pValveNbr.ToString) Then
                            lbl = CType(Ctrl, Label)
                            Exit For
                        End If
                    End If
                End If


            Next
            Return lbl
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ErrorMsg, "Error in frmMain.GetStatusLabel:  Error={0}", _
                                   ex.ToString)
        End Try
        ' Reached only after an exception, so callers get Nothing both on no match and on error.
        Return Nothing
    End Function

End Class
