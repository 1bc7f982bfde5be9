' Brings up the form's hardware links when it loads and winds them down when it closes: a pressure
' sensor, a temperature and humidity sensor, a digital I/O board and a thermocouple DAQ. Each one
' is created, has its events wired to handlers here, and is then started on its own connect-retry
' thread. The handlers are raised on device threads, so each one re-posts itself to the UI thread
' with BeginInvoke before it touches labels or shared fields. Readings and inputs pass from the
' handlers into globals such as gCurrentPressure and into mValveTestMgr and mEnvironmentMgr.
' Digital inputs are mapped to valves through the ProfileValveTestDtl rows.
Imports RenleTro
Imports RenleTro.Logger
Imports Omega.Daq
Imports Omega

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shutdown runs in a fixed order: sensor polling stops first, then the I/O board and both
    ''' managers, then the DAQ, and finally each controller is waited on until it is no longer
    ''' running. Any exception is logged and swallowed, so the form still closes.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        'This gets called when the app is closing
        Try
            If mTempHumCtrl IsNot Nothing Then
                ' A running sensor only has its polling stopped and keeps its reference. An idle
                ' one has its reference dropped instead.
                If mTempHumCtrl.IsRunning Then
                    mTempHumCtrl.StopPollingSensor()
                Else
                    'Set to nothing. Let it get garbage collected.
                    mTempHumCtrl = Nothing
                End If
            End If

            If mPressureCtrl IsNot Nothing Then
                ' Polling is stopped before shutdown so that no poll is left in flight when the
                ' controller goes down.
                mPressureCtrl.StopPollingSensorWithWait(1500)
                mPressureCtrl.ShutdownWithWait(500)
            End If

            If mDigIOctrl IsNot Nothing Then
                mDigIOctrl.ShutdownWithWait(100)
            End If

            If mValveTestMgr IsNot Nothing Then
                mValveTestMgr.ShutdownWithWait(100)
            End If

            If mEnvironmentMgr IsNot Nothing Then
                mEnvironmentMgr.ShutdownWithWait(100)
            End If

            ' Scans are stopped only while the DAQ is connected, but ShutdownDAQ is called
            ' whenever it is running.
            If mOmegaDAQ.IsRunning Then
                If mOmegaDAQ.IsConnected Then
                    mOmegaDAQ.StopTCScans()
                End If
                mOmegaDAQ.ShutdownDAQ()
            End If

            Dim ctr As Integer = 0

            ' Waits at most three 250 ms sleeps (about 750 ms) for the shared DAQ state to leave
            ' Running.
            While gOmegaDAQState = clsOmega2401DAQ.CtrlState.Running
                System.Threading.Thread.Sleep(250)
                ctr += 1
                If ctr >= 3 Then Exit While
            End While

            ' ShutdownDAQ is requested a second time if the first request still left the DAQ
            ' connected.
            If mOmegaDAQ.IsConnected Then mOmegaDAQ.ShutdownDAQ()

            ctr = 0
            ' Allows up to five 500 ms sleeps (2.5 s) for the disconnect to finish before moving
            ' on.
            While mOmegaDAQ.IsConnected
                System.Threading.Thread.Sleep(500)
                ctr += 1
                If ctr >= 5 Then Exit While
            End While

            If mOmegaDAQ IsNot Nothing Then
                mOmegaDAQ.ShutdownWithWait(500)
            End If

            ' These two waits have no iteration cap, so closing blocks until the pressure and I/O
            ' controllers both report stopped.
            While mPressureCtrl.IsRunning
                System.Threading.Thread.Sleep(250)
            End While

            While mDigIOctrl.IsRunning
                System.Threading.Thread.Sleep(250)
            End While

            ' The manager waits are guarded by null checks, unlike the two loops above.
            If mValveTestMgr IsNot Nothing Then
                While mValveTestMgr.IsRunning
                    System.Threading.Thread.Sleep(250)
                End While
            End If

            If mEnvironmentMgr IsNot Nothing Then
                While mEnvironmentMgr.IsRunning
                    System.Threading.Thread.Sleep(250)
                End While
            End If

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.FatalError, "Error in frmMain_FormClosing:  Error={0}", ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Startup order matters: settings and the logging level are read first, then the DB connection
    ''' strings, then each device. The profile list comes next, then the manager handlers, and
    ''' finally a wait for the DAQ connection before scanning begins.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Upgrade user settings to the latest version
            If My.Settings.SettingsUpgraded = False Then
                My.Settings.Upgrade()
                My.Settings.SettingsUpgraded = True
                My.Settings.Save()
            End If

            'Get Logging Level from settings file.
            SetLoggingLevel()

            ' These limits are read before any sensor starts because mTempHumCtrl_StatusChanged
            ' compares fault counts against them.
            gEnvSensorErrorCnt = My.Settings.EnvSensorErrorCnt
            gDisableShutdownOnSensorErrors = My.Settings.DisableShutdownOnSensorErrors

            ' This must come before GetAllProfiles, which fills the profile table through
            ' taProfileMaster.
            Set_DBConnectionString()                        'Set the Connection String for the DB Table Adapter

            lblCurrentStep.Visible = False
            lblCurrentStepValue.Visible = False
            lblTimeLeft.Text = ""

            'Bind the Binding Source to the Profile Master table
            ProfileMasterBindingSource.DataSource = dsSolvenex
            ' The binding source is pointed at dsSolvenex before GetAllProfiles refills the table,
            ' so the combo follows the reload.
            ProfileMasterBindingSource.DataMember = "ProfileMaster"

            'Start Pressure Sensor
            mPressureCtrl = New OmegaSensorControl()

            'Associate the Event Handler for the StatusChange event with the Event Function...
            AddHandler mPressureCtrl.ConnectionStatusChanged, AddressOf mPressureCtrl_ConnectionStatusChanged 'Handle Connection Status changes

            AddHandler mPressureCtrl.StatusChange, AddressOf mPressureCtrl_StatusChanged 'Handle Status changes

            AddHandler mPressureCtrl.PressureChange, AddressOf mPressureCtrl_Pressurechange

            ' Handlers are attached before Start so the first connection event already reaches
            ' them, and that event is what begins polling.
            mPressureCtrl.Start()          'Start the thread that will continually try to connect to the device until it does.

            'Start Temperature and Humidity Sensor
            mTempHumCtrl = New WatchportSensorControl()

            'Associate the Event Handler for the StatusChange event with the Event Function...
            AddHandler mTempHumCtrl.ConnectionStatusChanged, AddressOf mTempHumCtrl_ConnectionStatusChanged 'Handle Connection Status changes
            AddHandler mTempHumCtrl.StatusChange, AddressOf mTempHumCtrl_StatusChanged 'Handle Status changes
            AddHandler mTempHumCtrl.TemperatureChange, AddressOf mTempHumCtrl_TemperatureChange
            AddHandler mTempHumCtrl.HumidityChange, AddressOf mTempHumCtrl_HumidityChange

            mTempHumCtrl.Start()          'Start the thread that will continually try to connect to the device until it does.

            'Start the I/O to control valves and relays
            StartDigIOctrl()

            ' Resets the fault counter that mTempHumCtrl_StatusChanged increments.
            SensorErrorCnt = 0

            'Add Omega DAQ
            mOmegaDAQ = New clsOmega2401DAQ

            'Associate the Event Handler for the StatusChange event with the Event Function...
            AddHandler mOmegaDAQ.ConnectionStatusChanged, AddressOf mOmegaDAQ_ConnectionStatusChanged 'Handle Status changes
            AddHandler mOmegaDAQ.StatusChange, AddressOf mOmegaDAQ_StateChanged 'Handle Status changes

            ' Range, input mode, manual software start and stop triggers, and Celsius units are
            ' all set before Start, while the connect thread is not yet running.
            mOmegaDAQ.InputRange = InputRange.B030Mv
            mOmegaDAQ.ChannelMode = ChannelMode.DiffInput
            mOmegaDAQ.StartTrigger = Trigger.CreateSoftwareManual
            mOmegaDAQ.StopTrigger = Trigger.CreateSoftwareManual
            mOmegaDAQ.ThermalCoupleUnits = ThermocoupleUnits.Celsius

            mOmegaDAQ.Start()                            'Start the thread that will continually try to connect to the device until it does.

            'Set up the profile combo box
            GetAllProfiles()

            btnStartTest.Enabled = False
            ' Gives CurStep an empty TestStep so later code has an object to read before any test
            ' starts.
            CurStep = New TestStep

            ' mEnvironmentMgr must already exist here, because AddHandler on Nothing throws. Its
            ' heat, cool and mist events reach the same Heat_OnOff, Cool_OnOff and Mist_OnOff used
            ' by the sensor-fault shutdown.
            AddHandler mEnvironmentMgr.InputChanged, AddressOf EnvironmentStep_StatusChange
            AddHandler mEnvironmentMgr.HeatOnOff, AddressOf Heat_OnOff
            AddHandler mEnvironmentMgr.CoolOnOff, AddressOf Cool_OnOff
            AddHandler mEnvironmentMgr.MistOnOff, AddressOf Mist_OnOff
            AddHandler mEnvironmentMgr.EnvironmentStepChange, AddressOf Environment_StepChange
            AddHandler mEnvironmentMgr.StatusChange, AddressOf Environment_StatusChange


            ' Allows up to 13 sleeps of 250 ms (about 3.25 s) for the DAQ to connect. BeginTCScans
            ' below runs whether or not the connection was made.
            Dim ctr = 0
            While Not mOmegaDAQ.IsConnected
                ctr += 1
                System.Threading.Thread.Sleep(250)
                If ctr > 12 Then Exit While
            End While

            mOmegaDAQ.BeginTCScans()

            ' Runs after the profile load so the valve controls and TC values reflect the current
            ' rwProfileMaster.
            Set_ControlsGroupBox()

            SetTCValues()


        Catch ex As Exception
            ' Load errors are both logged and shown to the user, and the remaining startup steps
            ' are skipped.
            AppLogger.LogMsgUncond(LogLevel.FatalError, "Error in frmMail_Load:  Error={0}", ex.ToString)
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' All five table adapters share the single connection string from settings.
    ''' </summary>
    Private Sub Set_DBConnectionString()
        ProfileMasterTableAdapter.Connection.ConnectionString = My.Settings.SettingsConnectionString
        taProfileMaster.Connection.ConnectionString = My.Settings.SettingsConnectionString
        taProfileDetail.Connection.ConnectionString = My.Settings.SettingsConnectionString
        taProfileValveTestDtl.Connection.ConnectionString = My.Settings.SettingsConnectionString
        taResultMstr.Connection.ConnectionString = My.Settings.SettingsConnectionString
    End Sub

    ''' <summary>
    ''' First hides every valve button and label, then shows only those whose name ends in a valve
    ''' index from 0 to ValveCount - 1. For example, a ValveCount of 3 shows names ending in 0, 1
    ''' and 2.
    ''' </summary>
    Private Sub Set_ControlsGroupBox()
        Try
            For Each ctl As Control In gbControls.Controls
                If ctl.Name.StartsWith("btnValveOn") Or ctl.Name.StartsWith("lblValve") _
               Or ctl.Name.StartsWith("lblValveStatus") Or ctl.Name.StartsWith("lblValveTest") Then
                    ctl.Visible = False
                End If
            Next

            lbl_ValveStatus.Visible = False
            lbl_ValveTestResult.Visible = False

            ' With no selected profile, all valve controls stay hidden.
            If rwProfileMaster Is Nothing Then Exit Sub

            If rwProfileMaster.ValveCount > 0 Then
                lbl_ValveStatus.Visible = True
                lbl_ValveTestResult.Visible = True

                For i As Integer = 0 To rwProfileMaster.ValveCount - 1
                    For Each ctl As Control In gbControls.Controls
                        If ctl.Name.StartsWith("btnValveOn") Or ctl.Name.StartsWith("lblValve") _
                       Or ctl.Name.StartsWith("lblValveStatus") Or ctl.Name.StartsWith("lblValveTest") Then

                            If ctl.Name.EndsWith(i.ToString) Then
                                ctl.Visible = True
                            End If

                            ' Every lblValveTest label is reset to "< ? >" on each pass, whatever
                            ' its index, so old results are cleared.
                            If ctl.Name.StartsWith("lblValveTest") Then
                                ctl.Text = "< ? >"
                            End If
                        End If
                    Next
                Next
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.FatalError, "Error in Set_ControlsGroupBox:  Error={0}", ex.ToString)
        End Try

    End Sub
    Private Sub GetAllProfiles()
        ' The fill makes the bound combo pick row 0 by itself (a CanBus row opens frmCANBus01), so
        ' the selection handler is off until the list is reset.
        RemoveHandler cboSelectTest.SelectedIndexChanged, AddressOf cboSelectTest_SelectedIndexChanged
        Try
            ' Clearing detaches the selected row, which the environment manager may share, so
            ' both are pointed at the reloaded row with the same key.
            Dim OldRow As dsSolvenexEnvironmentTest.ProfileMasterRow = rwProfileMaster
            ' A key of -1 stands for no previous selection.
            Dim SelKey As Integer = If(OldRow Is Nothing, -1, OldRow.ProfileKey)
            dsSolvenex.ProfileMaster.Clear()
            ' Only rows whose status is Active are loaded, so a previously selected profile that
            ' is no longer active becomes Nothing after the lookup.
            taProfileMaster.FillByStatus(dsSolvenex.ProfileMaster, "Active")
            rwProfileMaster = dsSolvenex.ProfileMaster.FindByProfileKey(SelKey)
            If OldRow IsNot Nothing AndAlso mEnvironmentMgr.rwProfileMstr Is OldRow Then mEnvironmentMgr.rwProfileMstr = rwProfileMaster
            ' Leaves the combo with no selection once the fill has moved it to row 0.
            cboSelectTest.SelectedIndex = -1

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.FatalError, "Error in frmMain.GetAllProfiles:  Error={0}", ex.ToString)
        End Try
        ' This sits outside the Try, so the handler is restored even when the reload fails.
        AddHandler cboSelectTest.SelectedIndexChanged, AddressOf cboSelectTest_SelectedIndexChanged

    End Sub

#Region "Digital I/O handling"
    ''' <summary>
    ''' Safe to call again as a restart: any existing controller is shut down and dropped before a
    ''' new one is built. Meanwhile the status label reads Disconnected until the connection event
    ''' reports otherwise.
    ''' </summary>
    Private Sub StartDigIOctrl()
        Try
            ' Ten flags, indices 0 to 9, matching the bits HandleInputRegister decodes.
            mInputReg = New Boolean(9) {}

            If mDigIOctrl IsNot Nothing Then
                mDigIOctrl.ShutdownWithWait(100)
                mDigIOctrl = Nothing
            End If

            lblDigiOutStatus.Text = "Disconnected"
            lblDigiOutStatus.BackColor = Color.LightPink

            ' The address comes from settings, so the board can be moved without code changes.
            mDigIOctrl = New DigitalIO(My.Settings.ChipWorkxIPAddr, 14220)

            'Associate the Event Handler for status changes
            AddHandler mDigIOctrl.ConnectionStatusChanged, AddressOf mDigIOCtrl_ConnectionStatusChanged 'Handle Connection Status changes
            AddHandler mDigIOctrl.InputChanged, AddressOf mDigIOctrl_InputChanged 'Handle input changes

            ' Handlers are attached before Start so the first connection and input events are not
            ' missed.
            mDigIOctrl.Start()
            Dim OutputChg As New OutputChange(1, True)

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.FatalError, "Error in frmMain.StartDigIOctrl:  Error={0}", ex.ToString)
        End Try

    End Sub

    Private Sub mDigIOCtrl_ConnectionStatusChanged(ByVal IsConnected As Boolean)
        Try
            ' Device threads call in here, so the call is re-posted to the UI thread before the
            ' label is touched.
            If Me.InvokeRequired Then
                Me.BeginInvoke(New DigitalIO.ConnectionStatusChangedDelegate(AddressOf mDigIOCtrl_ConnectionStatusChanged), New Object() {IsConnected})
            Else
                If IsConnected Then
                    lblDigiOutStatus.Text = "Connected"
                    lblDigiOutStatus.BackColor = Color.LimeGreen
                Else
                    lblDigiOutStatus.Text = "Disconnected"
                    lblDigiOutStatus.BackColor = Color.LightPink
                End If
            End If

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.FatalError, "Error in frmMain.mDigIOCtrl_ConnectionStatusChanged:  Error={0}", ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' An input with Index 255 carries the whole register and takes the HandleInputRegister path.
    ''' Any other index is a single pin, which is looked up in ProfileValveTestDtl to find its valve
    ''' and verification type. InputResult then turns the raw state into a setting, and that setting
    ''' is stored and forwarded.
    ''' </summary>
    Private Sub mDigIOctrl_InputChanged(ByVal InputChg As InputChange)
        Try
            ' "OPEN" is the verification type used when no detail row has this pin as its feedback
            ' pin.
            Dim VerifyType As String = "OPEN"
            Dim CurrentSetting As Integer

            If Me.InvokeRequired Then
                Me.BeginInvoke(New DigitalIO.InputChangedDelegate(AddressOf mDigIOctrl_InputChanged), New Object() {InputChg})

            Else
                If InputChg.Index <> 255 Then
                    Dim pinNbr As Integer = InputChg.Index
                    Dim valveNbr As Integer = -1
                    ' If several rows share the pin, the last matching row wins.
                    For Each psvr As dsSolvenexEnvironmentTest.ProfileValveTestDtlRow In dsSolvenex.ProfileValveTestDtl
                        If pinNbr = psvr.FeedBackPin Then
                            valveNbr = psvr.ValveNbr
                            VerifyType = psvr.VerificationType.ToUpper
                        End If
                    Next
                    CurrentSetting = InputResult(InputChg.State, VerifyType)
                    CurntInputState(valveNbr) = CurrentSetting
                    ' While a manual test is active, each input change also updates that valve's
                    ' manual result.
                    If ManualTestButton Then
                        ManualTestResult(valveNbr)
                    End If
                    ' Only pins 0 to 9 reach the valve test manager. A setting of 0 is reported as
                    ' a received input, and any other value as a lost input.
                    If (pinNbr >= 0) And (pinNbr <= 9) Then
                        If mValveTestMgr IsNot Nothing Then
                            If CurrentSetting = 0 Then
                                mValveTestMgr.ReceivedInput(InputChg)
                            Else
                                mValveTestMgr.LostInput(InputChg)
                            End If

                        End If

                    End If
                Else
                    HandleInputRegister(InputChg.InputRegister)
                End If

            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.FatalError, "Error in frmMain.mDigIOctrl_InputChanged:  Error={0}", ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Each of the low ten bits maps to mInputReg at the same index, inverted: a set bit gives
    ''' False and a clear bit gives True. For example, &amp;H0005 sets indices 0 and 2 to False and
    ''' the rest to True.
    ''' </summary>
    Private Sub HandleInputRegister(ByVal InputRegister As UInt16)
        Try
            Dim ctr As Byte = 0
            Do
                ' Masking the counter with 15 keeps the shift between 0 and 15.
                If ((InputRegister >> (ctr And 15) And &H1)) = 1 Then
                    mInputReg(ctr) = False
                Else
                    mInputReg(ctr) = True
                End If
                ctr += 1
            Loop While ctr <= 9
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.FatalError, "Error in frmMain.HandleInputRegister:  Error={0}", ex.ToString)
        End Try

    End Sub

#End Region

    Private Sub mPressureCtrl_ConnectionStatusChanged(ByVal IsConnected As Boolean)
        Try
            If Me.InvokeRequired Then
                Me.BeginInvoke(New OmegaSensorControl.ConnectionStatusChangedDelegate(AddressOf mPressureCtrl_ConnectionStatusChanged), New Object() {IsConnected})
            Else
                ' Polling starts only once the connection is up, so a reconnect restarts it.
                If IsConnected Then    'It is connected
                    mPressureCtrl.StartPollingSensor(1000)

                    lblPressureSensorStatus.Text = "Connected"
                    lblPressureSensorStatus.BackColor = Color.LimeGreen
                Else
                    ' Once the last status was Aborted, a disconnect leaves "Connection Aborted"
                    ' on the label instead of overwriting it.
                    If mPressureCtrlStatus <> OmegaSensorControl.CtrlState.Aborted Then
                        lblPressureSensorStatus.Text = "Not Connected"
                        lblPressureSensorStatus.BackColor = Color.LightPink
                    End If
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.FatalError, "Error in frmMain.mPressureCtrl_ConnectionStatusChanged:  Error={0}", ex.ToString)
        End Try

    End Sub

    Private Sub mPressureCtrl_StatusChanged(ByVal sender As OmegaSensorControl, ByVal pStatus As OmegaSensorControl.CtrlState)
        Try
            If Me.InvokeRequired Then
                Me.BeginInvoke(New OmegaSensorControl.StatusChangeDelegate(AddressOf mPressureCtrl_StatusChanged), New Object() {sender, pStatus})
            Else
                ' Keeps the latest state for the connection handler's Aborted check above.
                mPressureCtrlStatus = pStatus

                If pStatus = OmegaSensorControl.CtrlState.Aborted Then
                    lblPressureSensorStatus.Text = "Connection Aborted"
                    lblPressureSensorStatus.BackColor = Color.LightPink
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mPressureCtrl_Pressurechange(ByVal sender As OmegaSensorControl, ByVal PressurePSIG As Double)
        Try
            If Me.InvokeRequired Then
                Me.BeginInvoke(New OmegaSensorControl.PressureChangeDelegate(AddressOf mPressureCtrl_Pressurechange), New Object() {sender, PressurePSIG})
            Else
                ' Every reading updates the shared value and the label, and re-checks whether a
                ' test may be started.
                gCurrentPressure = PressurePSIG
                lblCurrentPressureValue.Text = PressurePSIG.ToString & " PSIG"
                EnableStartTest()
                ' Readings are passed to each manager only while that manager is running.
                If mValveTestMgr IsNot Nothing Then
                    If mValveTestMgr.IsRunning Then
                        mValveTestMgr.CurrentPressure = PressurePSIG
                    End If
                End If

                If mEnvironmentMgr IsNot Nothing Then
                    If mEnvironmentMgr.IsRunning Then
                        mEnvironmentMgr.CurrentPressure = PressurePSIG
                    End If
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.FatalError, "Error in frmMain.mPressureCtrl_Pressurechange:  Error={0}", ex.ToString)
        End Try
    End Sub

    Private Sub mTempHumCtrl_ConnectionStatusChanged(ByVal IsConnected As Boolean)
        Try
            If Me.InvokeRequired Then
                Me.BeginInvoke(New WatchportSensorControl.ConnectionStatusChangedDelegate(AddressOf mTempHumCtrl_ConnectionStatusChanged), New Object() {IsConnected})
            Else
                If IsConnected Then    'It is connected
                    ' Same pattern as the pressure sensor, but polled with 2500 instead of 1000.
                    mTempHumCtrl.StartPollingSensor(2500)
                    lblTempHumSensorStatus.Text = "Connected"
                    lblTempHumSensorStatus.BackColor = Color.LimeGreen

                Else
                    If mTempHumCtrlStatus <> WatchportSensorControl.CtrlState.Aborted Then
                        lblTempHumSensorStatus.Text = "Not Connected"
                        lblTempHumSensorStatus.BackColor = Color.LightPink
                    End If
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.FatalError, "Error in frmMain.mTempHumCtrl_ConnectionStatusChanged:  Error={0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A Faulted state counts as an error only while the sensor is still connected. When the count
    ''' goes over gEnvSensorErrorCnt and shutdown is not disabled, the heat, mist and cool outputs
    ''' are switched off and both managers are shut down. Sensor polling is then stopped and the
    ''' count resets. For example, with a limit of 3, the fourth counted fault triggers the
    ''' shutdown.
    ''' </summary>
    Private Sub mTempHumCtrl_StatusChanged(ByVal psender As WatchportSensorControl, ByVal pStatus As WatchportSensorControl.CtrlState)
        Try
            If Me.InvokeRequired Then
                Me.BeginInvoke(New WatchportSensorControl.StatusChangeDelegate(AddressOf mTempHumCtrl_StatusChanged), New Object() {psender, pStatus})
            Else
                mTempHumCtrlStatus = pStatus

                Select Case pStatus
                    Case WatchportSensorControl.CtrlState.Faulted
                        If psender.IsConnected Then
                            'This is a faulted status - I probably should kill the sensorcontrol now
                            SensorErrorCnt += 1
                            AppLogger.LogMsg(LogLevel.Error, "frmMain.mTempHumCtrl_StatusChanged:  Logged SensorError- Count={0}; MaxErrors={1};  DisableShutdownOnSensorErrors={2}",
                                             SensorErrorCnt.ToString, gEnvSensorErrorCnt.ToString, gDisableShutdownOnSensorErrors.ToString)
                            If gDisableShutdownOnSensorErrors = False Then
                                If SensorErrorCnt > gEnvSensorErrorCnt Then
                                    ' Outputs are forced off before the managers are shut down, so
                                    ' nothing is left heating, misting or cooling.
                                    Heat_OnOff(My.Settings.HeatOutputPin, False)
                                    Mist_OnOff(My.Settings.MistOutputPin, False)
                                    Cool_OnOff(My.Settings.CoolOutputPin, False)
                                    ShutdownValveTestMgr("Maximum Sensor Errors")
                                    ShutdownEnvironmentControls("Shutdown-MaxErrors")

                                    If mTempHumCtrl IsNot Nothing Then
                                        If mTempHumCtrl.IsRunning Then
                                            mTempHumCtrl.StopPollingSensor()
                                        Else
                                            'Set to nothing. Let it get garbage collected.
                                            mTempHumCtrl = Nothing
                                        End If
                                    End If
                                    SensorErrorCnt = 0
                                End If
                            End If

                        End If
                    ' Recording Aborted in mTempHumCtrlStatus stops the connection handler from
                    ' replacing this text.
                    Case WatchportSensorControl.CtrlState.Aborted
                        lblTempHumSensorStatus.Text = "Connection Aborted"
                        lblTempHumSensorStatus.BackColor = Color.LightPink
                End Select
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.FatalError, "Error in frmMainmTempHumCtrl_StatusChanged:  Error={0}", ex.ToString)
        End Try

    End Sub

End Class
