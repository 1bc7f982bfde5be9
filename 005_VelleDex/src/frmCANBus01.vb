' Runs a CAN bus valve test from a form. On load it reads the profile and its CAN detail rows,
' builds a test manager, subscribes to its instance status event and to its shared valve-list,
' response and cycle events, then starts it. Buttons ask the manager, mostly through shared
' methods, to search the bus, reassign a valve address, or start and stop a test. Replies can
' arrive off the UI thread and are marshalled back with BeginInvoke before they update the list
' view and the grid, which show the same valves keyed by address. Any action that finds the
' manager missing or not running rebuilds it first, and closing the form detaches handlers and
' shuts the manager down.
Imports VelleDex.dsSolvenexEnvironmentTest
Imports RenleTro.Windows.Forms
Imports RenleTro.Logger

Public Class frmCANBus01
    ''' <summary>
    ''' Current test manager instance. It is replaced whenever Start_CBValveTestManager rebuilds it,
    ''' and the manual-commands dialog is handed this same instance.
    ''' </summary>
    Private mCBValveTestMgr As clsCBValveTestManager

    Private mclsDataManager As clsDataManager
    ''' <summary>
    ''' Profile under test. Load reads its ProfileKey, so it has to be assigned through
    ''' ProfileMaster before the form is shown.
    ''' </summary>
    Private rwProfileMaster As ProfileMasterRow
    ''' <summary>
    ''' CAN detail rows for the profile, filled once in Load and handed to every manager instance
    ''' built afterwards.
    ''' </summary>
    Private mtblCanProfileDtl As CanProfileDtlDataTable

    Public Property ProfileMaster() As ProfileMasterRow
        Get
            Return rwProfileMaster
        End Get
        Set(value As ProfileMasterRow)
            rwProfileMaster = value
        End Set
    End Property

    ''' <summary>
    ''' Any value set here before Load is replaced, because Load creates its own data manager from
    ''' the settings connection string.
    ''' </summary>
    Public Property DataManager() As clsDataManager
        Get
            Return mclsDataManager
        End Get
        Set(value As clsDataManager)
            Me.mclsDataManager = value
        End Set
    End Property


    ''' <summary>
    ''' Handlers are detached before Shutdown so the manager cannot raise events into a form that is
    ''' closing. Any exception, such as when Load failed before the manager existed and
    ''' RemoveHandler meets Nothing, is swallowed so the close still goes ahead.
    ''' </summary>
    Private Sub frmCANBus01_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Try
            RemoveHandler mCBValveTestMgr.StatusChange, AddressOf mCBValveTestMgr_StatusChange
            RemoveHandler clsCBValveTestManager.CanBusResponse, AddressOf mCBValveTestMgr_CanBusResponse
            RemoveHandler clsCBValveTestManager.CanBusValveList, AddressOf clsCBValveTestManager_CanBusValveList

            mCBValveTestMgr.Shutdown()

        Catch ex As Exception
        End Try


    End Sub

    Private Sub frmCANBus01_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The form opens with no valve selected and the address button off, so an address change
        ' cannot be sent until the user picks a valve.
        lvCANBusValves.SelectedItems.Clear()
        btnSetNewAddress.Enabled = False
    End Sub


    Private Sub frmCANBus01_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' The timer runs only while a valve search is waiting, so it is stopped here in case
            ' it was left enabled.
            tmrGetValveListTimeout.Enabled = False
            'set some initial values
            lblCANBusStatusValu.Text = "Initializing"
            lblCANBusStatusValu.BackColor = Color.Yellow

            ' show basic information regarding the CAN Bus test in progress
            '  Show the Profile name
            '  Show the completion test criteria, ie Cycle count or time
            If rwProfileMaster IsNot Nothing Then
                lblTestName.Text = rwProfileMaster.ProfileName
                Dim CompareValu As String = String.Empty
                If rwProfileMaster.StopTestOn = "Valve Test Cycles" Then
                    CompareValu = rwProfileMaster.ValveTestCount.ToString + " Cycles"
                Else
                    CompareValu = rwProfileMaster.MaxRunTime.ToString + " " + rwProfileMaster.MaxTimeUOM
                End If
                ' The label's Tag holds a format string with one placeholder. For example,
                ' StopTestOn "Valve Test Cycles" with ValveTestCount 500 gives "Valve Test
                ' Cycles(500 Cycles)". Any other StopTestOn value uses run time and unit instead,
                ' so MaxRunTime 8 with MaxTimeUOM "Hours" gives "...(8 Hours)".
                lblStopOn.Text = String.Format(lblStopOn.Tag.ToString, rwProfileMaster.StopTestOn + "(" + CompareValu + ")")
            End If


            mtblCanProfileDtl = New CanProfileDtlDataTable

            'Get the CAN bus information 
            mclsDataManager = New clsDataManager(My.Settings.SettingsConnectionString)
            ' Fills mtblCanProfileDtl through the shared dmCanProfileDtl accessor. On failure only
            ' a message is shown, and Load goes on with whatever rows the table holds.
            If Not clsDataManager.dmCanProfileDtl.GetByProfileKey(rwProfileMaster.ProfileKey, mtblCanProfileDtl) Then
                MsgBox("Error retrieving CAN Bus Test Profile Detail Records", MsgBoxStyle.Critical, "Database Error")
            End If

            'Object to represent the CAN Bus Valve Test/Manager
            mCBValveTestMgr = New clsCBValveTestManager
            ' Profile and detail rows must be set before Start so the manager has its test
            ' definition when it begins.
            mCBValveTestMgr.ProfileMaster_Row = rwProfileMaster
            mCBValveTestMgr.CanProfileDtl = mtblCanProfileDtl


            'Register to events
            AddHandler mCBValveTestMgr.StatusChange, AddressOf mCBValveTestMgr_StatusChange

            ' These events are shared on the class, so the handlers are attached once here and are
            ' not affected when the instance is swapped later.
            AddHandler clsCBValveTestManager.CanBusResponse, AddressOf mCBValveTestMgr_CanBusResponse
            AddHandler clsCBValveTestManager.CanBusValveList, AddressOf clsCBValveTestManager_CanBusValveList
            AddHandler clsCBValveTestManager.CanBusCycleCompleted, AddressOf mCBValveTestMgr_CanBusCyclesCompleted

            ' Starting the manager leads to status changes that come back through
            ' mCBValveTestMgr_StatusChange and set the label and buttons.
            mCBValveTestMgr.Start()

        Catch ex As Exception
            'Log Application Error
            AppLogger.LogMsgUncond(LogLevel.NORMAL, "Error in frmCANBus01_Load:  Error={0}", ex.ToString)

        End Try


    End Sub


    ''' <summary>
    ''' This shuts down a running manager, waits 2 seconds on the UI thread and builds and starts a fresh one.
    ''' Handlers for the shared class events stay attached across the swap, because they are
    ''' registered on the class rather than the instance.
    ''' </summary>
    Private Sub Start_CBValveTestManager()

        Try
            ' An existing manager is shut down only if it reports running. Either way, the thread
            ' then sleeps two seconds before the instance is dropped, which blocks the UI for that
            ' time.
            If mCBValveTestMgr IsNot Nothing Then
                If mCBValveTestMgr.IsRunning Then
                    mCBValveTestMgr.Shutdown()
                End If
                Threading.Thread.Sleep(2000)
                mCBValveTestMgr = Nothing
            End If


            'Object to represent the CAN Bus Valve Test/Manager
            mCBValveTestMgr = New clsCBValveTestManager
            mCBValveTestMgr.ProfileMaster_Row = rwProfileMaster
            mCBValveTestMgr.CanProfileDtl = mtblCanProfileDtl
            ' StatusChange is an instance event, so each new manager needs its own subscription,
            ' unlike the shared events attached in Load.
            AddHandler mCBValveTestMgr.StatusChange, AddressOf mCBValveTestMgr_StatusChange
            mCBValveTestMgr.Start()


        Catch ex As Exception
            'Log Application Error
            AppLogger.LogMsgUncond(LogLevel.NORMAL, "Error in Start_CBValveTestManager:  Error={0}", ex.ToString)

        End Try

    End Sub


    ''' <summary>
    ''' Maps each manager state to the status label text and colour and to which buttons are
    ''' enabled. Running is shown as "Ready", and any unlisted state shows "UnKnown" in red.
    ''' </summary>
    Private Sub mCBValveTestMgr_StatusChange(pCBMgr As clsCBValveTestManager, pCtrlState As clsCBValveTestManager.CtrlState)

        Try
            If Me.InvokeRequired Then
                ' Called from another thread, the method queues itself onto the UI thread with the
                ' same arguments and returns. The queued call finds InvokeRequired False and runs
                ' the Select Case below.
                Me.BeginInvoke(New clsCBValveTestManager.StatusChangeDelegate(AddressOf mCBValveTestMgr_StatusChange), New Object() {pCBMgr, pCtrlState})
            Else

                Select Case pCtrlState
                    Case clsCBValveTestManager.CtrlState.Faulted
                        lblCANBusStatusValu.Text = "Faulted"
                        lblCANBusStatusValu.BackColor = Color.Red

                    Case clsCBValveTestManager.CtrlState.Stopped
                        lblCANBusStatusValu.Text = "Stopped"
                        lblCANBusStatusValu.BackColor = Color.Red

                    Case clsCBValveTestManager.CtrlState.Initializing
                        lblCANBusStatusValu.Text = "Initializing"
                        lblCANBusStatusValu.BackColor = Color.Yellow

                    Case clsCBValveTestManager.CtrlState.Idle
                        lblCANBusStatusValu.Text = "Idle"
                        lblCANBusStatusValu.BackColor = Color.Green
                        btnSearchValves.Enabled = True
                        btnSetNewAddress.Enabled = False

                    Case clsCBValveTestManager.CtrlState.Running
                        lblCANBusStatusValu.Text = "Ready"
                        lblCANBusStatusValu.BackColor = Color.Green
                        btnSearchValves.Enabled = True
                        btnSetNewAddress.Enabled = False

                    Case clsCBValveTestManager.CtrlState.Complete
                        lblCANBusStatusValu.Text = "Complete"
                        lblCANBusStatusValu.BackColor = Color.Green
                        btnSearchValves.Enabled = True
                        btnSetNewAddress.Enabled = False
                        ' Puts the toggle back so the next click of btnStartTest starts a new test
                        ' rather than sending a stop.
                        btnStartTest.Text = "Start Test"

                    Case clsCBValveTestManager.CtrlState.TestingValve
                        lblCANBusStatusValu.Text = "Testing Valve"
                        lblCANBusStatusValu.BackColor = Color.LightGreen
                        ' Searching is blocked while a valve test runs. The start stamp written
                        ' here replaces the one set by btnStartTest_Click, using the long time
                        ' format.
                        btnSearchValves.Enabled = False
                        btnSetNewAddress.Enabled = False
                        lblStarted.Text = String.Format(lblStarted.Tag.ToString, Now.ToShortDateString + " " + Now.ToLongTimeString)

                    Case clsCBValveTestManager.CtrlState.Cancelled
                        lblCANBusStatusValu.Text = "Cancelled"
                        lblCANBusStatusValu.BackColor = Color.Red
                        btnSearchValves.Enabled = True
                        btnSetNewAddress.Enabled = False
                        lblStarted.Text = ""

                    Case Else
                        lblCANBusStatusValu.Text = "UnKnown"
                        lblCANBusStatusValu.BackColor = Color.Red

                End Select

            End If
        Catch ex As Exception
            'Log Application Error
            AppLogger.LogMsgUncond(LogLevel.NORMAL, "Error in mCBValveTestMgr_StatusChange:  Error={0}", ex.ToString)

        End Try


    End Sub


    ''' <summary>
    ''' Reply to a bus search. It stops the timeout and restores the cursor first, so a late reply
    ''' still cancels the pending "did not respond" message.
    ''' </summary>
    Private Sub clsCBValveTestManager_CanBusValveList(ValveList As List(Of clsCanBusValve))

        Try
            If Me.InvokeRequired Then
                Me.BeginInvoke(New clsCBValveTestManager.CanBusValveListDelegate(AddressOf clsCBValveTestManager_CanBusValveList), New Object() {ValveList})
            Else
                tmrGetValveListTimeout.Enabled = False
                Me.Cursor = Cursors.Default
                ' A Nothing or empty list leaves both views as they are. Because
                ' btnSearchValves_Click already cleared them, a search that finds nothing shows an
                ' empty list.
                If ValveList IsNot Nothing AndAlso ValveList.Count > 0 Then
                    lvCANBusValves.Items.Clear()
                    Dim lvi As ListViewItem
                    For Each VlvItem As clsCanBusValve In ValveList
                        ' List view columns are address, serial, cycle count and result, read
                        ' elsewhere as sub-items 0, 2 and 3.
                        lvi = New ListViewItem(New String() {VlvItem.ValveID, VlvItem.SerialNumber, "0", ""})
                        lvCANBusValves.Items.Add(lvi)
                    Next

                    '-----------
                    dgvCanBusValves.Rows.Clear()
                    For Each VlvItem As clsCanBusValve In ValveList
                        ' Grid columns are "Manual", address, serial, cycle count and result, so
                        ' the address is cell 1, cycles cell 3 and result cell 4 in the other
                        ' handlers.
                        dgvCanBusValves.Rows.Add("Manual", VlvItem.ValveID, VlvItem.SerialNumber, "0", "")
                    Next
                    '------------
                End If
            End If

        Catch ex As Exception
            'Log Application Error
            AppLogger.LogMsgUncond(LogLevel.NORMAL, "Error in clsCBValveTestManager_CanBusValveList:  Error={0}", ex.ToString)

        End Try

    End Sub


    ''' <summary>
    ''' Marshals a command result onto the UI thread and passes it to UpdateValveList.
    ''' </summary>
    Private Sub mCBValveTestMgr_CanBusResponse(ValveID As String, Reslt As Boolean, RetrnValu As String)

        Try
            If Me.InvokeRequired Then
                Me.BeginInvoke(New clsCBValveTestManager.CanBusResponseDelegatge(AddressOf mCBValveTestMgr_CanBusResponse), New Object() {ValveID, Reslt, RetrnValu})
            Else
                UpdateValveList(ValveID, Reslt, RetrnValu)
            End If
        Catch ex As Exception
            'Log Application Error
            AppLogger.LogMsgUncond(LogLevel.NORMAL, "Error in mCBValveTestMgr_CanBusResponse:  Error={0}", ex.ToString)

        End Try

    End Sub


    ''' <summary>
    ''' Writes the completed cycle count into the matching row of both views, in list column 2 and
    ''' grid cell 3. A valve ID that is not shown is ignored.
    ''' </summary>
    Private Sub mCBValveTestMgr_CanBusCyclesCompleted(ValveID As String, CompletedCycles As Integer)
        Try
            If Me.InvokeRequired Then
                Me.BeginInvoke(New clsCBValveTestManager.CanBusCycleCompletedDelegate(AddressOf mCBValveTestMgr_CanBusCyclesCompleted), New Object() {ValveID, CompletedCycles})
            Else
                For Each lvst As ListViewItem In lvCANBusValves.Items
                    If lvst.SubItems.Item(0).Text = ValveID Then
                        lvst.SubItems.Item(2).Text = CompletedCycles.ToString
                    End If
                Next

                For Each dgvr As DataGridViewRow In dgvCanBusValves.Rows

                    ' Grid cells hold objects, so the address is null-checked and trimmed before
                    ' it is compared with ValveID.
                    If dgvr.Cells(1).Value IsNot Nothing AndAlso dgvr.Cells(1).Value.ToString.Trim = ValveID Then
                        dgvr.Cells(3).Value = CompletedCycles.ToString
                    End If

                Next
            End If

        Catch ex As Exception
            'Log Application Error
            AppLogger.LogMsgUncond(LogLevel.NORMAL, "Error in mCBValveTestMgr_CanBusCyclesCompleted:  Error={0}", ex.ToString)

        End Try
    End Sub


    ''' <summary>
    ''' Turns a manager response into UI text. An address-change reply is shown in a dialog, and any
    ''' other reply is written into the result column of the valve's rows.
    ''' </summary>
    Private Sub UpdateValveList(ValveID As String, Reslt As Boolean, Retrn_Valu As String)
        Try
            Dim Rsltstr As String = "Failed"
            Dim ReturnValu As String = String.Empty
            ' A Nothing return value is treated as empty, so the StartsWith and comparison calls
            ' below cannot fail on it.
            If Retrn_Valu IsNot Nothing Then
                ReturnValu = Retrn_Valu
            End If

            If ReturnValu.StartsWith("ASSIGN_VALVE_ADDRESS_") Then
                'If the return value contains ASSIGN_VALVE_ADDRESS_ (new valve address chnages), send the result of the address change.
                Dim OrgAddr As String = ReturnValu.Substring(24, 2)
                Dim NewAddr As String = ReturnValu.Substring(21, 2)
                If Reslt Then
                    Rsltstr = "Success"
                Else
                    Rsltstr = "Failed"
                End If
                Dim tmpMsg As String = String.Format("Valve Address Change from {0} to {1} {2}", OrgAddr, NewAddr, Rsltstr)
                BigMessageBox.Show(tmpMsg, "Change Address Result", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
                ' Runs a fresh bus search so both views show the valve under its new address.
                btnSearchValves_Click(Nothing, Nothing)
                Exit Sub
            End If

            For Each lvst As ListViewItem In lvCANBusValves.Items
                If lvst.SubItems.Item(0).Text = ValveID Then
                    ' "Test Complete" is written as it is. Any other value gets a Success or
                    ' Failed prefix from Reslt, so True with "abc" shows "Success-abc" and False
                    ' with an empty value shows "Failed-".
                    If ReturnValu = "Test Complete" Then
                        lvst.SubItems(3).Text = ReturnValu
                    Else
                        If Reslt Then
                            Rsltstr = "Success"
                        Else
                            Rsltstr = "Failed"
                        End If
                        lvst.SubItems.Item(3).Text = Rsltstr & "-" & ReturnValu
                    End If

                End If
            Next

            For Each dgvr As DataGridViewRow In dgvCanBusValves.Rows

                If dgvr.Cells(1).Value IsNot Nothing AndAlso dgvr.Cells(1).Value.ToString.Trim = ValveID Then

                    If ReturnValu = "Test Complete" Then

                        dgvr.Cells(4).Value = ReturnValu
                    Else
                        If Reslt Then
                            Rsltstr = "Success"
                        Else
                            Rsltstr = "Failed"
                        End If
                        dgvr.Cells(4).Value = Rsltstr & "-" & ReturnValu
                    End If

                End If

            Next

        Catch ex As Exception
            'Log Application Error
            AppLogger.LogMsgUncond(LogLevel.NORMAL, "Error in UpdateValveList:  Error={0}", ex.ToString)

        End Try

    End Sub


    Private Sub btnStartTest_Click(sender As Object, e As EventArgs) Handles btnStartTest.Click
        Try

            ' The button caption is the only record of whether a test was started from here. It
            ' flips to "Stop Test" before the results dialog, whatever the user chooses there.
            If btnStartTest.Text = "Start Test" Then
                btnStartTest.Text = "Stop Test"

                ' A missing or stopped manager is rebuilt first, which includes the two-second
                ' wait when an old instance exists.
                If mCBValveTestMgr Is Nothing OrElse Not mCBValveTestMgr.IsRunning Then Call Start_CBValveTestManager()


                Dim frm As New frmResults
                frm.ProfileKey = rwProfileMaster.ProfileKey
                frm.ProfileName = rwProfileMaster.ProfileName
                ' Testing starts only when the results dialog returns OK. A result master it
                ' supplies is given to the manager so results are recorded against it.
                If frm.ShowDialog = DialogResult.OK Then

                    If frm.rwResultMstr IsNot Nothing Then
                        mCBValveTestMgr.ResultMaster_Row = frm.rwResultMstr
                    End If
                    mCBValveTestMgr.ProfileMaster_Row = rwProfileMaster

                    ' Clears the cycle and result columns in the list view so output from an
                    ' earlier run is not mixed with the new one.
                    For Each lvt As ListViewItem In lvCANBusValves.Items
                        lvt.SubItems(2).Text = ""
                        lvt.SubItems(3).Text = ""
                    Next
                    clsCBValveTestManager.StartTesting()
                    lblStarted.Text = String.Format(lblStarted.Tag.ToString, Now.ToShortDateString + " - " + Now.ToShortTimeString)

                End If
            Else
                btnStartTest.Text = "Start Test"
                ' Asks the manager through its shared method to stop the test. The later Complete
                ' or Cancelled status updates the labels.
                clsCBValveTestManager.IssueUserShutdown()
            End If

        Catch ex As Exception
            'Log Application Error
            AppLogger.LogMsgUncond(LogLevel.NORMAL, "Error in btnStartTest_Click:  Error={0}", ex.ToString)

        End Try

    End Sub


    Private Sub btnSearchValves_Click(sender As Object, e As EventArgs) Handles btnSearchValves.Click
        Try
            ' Both views are cleared before the request so the list shown afterwards comes only
            ' from this search's reply.
            lvCANBusValves.Items.Clear()

            If mCBValveTestMgr Is Nothing OrElse Not mCBValveTestMgr.IsRunning Then Call Start_CBValveTestManager()

            dgvCanBusValves.Rows.Clear()

            Me.Cursor = Cursors.WaitCursor
            ' Sends the request, then arms the timeout. Whichever comes first, the valve-list
            ' event or the timer tick, disables the timer and restores the cursor.
            clsCBValveTestManager.GetValveList()
            tmrGetValveListTimeout.Enabled = True

        Catch ex As Exception
            'Log Application Error
            AppLogger.LogMsgUncond(LogLevel.NORMAL, "Error in btnSearchValves_Click:  Error={0}", ex.ToString)

        End Try

    End Sub


    Private Sub btnSetNewAddress_Click(sender As Object, e As EventArgs) Handles btnSetNewAddress.Click
        Try
            Dim msgtxt As String
            Dim newAddr As Decimal = nudNewAddr.Value
            ' Pads to two digits, so 5 becomes "05" and 12 stays "12". The duplicate check
            ' compares this text with the list's address column, so 5 matches only an entry shown
            ' as "05".
            Dim strNewAddr As String = newAddr.ToString("00")
            Dim strOrgAddr As String = String.Empty

            If mCBValveTestMgr Is Nothing OrElse Not mCBValveTestMgr.IsRunning Then Call Start_CBValveTestManager()

            'Get the Original Address
            If (lvCANBusValves.SelectedItems.Count = 1) Then
                strOrgAddr = lvCANBusValves.SelectedItems.Item(0).SubItems(0).Text

            Else
                'No Valve Selected to change
                BigMessageBox.Show("No Valve Selected to change.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
                Exit Sub
            End If
            'Cycle through the valves and see if the address already exists
            For Each lvis As ListViewItem In lvCANBusValves.Items
                If lvis.SubItems(0).Text = strNewAddr Then
                    BigMessageBox.Show("This address already exists.  Select a different address", "Duplicate Address", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
                    'Setr focus to the change and exit
                    nudNewAddr.Focus()
                    nudNewAddr.Select()
                    Exit Sub
                End If
            Next

            'Confirm Address Change
            msgtxt = String.Format("Changing Address {0} to {1}", strOrgAddr, strNewAddr)
            If BigMessageBox.Show(msgtxt, "Confirm Change", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions)) = DialogResult.Cancel Then
                'do nothing
                Exit Sub
            End If

            ' The request goes out asynchronously. Its outcome comes back through CanBusResponse
            ' as an "ASSIGN_VALVE_ADDRESS_" value, which UpdateValveList shows and follows with a
            ' new search.
            clsCBValveTestManager.AssignNewValveAddr(strOrgAddr, strNewAddr)
            ' Disabling the button and clearing the selection means a second change needs a new
            ' selection.
            btnSetNewAddress.Enabled = False
            'clear the list view selection
            lvCANBusValves.SelectedItems.Clear()
            'Wait for reply

        Catch ex As Exception
            'Log Application Error
            AppLogger.LogMsgUncond(LogLevel.NORMAL, "Error in btnSetNewAddress_Click:  Error={0}", ex.ToString)

        End Try

    End Sub


    Private Sub lvCANBusValves_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvCANBusValves.SelectedIndexChanged
        Try
            Set_NewAddress_Button()
        Catch ex As Exception
            'Log Application Error
            AppLogger.LogMsgUncond(LogLevel.NORMAL, "Error in lvCANBusValves_SelectedIndexChanged:  Error={0}", ex.ToString)

        End Try
    End Sub


    Private Sub nudNewAddr_ValueChanged(sender As Object, e As EventArgs) Handles nudNewAddr.ValueChanged
        Set_NewAddress_Button()
    End Sub


    Private Sub Set_NewAddress_Button()
        Try
            ' This only turns the button on. It is turned off by Shown, by status changes and
            ' after an address request, so a later deselection or a zero address does not disable
            ' it here.
            If lvCANBusValves.SelectedItems.Count = 1 AndAlso nudNewAddr.Value > 0 Then
                btnSetNewAddress.Enabled = True
            End If
        Catch ex As Exception
            'Log Application Error
            AppLogger.LogMsgUncond(LogLevel.NORMAL, "Error in Set_NewAddress_Button:  Error={0}", ex.ToString)

        End Try
    End Sub


    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' Closing raises FormClosing, which detaches the manager events and shuts the manager
        ' down.
        Close()
    End Sub


    ''' <summary>
    ''' Fires when the valve-list event has not arrived within the timer interval after a search. It
    ''' disables itself so the message appears only once per search.
    ''' </summary>
    Private Sub tmrGetValveListTimeout_Tick(sender As Object, e As EventArgs) Handles tmrGetValveListTimeout.Tick
        Try
            tmrGetValveListTimeout.Enabled = False
            Me.Cursor = Cursors.Default
            'No Valves found on the bus
            BigMessageBox.Show("The Valve List did not respond in the required time.  Please check connections.", "Search Time Out", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
        Catch ex As Exception
            'Log Application Error
            AppLogger.LogMsgUncond(LogLevel.NORMAL, "Error in tmrGetValveListTimeout_Tick:  Error={0}", ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' A content click on any cell opens manual commands for that row's valve, sharing the current
    ''' manager instance. Errors, such as an empty address cell, are swallowed without logging.
    ''' </summary>
    Private Sub dgvCanBusValves_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCanBusValves.CellContentClick
        Try
            Dim frmCanMan As New frmCanBusManualCmds
            frmCanMan.ValveAddress = dgvCanBusValves.Rows(e.RowIndex).Cells(1).Value.ToString
            frmCanMan.CBValveTestMgr = mCBValveTestMgr
            frmCanMan.ShowDialog()

        Catch ex As Exception

        End Try
    End Sub
End Class
