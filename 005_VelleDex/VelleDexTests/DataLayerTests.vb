Imports System.Data
Imports Xunit
Imports VelleDex
Imports VelleDex.dsSolvenexEnvironmentTestTableAdapters

''' <summary>
''' The program's own data classes against the running SQL Server stand-in (stubs/SqlServer), reached
''' through My.Settings.SettingsConnectionString as every caller in the program sets it.
''' </summary>
Public Class DataLayerTests

    ''' <summary>
    ''' Read once from the application's settings; every adapter and manager in these tests is
    ''' pointed at this same string, so they all reach the database the program itself uses.
    ''' </summary>
    Private Shared ReadOnly CS As String = Global.VelleDex.My.Settings.SettingsConnectionString

    ''' <summary>
    ''' Appends the first 12 of the 32 hex digits a GUID gives in "N" format, e.g. "DLT-PM-" plus 12
    ''' digits, so each run's rows can be found again by name without colliding with rows left by
    ''' earlier runs.
    ''' </summary>
    Private Shared Function UniqueName(prefix As String) As String
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

    ''' <summary>
    ''' Inserts a profile, finds its key by name, then shows that an update made from an outdated
    ''' copy of the row is rejected, and finally deletes the row and checks it is gone.
    ''' </summary>
    <Fact>
    Public Sub ProfileMaster_InsertGetsKey_EditUpdates_StaleRowRaisesConcurrency()
        Dim ta As New ProfileMasterTableAdapter()
        ta.Connection.ConnectionString = CS
        Dim name = UniqueName("DLT-PM-")
        Dim dt As New dsSolvenexEnvironmentTest.ProfileMasterDataTable()
        dt.AddProfileMasterRow(name, Now, "dlt", 10, 1, 2, "inserted", Now, "Minutes", 1, "Incomplete", 1, "Minutes", "Maximum Time", "Regular")
        Assert.Equal(1, ta.Update(dt))

        ' The INSERT has no refresh SELECT: like frmTestProfile, re-fill to learn the new key.
        Dim all As New dsSolvenexEnvironmentTest.ProfileMasterDataTable()
        ta.Fill(all)
        ' Single throws if the name matches no row or several, so it also checks that exactly one
        ' insert landed.
        Dim key = all.Single(Function(r) r.ProfileName = name).ProfileKey
        Assert.True(key > 0)

        ' Two separate reads of the same row: both start with the same original values, and only
        ' cur is saved first.
        Dim cur = ta.GetDataByProfileKey(key)
        Dim stale = ta.GetDataByProfileKey(key)
        cur(0).Description = "edited"
        Assert.Equal(1, ta.Update(cur(0)))
        Assert.Equal("edited", ta.GetDataByProfileKey(key)(0).Description)

        stale(0).Description = "stale edit"
        ' DataAdapter.Update raises DBConcurrencyException when a row's command affects zero rows;
        ' stale still carries the pre-edit Description, so its save must not match the edited row.
        Assert.Throws(Of DBConcurrencyException)(Sub() ta.Update(stale(0)))

        cur = ta.GetDataByProfileKey(key)
        ' Delete only marks the row as Deleted; the DELETE is sent by the Update on the table that
        ' follows.
        cur(0).Delete()
        Assert.Equal(1, ta.Update(cur))
        Assert.Equal(0, ta.GetDataByProfileKey(key).Count)
    End Sub

    <Fact>
    Public Sub DataManager_CanBusCommand_InsertGetAllDelete()
        ' The calls below go through the shared member clsDataManager.dmCanBusCommands; this
        ' instance is only constructed, with the connection string, and not used by name again.
        Dim dm As New clsDataManager(CS)
        Dim name = UniqueName("DLT-CB-")
        ' The row comes from a throwaway table and is never added to it; Insert is handed the
        ' detached row itself.
        Dim rw = New dsSolvenexEnvironmentTest.CanBusCommandsDataTable().NewCanBusCommandsRow()
        rw.CommandName = name
        rw.Command = "0x7E"
        rw.Description = "data layer test"
        rw.HasDirection = 1
        rw.HasPosition = 0
        rw.HasResult = 1
        rw.TimeStamp = Now
        rw.EndEdit()
        Assert.True(clsDataManager.dmCanBusCommands.Insert(rw))

        ' tbl starts as Nothing and is read after Get_All, so the test relies on Get_All handing
        ' the filled table back through its argument.
        Dim tbl As dsSolvenexEnvironmentTest.CanBusCommandsDataTable = Nothing
        Assert.True(clsDataManager.dmCanBusCommands.Get_All(tbl))
        Dim got = tbl.Single(Function(r) r.CommandName = name)
        Assert.Equal("0x7E", got.Command)
        ' The flag columns are bytes, so expected values are cast with CByte for Assert.Equal to
        ' compare like types.
        Assert.Equal(CByte(1), got.HasDirection)
        Assert.Equal(CByte(0), got.HasPosition)
        Assert.Equal(DataRowState.Unchanged, got.RowState)
        ' A write that fails after the shared connection opened leaves it closed for the next call.
        got.TimeStamp = Date.MinValue                                        ' outside SQL Server's datetime range
        ' The failed write is reported as False, not as an exception.
        Assert.False(clsDataManager.dmCanBusCommands.Update(got))
        Assert.True(clsDataManager.dmCanBusCommands.Get_All(tbl))
        ' The row is fetched again so that Delete works from a freshly read record.
        got = tbl.Single(Function(r) r.CommandName = name)

        Assert.True(clsDataManager.dmCanBusCommands.Delete(got.Ident))
        Assert.False(clsDataManager.dmCanBusCommands.Delete(got.Ident))   ' 0 rows deleted is a failure
        Assert.True(clsDataManager.dmCanBusCommands.Get_All(tbl))
        Assert.DoesNotContain(tbl, Function(r) r.CommandName = name)
    End Sub

    <Fact>
    Public Sub DBManager_CountsResultDetailRows_AndSummarisesOneValve()
        Dim taMstr As New ResultMasterTableAdapter()
        taMstr.Connection.ConnectionString = CS
        Dim mstr As New dsSolvenexEnvironmentTest.ResultMasterDataTable()
        ' Date literal #1/1/1900# is passed in one of the date positions, alongside two Now
        ' values.
        Dim m = mstr.AddResultMasterRow(UniqueName("DLT-RM-"), 0, "none", Now, #1/1/1900#, Now, "")
        Assert.Equal(1, taMstr.Update(mstr))
        Dim key = m.ResultMstrKey                               ' set by the SCOPE_IDENTITY refresh
        Assert.True(key > 0)

        Dim taDtl As New ResultDetailTableAdapter()
        taDtl.Connection.ConnectionString = CS
        Dim dtl As New dsSolvenexEnvironmentTest.ResultDetailDataTable()
        ' Each tuple is (valve, result type, pass flag). With valve 1 and pattern "VCT-Complete%",
        ' the matches are the two "VCT-Complete" rows and the "VCT-Complete-Final" row, so three
        ' tests, two of which have flag 1. "VCT-ReceivedInput" does not match the pattern and the
        ' valve 2 row has the wrong valve, which gives the expected 3 and 2.
        For Each t In {Tuple.Create(1, "VCT-Complete", 1), Tuple.Create(1, "VCT-Complete", 0), Tuple.Create(1, "VCT-Complete-Final", 1),
                       Tuple.Create(1, "VCT-ReceivedInput", 1), Tuple.Create(2, "VCT-Complete", 1)}
            dtl.AddResultDetailRow(key, 1, t.Item1, "VID-" & t.Item1, t.Item3, t.Item2, 22.5D, 40D, 1.25D, 0D, "dlt", Now)
        Next
        Assert.Equal(5, taDtl.Update(dtl))

        Dim dbm As New DBManager(CS)
        Assert.Equal(5, dbm.GetResultDetail_Count(key))
        ' A key with no rows yields a count of 0 rather than an error.
        Assert.Equal(0, dbm.GetResultDetail_Count(-1))

        ' tst, pass and vid are read after the call, so ResultSummaryCnt returns its results
        ' through them.
        Dim tst, pass As Integer, vid As String = Nothing
        ' The % in the pattern is the SQL LIKE wildcard, which is why "VCT-Complete-Final" is
        ' counted along with "VCT-Complete".
        dbm.ResultSummaryCnt(key, 1, "VCT-Complete%", tst, pass, vid)
        Assert.Equal(3, tst)
        Assert.Equal(2, pass)
        Assert.Equal("VID-1", vid)
    End Sub

End Class
