Imports System.Data
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit
Imports VelleDex
Imports VelleDex.dsSolvenexEnvironmentTestTableAdapters

''' <summary>
''' A Regular test (environment steps and valve cycling) and the parts it rests on, against the
''' stand-ins: the SQL Server stand-in and the device stand-ins (IO board on 14220, pressure sensor
''' through the FTDI stand-in, Watchport on its pty).
''' </summary>
Public Class RegularTestTests

    ''' <summary>
    ''' Every table adapter in these tests is pointed at the program's own settings connection
    ''' string, so rows the tests insert are the same rows frmMain and the managers read.
    ''' </summary>
    Private Shared ReadOnly CS As String = Global.VelleDex.My.Settings.SettingsConnectionString

    ''' <summary>
    ''' Polls cond every 20 ms until it holds or ms elapse, and returns one last evaluation of cond,
    ''' so a condition that turns true right at the deadline still counts. With ms = 5000 that is
    ''' roughly 250 polls.
    ''' </summary>
    Private Shared Function WaitFor(cond As Func(Of Boolean), ms As Integer) As Boolean
        Dim sw = Diagnostics.Stopwatch.StartNew()
        While Not cond() AndAlso sw.ElapsedMilliseconds < ms
            ' frmMain, the answer timer and BeginInvoke callbacks all run on this thread, so
            ' without DoEvents none of their handlers would run while a test waits.
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Return cond()
    End Function

    ''' <summary>
    ''' Inserts one ResultMaster row, using name for both name columns, and returns the key the row
    ''' holds once Update has run. Detail rows are later written and read back under that key.
    ''' </summary>
    Private Shared Function NewResultMaster(name As String, profileKey As Integer) As Integer
        Dim ta As New ResultMasterTableAdapter()
        ta.Connection.ConnectionString = CS
        Dim dt As New dsSolvenexEnvironmentTest.ResultMasterDataTable()
        Dim rw = dt.AddResultMasterRow(name, profileKey, name, Now, #1/1/1900#, Now, "")
        ta.Update(dt)
        Return rw.ResultMstrKey
    End Function

    ''' <summary>
    ''' Builds a new adapter and table on each call, so it returns what is in the database now.
    ''' Callers fetch again after later writes, as the valve test does after WriteTestResultRec.
    ''' </summary>
    Private Shared Function ResultRows(resultKey As Integer) As dsSolvenexEnvironmentTest.ResultDetailDataTable
        Dim ta As New ResultDetailTableAdapter()
        ta.Connection.ConnectionString = CS
        Dim dt As New dsSolvenexEnvironmentTest.ResultDetailDataTable()
        ta.FillByResultMstrKey(dt, resultKey)
        Return dt
    End Function

    ''' <summary>
    ''' Drives the whole form: it seeds a profile, starts it from the Select Test list, answers the
    ''' modal windows from a timer, removes the profile again and then checks the ResultDetail rows
    ''' written for it.
    ''' </summary>
    <Fact>
    Public Sub FrmMain_StartTest_RunsStepsAndValveCycles_WritesResultDetail()
        ' Profile: one timed heating step (repeated, CycleCount -1), 2 valves with Open verification,
        ' 1 s open / 1 s close, 2 cycles; the valve cycles end the test.
        Dim name = "REG-T-" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim taPM As New ProfileMasterTableAdapter() : taPM.Connection.ConnectionString = CS
        Dim pm As New dsSolvenexEnvironmentTest.ProfileMasterDataTable()
        pm.AddProfileMasterRow(name, Now, "regular test", -1, -1, 2, "", Now, "Seconds", 1, "Active", 2, "Minutes", "Valve Test Cycles", "Regular")
        taPM.Update(pm)
        ' The table is refilled to get the key the database assigned. Single finds the row by its
        ' random name and throws if that name is missing or appears twice.
        pm.Clear() : taPM.Fill(pm)
        Dim key = pm.Single(Function(r) r.ProfileName = name).ProfileKey
        Dim taPD As New ProfileDetailTableAdapter() : taPD.Connection.ConnectionString = CS
        Dim pd As New dsSolvenexEnvironmentTest.ProfileDetailDataTable()
        ' The profile's only environment step, step 1.
        pd.AddProfileDetailRow(key, 1, "Turn On", "Heating", 0, 0, 2, "Heat 2 s", Now, "None", "", 0, 0, 0, "Seconds", "Seconds")
        taPD.Update(pd)
        Dim taVT As New ProfileValveTestDtlTableAdapter() : taVT.Connection.ConnectionString = CS
        Dim vt As New dsSolvenexEnvironmentTest.ProfileValveTestDtlDataTable()
        ' One valve-test row for valve 0 and one for valve 1. The two cycles asserted per valve at
        ' the end come from these rows.
        For v = 0 To 1
            vt.AddProfileValveTestDtlRow(key, v, "Open", 3, 1, "Seconds", 1, "Seconds", 0, "Seconds", Now, v, v, v + 1)
        Next
        taVT.Update(vt)

        Dim f As New frmMain()
        ' Answers the modal windows: frmResults (name, Save, Continue) and the "Test Complete" message
        ' box. frmCANBus01 must not open: no CanBus profile is chosen.
        Dim sawCanBus = False
        ' A WinForms timer ticks on this thread, so it can answer modal dialogs only while WaitFor
        ' or a modal loop pumps messages.
        Dim answer As New Windows.Forms.Timer With {.Interval = 300}
        AddHandler answer.Tick,
            Sub()
                ' The list is copied first because clicking Save or Continue and closing forms
                ' change Application.OpenForms during the loop.
                For Each frm In Application.OpenForms.Cast(Of Form)().ToList()
                    If TypeOf frm Is frmResults Then
                        Dim r = DirectCast(frm, frmResults)
                        r.txtResultName.Text = name
                        ' Save must come before Continue so the result name typed above is stored
                        ' before the window goes away.
                        r.btnSave.PerformClick()
                        r.btnContinue.PerformClick()
                    ElseIf TypeOf frm Is frmCANBus01 Then
                        sawCanBus = True
                        frm.Close()
                    ElseIf frm.Text = "Test Complete" Then
                        ' Setting DialogResult on a form shown modally closes it, which lets the
                        ' code that showed the message box carry on.
                        frm.DialogResult = DialogResult.OK
                    End If
                Next
            End Sub
        answer.Start()
        Try
            f.Show()
            ' Start waits for both an IO board connection and a first nonzero temperature reading,
            ' with up to 20 s for the sensors to connect.
            Assert.True(WaitFor(Function() f.lblDigiOutStatus.Text = "Connected" AndAlso Globals.gCurrentTemperature <> 0, 20000))
            ' Selects the item by its display text. If the new profile is not listed, FindIndex
            ' gives -1 and nothing is selected.
            f.cboSelectTest.SelectedIndex = f.cboSelectTest.Items.Cast(Of Object)().ToList().FindIndex(Function(i) f.cboSelectTest.GetItemText(i) = name)
            f.btnStartTest.PerformClick()
            ' The button text changes during the click itself, so this assertion needs no wait.
            Assert.Equal("Stop Test", f.btnStartTest.Text)
            ' The test is over when the button text returns to Start Test, allowed up to 60 s for
            ' the step and the 2 valve cycles.
            Assert.True(WaitFor(Function() f.btnStartTest.Text = "Start Test", 60000))
            ' Only pumps messages for 1.5 s, so handlers already posted at the end of the test
            ' still run before the form closes.
            WaitFor(Function() False, 1500)
        Finally
            ' The timer is stopped first so no tick touches a form that is being closed.
            answer.Stop()
            f.Close()
            ' Closing only stops the Watchport polling; its thread would keep the pty open.
            Dim th = TryCast(GetType(frmMain).GetField("mTempHumCtrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), WatchportSensorControl)
            If th IsNot Nothing Then th.ShutdownWithWait(2000)
        End Try

        ' The profile leaves the Select Test list again.
        vt.Clear() : taVT.FillByProfileKey(vt, key)
        pd.Clear() : taPD.FillByProfileKey(pd, key)
        ' Valve-test and detail rows are marked deleted together with this profile's master row.
        ' The Update order below saves the child tables before the master.
        For Each r As DataRow In vt.Rows.Cast(Of DataRow).Concat(pd.Rows.Cast(Of DataRow)).Concat({pm.Single(Function(p) p.ProfileKey = key)}).ToList() : r.Delete() : Next
        taVT.Update(vt) : taPD.Update(pd) : taPM.Update(pm)

        ' The result assertions run only after the profile rows are gone.
        Assert.False(sawCanBus)
        Dim taRM As New ResultMasterTableAdapter() : taRM.Connection.ConnectionString = CS
        Dim rm As New dsSolvenexEnvironmentTest.ResultMasterDataTable()
        taRM.FillByAllRows(rm)
        ' Single needs exactly one ResultMaster row for this profile key, the one saved through
        ' frmResults.
        Dim rows = ResultRows(rm.Single(Function(r) r.ProfileKey = key).ResultMstrKey)
        Assert.Contains(rows, Function(r) r.RecordType = "Environment")
        Assert.Contains(rows, Function(r) r.RecordType = "Env-ChgCmd" AndAlso r.Description.StartsWith("TurnOn Heat"))
        ' Thermocouple rows: RecordType Env-Condition with the channel number in ValveNbr.
        Assert.Contains(rows, Function(r) r.RecordType = "Env-Condition" AndAlso Not r.IsValveNbrNull AndAlso r.ValveNbr = 8)
        Assert.Contains(rows, Function(r) r.RecordType = "Env-TestComplete")
        For v = 0 To 1
            ' vv is a copy so each lambda sees this pass's valve number.
            Dim vv = v
            Dim done = rows.Where(Function(r) r.RecordType = "VCT-Complete" AndAlso r.ValveNbr = vv).ToList()
            ' Two VCT-Complete rows per valve, one per cycle, and each must record result 1.
            Assert.Equal(2, done.Count)
            Assert.All(done, Sub(r) Assert.Equal(1, r.ValveTestResult))
        Next
    End Sub

    <Fact>
    Public Sub EnvironmentManager_AdjustSteps_HeatOnUntilTargetInEachStep()
        Dim name = "REG-E-" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim taPM As New ProfileMasterTableAdapter() : taPM.Connection.ConnectionString = CS
        Dim pm As New dsSolvenexEnvironmentTest.ProfileMasterDataTable()
        pm.AddProfileMasterRow(name, Now, "environment test", -1, 1, 0, "", Now, "Minutes", 60, "Incomplete", -1, "Minutes", "Environment Cycles", "Regular")
        taPM.Update(pm)
        pm.Clear() : taPM.Fill(pm)
        Dim prof = pm.Single(Function(r) r.ProfileName = name)
        Dim taPD As New ProfileDetailTableAdapter() : taPD.Connection.ConnectionString = CS
        Dim pd As New dsSolvenexEnvironmentTest.ProfileDetailDataTable()
        pd.AddProfileDetailRow(prof.ProfileKey, 1, "Adjust", "Heating", 80, 80, 0, "to 80", Now, "None", "", 0, 0, 0, "Seconds", "Seconds")
        pd.AddProfileDetailRow(prof.ProfileKey, 2, "Adjust", "Heating", 85, 85, 0, "to 85", Now, "None", "", 0, 0, 0, "Seconds", "Seconds")
        taPD.Update(pd)
        Dim rm As New dsSolvenexEnvironmentTest.ResultMasterDataTable()
        ' The result row is saved so the manager has a ResultMstrKey to write its detail rows
        ' under.
        Dim rmRow = rm.AddResultMasterRow(name, prof.ProfileKey, name, Now, #1/1/1900#, Now, "")
        Dim taRM As New ResultMasterTableAdapter() : taRM.Connection.ConnectionString = CS
        taRM.Update(rm)

        ' HeatOnOff is raised on the manager's thread, so the events are collected in a
        ' thread-safe queue.
        Dim heat As New Concurrent.ConcurrentQueue(Of Boolean)
        Dim em As New clsEnvironmentManager()
        AddHandler em.HeatOnOff, Sub(pin, onOff) heat.Enqueue(onOff)
        ' The profile row, its detail rows, the result row and a starting temperature are all set
        ' before Start.
        em.rwProfileMstr = prof
        em.GetEnvironmentDetlRows(prof.ProfileKey)
        em.rwResultMaster = rmRow
        em.CurrentTemp = 70
        em.Start()
        Try
            ' 70 is below step 1's target of 80, so the first heat-on event is expected.
            Assert.True(WaitFor(Function() heat.Where(Function(h) h).Count() = 1, 5000))
            em.CurrentTemp = 81     ' past step 1's target: heat off, step 2 (to 85) must heat again
            Assert.True(WaitFor(Function() heat.Where(Function(h) h).Count() = 2, 5000))
            ' 86 is past step 2's target of 85, so the manager is expected to stop running.
            em.CurrentTemp = 86
            Assert.True(WaitFor(Function() Not em.IsRunning, 5000))
        Finally
            em.ShutdownWithWait(1000)
        End Try
        ' The last heat event must be off, so no heater is left on.
        Assert.False(heat.Last())
        Assert.Contains(ResultRows(rmRow.ResultMstrKey), Function(r) r.RecordType = "Env-TestComplete")
    End Sub

    <Fact>
    Public Sub EnvironmentManager_TestCompleteWhileStepsCompleteOnEntry_EndsWithOutputsOff()
        ' Cooling disabled (App.config): at 85 F and 45 % both steps are satisfied on entry, so the
        ' repeating profile queues StepComplete after StepComplete without pause.
        Dim name = "REG-TC-" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim taPM As New ProfileMasterTableAdapter() : taPM.Connection.ConnectionString = CS
        Dim pm As New dsSolvenexEnvironmentTest.ProfileMasterDataTable()
        pm.AddProfileMasterRow(name, Now, "test complete", -1, -1, 0, "", Now, "Minutes", 60, "Incomplete", 3, "Minutes", "Valve Test Cycles", "Regular")
        taPM.Update(pm)
        pm.Clear() : taPM.Fill(pm)
        Dim prof = pm.Single(Function(r) r.ProfileName = name)
        Dim taPD As New ProfileDetailTableAdapter() : taPD.Connection.ConnectionString = CS
        Dim pd As New dsSolvenexEnvironmentTest.ProfileDetailDataTable()
        pd.AddProfileDetailRow(prof.ProfileKey, 1, "Adjust", "Heating", 75, 75, 0, "to 75", Now, "None", "", 0, 0, 0, "Seconds", "Seconds")
        pd.AddProfileDetailRow(prof.ProfileKey, 2, "None", "", 0, 0, 0, "to 45 %", Now, "Adjust", "Misting", 45, 45, 0, "Seconds", "Seconds")
        taPD.Update(pd)
        Dim rm As New dsSolvenexEnvironmentTest.ResultMasterDataTable()
        Dim rmRow = rm.AddResultMasterRow(name, prof.ProfileKey, name, Now, #1/1/1900#, Now, "")
        Dim taRM As New ResultMasterTableAdapter() : taRM.Connection.ConnectionString = CS
        taRM.Update(rm)

        ' Holds only the last state reported for each output. An output never reported has no
        ' entry, so the later All check does not cover it.
        Dim outputs As New Concurrent.ConcurrentDictionary(Of String, Boolean)
        Dim steps As Integer = 0
        Dim em As New clsEnvironmentManager()
        AddHandler em.HeatOnOff, Sub(pin, onOff) outputs("Heat") = onOff
        AddHandler em.CoolOnOff, Sub(pin, onOff) outputs("Cool") = onOff
        AddHandler em.MistOnOff, Sub(pin, onOff) outputs("Mist") = onOff
        ' Interlocked is used because the step-change event is raised on the manager's thread.
        AddHandler em.EnvironmentStepChange, Sub(r) Interlocked.Increment(steps)
        em.rwProfileMstr = prof
        em.GetEnvironmentDetlRows(prof.ProfileKey)
        em.rwResultMaster = rmRow
        em.CurrentTemp = 85
        em.CurrentHumidity = 45
        em.Start()
        ' More than 6 step changes means the two-step profile has repeated several times before
        ' TestComplete is called.
        Assert.True(WaitFor(Function() steps > 6, 10000))
        ' As frmMain does when the valve cycles are complete.
        em.TestComplete()
        Assert.True(WaitFor(Function() Not em.IsRunning, 10000))
        ' Every output that was reported must have been turned off last.
        Assert.All(outputs.Values, Sub(o) Assert.False(o))
        ' The newest ResultDetail row, by key, must be the test-complete record.
        Assert.Equal("Env-TestComplete", ResultRows(rmRow.ResultMstrKey).OrderBy(Function(r) r.ResultDtlKey).Last().RecordType)
    End Sub

    <Fact>
    Public Sub InputResult_InvertsOnlyForCloseVerification()
        ' CLOSE verification inverts the input: 1 gives 0 and 0 gives 1. OPEN and NONE return the
        ' state unchanged.
        Assert.Equal(0, Globals.InputResult(1, "CLOSE"))
        Assert.Equal(1, Globals.InputResult(0, "CLOSE"))
        Assert.Equal(0, Globals.InputResult(0, "OPEN"))
        Assert.Equal(1, Globals.InputResult(1, "OPEN"))
        Assert.Equal(1, Globals.InputResult(1, "NONE"))
    End Sub

    <Fact>
    Public Sub TestStep_FromProfileDetailRow_EventsDefaultsAndMidpoint()
        Dim pd As New dsSolvenexEnvironmentTest.ProfileDetailDataTable()
        Dim rw = pd.AddProfileDetailRow(1, 3, "Maintain", "Heating", 70, 75, 5, "d", Now, "Turn On", "Misting", 0, 0, 10, "seconds", "Seconds")
        rw.SetTimeIntervalNull()
        Dim ts As New TestStep(rw)
        Assert.Equal(3, ts._Step)
        ' Midpoint of 70 and 75: (70 + 75) / 2 = 72.5.
        Assert.Equal(72.5D, ts.MidTargetTemp)
        Assert.Equal(TestStep.StepActionEvent.Temperature, ts.StepEvent)
        Assert.Equal(TestStep.StepActionEventHumid.Time, ts.StepEventHumid)
        ' A null TimeInterval gives MINUTES, and the lower-case "seconds" for humidity comes back
        ' upper-cased.
        Assert.Equal("MINUTES", ts.TimeInterval)
        Assert.Equal("SECONDS", ts.TimeIntervalHumid)

        ' With Action null, the step reports "None" and a midpoint of 0.
        rw.SetActionNull()
        Dim ts2 As New TestStep(rw)
        Assert.Equal("None", ts2.Action)
        Assert.Equal(0D, ts2.MidTargetTemp)
    End Sub

    <Fact>
    Public Sub ValveTest_OpenVerification_FeedbackPasses_SilentValveFailsOnTimeout()
        Dim key = NewResultMaster("REG-VT-" & Guid.NewGuid().ToString("N").Substring(0, 8), 0)
        Dim dtl As New dsSolvenexEnvironmentTest.ProfileValveTestDtlDataTable()
        Dim r0 = dtl.AddProfileValveTestDtlRow(0, 0, "Open", 3, 1, "Seconds", 1, "Seconds", 0, "Seconds", Now, 0, 4, 1)
        Dim r1 = dtl.AddProfileValveTestDtlRow(0, 1, "Open", 1, 1, "Seconds", 1, "Seconds", 0, "Seconds", Now, 1, 5, 1)
        Dim vt As New clsValveTest(r0, 22, key)
        vt.AddValves(r0, key)
        vt.AddValves(r1, key)
        ' Both events start signalled, one per valve, so the test never waits for a command-issued
        ' signal.
        vt.mreCmndIssuedGrp = {New ManualResetEvent(True), New ManualResetEvent(True)}
        vt.ValveTestCount = 1
        vt.rwProfileDetl = New dsSolvenexEnvironmentTest.ProfileDetailDataTable().AddProfileDetailRow(0, 1, "None", "", 0, 0, 0, "", Now, "None", "", 0, 0, 0, "Seconds", "Seconds")
        Dim finished As New ManualResetEvent(False)
        ' Only valve 0 (feedback pin 4) answers its open command, 1.2 s after it.
        AddHandler vt.ValveCycle, Sub(v, onOff) If onOff AndAlso v.ValveNbr = 0 Then Tasks.Task.Delay(1200).ContinueWith(Sub(tk) vt.ReceivedValveResponse(4))
        ' finished is set only when the event reports that all valves are done.
        AddHandler vt.ValveCycleTestComplete, Sub(t, all) If all Then finished.Set()
        vt.StartTest()
        Assert.True(finished.WaitOne(10000))

        Assert.Equal(clsValveTest.TestResult.Passed, vt.ValvesInGroup(0).TestResult)
        Assert.Equal(1, vt.ValvesInGroup(0).PassCount)
        ' Valve 1 never gets feedback, so its verification times out and is counted as one
        ' failure.
        Assert.Equal(clsValveTest.TestResult.Failed, vt.ValvesInGroup(1).TestResult)
        Assert.Equal(1, vt.ValvesInGroup(1).FailCount)
        Dim rows = ResultRows(key)
        Assert.Equal(1, rows.Single(Function(r) r.RecordType = "VCT-Complete" AndAlso r.ValveNbr = 0).ValveTestResult)
        Assert.Equal(0, rows.Single(Function(r) r.RecordType = "VCT-Complete" AndAlso r.ValveNbr = 1).ValveTestResult)
        Assert.Contains(rows, Function(r) r.RecordType = "VCT-ValveFailed" AndAlso r.ValveNbr = 1)

        ' The response time, in ms from the open command to the feedback, also in the manager's
        ' shutdown record for a valve left open.
        Dim mgr As New clsValveTestManager() With {.rwProfileDetl = vt.rwProfileDetl, .ProfileDtl_LastStep = 1}
        Dim taRM As New ResultMasterTableAdapter() : taRM.Connection.ConnectionString = CS
        Dim rm As New dsSolvenexEnvironmentTest.ResultMasterDataTable()
        taRM.FillByAllRows(rm)
        ' The manager needs the saved ResultMaster row for this key so its records land beside the
        ' valve test's rows.
        mgr.rwResultMstr = rm.Single(Function(r) r.ResultMstrKey = key)
        mgr.WriteTestResultRec(vt.ValvesInGroup(0), "Open")
        rows = ResultRows(key)
        For Each recType In {"VCT-ReceivedInput", "ValveTest-ShutDown"}
            ' 1150 to 2500 ms brackets the 1200 ms delay before the feedback, plus scheduling
            ' time.
            Assert.InRange(rows.Single(Function(r) r.RecordType = recType AndAlso r.ValveNbr = 0).ValveResponseTime, 1150D, 2500D)
        Next
    End Sub

    <Fact>
    Public Sub DigitalIO_SendsOutputChange_RaisesInputChangedForFeedbackPin()
        ' Same port frmMain uses for the IO board.
        Dim dio As New DigitalIO("127.0.0.1", 14220)
        Dim got As New Concurrent.ConcurrentBag(Of InputChange)
        AddHandler dio.InputChanged, Sub(ic) got.Add(ic)
        dio.Start()
        Try
            Assert.True(WaitFor(Function() dio.IsConnected, 10000))
            Assert.True(dio.SendPacket("Msg", 1, New OutputChange(3, True).XmlSerialize()))
            ' The feedback is inverted: turning output 3 on reports state 0 on pin 3, and turning
            ' it off reports 1.
            Assert.True(WaitFor(Function() got.Any(Function(i) i.Index = 3 AndAlso i.State = 0), 3000))
            Assert.True(dio.SendPacket("Msg", 1, New OutputChange(3, False).XmlSerialize()))
            Assert.True(WaitFor(Function() got.Any(Function(i) i.Index = 3 AndAlso i.State = 1), 3000))
        Finally
            dio.ShutdownWithWait(1000)
        End Try

        ' A frame that reaches the client in two reads is still reported.
        Dim board As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        board.Start()
        Dim splitIO As New DigitalIO("127.0.0.1", CType(board.LocalEndpoint, Net.IPEndPoint).Port)
        Dim splitGot As New Concurrent.ConcurrentBag(Of InputChange)
        AddHandler splitIO.InputChanged, Sub(ic) splitGot.Add(ic)
        splitIO.Start()
        Try
            ' Pending turns true once the client's connect is queued, so AcceptTcpClient will not
            ' block.
            Assert.True(WaitFor(Function() board.Pending(), 10000))
            Using client = board.AcceptTcpClient(), stream = client.GetStream()
                Dim xml = New InputChange(5, CByte(1)).XmlSerialize()
                ' A bracketed header carrying the XML length, a line feed, then the XML itself.
                Dim frame = Text.Encoding.ASCII.GetBytes("[Msg:1:0:" & xml.Length & "]" & vbLf & xml)
                ' Only the first 20 bytes are sent, then a 300 ms pause, so the client is likely
                ' to see the frame in two separate reads.
                stream.Write(frame, 0, 20)
                Thread.Sleep(300)
                stream.Write(frame, 20, frame.Length - 20)
                Assert.True(WaitFor(Function() splitGot.Any(Function(i) i.Index = 5 AndAlso i.State = 1), 3000))
            End Using
        Finally
            splitIO.ShutdownWithWait(1000)
            board.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub OmegaSensorControl_FindsPressureSensor_RaisesReading()
        Dim ctl As New OmegaSensorControl()
        Dim psig As Double = -1
        AddHandler ctl.ConnectionStatusChanged, Sub(c) If c Then ctl.StartPollingSensor(250)
        AddHandler ctl.PressureChange, Sub(s, p) psig = p
        ctl.Start()
        Try
            Assert.True(WaitFor(Function() psig > 0, 20000))
            ' A reading between 10 and 20 PSIG is expected.
            Assert.InRange(psig, 10, 20)
        Finally
            ' Polling is stopped before shutdown, the same order frmMain uses when closing.
            ctl.StopPollingSensorWithWait(1500)
            ctl.ShutdownWithWait(1000)
        End Try
    End Sub

    <Fact>
    Public Sub WatchportSensorControl_FindsSensorOnSerialPorts_RaisesReadings()
        Dim ctl As New WatchportSensorControl()
        Dim tempF As Double = -999, humid As Integer = -1
        AddHandler ctl.ConnectionStatusChanged, Sub(c) If c Then ctl.StartPollingSensor(250)
        AddHandler ctl.TemperatureChange, Sub(s, t) tempF = t
        AddHandler ctl.HumidityChange, Sub(s, h) humid = h
        ctl.Start()
        Try
            Assert.True(WaitFor(Function() tempF <> -999 AndAlso humid >= 0, 20000))
            ' Temperature must fall within 32 to 212 F and humidity within 0 to 100 %.
            Assert.InRange(tempF, 32, 212)
            Assert.InRange(humid, 0, 100)
        Finally
            ctl.StopPollingSensorWithWait(1500)
            ctl.ShutdownWithWait(1000)
        End Try
    End Sub

End Class
