' Handles the main form's user actions: picking a test profile, starting and stopping a test run,
' toggling valves by hand, opening the setup, results and manual-control dialogs, and refreshing
' the heating, cooling, misting and thermocouple labels. Picking a profile sets rwProfileMaster,
' which Start Test then uses. Start Test builds a new environment manager, asks frmResults for a
' result master row, starts the environment manager and resumes thermocouple scans. It then adds a
' valve test manager if the profile has valve rows. Stopping stamps the result's end time, then
' shuts the valve manager down before the environment manager, waiting on each until it stops. The
' btnStartTest text, "Start Test" or "Stop Test", is the shared state that decides which branch a
' click takes and whether manual control may open.
Imports System.Threading

Imports RenleTro.Windows.Forms
Imports RenleTro.Omega.Common.Enums.VoltageCurrentPower
Imports RenleTro.Omega
Imports RenleTro.Logger

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '****************************************************************************

    Private Sub btnCreateTestProfile_Click(sender As Object, e As EventArgs) Handles btnCreateTestProfile.Click
        ' ShowDialog blocks until the profile dialog closes, so GetAllProfiles runs only after
        ' that.
        Dim frm As New frmTestProfile
        frm.ShowDialog()
        GetAllProfiles()
    End Sub

    Private Sub cboSelectTest_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSelectTest.SelectedIndexChanged
        Try
            If cboSelectTest.SelectedIndex >= 0 Then
                ' The combo index is used as a row position in dsSolvenex.ProfileMaster, so the combo
                ' items must stay in the same order as that table's rows.
                rwProfileMaster = CType(dsSolvenex.ProfileMaster.Rows(cboSelectTest.SelectedIndex), dsSolvenexEnvironmentTest.ProfileMasterRow)
                ' ValveType is upper-cased before comparing, so any casing of CANBUS takes the
                ' dialog path and skips loading valve rows for this form.
                If rwProfileMaster.ValveType.ToUpper() = "CANBUS" Then
                    Using frm As New frmCANBus01
                        frm.ProfileMaster = rwProfileMaster
                        frm.ShowDialog()
                    End Using
                Else
                    ' Loads this profile's valve rows so Set_ControlsGroupBox and EnableStartTest
                    ' work from them; Start Test later refills the same table ordered by valve
                    ' group.
                    taProfileValveTestDtl.FillByProfileKey(dsSolvenex.ProfileValveTestDtl, rwProfileMaster.ProfileKey)
                    Set_ControlsGroupBox()
                    EnableStartTest()
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmMain.cboSelectTest_SelectedIndexChanged:  Error={0}", ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Acts on the button text: "Start Test" runs the start sequence below and ends by switching
    ''' the text to "Stop Test"; any other text runs the stop sequence.
    ''' </summary>
    Private Sub btnStartTest_Click(sender As Object, e As EventArgs) Handles btnStartTest.Click
        Dim frm As frmResults
        Try
            AppLogger.LogMsg(LogLevel.Debug, "frmMain.btnStartTest_Click: btnStartTest.text={0}", btnStartTest.Text)
            If btnStartTest.Text = "Start Test" Then
                ' The sensor error count starts from zero on each run.
                SensorErrorCnt = 0
                AppLogger.LogMsg(LogLevel.Debug, "frmMain.btnStartTest_Click: DisableShutdonwOnSensorErrors={0};  EnvSensorErrorCnt={1}", My.Settings.DisableShutdownOnSensorErrors.ToString(), My.Settings.EnvSensorErrorCnt.ToString())
                Set_ControlsGroupBox()
                ' Managers from an earlier run are released first, so the block at 56 always
                ' builds a fresh environment manager and attaches its handlers.
                If mEnvironmentMgr IsNot Nothing Then
                    mEnvironmentMgr = Nothing
                End If
                If mValveTestMgr IsNot Nothing Then
                    mValveTestMgr = Nothing
                End If
                If mEnvironmentMgr Is Nothing Then
                    mEnvironmentMgr = New clsEnvironmentManager
                    AddHandler mEnvironmentMgr.InputChanged, AddressOf EnvironmentStep_StatusChange
                    AddHandler mEnvironmentMgr.HeatOnOff, AddressOf Heat_OnOff
                    AddHandler mEnvironmentMgr.CoolOnOff, AddressOf Cool_OnOff
                    AddHandler mEnvironmentMgr.MistOnOff, AddressOf Mist_OnOff
                    AddHandler mEnvironmentMgr.EnvironmentStepChange, AddressOf Environment_StepChange
                    AddHandler mEnvironmentMgr.StatusChange, AddressOf Environment_StatusChange
                End If
                ' With no profile chosen the start is abandoned here and the button text stays
                ' "Start Test", so the next click tries to start again.
                If rwProfileMaster IsNot Nothing Then
                    mEnvironmentMgr.rwProfileMstr = rwProfileMaster
                Else
                    MsgBox("Please select a Test Profile.", MsgBoxStyle.OkOnly, "Profile Selection Error")
                    Return
                End If
                ' Environment step rows load only for a profile whose name is not blank;
                ' ProfileDtl_LastStep is then kept on the form and later copied to the valve
                ' manager.
                If rwProfileMaster.ProfileName.Trim() <> "" Then
                    mEnvironmentMgr.GetEnvironmentDetlRows(rwProfileMaster.ProfileKey)
                    ProfileDtl_LastStep = mEnvironmentMgr.ProfileDtl_LastStep
                End If
                frm = New frmResults
                frm.ProfileKey = rwProfileMaster.ProfileKey
                frm.ProfileName = rwProfileMaster.ProfileName
                frm.ShowDialog()
                ' If the results dialog leaves rwResultMstr as Nothing, the start is abandoned,
                ' the new environment manager is dropped and the button text is left unchanged.
                If frm.rwResultMstr Is Nothing Then
                    If mEnvironmentMgr IsNot Nothing Then
                        mEnvironmentMgr = Nothing
                    End If
                    frm.Dispose()
                    Return
                End If
                rwResultMstr = frm.rwResultMstr
                frm.Dispose()
                ' The result row is handed to the environment manager before Start, and the valve
                ' manager later copies both master rows from the environment manager rather than
                ' from the form.
                mEnvironmentMgr.rwResultMaster = rwResultMstr
                mEnvironmentMgr.Start()
                ' Scans stop whenever a test's environment manager stops, so each start resumes them.
                mOmegaDAQ.BeginTCScans()
                ' Current readings from Globals are pushed to the manager after Start and scan
                ' resumption, seeding it with the latest values.
                mEnvironmentMgr.CurrentTemp = Globals.gCurrentTemperature
                mEnvironmentMgr.CurrentHumidity = Globals.gCurrentHumidity
                StartTestTime = Now
                ' The valve manager is built only when the profile has valve rows, so a profile
                ' without them runs the environment manager alone and mValveTestMgr stays Nothing.
                taProfileValveTestDtl.FillByProfileKeyOrderByValveGrp(dsSolvenex.ProfileValveTestDtl, rwProfileMaster.ProfileKey)
                If dsSolvenex.ProfileValveTestDtl.Count > 0 Then
                    mValveTestMgr = New clsValveTestManager(dsSolvenex.ProfileValveTestDtl, Globals.gCurrentTemperature, rwResultMstr.ResultMstrKey)
                    ' rwCurrentProfileDtl is read from the environment manager after it has
                    ' started, and becomes the valve manager's current step row.
                    mValveTestMgr.rwProfileDetl = mEnvironmentMgr.rwCurrentProfileDtl
                    AddHandler mValveTestMgr.CycleValve, AddressOf mValveTestMgr_CycleValve
                    AddHandler mValveTestMgr.ValveCycleComplete, AddressOf mValveTestMgr_ValveCycleComplete
                    AddHandler mValveTestMgr.ValveTestComplete, AddressOf mValveTestMgr_ValveTestComplete
                    AddHandler mValveTestMgr.StatusChange, AddressOf mValveTestMgr_StatusChange
                    mValveTestMgr.rwProfileMstr = mEnvironmentMgr.rwProfileMstr
                    mValveTestMgr.rwResultMstr = mEnvironmentMgr.rwResultMaster
                    mValveTestMgr.ProfileDtl_LastStep = mEnvironmentMgr.ProfileDtl_LastStep
                    mValveTestMgr.CurrentHumidity = Globals.gCurrentHumidity
                    mValveTestMgr.CurrentPressure = Globals.gCurrentPressure
                    mValveTestMgr.CurrentTemp = Globals.gCurrentTemperature
                    mValveTestMgr.Start()
                End If
                ' Setting this text is what sends the next click down the stop branch and makes
                ' EnableStartTest keep the button enabled.
                btnStartTest.Text = "Stop Test"
            Else
                ' A ResultMstrKey of 0 skips the end-time write; the end time is recorded before
                ' either manager is shut down.
                If rwResultMstr.ResultMstrKey <> 0 Then
                    ResultMasterEndTime(rwResultMstr.ResultMstrKey)
                End If
                ' Order matters: ShutdownValveTestMgr sets mValveTestMgr to Nothing once it stops,
                ' so ShutdownEnvironmentControls then finds no valve manager and calls
                ' ShutDownEnvironment("UserRequest") rather than TestComplete.
                ShutdownValveTestMgr("UserRequest")
                ShutdownEnvironmentControls("UserRequest")
                btnStartTest.Text = "Start Test"
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmMain.btnStartTest_Click:  Error={0}", ex.ToString())
        End Try
    End Sub

    Private Sub ShutdownEnvironmentControls(Optional pType As String = "")
        Try
            ' TestComplete is chosen only when a valve manager still exists and is in the Complete
            ' state; every other case with an environment manager calls ShutDownEnvironment with
            ' pType.
            If mValveTestMgr IsNot Nothing Then
                If mValveTestMgr.State = clsValveTestManager.CtrlState.Complete Then
                    If mEnvironmentMgr IsNot Nothing Then
                        mEnvironmentMgr.TestComplete()
                    End If
                ElseIf mEnvironmentMgr IsNot Nothing Then
                    mEnvironmentMgr.ShutDownEnvironment(pType)
                End If
            ElseIf mEnvironmentMgr IsNot Nothing Then
                mEnvironmentMgr.ShutDownEnvironment(pType)
            End If
            If mEnvironmentMgr IsNot Nothing Then
                ' The loop ends only when IsRunning turns false; each pass sleeps one second and
                ' then calls ShutdownWithWait(3000), so the calling thread is held for the whole
                ' wait.
                While mEnvironmentMgr.IsRunning
                    Thread.Sleep(1000)
                    mEnvironmentMgr.ShutdownWithWait(3000)
                End While
                If Not mEnvironmentMgr.IsRunning Then
                    mEnvironmentMgr = Nothing
                End If
            End If
            ' The message appears whenever no exception was thrown, even if there was no
            ' environment manager, and shows pType as the reason, for example "UserRequest".
            BigMessageBox.Show("Test Shutdown:" & vbCrLf & vbCrLf & pType, "Test Complete", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, 0)
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmMain.ShutdownEnvironmentControls:  Error={0}", ex.ToString())
        End Try
    End Sub

    Private Sub ShutdownValveTestMgr(Optional pType As String = "")
        Try
            If mValveTestMgr IsNot Nothing Then
                If pType = "" Then
                    mValveTestMgr.ShutdownValveTestMgr("")
                Else
                    mValveTestMgr.ShutdownValveTestMgr(pType)
                End If
                ' Same wait pattern as the environment shutdown: poll each second with
                ' ShutdownWithWait(3000) until IsRunning is false, then release the manager.
                While mValveTestMgr.IsRunning
                    Thread.Sleep(1000)
                    mValveTestMgr.ShutdownWithWait(3000)
                End While
                If Not mValveTestMgr.IsRunning Then
                    mValveTestMgr = Nothing
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmMain.ShutdownValveTestMgr:  Error={0}", ex.ToString())
        End Try
    End Sub

    Private Sub btnViewTestResults_Click(sender As Object, e As EventArgs) Handles btnViewTestResults.Click
        Try
            Dim frm As New frmViewResults
            frm.ShowDialog()
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmMain.btnViewTestResults_Click:  Error={0}", ex.ToString())
        End Try
    End Sub

    Private Sub btnSetup_Click(sender As Object, e As EventArgs) Handles btnSetup.Click
        Try
            Dim frm As New frmSetup
            frm.TheParent = Me
            frm.ShowDialog()
            ' IPAddrChanged is read and cleared after the setup dialog closes, so StartDigIOctrl
            ' reruns only when the dialog set that flag.
            If IPAddrChanged Then
                IPAddrChanged = False
                StartDigIOctrl()
            End If
            Set_DBConnectionString()
            GetAllProfiles()
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmMain.btnSetup_Click:  Error={0}", ex.ToString())
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Try
            Close()
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmMain.btnExit_Click:  Error={0}", ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves ten buttons; the valve number is the trailing digit of the button's name,
    ''' for example btnValveOn3 matches cntr 3. The text toggles between Open and Close; any other
    ''' text leaves the valve alone, but the test label is still reset to "&lt; ? &gt;".
    ''' </summary>
    Private Sub btnValveOn1_Click(sender As Object, e As EventArgs) Handles btnValveOn4.Click, btnValveOn3.Click, btnValveOn2.Click, btnValveOn1.Click, btnValveOn0.Click, btnValveOn9.Click, btnValveOn8.Click, btnValveOn7.Click, btnValveOn6.Click, btnValveOn5.Click
        Try
            ' Marks a manual action in progress; ManualTestResult clears this flag after it grades
            ' the valve.
            ManualTestButton = True
            Dim btn As Button = CType(sender, Button)
            For cntr As Integer = 0 To 9
                If btn.Name.EndsWith(cntr.ToString()) Then
                    If btn.Text.ToUpper() = "OPEN" Then
                        CycleValve(cntr, True)
                        btn.Text = "Close"
                    ElseIf btn.Text.ToUpper() = "CLOSE" Then
                        CycleValve(cntr, False)
                        btn.Text = "Open"
                    End If
                    Dim lblTest As Label = GetLabelCtrl(cntr, "Test")
                    lblTest.Text = "< ? >"
                End If
            Next
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmMain.btnValveOn1_Click:  Error={0}", ex.ToString())
        End Try
    End Sub

    Private Sub ManualTestResult(pValveNbr As Integer)
        Try
            Dim lblStatus As Label = GetLabelCtrl(pValveNbr, "Status")
            Dim lblTest As Label = GetLabelCtrl(pValveNbr, "Test")
            ' A valve passes when its input state is 0 and its status label reads VALVE_ON, or
            ' when the input is non-zero and the label reads VALVE_OFF. Any other pairing fails.
            ' pValveNbr must be a valid index into CurntInputState.
            If CurntInputState(pValveNbr) = 0 Then
                ' Example: CurntInputState(2) = 0 and status label "Valve_On" gives Passed,
                ' because the label is upper-cased before comparing.
                If lblStatus.Text.ToUpper() = "VALVE_ON" Then
                    lblTest.Text = "Passed"
                Else
                    lblTest.Text = "Failed"
                End If
            ElseIf lblStatus.Text.ToUpper() = "VALVE_OFF" Then
                lblTest.Text = "Passed"
            Else
                lblTest.Text = "Failed"
            End If
            ManualTestButton = False
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmMain.ManualTestResult:  Error={0}", ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Start is enabled only when all three readings exceed their floors: temperature above -999,
    ''' humidity above -1 and pressure above -1. A humidity of -1, for example, disables it. While
    ''' the text reads "Stop Test" it is always enabled so a running test can be stopped.
    ''' </summary>
    Private Sub EnableStartTest()
        Try
            btnStartTest.Enabled = False
            If Globals.gCurrentTemperature > -999 And Globals.gCurrentHumidity > -1 And Globals.gCurrentPressure > -1 Then
                btnStartTest.Enabled = True
            End If
            If btnStartTest.Text = "Stop Test" Then
                btnStartTest.Enabled = True
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmMain.EnableStartTest:  Error={0}", ex.ToString())
        End Try
    End Sub

    Private Sub ResultMasterEndTime(pResultMstrKey As Integer)
        Try
            Dim dtResultMstr As New dsSolvenexEnvironmentTest.ResultMasterDataTable
            ' A fresh table is filled with just this result row. EndTime is set to Now only when
            ' exactly one row comes back; otherwise Update finds no edits to save.
            taResultMstr.FillByResultMstrKey(dtResultMstr, pResultMstrKey)
            If dtResultMstr.Rows.Count = 1 Then
                dtResultMstr.Rows(0)("EndTime") = Now
                dtResultMstr.Rows(0).EndEdit()
            End If
            taResultMstr.Update(dtResultMstr)
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmMain.ResultMasterEndTime:  Error={0}", ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Maps the flag to "On" or "Off" text; the cooling and misting setters below follow the same
    ''' pattern for their own labels.
    ''' </summary>
    Private Sub SetHeatingLabelValue(IsOn As Boolean)
        Try
            If IsOn Then
                lblHeatingValue.Text = "On"
            Else
                lblHeatingValue.Text = "Off"
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmMain.SetHeatingLabelValue:  Error={0}", ex.ToString())
        End Try
    End Sub

    Private Sub SetCoolingLabelValue(IsOn As Boolean)
        Try
            If IsOn Then
                lblCoolingValue.Text = "On"
            Else
                lblCoolingValue.Text = "Off"
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmMain.SetCoolingLabelValue:  Error={0}", ex.ToString())
        End Try
    End Sub

    Private Sub SetMistingLabelValue(IsOn As Boolean)
        Try
            If IsOn Then
                lblMistingValue.Text = "On"
            Else
                lblMistingValue.Text = "Off"
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmMain.SetMistingLabelValue:  Error={0}", ex.ToString())
        End Try
    End Sub

    Private Sub SetTCValues()
        Try
            ' Labels update only while the DAQ reports Running; in other states they keep their
            ' last text and visibility.
            If Globals.gOmegaDAQState = clsOmega2401DAQ.CtrlState.Running Then
                Dim cntr As Integer = 0
                ' cntr is the 0-based reading index, and labels are matched by the 1-based number
                ' at the end of their names. Example: the third reading, 23.456, shows every lblTC
                ' label ending in 3 and writes 23.46 into lblTCValue3.
                For Each tcValue As Double In Globals.gTCTemperature
                    For Each ctrl As Control In gbxOmegaDAQ.Controls
                        If ctrl.Name.StartsWith("lblTC") Then
                            Dim lbl As Label = CType(ctrl, Label)
                            Dim tcNum As String = (cntr + 1).ToString()
                            If lbl.Name.EndsWith(tcNum) Then
                                ' A reading of Double.MaxValue hides every label for that channel
                                ' instead of showing a value.
                                If tcValue <> Double.MaxValue Then
                                    lbl.Visible = True
                                    If lbl.Name = "lblTCValue" & tcNum Then
                                        lbl.Text = Math.Round(tcValue, 2).ToString()
                                    End If
                                Else
                                    lbl.Visible = False
                                End If
                            End If
                        End If
                    Next
                    cntr += 1
                Next
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmMain.SetTCValues:  Error={0}", ex.ToString())
        End Try
    End Sub

    Private Sub btnManualControl_Click_1(sender As Object, e As EventArgs) Handles btnManualControl.Click
        ' The button text is the only running-test check here, so manual control opens only while
        ' it reads "Start Test".
        If btnStartTest.Text = "Start Test" Then
            Dim frm As New frmManControl
            frm.ShowDialog()
        Else
            MsgBox("Manual Control is not available while a test is running", MsgBoxStyle.Information, Text & " - Warning")
        End If
    End Sub

    Private Enum ValveStatus
        Valve_Off = 0
        Valve_On = 1
    End Enum

End Class
