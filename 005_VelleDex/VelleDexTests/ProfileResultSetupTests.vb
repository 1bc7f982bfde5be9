Imports System.Data
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports VelleDex
Imports VelleDex.dsSolvenexEnvironmentTestTableAdapters

''' <summary>
''' The screens behind frmMain's Test Profiles, Test Results and Setup buttons, driven through their
''' own handlers against the running SQL Server stand-in. Modal boxes are answered from a timer.
''' </summary>
Public Class ProfileResultSetupTests

    ''' <summary>
    ''' The same settings value the program reads; the forms under test open their own connections,
    ''' and the helper adapters here are pointed at this string so they see the same rows.
    ''' </summary>
    Private Shared ReadOnly CS As String = Global.VelleDex.My.Settings.SettingsConnectionString

    ''' <summary>
    ''' Eight GUID hex digits after the prefix make names such as "PRS-Reg-" plus 8 digits, unique
    ''' per run, so tests can look rows up by name.
    ''' </summary>
    Private Shared Function UniqueName(prefix As String) As String
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>
    ''' Calls an event handler by name through reflection, public or not, passing Nothing as sender
    ''' and EventArgs.Empty. A misspelled name makes GetMethod return Nothing and the call fail.
    ''' DoEvents then lets any messages the handler posted be processed before the test checks the
    ''' form.
    ''' </summary>
    Private Shared Sub Run(target As Object, handler As String)
        target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, New Object() {Nothing, EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Creates the form, runs setup before Show so the values it sets are in place when Load fires
    ''' on that first Show, and pumps messages so loading finishes before the caller inspects the
    ''' form.
    ''' </summary>
    Private Shared Function Shown(Of T As {Form, New})(Optional setup As Action(Of T) = Nothing) As T
        Dim f As New T
        If setup IsNot Nothing Then setup(f)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Answers the next modal box that is not one of the program's forms: types the text
    ''' into its text box, if any, and presses OK. Returns the titles of the boxes it answered.</summary>
    Private Shared Function AnswerDialogs(Optional text As String = Nothing) As List(Of String)
        ' The list is returned at once and filled later from the timer, so callers read it only
        ' after the Run that opens the box.
        Dim seen As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread. While a handler is blocked showing a modal
        ' box, that box's message loop still dispatches the ticks, which is how the box gets
        ' answered. Because of this, AnswerDialogs must be called before the Run that opens the
        ' box.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   ' Only visible forms whose type comes from an assembly other
                                   ' than frmMain's count, so the program's own screens opened
                                   ' during a test are never pressed.
                                   If f.Visible AndAlso f.GetType().Assembly IsNot GetType(frmMain).Assembly Then
                                       seen.Add(f.Text)
                                       ' The timer stops after answering one box, so each call
                                       ' answers at most one. While no such box appears it keeps
                                       ' ticking and will answer whichever one opens next.
                                       t.Stop()
                                       Dim ok As Button = Nothing
                                       For Each c As Control In AllControls(f)
                                           ' When text is given, every TextBox in the box receives
                                           ' it, and "" clears them. Nothing leaves them as they
                                           ' are.
                                           If TypeOf c Is TextBox AndAlso text IsNot Nothing Then c.Text = text
                                           ' The "&" mnemonic marker is removed and the text
                                           ' upper-cased, so "&OK", "Ok" and "OK" all match.
                                           If TypeOf c Is Button AndAlso c.Text.Replace("&", "").ToUpper = "OK" Then ok = CType(c, Button)
                                       Next
                                       ' With no OK button, setting DialogResult on the modal form
                                       ' closes it, which has the same effect.
                                       If ok IsNot Nothing Then ok.PerformClick() Else f.DialogResult = DialogResult.OK
                                       ' Only one box is handled per tick, and the loop over
                                       ' Application.OpenForms stops once the box has been
                                       ' answered.
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Return seen
    End Function

    ''' <summary>
    ''' Depth-first and lazy: each control is yielded before its children, and the recursion reaches
    ''' buttons and text boxes nested inside panels or group boxes.
    ''' </summary>
    Private Shared Iterator Function AllControls(parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each cc In AllControls(c)
                Yield cc
            Next
        Next
    End Function

    ''' <summary>
    ''' Fills the whole profile table and returns Nothing when no row has the name, which the tests
    ''' use to assert that a profile was deleted.
    ''' </summary>
    Private Shared Function ProfileByName(name As String) As dsSolvenexEnvironmentTest.ProfileMasterRow
        Dim ta As New ProfileMasterTableAdapter()
        ta.Connection.ConnectionString = CS
        Dim all As New dsSolvenexEnvironmentTest.ProfileMasterDataTable()
        ta.Fill(all)
        Return all.FirstOrDefault(Function(r) r.ProfileName = name)
    End Function

    ''' <summary>
    ''' Inserts a profile with the given valve count, then reads it back by name to obtain the key
    ''' the database assigned. The Update's row count is not checked.
    ''' </summary>
    Private Shared Function NewProfile(valveCount As Integer) As dsSolvenexEnvironmentTest.ProfileMasterRow
        Dim ta As New ProfileMasterTableAdapter()
        ta.Connection.ConnectionString = CS
        Dim name = UniqueName("PRS-")
        Dim dt As New dsSolvenexEnvironmentTest.ProfileMasterDataTable()
        dt.AddProfileMasterRow(name, Now, "prs", 10, -1, valveCount, "test", Now, "Minutes", 1, "Active", -1, "Minutes", "Maximum Time", "Regular")
        ta.Update(dt)
        Return ProfileByName(name)
    End Function

    ''' <summary>
    ''' Valve numbers are zero-based while the pins are one-based: valve 0 gets control and feedback
    ''' pin 1, valve 1 gets pin 2.
    ''' </summary>
    Private Shared Sub AddValveRows(profileKey As Integer, count As Integer)
        Dim ta As New ProfileValveTestDtlTableAdapter()
        ta.Connection.ConnectionString = CS
        Dim dt As New dsSolvenexEnvironmentTest.ProfileValveTestDtlDataTable()
        For v = 0 To count - 1
            Dim r = dt.NewProfileValveTestDtlRow()
            r.ProfileKey = profileKey : r.ValveNbr = v : r.VerificationType = "Open" : r.TimeOut = 1
            r.OpenValveValue = 1 : r.OpenValveIncrement = "Seconds" : r.CloseValveValue = 1 : r.CloseValveIncrement = "Seconds"
            r.RepeatValue = 0 : r.RepeatIncrement = "Seconds" : r.Controlpin = v + 1 : r.FeedBackPin = v + 1 : r.ValveGroup = 0 : r.TimeStamp = Now
            dt.AddProfileValveTestDtlRow(r)
        Next
        ta.Update(dt)
    End Sub

    ''' <summary>
    ''' Returns a fresh table of the profile's steps; the caller may add rows to it and save them
    ''' with any ProfileDetail adapter.
    ''' </summary>
    Private Shared Function StepsOf(profileKey As Integer) As dsSolvenexEnvironmentTest.ProfileDetailDataTable
        Dim ta As New ProfileDetailTableAdapter()
        ta.Connection.ConnectionString = CS
        Dim dt As New dsSolvenexEnvironmentTest.ProfileDetailDataTable()
        ta.FillByProfileKey(dt, profileKey)
        Return dt
    End Function

    Private Shared Function ValveRowsOf(profileKey As Integer) As Integer
        Dim ta As New ProfileValveTestDtlTableAdapter()
        ta.Connection.ConnectionString = CS
        Dim dt As New dsSolvenexEnvironmentTest.ProfileValveTestDtlDataTable()
        ta.FillByProfileKey(dt, profileKey)
        Return dt.Count
    End Function

    <Fact>
    Public Sub TestProfile_EmptyNameRefused_CreateRegularAndCanBus_EditOne_DeleteWithChildren()
        Dim f = Shown(Of frmTestProfile)()
        Try
            ' The box opened by the next click receives an empty name.
            AnswerDialogs("")
            Run(f, "btnAddProfile_Click")
            Assert.False(f.btnSaveProfile.Enabled)          ' an empty name starts nothing

            Dim regName = UniqueName("PRS-Reg-")
            AnswerDialogs(regName)
            Run(f, "btnAddProfile_Click")
            ' These are set after Add and before Save, so the save handler reads them from the
            ' screen.
            f.cboValveType.SelectedItem = "Regular"
            f.cboStopTestOn.SelectedIndex = 0
            f.nudValveCount.Value = 2
            Run(f, "btnSaveProfile_Click")
            Dim reg = ProfileByName(regName)
            Assert.Equal("Regular", reg.ValveType)
            Assert.Equal(2, reg.ValveCount)

            Dim canName = UniqueName("PRS-Can-")
            AnswerDialogs(canName)
            Run(f, "btnAddProfile_Click")
            f.cboValveType.SelectedItem = "CanBus"
            f.cboStopTestOn.SelectedIndex = 1
            Run(f, "btnSaveProfile_Click")
            ' On the CanBus list, index 1 stores "Valve Test Cycles".
            Assert.Equal("Valve Test Cycles", ProfileByName(canName).StopTestOn)
            ' Saving the CanBus profile must leave the Regular one's valve type untouched.
            Assert.Equal("Regular", ProfileByName(regName).ValveType)

            ' Children as the step and valve screens write them; stopping on cycles needs an active step.
            AddValveRows(reg.ProfileKey, 2)
            Dim taDtl As New ProfileDetailTableAdapter()
            taDtl.Connection.ConnectionString = CS
            Dim steps = StepsOf(reg.ProfileKey)
            Dim st = steps.NewProfileDetailRow()
            ' The step column appears as _Step because Step is a reserved word in Visual Basic.
            st.ProfileKey = reg.ProfileKey : st._Step = 1 : st.Action = "Adjust" : st.Source = "Temperature" : st.TimeStamp = Now
            steps.AddProfileDetailRow(st)
            taDtl.Update(steps)

            ' Edit the Regular one after the CanBus list was loaded: it gets its own stop-on list back.
            f.lstProfiles.SelectedItem = regName
            Application.DoEvents()
            ' The Regular profile's stop-on combo is refilled with three entries, not left holding
            ' the CanBus list that was loaded before it.
            Assert.Equal(3, f.cboStopTestOn.Items.Count)
            f.txtProfileDescription.Text = "edited"
            ' A refused save keeps the edits, and a combo left empty saves nothing.
            f.cboStopTestOn.SelectedItem = "Valve Test Cycles"
            ' A valve test count of 0 with "Valve Test Cycles" causes the save to be refused with
            ' a box, which the preceding AnswerDialogs call answers.
            f.nudValveTestCount.Value = 0
            AnswerDialogs()
            Run(f, "btnSaveProfile_Click")
            Assert.Equal("edited", f.txtProfileDescription.Text)
            f.cboEnvironmentUOM.SelectedIndex = -1
            Run(f, "btnSaveProfile_Click")
            ' The database still holds the empty description from creation, so neither the refused
            ' save nor the save with an empty combo wrote anything.
            Assert.Equal("", ProfileByName(regName).Description)
            f.cboEnvironmentUOM.SelectedIndex = 1
            f.cboStopTestOn.SelectedItem = "Environment Cycles"
            Run(f, "btnSaveProfile_Click")
            reg = ProfileByName(regName)
            Assert.Equal("Environment Cycles", reg.StopTestOn)
            Assert.Equal("edited", reg.Description)

            f.lstProfiles.SelectedItem = regName
            Run(f, "btnDelete_Click")
            Assert.Null(ProfileByName(regName))
            ' Deleting the profile also removed its steps and valve rows.
            Assert.Equal(0, StepsOf(reg.ProfileKey).Count)
            Assert.Equal(0, ValveRowsOf(reg.ProfileKey))

            ' Deleting the only profile left leaves no row for edits to target.
            Dim taPM As New ProfileMasterTableAdapter() : taPM.Connection.ConnectionString = CS
            Dim others As New dsSolvenexEnvironmentTest.ProfileMasterDataTable() : taPM.Fill(others)
            ' Every other profile in the table is deleted, including rows left by other tests, so
            ' the CanBus profile becomes the only one. ToList takes a snapshot before the row
            ' states are changed.
            For Each r In others.Where(Function(p) p.ProfileName <> canName).ToList() : r.Delete() : Next
            taPM.Update(others)
            f.lstProfiles.SelectedItem = canName
            Run(f, "btnDelete_Click")
            Assert.Null(ProfileByName(canName))
            ' After the last profile is deleted, the form holds no selected row.
            Assert.Null(f.rwSelected)
        Finally
            ' Closing in Finally keeps a failed test from leaving the form in
            ' Application.OpenForms for later tests.
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ValveTestDef_SaveStoresTheScreen_EmptyComboRefused_ReopenShowsIt()
        ' A three-valve profile; the setup lambda below is used for both opens of the screen.
        Dim prof = NewProfile(3)
        Dim setup As Action(Of frmValveTestDef) = Sub(d)
                                                      d.TestValveCount = 3
                                                      d.ProfileMstrKey = prof.ProfileKey
                                                  End Sub
        Dim f = Shown(setup)
        Try
            ' One tab per valve, following TestValveCount.
            Assert.Equal(3, f.tcValves.TabPages.Count)
            ' Controls ending in 01 belong to the first tab, which is stored as ValveNbr 0; those
            ' ending in 02 are stored as ValveNbr 1.
            f.cboVerTest01.SelectedItem = "Open" : f.nudTimeOut01.Value = 3
            f.nudOpenFor01.Value = 2 : f.cboOpenFor01.SelectedItem = "Seconds"
            f.nudCloseFor01.Value = 4 : f.cboCloseFor01.SelectedItem = "Minutes"
            f.nudRepeatFor01.Value = 3 : f.cboRepeatFor01.SelectedItem = "Times"
            f.nudControl01.Value = 4 : f.nudFeedBack01.Value = 5 : f.nudValveGroup01.Value = 1
            f.cboVerTest02.SelectedItem = "Close"
            Dim boxes = AnswerDialogs()
            Run(f, "Save_Click")
            Assert.Single(boxes)                               ' valve 2's empty unit combo is refused
            ' Valve 2's empty unit combo refuses the whole save, so valve 1's complete entries are
            ' not written either.
            Assert.Equal("0 Records updated.", f.tssMessage.Text)
            f.cboOpenFor02.SelectedItem = "Seconds" : f.cboCloseFor02.SelectedItem = "Seconds" : f.cboRepeatFor02.SelectedItem = "Hours"
            Run(f, "Save_Click")
            ' The third tab was left without a verification type and is not saved, which leaves
            ' valve numbers 0 and 1 only.
            Assert.Equal("2 Records updated.", f.tssMessage.Text)
        Finally
            f.Close()
        End Try

        Dim ta As New ProfileValveTestDtlTableAdapter()
        ta.Connection.ConnectionString = CS
        Dim dt As New dsSolvenexEnvironmentTest.ProfileValveTestDtlDataTable()
        ta.FillByProfileKey(dt, prof.ProfileKey)
        Assert.Equal({0, 1}, dt.Select(Function(r) r.ValveNbr).OrderBy(Function(n) n).ToArray())
        Dim v0 = dt.Single(Function(r) r.ValveNbr = 0)
        Assert.Equal({"Open", "Seconds", "Minutes", "Times"}, {v0.VerificationType, v0.OpenValveIncrement, v0.CloseValveIncrement, v0.RepeatIncrement})
        ' The expected values follow the screen entries in order: timeout 3, open 2, close 4,
        ' repeat 3, control pin 4, feedback pin 5, group 1.
        Assert.Equal({3, 2, 4, 3, 4, 5, 1}, {v0.TimeOut, v0.OpenValveValue, v0.CloseValveValue, v0.RepeatValue, v0.Controlpin, v0.FeedBackPin, v0.ValveGroup})
        ' Writes NULL into the stored repeat unit so the reopened screen has to cope with a
        ' missing unit.
        v0.SetRepeatIncrementNull() : ta.Update(dt)

        Dim g = Shown(setup)
        Try
            Assert.Equal("Open", g.cboVerTest01.Text)
            Assert.Equal(4D, g.nudCloseFor01.Value)
            Assert.Equal(5D, g.nudFeedBack01.Value)
            Assert.Equal("Close", g.cboVerTest02.Text)
            ' A unit stored as null takes the one picked for it.
            g.cboRepeatFor01.SelectedItem = "Hours"
            Run(g, "Save_Click")
            ' After the reopen, this save counts one record updated.
            Assert.Equal("1 Records updated.", g.tssMessage.Text)
        Finally
            g.Close()
        End Try
        ' The table is cleared before refilling so the check reads only what the database now
        ' holds.
        dt.Clear() : ta.FillByProfileKey(dt, prof.ProfileKey)
        Assert.Equal("Hours", dt.Single(Function(r) r.ValveNbr = 0).RepeatIncrement)
    End Sub

    <Fact>
    Public Sub ProfileDetails_AddResequenceDeleteSave_AndHelpOpens()
        ' A profile with no valves, used only as the parent of the steps.
        Dim prof = NewProfile(0)
        Dim f = Shown(Of frmProfileDetails)(Sub(d) d.ProfileKey = prof.ProfileKey)
        Try
            Run(f, "btnAddInstruction_Click")
            f.cboAction.SelectedItem = "Adjust"
            Run(f, "btnUpdateList_Click")
            Run(f, "btnAddInstruction_Click")
            f.cboActionHumid.SelectedItem = "Adjust"
            Run(f, "btnUpdateList_Click")
            Run(f, "btnSaveList_Click")
            ' Descriptions are cut to their leading words: "Adjust Temperature" is 18 characters
            ' and "Adjust Humidity" 15. The "Adjust T" test picks the length, so any text after
            ' those words is ignored.
            Assert.Equal({"Adjust Temperature", "Adjust Humidity"}, StepsOf(prof.ProfileKey).OrderBy(Function(r) r._Step).Select(Function(r) r.Description.Substring(0, If(r.Description.StartsWith("Adjust T"), 18, 15))))

            ' Insert a Turn step at 1 (the others move down), then delete that unsaved step again.
            Run(f, "btnAddInstruction_Click")
            f.cboAction.SelectedItem = "Turn On"
            f.cboSource.SelectedItem = "Heating"
            ' Adding at step 1 pushes the two saved steps to 2 and 3, as the grid check below
            ' shows.
            f.nudStep.Value = 1
            Run(f, "btnUpdateList_Click")
            Assert.Equal({"1", "2", "3"}, f.dgvProfileDtls.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("StepDataGridViewTextBoxColumn").Value.ToString))
            ' Clearing first ensures that only the row for step 1 is selected when the delete
            ' runs.
            f.dgvProfileDtls.ClearSelection()
            For Each gr As DataGridViewRow In f.dgvProfileDtls.Rows
                If gr.Cells("StepDataGridViewTextBoxColumn").Value.ToString = "1" Then gr.Selected = True
            Next
            Run(f, "btnDeleteInstruction_Click")
            Run(f, "btnSaveList_Click")
            Dim saved = StepsOf(prof.ProfileKey).OrderBy(Function(r) r._Step).ToList()
            ' After the unsaved step is deleted, the remaining steps are numbered 1 and 2 again,
            ' with temperature first.
            Assert.Equal({1, 2}, saved.Select(Function(r) r._Step))
            Assert.Equal("Adjust", saved(0).Action)
            Assert.Equal("Adjust", saved(1).ActionHumid)

            Run(f, "btnHelp_Click")
            Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(x) TypeOf x Is frmProfileDtlHelp)
        Finally
            f.Close()
            ' DoEvents lets the close run its course before OpenForms is checked, and the help
            ' form is expected to close along with its parent.
            Application.DoEvents()
        End Try
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(x) TypeOf x Is frmProfileDtlHelp)
    End Sub

    <Fact>
    Public Sub Results_SaveCreatesMaster_ValveIDsAssigned_DeleteAndExitRemovesBoth()
        Dim prof = NewProfile(2)
        Dim name = UniqueName("PRS-Run-")
        Dim f = Shown(Of frmResults)(Sub(r)
                                          r.ProfileKey = prof.ProfileKey
                                          r.ProfileName = prof.ProfileName
                                      End Sub)
        Dim key As Integer
        Try
            f.txtResultName.Text = name
            Run(f, "btnSave_Click")
            ' The saved master row is kept on the form, and its key is used to find the related
            ' rows below.
            key = f.rwResultMstr.ResultMstrKey
            Assert.True(f.btnContinue.Enabled)
            Dim taMstr As New ResultMasterTableAdapter()
            taMstr.Connection.ConnectionString = CS
            Dim m As New dsSolvenexEnvironmentTest.ResultMasterDataTable()
            taMstr.FillByResultMstrKey(m, key)
            ' The stored name is the typed name followed by "_" and a suffix.
            Assert.StartsWith(name & "_", m.Single().ResultName)

            ' A new results screen lists the saved run among the recent results.
            Dim again = Shown(Of frmResults)()
            Assert.Contains(m.Single().ResultName, again.lbxRecentResults.Items.Cast(Of String)())
            again.Close()

            ' Just opening and closing the valve ID screen for a two-valve profile writes one
            ' ResultValveID row per valve, numbered 0 and 1.
            Dim ids = Shown(Of frmValveID)(Sub(v)
                                                 v.ProfileKey = prof.ProfileKey
                                                 v.ResultMstrKey = key
                                                 v.RecordType = "VALVE"
                                             End Sub)
            ids.Close()
            Dim taIds As New ResultValveIDTableAdapter()
            taIds.Connection.ConnectionString = CS
            Dim vids As New dsSolvenexEnvironmentTest.ResultValveIDDataTable()
            taIds.FillByResultMstrKey(vids, key)
            Assert.Equal({0, 1}, vids.Select(Function(r) r.ValveNbr).OrderBy(Function(n) n))

            Run(f, "btnExit_Click")
            ' Exit returns Cancel and removes both the master row and its valve IDs, as the
            ' refills below show.
            Assert.Equal(DialogResult.Cancel, f.DialogResult)
            taMstr.FillByResultMstrKey(m, key)
            Assert.Equal(0, m.Count)
            taIds.FillByResultMstrKey(vids, key)
            Assert.Equal(0, vids.Count)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ViewResults_SummaryCounts_Details_CsvExport_Description_Delete()
        Dim prof = NewProfile(2)
        AddValveRows(prof.ProfileKey, 2)
        Dim taMstr As New ResultMasterTableAdapter()
        taMstr.Connection.ConnectionString = CS
        Dim m As New dsSolvenexEnvironmentTest.ResultMasterDataTable()
        Dim name = UniqueName("PRS-Done-")
        m.AddResultMasterRow(name, prof.ProfileKey, prof.ProfileName, Now.AddMinutes(-5), Now, Now, "finished run")
        taMstr.Update(m)
        Dim key = m(0).ResultMstrKey
        ' A finished run's valve-cycle records: valve 0 passed 2 of 3, valve 1 passed 1 of 1.
        Dim taDtl As New ResultDetailTableAdapter()
        taDtl.Connection.ConnectionString = CS
        Dim d As New dsSolvenexEnvironmentTest.ResultDetailDataTable()
        ' Each pair is (valve, pass flag). Valve 0 has three records, two passing, so its summary
        ' reads 3 tests, 2 passes, 1 failure; valve 1 has one passing record, so 1, 1, 0.
        For Each v In {(0, 1), (0, 1), (0, 0), (1, 1)}
            d.AddResultDetailRow(key, 1, v.Item1, "V" & v.Item1, v.Item2, "VCT-Complete", 70, 40, 14.7D, 0.5D, "cycle", Now)
        Next
        ' A logged environment record on valve 0 that the summary must not count: valve 0 shows 3
        ' tests, not 4.
        d.AddResultDetailRow(key, 1, 0, "V0", 1, "Env-Log", 70, 40, 14.7D, 0, "env, logged", Now)
        taDtl.Update(d)

        Dim f = Shown(Of frmViewResults)()
        Try
            ' The grid row is found through its bound DataRowView by key. Setting CurrentCell and
            ' Selected, then pumping messages, lets the form's selection handling fill the summary
            ' list.
            Dim row = f.dgvResultsMstr.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CType(r.DataBoundItem, DataRowView)("ResultMstrKey").Equals(key))
            f.dgvResultsMstr.CurrentCell = row.Cells(0)
            row.Selected = True
            Application.DoEvents()
            Dim summary = f.lvwResultSmmry.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToList()
            ' Each summary item is joined as valve|ID|tests|passes|failures.
            Assert.Equal({"0|V0|3|2|1", "1|V1|1|1|0"}, summary)

            Dim dtl = Shown(Of frmViewResultsDtl)(Sub(x)
                                                        x.ResultMstrKey = key
                                                        x.StartDate = Now
                                                    End Sub)
            ' By default only the four cycle records load; checking the environment box and
            ' refreshing adds the logged one.
            Assert.Equal(4, dtl.DsSolvenexEnvironmentTest.ResultDetail.Count)   ' valve-cycle records only
            dtl.chkEnvironment.Checked = True
            Run(dtl, "btnRefresh_Click")
            Assert.Equal(5, dtl.DsSolvenexEnvironmentTest.ResultDetail.Count)
            Dim dir = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData
            ' The export's file name is not known in advance, so the folder is listed before and
            ' after, and Single fails unless exactly one new file appeared.
            Dim before = IO.Directory.GetFiles(dir, "Export_*.csv")
            Run(dtl, "tsbExport_Click")
            Dim csv = IO.Directory.GetFiles(dir, "Export_*.csv").Except(before).Single()
            Dim lines = IO.File.ReadAllLines(csv)
            Assert.Equal("Result Name," & name, lines(0))
            ' One line starting with "1," for each of the five detail records shown.
            Assert.Equal(5, lines.Count(Function(l) l.StartsWith("1,")))
            Assert.Contains(lines, Function(l) l.Contains(",""env, logged"","))     ' a comma in a field is quoted
            IO.File.Delete(csv)
            Run(dtl, "btnNextDay_Click")
            Assert.Equal(0, dtl.DsSolvenexEnvironmentTest.ResultDetail.Count)    ' the day before holds none
            dtl.Close()

            ' The description editor writes straight to the master row, which the refill confirms.
            Dim ed = Shown(Of frmEditDescription)(Sub(x) x.ResultMstrKey = key)
            ed.txtDescription.Text = "described"
            Run(ed, "btnSave_Click")
            ed.Close()
            taMstr.FillByResultMstrKey(m, key)
            Assert.Equal("described", m(0).Description)

            AnswerDialogs()
            ' The delete asks for confirmation, which the earlier AnswerDialogs call answers with
            ' OK; the master row and its detail rows are then both gone.
            Run(f, "btnDelete_Click")
            taMstr.FillByResultMstrKey(m, key)
            Assert.Equal(0, m.Count)
            taDtl.FillByResultMstrKey(d, key)
            Assert.Equal(0, d.Count)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Setup_TestDbSucceedsOnStandIn_FailsOnWrongServer_OkSaves()
        Dim s = Global.VelleDex.My.Settings
        ' Saving settings writes the user's config file, which outlasts the test, so the values
        ' changed here are kept for restoring in Finally.
        Dim oldHeat = s.HeatOutputPin, oldLog = s.LogLevel
        Dim f = Shown(Of frmSetup)()
        Try
            ' "host,port" is the form SQL Server uses for a server name that includes a TCP port.
            f.txtServerName.Text = "127.0.0.1,14330"
            f.txtDatabaseName.Text = "SolvenexEnvironmentTest"
            f.txtUserID.Text = "app_user"
            f.txtPassword.Text = "app_pw"
            f.txtConnectionTimeout.Text = "5"
            Dim boxes = AnswerDialogs()
            Run(f, "btnSQLTest_Click_1")
            ' A successful test shows one box titled "Connection Test" and stores the tested
            ' server in SQLConnectionString.
            Assert.Equal({"Connection Test"}, boxes)
            Assert.Contains("Data Source=127.0.0.1,14330", s.SQLConnectionString)

            ' Names under the .invalid domain never resolve, so this connection attempt must fail.
            f.txtServerName.Text = "no-such-server.invalid"
            boxes = AnswerDialogs()
            Dim t0 = Now
            Run(f, "btnSQLTest_Click_1")
            Assert.NotEqual("Connection Test", boxes.Single())
            ' With a five-second connection timeout, the failure must be reported well within 30
            ' seconds.
            Assert.True((Now - t0).TotalSeconds < 30)
            ' A failed test leaves the stored connection string at the last server that worked.
            Assert.Contains("Data Source=127.0.0.1,14330", s.SQLConnectionString)

            ' A database the server doesn't hold refuses the login (error 4060).
            f.txtServerName.Text = "127.0.0.1,14330"
            f.txtDatabaseName.Text = "NoSuchDb"
            boxes = AnswerDialogs()
            Run(f, "btnSQLTest_Click_1")
            Assert.Equal("SQL Exception", boxes.Single())
            Assert.DoesNotContain("NoSuchDb", s.SQLConnectionString)

            f.txtDatabaseName.Text = "SolvenexEnvironmentTest"
            ' Choosing a pin other than the current one makes the save observable: 4 when the old
            ' pin is 3, otherwise 3.
            f.nudHeatPin.Value = If(oldHeat = 3, 4, 3)
            f.cboLogLevel.SelectedItem = "WARNING"
            Run(f, "btnOK_Click")
            Assert.Equal(DialogResult.OK, f.DialogResult)
            Assert.Equal(CInt(f.nudHeatPin.Value), s.HeatOutputPin)
            ' The config file's folder under LocalApplicationData is not fixed here, so all
            ' subfolders are searched for a user.config that holds the new log level.
            Dim saved = IO.Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", IO.SearchOption.AllDirectories)
            Assert.Contains(saved, Function(p) IO.File.ReadAllText(p).Contains("<value>WARNING</value>"))
        Finally
            f.Close()
            ' The previous pin and log level are restored and saved even if an assertion failed,
            ' so later runs start from the same settings.
            s.HeatOutputPin = oldHeat
            s.LogLevel = oldLog
            s.Save()
        End Try
    End Sub

End Class
