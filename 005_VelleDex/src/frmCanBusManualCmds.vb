' Lets a user pick a CAN bus command template from a database table, fill in its direction,
' degrees or jog steps, and send it for one valve address through the valve test manager, showing
' the manager's state and the latest reply. Before the form loads, the caller must set
' CBValveTestMgr, and normally ValveAddress too, because Load subscribes to the manager and reads
' its State. Load fills tblCanBusCommands and binds it to cboCommand. Picking a command resolves
' rwCanBusCommands and enables the matching inputs, and the send button expands that row's
' template into the final string. Manager events arrive on other threads and are marshalled to the
' UI thread before any control is touched.
Imports RenleTro
Imports VelleDex.clsCBValveTestManager
Imports RenleTro.Windows.Forms

Public Class frmCanBusManualCmds
    ''' <summary>
    ''' Must be set before Load. Load subscribes to its StatusChange event and reads State, and the
    ''' send button walks its ValveList; if it is Nothing, Load's Try swallows the resulting
    ''' NullReferenceException.
    ''' </summary>
    Dim mCBValveTestMgr As clsCBValveTestManager = Nothing
    ''' <summary>
    ''' When empty, the reply handler passes replies from every valve through, and the send button
    ''' replaces "XX" with an empty string.
    ''' </summary>
    Dim mValveAddress As String = String.Empty
    Dim mCanBusCommand As clsCanBusCommand
    ''' <summary>
    ''' Filled by Get_All in Load and used as the data source of cboCommand, so its rows are the
    ''' only commands that can be chosen.
    ''' </summary>
    Dim tblCanBusCommands As dsSolvenexEnvironmentTest.CanBusCommandsDataTable = Nothing
    ''' <summary>
    ''' The row whose Command matches the current combo selection. It stays Nothing until a match is
    ''' found, and sending does nothing while it is Nothing.
    ''' </summary>
    Dim rwCanBusCommands As dsSolvenexEnvironmentTest.CanBusCommandsRow = Nothing
    Dim dmCanBus As clsDataManager = Nothing

    Public Property ValveAddress() As String
        Get
            Return mValveAddress
        End Get
        Set(ByVal value As String)
            mValveAddress = value
        End Set
    End Property
    Public Property CBValveTestMgr() As clsCBValveTestManager
        Get
            Return mCBValveTestMgr
        End Get
        Set(ByVal value As clsCBValveTestManager)
            mCBValveTestMgr = value
        End Set
    End Property


    ''' <summary>
    ''' CanBusResponse is raised through the class itself, not an instance. Without RemoveHandler,
    ''' that shared event would keep calling this closed form. Errors during cleanup are ignored.
    ''' </summary>
    Private Sub frmCanBusManualCmds_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            RemoveHandler mCBValveTestMgr.StatusChange, AddressOf mCBValveTestMgr_StatusChange
            RemoveHandler clsCBValveTestManager.CanBusResponse, AddressOf mCBValveTestMgr_CanBusResponse
            mCBValveTestMgr = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmCanBusManualCmds_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' On failure the combo stays unbound, so no command can be selected or sent.
            If Not clsDataManager.dmCanBusCommands.Get_All(tblCanBusCommands) Then
                BigMessageBox.Show("Exception Getting Canbus Commands", "Database Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, 0)
            Else
                'Bind Data-----------------------------------
                cboCommand.DisplayMember = "CommandName"
                ' Command holds the template text that the selection handler later compares with
                ' each row's Command.
                cboCommand.ValueMember = "Command"
                cboCommand.DataSource = tblCanBusCommands
            End If


            ' With an empty address, the label keeps its designer text.
            If mValveAddress <> String.Empty Then
                lblTestName.Text = String.Format("Valve Address: {0}", mValveAddress)
            End If

            ' Subscribing only after the grid is bound keeps early events off a half-built form.
            ' SetStatus then shows the current state right away, because StatusChange reports only
            ' later transitions.
            AddHandler mCBValveTestMgr.StatusChange, AddressOf mCBValveTestMgr_StatusChange
            AddHandler clsCBValveTestManager.CanBusResponse, AddressOf mCBValveTestMgr_CanBusResponse
            SetStatus(mCBValveTestMgr.State)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ClearDisplay()
        Try
            ' An index of -1 leaves the combos with no selection, and the cboCommand handler
            ' ignores that case through its >= 0 check.
            cboCommand.SelectedIndex = -1
            cboDirection.SelectedIndex = -1
            nudDegrees.Value = 0
            nudJogSteps.Value = 0
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.Exception, "Error in {0}.{1}.  Exception:  {2}" & vbCrLf & ex.ToString, Me.Name, "ClearDisplay", ex.Message)
        End Try
    End Sub

    Private Sub cboCommand_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCommand.SelectedIndexChanged

        Try

            ' When nothing is selected, rwCanBusCommands keeps whatever row it held before.
            If cboCommand.SelectedIndex >= 0 Then
                If cboCommand.SelectedValue IsNot Nothing Then
                    rwCanBusCommands = Nothing

                    ' A linear search in which the first row whose Command equals the selected
                    ' value wins. If none matches, the row stays Nothing and the screen setup does
                    ' nothing.
                    For Each rw As dsSolvenexEnvironmentTest.CanBusCommandsRow In tblCanBusCommands.Rows
                        If cboCommand.SelectedValue.ToString = rw.Command Then
                            rwCanBusCommands = rw
                            Exit For
                        End If
                    Next
                    SetUpScreenForNewRecord()
                End If
            End If

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.Exception, "Error in {0}.{1}.  Exception:  {2}" & vbCrLf & ex.ToString, Me.Name, "cboCommand_SelectedIndexChanged", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Controls are only enabled here, never disabled, so a control turned on for one command stays
    ''' on after another command is picked.
    ''' </summary>
    Private Sub SetUpScreenForNewRecord()
        Try

            If rwCanBusCommands IsNot Nothing Then
                ' HasDirection and HasPosition are numeric flags. Only the value 1 enables the
                ' control; any other value leaves it as it was.
                If rwCanBusCommands.HasDirection = 1 Then
                    cboDirection.Enabled = True
                    cboDirection.SelectedIndex = 0
                End If

                If rwCanBusCommands.HasPosition = 1 Then
                    nudDegrees.Enabled = True
                    nudDegrees.Value = 0

                End If

                ' Commands starting with JOG get their step count reset to 1, so a freshly chosen
                ' jog moves at least one step.
                If rwCanBusCommands.Command.StartsWith("JOG") Then
                    nudJogSteps.Enabled = True
                    nudJogSteps.Value = 1
                End If
            End If

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.Exception, "Error in {0}.{1}.  Exception:  {2}" & vbCrLf & ex.ToString, Me.Name, "SetUpScreenForNewRecord", ex.Message)
        End Try
    End Sub

    Private Sub mCBValveTestMgr_StatusChange(ByVal pCBMgr As VelleDex.clsCBValveTestManager, ByVal pCtrlState As VelleDex.clsCBValveTestManager.CtrlState)
        Try
            ' This method is on a 'non-GUI' thread... Call the Invoke() method
            ' to touch a GUI object...
            If (Me.InvokeRequired) Then
                ' BeginInvoke queues the call on the UI thread and returns at once, so the
                ' manager's thread is not blocked. The queued call finds InvokeRequired False and
                ' reaches SetStatus.
                Me.BeginInvoke(New StatusChangeDelegate(AddressOf mCBValveTestMgr_StatusChange), pCBMgr, pCtrlState)
                Return
            End If
            SetStatus(pCtrlState)
        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.Warning, "Error in mCBValveTestMgr_StatusChange:  Error={0}", ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Maps each CtrlState to label text and a colour. Running is shown as "Ready", and any
    ''' unlisted value appears as "UnKnown" on red. There is no Try here, so errors go to the
    ''' caller's handler.
    ''' </summary>
    Private Sub SetStatus(ByVal pCtrlState As VelleDex.clsCBValveTestManager.CtrlState)
        Select Case pCtrlState
            Case VelleDex.clsCBValveTestManager.CtrlState.Faulted
                lblCANBusStatusValu.Text = "Faulted"
                lblCANBusStatusValu.BackColor = Color.Red
            Case VelleDex.clsCBValveTestManager.CtrlState.Stopped
                lblCANBusStatusValu.Text = "Stopped"
                lblCANBusStatusValu.BackColor = Color.Red
            Case VelleDex.clsCBValveTestManager.CtrlState.Initializing
                lblCANBusStatusValu.Text = "Initializing"
                lblCANBusStatusValu.BackColor = Color.Yellow
            Case VelleDex.clsCBValveTestManager.CtrlState.Idle
                lblCANBusStatusValu.Text = "Idle"
                lblCANBusStatusValu.BackColor = Color.Green
            Case VelleDex.clsCBValveTestManager.CtrlState.Running
                lblCANBusStatusValu.Text = "Ready"
                lblCANBusStatusValu.BackColor = Color.Green
            Case VelleDex.clsCBValveTestManager.CtrlState.Complete
                lblCANBusStatusValu.Text = "Complete"
                lblCANBusStatusValu.BackColor = Color.Green
            Case VelleDex.clsCBValveTestManager.CtrlState.TestingValve
                lblCANBusStatusValu.Text = "Testing Valve"
                lblCANBusStatusValu.BackColor = Color.LightGreen
            Case VelleDex.clsCBValveTestManager.CtrlState.Cancelled
                lblCANBusStatusValu.Text = "Cancelled"
                lblCANBusStatusValu.BackColor = Color.Red
            Case Else
                lblCANBusStatusValu.Text = "UnKnown"
                lblCANBusStatusValu.BackColor = Color.Red
        End Select
    End Sub

    Private Sub mCBValveTestMgr_CanBusResponse(ByVal ValveID As String, ByVal Reslt As Boolean, ByVal RetrnValu As String)
        Try
            ' CanBusResponse is shared by all valves; only replies for this form's valve are shown.
            If mValveAddress <> String.Empty AndAlso ValveID <> mValveAddress Then
                Return
            End If
            ' This method is on a 'non-GUI' thread... Call the Invoke() method
            ' to touch a GUI object...
            If (Me.InvokeRequired) Then
                Me.BeginInvoke(New CanBusResponseDelegatge(AddressOf mCBValveTestMgr_CanBusResponse), ValveID, Reslt, RetrnValu)
                Return
            End If
            UpdateValveList(ValveID, Reslt, RetrnValu)
        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.Warning, "Error in mCBValveTestMgr_CanBusResponse:  Error={0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only the latest reply is kept. For example, Reslt True with RetrnValu "OK" writes
    ''' "Success-OK", replacing the previous text.
    ''' </summary>
    Private Sub UpdateValveList(ByVal ValveID As String, ByVal Reslt As Boolean, ByVal RetrnValu As String)
        Try

            Dim ResltText As String = "Failed"

            If Reslt Then
                ResltText = "Success"
            Else
                ResltText = "Failed"
            End If

            txtResult.Text = ResltText & "-" & RetrnValu

        Catch ex As Exception
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.Warning, "Error in UpdateValveList:  Error={0}", ex.ToString)
        End Try
    End Sub

    Private Sub btnSendCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendCommand.Click
        If rwCanBusCommands Is Nothing Then
            Return
        End If
        ' Builds the command from the stored template. "XX" becomes the valve address, "Z" the
        ' direction digit and "YYY" the degrees (jog steps for other commands). For example, 45 degrees becomes "045".
        Dim CmdToIssue As String = rwCanBusCommands.Command.Replace("XX", mValveAddress)
        ' The check is made on the stored template. Any direction text other than "COUNTER
        ' CLOCKWISE", including an empty selection, becomes "0".
        If rwCanBusCommands.Command.Contains("Z") Then
            If cboDirection.Text.ToUpper = "CLOCKWISE" Then
                CmdToIssue = CmdToIssue.Replace("Z", "0")
            ElseIf cboDirection.Text.ToUpper = "COUNTER CLOCKWISE" Then
                CmdToIssue = CmdToIssue.Replace("Z", "1")
            Else
                CmdToIssue = CmdToIssue.Replace("Z", "0")
            End If
        End If

        ' Only MOVE_TO_POSITION templates take degrees; all others, jog commands included, take
        ' the jog step count. For example, 7 steps gives "007", and values above 999 keep all
        ' their digits, so 1200 gives "1200".
        If rwCanBusCommands.Command.StartsWith("MOVE_TO_POSITION") Then
            CmdToIssue = CmdToIssue.Replace("YYY", nudDegrees.Value.ToString("000"))
        Else
            CmdToIssue = CmdToIssue.Replace("YYY", nudJogSteps.Value.ToString("000"))
        End If
        ' The manager reads a reply against the valve's last sent command.
        For Each CBValve As clsCanBusValve In mCBValveTestMgr.ValveList
            If CBValve.ValveID = mValveAddress Then CBValve.mCommandSent = CmdToIssue
        Next
        clsCBValveTestManager.SendCmd(CmdToIssue)
    End Sub
End Class
