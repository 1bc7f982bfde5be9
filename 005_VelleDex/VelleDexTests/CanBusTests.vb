Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports VelleDex
Imports VelleDex.dsSolvenexEnvironmentTestTableAdapters

''' <summary>
''' CAN-bus valve jobs through frmCANBus01, frmCanBusCmdMnt, frmCanBusTestDtl, frmCanBusManualCmds and
''' clsCBValveTestManager against the running stand-ins: the SQL Server stand-in and the CAN adapter
''' stand-in on run/com9 (My.Settings.SerialComPort "com9", valves 01..03 = SN10001..SN10003).
''' </summary>
Public Class CanBusTests
    Implements IDisposable

    ''' <summary>
    ''' Read once per test run. Every table adapter created here gets this connection string, and
    ''' the tests hand it to clsDataManager as well.
    ''' </summary>
    Private Shared ReadOnly CS As String = Global.VelleDex.My.Settings.SettingsConnectionString
    ''' <summary>
    ''' The field initializer runs before the constructor body replaces the setting, so this holds
    ''' the original value for Dispose to put back.
    ''' </summary>
    Private ReadOnly mComPort As String = Global.VelleDex.My.Settings.SerialComPort

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test points the port setting at run/com9
    ''' afresh. GetFullPath makes the path absolute, so it no longer depends on the current
    ''' directory.
    ''' </summary>
    Public Sub New()
        ' The program opens "com9" in its working folder run/; the runner may work elsewhere, so
        ' while a test of this class runs the setting names run/com9 itself.
        Global.VelleDex.My.Settings.SerialComPort = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(CanBusTests).Assembly.Location), "../../../../../run/com9"))
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each test, pass or fail, so later code sees the original port name
    ''' again.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Global.VelleDex.My.Settings.SerialComPort = mComPort
    End Sub

    ''' <summary>
    ''' Gives names such as "CAN-" plus the first 8 hex digits of a new GUID. These stay distinct
    ''' across runs, so lookups by name with Single find exactly the row this test made.
    ''' </summary>
    Private Shared Function Tag() As String
        Return "CAN-" & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>Calls a form's private event handler as a click would.</summary>
    Private Shared Sub Click(target As Object, handler As String)
        ' The handler gets Nothing as sender and EventArgs.Empty. A misspelt name makes GetMethod
        ' return Nothing, so Invoke throws instead of silently doing nothing.
        target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {Nothing, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Polls every 20 ms and pumps messages with DoEvents, so form events, timers and cross-thread
    ''' Invoke calls keep running on the test thread. It returns False on timeout (20 s by default)
    ''' instead of throwing; callers wrap it in Assert.True when the wait must succeed.
    ''' </summary>
    Private Shared Function WaitFor(cond As Func(Of Boolean), Optional ms As Integer = 20000) As Boolean
        Dim sw = Diagnostics.Stopwatch.StartNew()
        While Not cond()
            If sw.ElapsedMilliseconds > ms Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return True
    End Function

    ''' <summary>Answers modal dialogs by caption while a handler waits in ShowDialog.</summary>
    Private Shared Function Answer(answers As Dictionary(Of String, Action(Of Form))) As Timer
        ' A Windows Forms timer ticks through the message loop. A handler blocked in ShowDialog
        ' runs a nested loop, so the ticks still arrive and can answer that dialog.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                ' OpenForms is copied first because an answer can close a form while the loop
                ' runs. The DialogResult = None check skips a dialog already answered but not yet
                ' closed, so each dialog is answered once.
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If f.Modal AndAlso f.DialogResult = DialogResult.None AndAlso answers.ContainsKey(f.Text) Then answers(f.Text)(f)
                Next
            End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Inserts the profile through the typed adapter, then refills the whole table to find the row
    ''' by its unique name. The returned row carries the database-assigned ProfileKey. The CAN test
    ''' expects 3 valves × 3 steps × cycles result rows.
    ''' </summary>
    Private Shared Function NewCanProfile(cycles As Integer) As dsSolvenexEnvironmentTest.ProfileMasterRow
        Dim ta As New ProfileMasterTableAdapter()
        ta.Connection.ConnectionString = CS
        Dim name = Tag()
        Dim dt As New dsSolvenexEnvironmentTest.ProfileMasterDataTable()
        dt.AddProfileMasterRow(name, Now, "can test", 1, 0, 0, "", Now, "Minutes", 1, "Incomplete", cycles, "Minutes", "Valve Test Cycles", "CanBus")
        ta.Update(dt)
        Dim all As New dsSolvenexEnvironmentTest.ProfileMasterDataTable()
        ta.Fill(all)
        Return all.Single(Function(r) r.ProfileName = name)
    End Function

    ''' <summary>
    ''' Each step is a Tx command whose name and code are both code, with a 5-second timeout and
    ''' LogResult 1. Insert must return True or the test fails right here.
    ''' </summary>
    Private Shared Sub AddStep(profileKey As Integer, stp As Integer, code As String, position As Integer)
        Dim rw = New dsSolvenexEnvironmentTest.CanProfileDtlDataTable().NewCanProfileDtlRow()
        rw.CanProfileKey = profileKey : rw._Step = stp : rw.CommandName = code : rw.CommandCode = code
        rw.CommandTime = 1 : rw.CommandDirection = "" : rw.CommandPosition = position : rw.CommandType = "Tx"
        rw.TimeOut = 5 : rw.Frequency = 0 : rw.LogResult = 1 : rw.TimeStamp = Now
        rw.EndEdit()
        Assert.True(clsDataManager.dmCanProfileDtl.Insert(rw))
    End Sub

    ''' <summary>
    ''' Returns the database Ident so the tests can delete the command afterwards. The three flags
    ''' are stored as given.
    ''' </summary>
    Private Shared Function AddCommand(name As String, code As String, hasDirection As Byte, hasPosition As Byte, hasResult As Byte) As Integer
        Dim rw = New dsSolvenexEnvironmentTest.CanBusCommandsDataTable().NewCanBusCommandsRow()
        rw.CommandName = name : rw.Command = code : rw.Description = "can test"
        rw.HasDirection = hasDirection : rw.HasPosition = hasPosition : rw.HasResult = hasResult : rw.TimeStamp = Now
        rw.EndEdit()
        Assert.True(clsDataManager.dmCanBusCommands.Insert(rw))
        Dim all As dsSolvenexEnvironmentTest.CanBusCommandsDataTable = Nothing
        clsDataManager.dmCanBusCommands.Get_All(all)
        Return all.Single(Function(r) r.CommandName = name).Ident
    End Function

    Private Shared Function Manager(frm As frmCANBus01) As clsCBValveTestManager
        ' Reads the form's private manager field so CloseCanForm can wait on it and the
        ' manual-command form can share it.
        Return DirectCast(GetType(frmCANBus01).GetField("mCBValveTestMgr", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), clsCBValveTestManager)
    End Function

    Private Shared Function Listed(frm As frmCANBus01) As String()
        ' Produces "ID,serial" pairs from the first two columns, e.g. "02,SN10002", so the tests
        ' can compare the whole list at once.
        Return frm.lvCANBusValves.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(0).Text & "," & i.SubItems(1).Text).ToArray()
    End Function

    ''' <summary>Opens frmCANBus01 for the profile and searches the bus as the Search button does.</summary>
    Private Shared Function OpenCanForm(pm As dsSolvenexEnvironmentTest.ProfileMasterRow) As frmCANBus01
        ' The search is clicked only after the status reads "Ready", and the form is returned only
        ' once all three valves are listed.
        Dim frm As New frmCANBus01 With {.ProfileMaster = pm}
        frm.Show()
        Assert.True(WaitFor(Function() frm.lblCANBusStatusValu.Text = "Ready"))
        Click(frm, "btnSearchValves_Click")
        Assert.True(WaitFor(Function() frm.lvCANBusValves.Items.Count = 3))
        Return frm
    End Function

    ''' <summary>Closes the form and waits for its manager to let the port go.</summary>
    Private Shared Sub CloseCanForm(frm As frmCANBus01)
        ' The manager is fetched while the form is still open. The WaitFor result is ignored, so a
        ' manager still running after 3 s does not fail the test.
        Dim mgr = Manager(frm)
        frm.Close()
        WaitFor(Function() Not mgr.IsRunning, 3000)
    End Sub

    ''' <summary>Starts a test as btnStartTest does; frmResults names the run. Returns the ResultMstrKey.</summary>
    Private Shared Function StartTest(frm As frmCANBus01) As Integer
        ' key is set inside the dialog answer. The key <> 0 guard stops a later tick from naming a
        ' second result before the dialog closes. Save is clicked before reading
        ' rwResultMstr.ResultMstrKey, then Continue closes the dialog.
        Dim key As Integer = 0
        Dim t = Answer(New Dictionary(Of String, Action(Of Form)) From {
            {"Results", Sub(f)
                            If key <> 0 Then Return
                            Dim r = DirectCast(f, frmResults)
                            r.txtResultName.Text = Tag()
                            Click(r, "btnSave_Click")
                            key = r.rwResultMstr.ResultMstrKey
                            Click(r, "btnContinue_Click")
                        End Sub}})
        Try
            ' This call blocks inside ShowDialog until the timer clicks Continue. The Finally
            ' disposes the timer so it cannot answer later "Results" dialogs.
            Click(frm, "btnStartTest_Click")
        Finally
            t.Dispose()
        End Try
        ' A key above zero proves the Results dialog appeared and its row was saved.
        Assert.True(key > 0)
        Assert.True(WaitFor(Function() frm.lblCANBusStatusValu.Text = "Testing Valve"))
        Return key
    End Function

    Private Shared Function ResultRows(key As Integer) As dsSolvenexEnvironmentTest.ResultDetailDataTable
        Dim tbl As dsSolvenexEnvironmentTest.ResultDetailDataTable = Nothing
        Assert.True(clsDataManager.dmCanResultDetail.GetByResultMaster(key, tbl))
        Return tbl
    End Function

    ''' <summary>
    ''' Reads the first ResultMaster row for the key; callers compare it with 1/1/2000 to show an
    ''' end time was written.
    ''' </summary>
    Private Shared Function EndTime(key As Integer) As Date
        Dim ta As New ResultMasterTableAdapter()
        ta.Connection.ConnectionString = CS
        Return ta.GetDataByResultMstrKey(key)(0).EndTime
    End Function

    <Fact>
    Public Sub Manager_GetValveList_FindsTheValvesOnTheBus()
        Dim found As List(Of clsCanBusValve) = Nothing
        ' The delegate is kept in a variable so RemoveHandler detaches the same instance.
        ' CanBusValveList is a Shared event, so a handler left attached would fire during later
        ' tests.
        Dim h As clsCBValveTestManager.CanBusValveListDelegate = Sub(l) found = l
        Dim mgr As New clsCBValveTestManager With {.CanProfileDtl = New dsSolvenexEnvironmentTest.CanProfileDtlDataTable()}
        AddHandler clsCBValveTestManager.CanBusValveList, h
        Try
            ' The manager is started before the Shared GetValveList call, with an empty step
            ' table.
            mgr.Start()
            clsCBValveTestManager.GetValveList()
            Assert.True(WaitFor(Function() found IsNot Nothing, 10000))
            Assert.Equal({"01,SN10001", "02,SN10002", "03,SN10003"}, found.Select(Function(v) v.ValveID & "," & v.SerialNumber).ToArray())
        Finally
            RemoveHandler clsCBValveTestManager.CanBusValveList, h
            mgr.ShutdownWithWait(3000)
        End Try
    End Sub

    <Fact>
    Public Sub CmdMnt_AddSave_EditSave_Delete_MaintainTheCatalogue()
        Dim name = Tag()
        Using frm As New frmCanBusCmdMnt
            frm.Show()
            Application.DoEvents()
            Click(frm, "btnAddInstruction_Click")
            frm.txtName.Text = name
            frm.txtCode.Text = "JOG_XX_Z_YYY"
            frm.txtDescription.Text = "jog"
            frm.cboHasResult.SelectedIndex = 0
            Click(frm, "btnSave_Click")

            Dim all As dsSolvenexEnvironmentTest.CanBusCommandsDataTable = Nothing
            clsDataManager.dmCanBusCommands.Get_All(all)
            Dim rw = all.Single(Function(r) r.CommandName = name)
            Assert.Equal({"JOG_XX_Z_YYY", "1", "1", "0"}, {rw.Command, rw.HasDirection.ToString(), rw.HasPosition.ToString(), rw.HasResult.ToString()})

            ' Selecting the row loads it; an edit makes Save update it.
            Dim row = frm.dgvCanBusCommands.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(1).Value) = name)
            ' Clearing first leaves this row as the only selected one when Selected is set.
            frm.dgvCanBusCommands.ClearSelection()
            row.Selected = True
            Assert.Equal("JOG_XX_Z_YYY", frm.txtCode.Text)
            frm.txtDescription.Text = "jog edited"
            frm.cboHasPosition.SelectedIndex = 0
            Click(frm, "btnSave_Click")
            clsDataManager.dmCanBusCommands.Get_All(all)
            rw = all.Single(Function(r) r.CommandName = name)
            Assert.Equal({"jog edited", "0"}, {rw.Description, rw.HasPosition.ToString()})

            ' The row is looked up again instead of reusing the earlier reference, so the test
            ' does not depend on the grid keeping its row objects across Save.
            row = frm.dgvCanBusCommands.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(1).Value) = name)
            frm.dgvCanBusCommands.ClearSelection()
            row.Selected = True
            Click(frm, "btnDeleteInstruction_Click")
            clsDataManager.dmCanBusCommands.Get_All(all)
            Assert.DoesNotContain(all, Function(r) r.CommandName = name)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TestDtl_AddSave_EditSave_Delete_DefineTheProfileSteps()
        Dim dm As New clsDataManager(CS)
        Dim pm = NewCanProfile(2)
        Dim cmdName = Tag()
        Dim ident = AddCommand(cmdName, "JOG_XX_Z_YYY", 1, 0, 0)

        Using frm As New frmCanBusTestDtl With {.ProfileKey = pm.ProfileKey}
            frm.Show()
            Application.DoEvents()
            Click(frm, "btnAddInstruction_Click")
            ' The combo also holds commands other tests added, so the item is chosen by its
            ' display text.
            frm.cboCommand.SelectedIndex = Enumerable.Range(0, frm.cboCommand.Items.Count).First(Function(i) frm.cboCommand.GetItemText(frm.cboCommand.Items(i)) = cmdName)
            frm.cboDirection.SelectedIndex = 1
            frm.nudJogSteps.Value = 15
            frm.nudNextCmnd.Value = 2
            frm.nudCommandTimeOut.Value = 5
            frm.cboLogEntry.SelectedIndex = 1
            Click(frm, "btnSave_Click")

            Dim steps As dsSolvenexEnvironmentTest.CanProfileDtlDataTable = Nothing
            Assert.True(clsDataManager.dmCanProfileDtl.GetByProfileKey(pm.ProfileKey, steps))
            Dim s = steps.Single()
            ' Traced from the inputs: the first step gets number 1, cboDirection index 1 is stored
            ' as "Counter Clockwise", nudNextCmnd 2 goes to CommandTime, nudJogSteps 15 goes to
            ' Frequency, and cboLogEntry index 1 goes to LogResult 1.
            Assert.Equal({"1", cmdName, "JOG_XX_Z_YYY", "2", "Counter Clockwise", "Tx", "5", "15", "1"},
                         {CInt(s._Step).ToString(), s.CommandName, s.CommandCode, s.CommandTime.ToString(), s.CommandDirection, s.CommandType, s.TimeOut.ToString(), s.Frequency.ToString(), s.LogResult.ToString()})

            ' Selecting the step loads it for editing; Save updates it, Delete removes it.
            frm.dgvCanProfileDtl.ClearSelection()
            frm.dgvCanProfileDtl.Rows(0).Selected = True
            frm.nudNextCmnd.Value = 3
            Click(frm, "btnSave_Click")
            clsDataManager.dmCanProfileDtl.GetByProfileKey(pm.ProfileKey, steps)
            ' Single proves Save updated the existing step instead of adding a second one.
            Assert.Equal(3, steps.Single().CommandTime)

            frm.dgvCanProfileDtl.ClearSelection()
            frm.dgvCanProfileDtl.Rows(0).Selected = True
            Click(frm, "btnDeleteInstruction_Click")
            clsDataManager.dmCanProfileDtl.GetByProfileKey(pm.ProfileKey, steps)
            Assert.Equal(0, steps.Rows.Count)
            frm.Close()
        End Using
        ' The catalogue command is removed only after the form is closed, and only if every
        ' assertion above passed.
        clsDataManager.dmCanBusCommands.Delete(ident)
    End Sub

    <Fact>
    Public Sub CanTest_TwoCycles_LogsEveryReply_NakAsFailed_WritesEndTime()
        Dim dm As New clsDataManager(CS)
        Dim pm = NewCanProfile(2)
        AddStep(pm.ProfileKey, 1, "MOVE_TO_POSITION_XX_YYY", 90)
        AddStep(pm.ProfileKey, 2, "GET_VALVE_POSITION_XX", 0)
        AddStep(pm.ProfileKey, 3, "CALIBRATE_VALVE_XX", 0)  ' unknown to the valves: NAK

        Dim frm = OpenCanForm(pm)
        Dim key As Integer
        Try
            key = StartTest(frm)
            ' A valve is marked complete before its last events reach the form, so the list is waited for too.
            Assert.True(WaitFor(Function() frm.lblCANBusStatusValu.Text = "Complete" AndAlso
                                    frm.lvCANBusValves.Items.Cast(Of ListViewItem)().All(Function(it) it.SubItems(3).Text = "Test Complete"), 60000))
            For Each it As ListViewItem In frm.lvCANBusValves.Items
                Assert.Equal({"2", "Test Complete"}, {it.SubItems(2).Text, it.SubItems(3).Text})
            Next
            Assert.Equal("Start Test", frm.btnStartTest.Text)
        Finally
            ' Closing in Finally releases the port even when an assertion fails, so the next test
            ' can open the form again.
            CloseCanForm(frm)
        End Try

        ' Sorting by ResultDtlKey puts the rows in ascending key order, so Take(3) for valve 01
        ' yields its first three logged steps.
        Dim rows = ResultRows(key).OrderBy(Function(r) r.ResultDtlKey).ToList()
        Assert.Equal(18, rows.Count)
        Assert.All(rows, Sub(r) Assert.Equal("CB Log Cmd Result", r.RecordType))
        Assert.Equal({"01", "02", "03"}, rows.Select(Function(r) r.ValveID).Distinct().ToArray())
        Dim v1 = rows.Where(Function(r) r.ValveID = "01").Take(3).Select(Function(r) r.ProfileStep & "|" & r.ValveTestResult & "|" & r.Description).ToArray()
        Assert.Equal({"1|1|MOVE_TO_POSITION_XX_YYY; Result = MOVE_TO_POSITION_01_090",
                      "2|1|GET_VALVE_POSITION_XX; Result = Valve Position: 090",
                      "3|0|CALIBRATE_VALVE_XX; Result = CALIBRATE_VALVE_01"}, v1)
        Assert.True(EndTime(key) > #1/1/2000#)
    End Sub

    <Fact>
    Public Sub StopTest_CancelsTheRunningTest_LogsCancel_WritesEndTime()
        Dim dm As New clsDataManager(CS)
        ' 100 cycles keeps the test running long enough to be stopped. The wait for column 2 to
        ' read "1" ensures it has started before Stop is clicked.
        Dim pm = NewCanProfile(100)
        AddStep(pm.ProfileKey, 1, "OPEN_VALVE_XX", 0)

        Dim frm = OpenCanForm(pm)
        Dim key As Integer
        Try
            key = StartTest(frm)
            Assert.True(WaitFor(Function() frm.lvCANBusValves.Items(0).SubItems(2).Text = "1"))
            Assert.Equal("Stop Test", frm.btnStartTest.Text)
            ' While a test runs the same button reads "Stop Test", so a second click cancels the
            ' run.
            Click(frm, "btnStartTest_Click")
            Assert.True(WaitFor(Function() frm.lblCANBusStatusValu.Text = "Cancelled" AndAlso
                                    frm.lvCANBusValves.Items.Cast(Of ListViewItem)().All(Function(it) it.SubItems(3).Text = "Success-Test Cancelled")))
        Finally
            CloseCanForm(frm)
        End Try

        ' Each valve should log exactly one cancel row, matched by its description suffix.
        Dim cancels = ResultRows(key).Where(Function(r) r.Description.EndsWith("Cancel Test - User Requested")).Select(Function(r) r.ValveID).OrderBy(Function(v) v).ToArray()
        Assert.Equal({"01", "02", "03"}, cancels)
        Assert.True(EndTime(key) > #1/1/2000#)
    End Sub

    <Fact>
    Public Sub SetNewAddress_IsConfirmed_AndTheListRefreshed()
        Dim dm As New clsDataManager(CS)
        Dim frm = OpenCanForm(NewCanProfile(1))
        Dim results As New List(Of String)
        ' Both prompts are answered with OK, and each result message is recorded so the order of
        ' the two changes can be checked.
        Dim t = Answer(New Dictionary(Of String, Action(Of Form)) From {
            {"Confirm Change", Sub(f) f.DialogResult = DialogResult.OK},
            {"Change Address Result", Sub(f)
                                          results.Add(f.Controls.OfType(Of Label)().First().Text)
                                          f.DialogResult = DialogResult.OK
                                      End Sub}})
        Try
            ' Valve 02 is moved to 05 and back to 02, so the bus ends as it began for the other
            ' tests. CDec("05") sets nudNewAddr to 5.
            For Each change In {({"02", "05"}), ({"05", "02"})}
                Dim item = frm.lvCANBusValves.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = change(0))
                item.Selected = True
                frm.nudNewAddr.Value = CDec(change(1))
                Click(frm, "btnSetNewAddress_Click")
                Assert.True(WaitFor(Function() Listed(frm).Contains(change(1) & ",SN10002")))
            Next
            Assert.Equal({"Valve Address Change from 02 to 05 Success", "Valve Address Change from 05 to 02 Success"}, results.ToArray())
            ' After both changes the sorted list equals the original three valves.
            Assert.Equal({"01,SN10001", "02,SN10002", "03,SN10003"}, Listed(frm).OrderBy(Function(s) s).ToArray())
        Finally
            t.Dispose()
            CloseCanForm(frm)
        End Try
    End Sub

    <Fact>
    Public Sub ManualCommand_ShowsTheValvesReply()
        Dim dm As New clsDataManager(CS)
        Dim moveName = Tag(), getName = Tag()
        Dim idents = {AddCommand(moveName, "MOVE_TO_POSITION_XX_YYY", 0, 1, 0), AddCommand(getName, "GET_VALVE_POSITION_XX", 0, 0, 1)}
        Dim frm = OpenCanForm(NewCanProfile(1))
        Try
            ' The manual form gets the main form's manager, so its commands go out through the
            ' port that form already opened.
            Using man As New frmCanBusManualCmds With {.ValveAddress = "02", .CBValveTestMgr = Manager(frm)}
                man.Show()
                Application.DoEvents()
                Dim pick = Sub(n As String) man.cboCommand.SelectedIndex = Enumerable.Range(0, man.cboCommand.Items.Count).First(Function(i) man.cboCommand.GetItemText(man.cboCommand.Items(i)) = n)
                pick(moveName)
                man.nudDegrees.Value = 45
                Click(man, "btnSendCommand_Click")
                Assert.True(WaitFor(Function() man.txtResult.Text <> ""))
                ' The reply pads degrees to three digits and fills in the valve address: 45 on
                ' valve 02 becomes MOVE_TO_POSITION_02_045.
                Assert.Equal("Success-MOVE_TO_POSITION_02_045", man.txtResult.Text)

                pick(getName)
                Click(man, "btnSendCommand_Click")
                ' The wait compares against the first reply, so it ends only once a different text
                ' appears.
                Assert.True(WaitFor(Function() man.txtResult.Text <> "Success-MOVE_TO_POSITION_02_045"))
                Assert.Equal("Success-Valve Position: 045", man.txtResult.Text)
                man.Close()
            End Using
        Finally
            CloseCanForm(frm)
            ' The commands are deleted in Finally, after the forms close, so a failed assertion
            ' still removes them.
            For Each ident In idents
                clsDataManager.dmCanBusCommands.Delete(ident)
            Next
        End Try
    End Sub

End Class
