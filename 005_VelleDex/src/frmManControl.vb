' Manual test form that switches ten valve outputs and the heat, cool and mist outputs through a
' DigitalIO connection, then grades each valve test from the input events that come back. On load
' it starts the DigitalIO link and shows thermocouple readings. A timer then keeps the humidity,
' pressure, temperature and thermocouple labels current, and closing the form shuts the link down.
' Each output request is an OutputChange serialized to XML and sent with SendPacket. The form
' records the new state in its own fields and in button and label texts, and later clicks and the
' pass/fail check read those texts back. Events raised on other threads are re-posted to the UI
' thread with BeginInvoke before any control is touched.
Imports RenleTro

Public Class frmManControl
    '*********************************************************************************************
    ' Form used to test behavior of valve on "pad"
    '*********************************************************************************************

    Private mDigIOctrl As DigitalIO
    ''' <summary>
    ''' Ten input flags, indexes 0-9, filled by HandleInputRegister from a register snapshot.
    ''' StartDigIOctrl re-dimensions the array before the connection starts, so it exists before any
    ''' event can write to it.
    ''' </summary>
    Private mInputReg() As Boolean
    Public IPAddrChanged As Boolean = False
    ''' <summary>
    ''' Last graded result for each input index, indexes 0-10, written by mDigIOctrl_InputChanged
    ''' and read by ManualTestResult. A value of 0 is graded as "valve should now be open".
    ''' </summary>
    Private CurntInputState(10) As Integer

    ''' <summary>
    ''' Tracked output states. Heat and cool read each other's flag to keep the two from being on
    ''' together.
    ''' </summary>
    Private HeatIsOn As Boolean = False
    Private CoolIsOn As Boolean = False
    Private MistIsOn As Boolean = False

    ''' <summary>
    ''' Set by a valve button click. The next single-input change event then triggers one pass/fail
    ''' grading, and ManualTestResult clears the flag again, so only one input event is graded per
    ''' click.
    ''' </summary>
    Private ManualTestButton As Boolean = False

    ''' <summary>
    ''' The member names matter: CycleValve writes ToString() of this enum into the status labels,
    ''' and ManualTestResult compares the uppercased text with "VALVE_ON" and "VALVE_OFF". Renaming
    ''' a member breaks that comparison.
    ''' </summary>
    Private Enum ValveStatus
        Valve_Off = 0
        Valve_On
    End Enum

    Private Sub frmManControl_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '*************************************************************************************
        'Stop DigIO control 
        '*************************************************************************************
        If mDigIOctrl IsNot Nothing Then
            ' The connection is given 250 ms to stop only when it is still running. The reference
            ' is cleared either way, so a later close or restart does not reuse a stopped
            ' instance.
            If mDigIOctrl.IsRunning Then mDigIOctrl.ShutdownWithWait(250)
            mDigIOctrl = Nothing
        End If

    End Sub

    Private Sub frmManControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '*********************************************************************************************
        'Starts DigIOcrtrl connection to JR board, initializes setpoints & displays currents
        '*********************************************************************************************
        Try

            ' The cool button is only usable when cooling is enabled in settings. Cool_OnOff
            ' checks the same setting again, so cooling also cannot be switched on by other paths.
            btnCoolSwitch.Enabled = My.Settings.CoolEnabled

            ' The thermocouple connection status is shown once here so the label is right before
            ' the first timer tick. tmrManualCtrl_Tick repeats the same check.
            If gOmegaDAQIsConnected Then
                lblTCConStat.Text = "Connected"
                lblTCConStat.BackColor = Color.LimeGreen
            Else
                lblTCConStat.Text = "Disconnected"
                lblTCConStat.BackColor = Color.LightPink
            End If

            ' The DigitalIO link is started before the first thermocouple refresh. If
            ' StartDigIOctrl fails, it logs the error itself, so SetTCValues still runs.
            StartDigIOctrl()    'Initialize digitalIO
            SetTCValues()

        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "Error in frmManControl.frmManControl_Load:  Error={0}", ex.ToString)
        End Try

    End Sub

    Private Sub frmManControl_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        '*************************************************************************************
        'Initialize App after form is shown
        '*************************************************************************************
        Try

            ' Index 0 is the default test mode. mDigIOctrl_InputChanged reads this selection on
            ' every input event and passes it to InputResult.
            cboVerTest.SelectedIndex = 0    'default to Open Test

        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "Error in frmManControl.frmManControl_Shown:  Error={0}", ex.ToString)
        End Try

    End Sub

    Private Sub tmrManualCtrl_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrManualCtrl.Tick
        '*************************************************************************************
        'Periodically display current T/H/P/DI values
        '*************************************************************************************
        Try
            ' The globals are formatted as they stand, with only temperature rounded. For example,
            ' 72.456 is shown as "72.5°F".
            lblCurrentHumidityValue.Text = gCurrentHumidity.ToString & "%"
            lblCurrentPressureValue.Text = gCurrentPressure.ToString & " PSIG"
            lblCurrentTemperatureValue.Text = gCurrentTemperature.ToString("F1") & "°F"

            If gOmegaDAQIsConnected Then
                lblTCConStat.Text = "Connected"
                lblTCConStat.BackColor = Color.LimeGreen
            Else
                lblTCConStat.Text = "Disconnected"
                lblTCConStat.BackColor = Color.LightPink
            End If

            ' The thermocouple labels are refreshed on every tick. SetTCValues does nothing unless
            ' the DAQ is in the Running state, so the labels keep their last values while it is
            ' stopped.
            SetTCValues()

        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "Error in frmManControl.tmrManualCtrl_Tick:  Error={0}", ex.ToString)
        End Try

    End Sub

    Private Sub SetTCValues()
        '*********************************************************************************************
        'Read the array of TC values from Omega module.  Set Label values
        '*********************************************************************************************
        Try
            ' Readings are only shown while the DAQ reports Running. In any other state the labels
            ' are left untouched.
            If gOmegaDAQState = clsOmega2401DAQ.CtrlState.Running Then
                Dim cntr As Integer = 0

                ' cntr is the zero-based position in gTCTemperature. Labels are matched by the
                ' one-based number at the end of their names, so reading index 0 belongs to labels
                ' ending in "1", such as lblTCValue1.
                For Each c As Double In gTCTemperature
                    For Each ctrl As Control In gbxTCResults.Controls

                        ' Every lblTC label whose name ends with the channel number has its
                        ' visibility switched. Only the one named exactly "lblTCValue" plus the
                        ' number receives the reading, rounded to 2 places: 21.4567 becomes
                        ' "21.46".
                        If ctrl.Name.StartsWith("lblTC") Then
                            Dim lblTC As Label = CType(ctrl, Label)
                            Dim ctrlNbr As String = (cntr + 1).ToString
                            If lblTC.Name.EndsWith(ctrlNbr) Then
                                ' Double.MaxValue is treated as "no reading". Every matching label
                                ' for that channel is hidden instead of showing a number.
                                If c <> Double.MaxValue Then
                                    lblTC.Visible = True
                                    If lblTC.Name = "lblTCValue" & ctrlNbr Then lblTC.Text = Math.Round(c, 2).ToString
                                Else
                                    lblTC.Visible = False

                                End If
                            End If
                        End If
                    Next

                    cntr += 1
                Next
            End If
        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "Error in frmManControl.SetTCValues:  Error={0}", ex.ToString)
        End Try

    End Sub

    Private Sub StartDigIOctrl()
        '****************************************************************************************
        'Instatiate Digital IO power and control with joystick board
        '****************************************************************************************
        Try

            ' ReDim gives a fresh array of ten False flags, indexes 0-9, clearing any state from
            ' an earlier connection.
            ReDim mInputReg(9)  'zero all 10 bit indicators
            'set initial state of "Interface_Shutdown" = False (this will restore power to DigIO power/control)

            If mDigIOctrl IsNot Nothing Then    'Disconnect control if re-starting
                ' A restart first stops the old connection with a 100 ms wait, so two instances
                ' never hold the same address at once.
                mDigIOctrl.ShutdownWithWait(100)
                mDigIOctrl = Nothing
            End If

            ' The status shows Disconnected until the ConnectionStatusChanged event reports
            ' otherwise.
            lblDigiOutStatus.Text = "Disconnected"
            lblDigiOutStatus.BackColor = Color.LightPink
            ' The address comes from settings and the port is fixed. Both handlers are attached
            ' before Start so that events raised as soon as the connection starts are not missed.
            mDigIOctrl = New DigitalIO(My.Settings.ChipWorkxIPAddr, 14220)
            AddHandler mDigIOctrl.ConnectionStatusChanged, AddressOf mDigIOCtrl_ConnectionStatusChanged
            AddHandler mDigIOctrl.InputChanged, AddressOf mDigIOctrl_InputChanged 'Add input changed handler
            mDigIOctrl.Start()

            'Change Interface Shutdown relay PLC bit to reactivate power to Digital IO
            Dim SetInterfaceShutDownSw As New OutputChange(1, True)

        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "Error in frmMain.StartDigIOctrl:  Error={0}", ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Raised by DigitalIO, possibly on a non-UI thread. The call is re-posted to the form thread
    ''' with the same argument, and only that second pass updates the label.
    ''' </summary>
    Private Sub mDigIOCtrl_ConnectionStatusChanged(ByVal IsConnected As Boolean)
        '******************************************************
        'Connection with joystick digital PLC board lost
        '******************************************************
        Try
            ' BeginInvoke queues the call and returns at once, so the DigitalIO thread is not
            ' blocked waiting for the UI.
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
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "Error in frmMain.mDigIOCtrl_ConnectionStatusChanged:  Error={0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Two kinds of event arrive here. Index 255 carries a full input register snapshot. Any other
    ''' index reports one input whose graded result is stored and, if a valve button was just
    ''' clicked, scored.
    ''' </summary>
    Private Sub mDigIOctrl_InputChanged(ByVal InputChg As InputChange)
        '********************************************************************************
        'Handles joystick board change events (HandDown, HandUp, LockIn, LockOut, etc.
        '********************************************************************************
        Try
            If Me.InvokeRequired Then
                Me.BeginInvoke(New DigitalIO.InputChangedDelegate(AddressOf mDigIOctrl_InputChanged), New Object() {InputChg})
            Else

                ' The current test mode text, uppercased, is handed to InputResult together with
                ' the raw input state.
                Dim txt As String = cboVerTest.SelectedItem.ToString.ToUpper

                If InputChg.Index <> 255 Then

                    Dim cntr As Integer = InputChg.Index
                    Dim result As Integer = InputResult(InputChg.State, txt)
                    Dim lstInput As Integer = -1

                    ' The index is used directly as the array position, so it must fall within
                    ' 0-10. An index outside that range throws, and the Catch logs it.
                    CurntInputState(cntr) = result

                    ' Grading happens only after a valve button click, and it is done for the
                    ' index that changed, which is not necessarily the valve that was clicked.
                    If ManualTestButton Then ManualTestResult(cntr)

                Else
                    HandleInputRegister(InputChg.InputRegister)

                End If

            End If
        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "Error in frmMain.mDigIOctrl_InputChanged:  Error={0}", ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the lower ten bits of the register into mInputReg with inverted sense: a set bit
    ''' becomes False and a clear bit becomes True. For example, register &amp;H0005 gives entries 0
    ''' and 2 False and entries 1 and 3-9 True.
    ''' </summary>
    Private Sub HandleInputRegister(ByVal InputRegister As UShort)
        '***************************************************************************
        'This event handler should only fire periodically to ensure that the Hardware
        '  status is in sync with the App status
        '***************************************************************************
        Try
            'Loop through each bit of input reg
            For cntr As Byte = 0 To 9
                ' Masking with 15 keeps the shift amount within 0-15 for the 16-bit value. The
                ' final And 1 isolates the single bit.
                Dim Test As Integer = (InputRegister >> (cntr And 15)) And 1
                If Test = 1 Then
                    mInputReg(cntr) = False
                Else
                    mInputReg(cntr) = True
                End If
            Next

        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "Error in frmMain.HandleInputRegister:  Error={0}", ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Grades one valve by comparing the stored input result with the status label text that
    ''' CycleValve set. A result of 0 passes only if the label reads Valve_On, and any other result
    ''' passes only if it reads Valve_Off.
    ''' </summary>
    Private Sub ManualTestResult(ByVal pCntr As Integer)
        '***************************************************************
        'Determine if test should PASS or FAIL based on valve state
        '***************************************************************
        Try
            'Get Status value based on pCntr value
            Dim StatusLabel As Label = GetLabelCtrl(pCntr, "Status")
            ' GetLabelCtrl returns Nothing when no label matches. Setting Text on it then throws,
            ' and the Catch logs it, leaving ManualTestButton still set.
            Dim TestLabel As Label = GetLabelCtrl(pCntr, "Test")

            'If Is satisfied if valve changed state
            If CurntInputState(pCntr) = 0 Then  'check for OPEN status
                If StatusLabel.Text.ToUpper = "VALVE_ON" Then
                    TestLabel.Text = "Passed"
                Else
                    TestLabel.Text = "Failed"   'This means still closed -- SHOULD BE OPEN
                End If
            Else
                If StatusLabel.Text.ToUpper = "VALVE_OFF" Then
                    TestLabel.Text = "Passed"
                Else
                    TestLabel.Text = "Failed"   'This means still open -- SHOULD BE CLOSED
                End If

            End If

            ' The flag is cleared so that later input changes are stored but not graded until the
            ' next button click.
            ManualTestButton = False


        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "Error in frmMain.ManualTestResult:  Error={0}", ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Sends one output change for the given valve number, then writes the requested state,
    ''' Valve_On or Valve_Off, into the matching lblValveStatus label. The label therefore shows
    ''' what was requested, not a confirmed hardware state.
    ''' </summary>
    Private Sub CycleValve(ByVal ValveNbr As Integer, ByVal OnOff As Boolean)
        '*************************************************************
        'Cycles valve 1 bit on/off state of Digital Out Board
        'based upon value passed in 
        '*************************************************************
        Try
            ' CByte limits the valve number to 0-255. Larger or negative values throw and are
            ' logged by the Catch.
            Dim iValveNbr As Byte = CByte(ValveNbr)

            'Cycle to requested state                    

            Dim ValveChg As New OutputChange(iValveNbr, OnOff)

            Dim i As Integer = ValveNbr
            ' The output change is sent before the label is updated. If SendPacket throws, the
            ' status label keeps its previous text.
            mDigIOctrl.SendPacket("Msg", 1, ValveChg.XmlSerialize)

            Dim vs As ValveStatus
            If OnOff Then
                vs = ValveStatus.Valve_On
            Else
                vs = ValveStatus.Valve_Off
            End If

            ' Only labels in gbControls are checked, and matching is done by suffix. Valve 3
            ' updates every lblValveStatus label whose name ends in "3".
            For Each ctrl As Control In gbControls.Controls

                Select Case True
                    Case TypeOf ctrl Is Label
                        Dim lbl As Label = CType(ctrl, Label)

                        If lbl.Name.StartsWith("lblValveStatus") Then
                            If lbl.Name.EndsWith(i.ToString) Then
                                lbl.Text = vs.ToString
                            End If
                        End If
                End Select
            Next

        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "Error in frmMain.CycleValve:  Error={0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first label in gbControls whose name has the requested prefix and ends with the
    ''' valve number. A type of "Status" selects lblValveStatus, and any other value selects
    ''' lblValveTest. The result is Nothing if nothing matches.
    ''' </summary>
    Private Function GetLabelCtrl(ByVal pValveNbr As Integer, ByVal pLabelType As String) As Label
        '***********************************************************
        'Find out valve state label
        '***********************************************************
        Dim result As Label = Nothing

        Try
            For Each ctrl As Control In gbControls.Controls

                If pLabelType = "Status" Then
                    If ctrl.Name.StartsWith("lblValveStatus") Then
                        If ctrl.Name.EndsWith(pValveNbr.ToString) Then
                            ' CType assumes any control with this name prefix is a Label. A
                            ' control of another type here would throw, and the Catch would log
                            ' it.
                            result = CType(ctrl, Label)
                            Exit For
                        End If
                    End If
                Else
                    If ctrl.Name.StartsWith("lblValveTest") Then
                        If ctrl.Name.EndsWith(pValveNbr.ToString) Then
                            result = CType(ctrl, Label)
                            Exit For
                        End If
                    End If

                End If
            Next

        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "Error in frmMain.GetStatusLabel:  Error={0}", ex.ToString)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' One handler serves all ten valve buttons. The valve number is taken from the last character
    ''' of the button name, and the button text both records the state and selects the action:
    ''' "Open" opens the valve and relabels the button "Close", and "Close" does the reverse.
    ''' </summary>
    Private Sub btnValveOn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles btnValveOn1.Click, btnValveOn0.Click, btnValveOn2.Click, btnValveOn3.Click,
                        btnValveOn4.Click, btnValveOn5.Click, btnValveOn6.Click, btnValveOn7.Click,
                        btnValveOn8.Click, btnValveOn9.Click
        '***********************************************************************************************
        'Either close or Open valve.
        '***********************************************************************************************
        Try


            ' The flag is set before the output is sent, so the input change that the valve
            ' produces is graded by ManualTestResult.
            ManualTestButton = True
            'Get the value of the button clicked
            Dim btn As Button = CType(sender, Button)

            'Find the number of the valve 0-9
            For cntr As Integer = 0 To 9
                ' Names are checked against 0-9 in turn. Only single-digit suffixes are expected,
                ' so exactly one number matches a name such as btnValveOn7.
                If btn.Name.EndsWith(cntr.ToString) Then
                    'This is the valve to switch

                    If btn.Text.ToUpper = "OPEN" Then
                        CycleValve(cntr, True)
                        btn.Text = "Close"
                    ElseIf btn.Text.ToUpper = "CLOSE" Then
                        CycleValve(cntr, False)
                        btn.Text = "Open"
                    End If

                    'Clear the previous test result
                    Dim testLabel As Label = GetLabelCtrl(cntr, "Test")
                    ' The old pass/fail text is reset to "< ? >" until the next graded input
                    ' arrives.
                    testLabel.Text = "< ? >"

                End If
            Next

        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "Error in frmManControl.btnValveOn1_Click:  Error={0}", ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' The button text holds the current state. "Off" means the heat is off and the click turns it
    ''' on, and any other text turns it off.
    ''' </summary>
    Private Sub btnHeatSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHeatSwitch.Click
        '************************************************************************
        'Send commands to DigIO board to cycle heating ON or OFF
        '************************************************************************
        If btnHeatSwitch.Text.ToUpper = "OFF" Then
            Heat_OnOff(My.Settings.HeatOutputPin, True)
        Else
            Heat_OnOff(My.Settings.HeatOutputPin, False)
        End If
    End Sub

    ''' <summary>
    ''' Turns heat on or off. Turning heat on first switches cooling off, so both are never
    ''' requested on at the same time. Both button texts are then refreshed from the tracked flags.
    ''' </summary>
    Private Sub Heat_OnOff(ByVal pOutputPin As Integer, ByVal TurnOn As Boolean)
        '***********************************************************************
        'Turn Heating ON/OFF
        '***********************************************************************
        Try
            'Make sure we're running on main UI thread before cycling Heat ON or OFF
            If Me.InvokeRequired Then
                ' Calls from other threads are re-posted to the UI thread with the same pin and
                ' state, because the button texts are changed further down.
                Me.BeginInvoke(New clsEnvironmentManager.HeatOnOffDelegate(AddressOf Heat_OnOff), New Object() {pOutputPin, TurnOn})
            Else

                ' Interlock: heat on forces cooling off first. Cool_OnOff with False never calls
                ' back into Heat_OnOff, so the two methods cannot recurse.
                If TurnOn And CoolIsOn Then Cool_OnOff(CByte(My.Settings.CoolOutputPin), False)

                Dim ValveChg As New OutputChange(CByte(pOutputPin), TurnOn)

                mDigIOctrl.SendPacket("Msg", 1, ValveChg.XmlSerialize)
                ' The flag is updated only after SendPacket returns. If sending throws, HeatIsOn
                ' keeps its old value.
                HeatIsOn = TurnOn


                'Set Lbl_heat Status
                SetHeatingLabelValue(HeatIsOn)
                ' The cooling text is refreshed too, since the interlock above may just have
                ' switched cooling off.
                SetCoolingLabelValue(CoolIsOn)
            End If

        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "Error in frmMain.Heat_OnOff:  Error={0}", ex.ToString)
        End Try
    End Sub

    Private Sub SetHeatingLabelValue(ByVal IsOn As Boolean)
        '*************************************************************
        'Sets the Heating Label value as determined by DigIO board
        '*************************************************************
        Try
            If IsOn Then
                btnHeatSwitch.Text = "On"
            Else
                btnHeatSwitch.Text = "Off"
            End If

        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "Error in frmMain.SetHeatingLabelValue:  Error={0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The same scheme as the heat button: the text "Off" means a click turns cooling on, and any
    ''' other text turns it off.
    ''' </summary>
    Private Sub btnCoolSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCoolSwitch.Click
        '********************************************************************************
        'Send commands to DigIO board to cycle cooling ON or OFF
        '********************************************************************************
        If btnCoolSwitch.Text.ToUpper = "OFF" Then
            Cool_OnOff(My.Settings.CoolOutputPin, True)
        Else
            Cool_OnOff(My.Settings.CoolOutputPin, False)
        End If

    End Sub

    ''' <summary>
    ''' Turns cooling on or off, but only when cooling is enabled in settings; otherwise the request
    ''' is ignored and CoolIsOn is left unchanged. Turning cooling on first switches heat off.
    ''' </summary>
    Private Sub Cool_OnOff(ByVal pOutputPin As Integer, ByVal TurnOn As Boolean)
        '***********************************************************************
        'Turn Cooling ON/OFF
        '***********************************************************************
        Try
            'Make sure we're running on main UI thread before cycling Cool ON or OFF
            If Me.InvokeRequired Then
                Me.BeginInvoke(New clsEnvironmentManager.CoolOnOffDelegate(AddressOf Cool_OnOff), New Object() {pOutputPin, TurnOn})
            Else

                ' With cooling disabled nothing is sent or changed, so Heat_OnOff's interlock call
                ' has no effect on the hardware in that case.
                If My.Settings.CoolEnabled Then

                    ' Interlock: cool on forces heat off first. Heat_OnOff with False does not
                    ' call back into Cool_OnOff.
                    If TurnOn And HeatIsOn Then Heat_OnOff(CByte(My.Settings.HeatOutputPin), False)

                    Dim ValveChg As New OutputChange(CByte(pOutputPin), TurnOn)

                    ' Here the flag is set before SendPacket, so a failed send still leaves
                    ' CoolIsOn showing the requested state.
                    CoolIsOn = TurnOn
                    mDigIOctrl.SendPacket("Msg", 1, ValveChg.XmlSerialize)
                    SetHeatingLabelValue(HeatIsOn)
                    SetCoolingLabelValue(CoolIsOn)
                End If
            End If
        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "Error in frmMain.Cool_OnOff:  Error={0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The button text written here is what btnCoolSwitch_Click reads on the next click, so the
    ''' text must stay "On" or "Off".
    ''' </summary>
    Private Sub SetCoolingLabelValue(ByVal IsOn As Boolean)
        '*************************************************************
        'Sets the Cooling Label value as determined by DigIO board
        '*************************************************************
        Try
            If IsOn Then
                btnCoolSwitch.Text = "On"
            Else
                btnCoolSwitch.Text = "Off"
            End If

        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "Error in frmMain.SetHeatingLabelValue:  Error={0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The same text-as-state scheme as heat and cool. Misting has no interlock with either.
    ''' </summary>
    Private Sub btnMistSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMistSwitch.Click
        '********************************************************************************
        'Send commands to DigIO board to cycle Misting ON or OFF
        '********************************************************************************
        If btnMistSwitch.Text.ToUpper = "OFF" Then
            Mist_OnOff(My.Settings.MistOutputPin, True)
        Else
            Mist_OnOff(My.Settings.MistOutputPin, False)
        End If
    End Sub

    ''' <summary>
    ''' Turns the mist output on or off and mirrors the state in MistIsOn and the button text. It is
    ''' not checked against heat, cool or any setting.
    ''' </summary>
    Private Sub Mist_OnOff(ByVal pOutputPin As Integer, ByVal TurnOn As Boolean)
        '********************************************************************************************
        'Controls the misting output value based upon environmental controls
        '********************************************************************************************
        Try
            'Make sure we're running on main UI thread before cycling Mist ON or OFF
            If Me.InvokeRequired Then
                ' Cross-thread calls are re-posted to the UI thread before any output is sent or
                ' the button is changed.
                Me.BeginInvoke(New clsEnvironmentManager.MistOnOffDelegate(AddressOf Mist_OnOff), New Object() {pOutputPin, TurnOn})
            Else

                Dim ValveChg As New OutputChange(CByte(pOutputPin), TurnOn)

                ' The flag is set before sending. A failed send leaves MistIsOn at the requested
                ' value while the button keeps its old text.
                MistIsOn = TurnOn
                mDigIOctrl.SendPacket("Msg", 1, ValveChg.XmlSerialize)

                'Set Lbl_Mist Status
                SetMistingLabelValue(MistIsOn)
            End If

        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "frmMain.Mist_OnOff Error: {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The button text written here is what btnMistSwitch_Click compares against "OFF" on the next
    ''' click.
    ''' </summary>
    Private Sub SetMistingLabelValue(ByVal IsOn As Boolean)
        '*************************************************************
        'Switch label value 
        '*************************************************************
        Try
            If IsOn Then
                btnMistSwitch.Text = "On"
            Else
                btnMistSwitch.Text = "Off"
            End If

        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERRORS, "Error in frmMain.SetMistingLabelValue:  Error={0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, which stops and releases the DigitalIO connection.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        '*************************************************************************************
        'Exit manual control and return to main screen
        '*************************************************************************************
        Me.Close()
    End Sub


End Class
