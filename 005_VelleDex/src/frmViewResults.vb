' Lists test result master records, shows a per-valve test, pass and fail summary for the selected
' record, and lets the user open its details, edit its description or delete it together with its
' detail rows. Load creates the DBManager, points the table adapters at the settings connection
' string and fills the master grid. Each grid selection change after loading copies the chosen
' row's key, times and profile key into the tmp fields. The summary builder and the three record
' buttons then read those fields rather than the grid itself.
Imports System.Data.SqlClient
Imports RenleTro
Imports RenleTro.Logger
Imports VelleDex.clsResultMaster

Public Class frmViewResults
    ''' <summary>
    ''' Adapter for detail rows, used only when a result is deleted.
    ''' </summary>
    Private taResultDtl As New dsSolvenexEnvironmentTestTableAdapters.ResultDetailTableAdapter
    ''' <summary>
    ''' Adapter for the valves of a profile, which drive the rows of the summary list.
    ''' </summary>
    Private taProfValveTstDtl As New dsSolvenexEnvironmentTestTableAdapters.ProfileValveTestDtlTableAdapter
    ''' <summary>
    ''' Created in Load and used for the detail count and for each valve's summary counts.
    ''' </summary>
    Private DBM As DBManager = Nothing
    Private ResultMstrKey As Integer
    ''' <summary>
    ''' These fields are blanked at the start of InitResultSummary and again after each valve's row
    ''' is added.
    ''' </summary>
    Private CurntValve As Integer = -1
    Private CurntID As String
    Private TestCnt As Integer
    Private PassCnt As Integer
    Private FailCnt As Integer
    ''' <summary>
    ''' Stays True until PopulateScreen has run, so selection changes raised while the grid first
    ''' fills are ignored.
    ''' </summary>
    Private InFormLoad As Boolean = True
    ''' <summary>
    ''' Zero until a row is selected, which btnDelete_Click treats as no selection.
    ''' </summary>
    Private tmpRsltMstrKey As Integer
    Private tmpCrntProfileKey As Integer = 0
    Private tmpStartDate As Date
    Private tmpEndDate As Date

    Private Sub frmViewResults_Load(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles MyBase.Load
        Try

            ' DBM must exist before any selection reaches InitResultSummary, and the connection
            ' strings must be set before PopulateScreen fills the grid.
            DBM = New DBManager(My.Settings.SettingsConnectionString)
            Set_DBConnectionString()
            PopulateScreen()
            InFormLoad = False

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ERR, _
              "Error in frmViewResults.frmViewResults_Load:  {0}", ex.ToString)
        End Try
    End Sub 'frmViewResults_Load

    Private Sub Set_DBConnectionString()
        ' Only this adapter gets a 300-second connect timeout appended; the other two use the
        ' plain settings string.
        taProfValveTstDtl.Connection.ConnectionString = My.Settings.SettingsConnectionString + ";Connect Timeout=300"
        ResultMasterTableAdapter.Connection.ConnectionString = My.Settings.SettingsConnectionString
        taResultDtl.Connection.ConnectionString = My.Settings.SettingsConnectionString
    End Sub

    Private Sub PopulateScreen()
        Try
            ' Fills the ResultMaster table that ResultMasterBindingSource exposes, which is what
            ' the grid selection handler reads from.
            ResultMasterTableAdapter.FillByAllRows(DsSolvenexEnvironmentTest.ResultMaster)

            ' When no rows come back, the count label shows zero.
            If DsSolvenexEnvironmentTest.ResultMaster.Rows.Count > 0 Then
                ssResultMstrCnt.Text = DsSolvenexEnvironmentTest.ResultMaster.Rows.Count.ToString
            Else
                ssResultMstrCnt.Text = "0"
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ERR, _
               "Error in frmViewResults.PopulateScreen:  {0}", ex.ToString)
        End Try
    End Sub

    Private Sub frmViewResults_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' Clears the first row's default selection so nothing appears chosen until the user
            ' clicks; on an empty grid this throws and is only logged.
            dgvResultsMstr.Rows(0).Selected = False

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ERR, _
               "Error in frmViewResults.frmViewResults_Shown:  {0}", ex.ToString)
        End Try
    End Sub

    Private Sub dgvResultsMstr_SelectionChanged(sender As Object, e As EventArgs) Handles dgvResultsMstr.SelectionChanged
        'Get selected result master row
        Dim CrntMstrRow As dsSolvenexEnvironmentTest.ResultMasterRow
        Dim vwMrow As DataRowView

        Try
            ' Uses And, so both conditions are evaluated; handling is skipped during load and when
            ' the selection is cleared.
            If dgvResultsMstr.SelectedRows.Count > 0 And _
               InFormLoad = False Then
                ' The binding source's current item is the grid's current row, wrapped as a
                ' DataRowView over a ResultMasterRow.
                vwMrow = ResultMasterBindingSource.Current()
                CrntMstrRow = vwMrow.Row()
                tmpRsltMstrKey = CrntMstrRow.ResultMstrKey
                tmpStartDate = CrntMstrRow.StartTime
                tmpEndDate = CrntMstrRow.EndTime
                ' InitResultSummary reads this profile key from the field, not from a parameter,
                ' so it must be set before the call.
                tmpCrntProfileKey = CrntMstrRow.ProfileKey

                'Initialize the Result Summary frame with the status of the valves associated with this test result
                InitResultSummary(tmpRsltMstrKey)
                btnResultDtl.Focus()
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ERR, _
            "Error in frmViewResults.dgvResultsMstr_SelectionChanged:  {0}", ex.ToString)
        End Try
    End Sub 'dgvResultsMstr_SelectionChanged
    Private Sub InitResultSummary(ByVal pRsltMstrKey As Integer)
        Dim lvitem As ListViewItem
        Dim CntResdtl As Integer = 0
        Dim pProfileValveTestDtlRow As dsSolvenexEnvironmentTest.ProfileValveTestDtlRow

        Try
            ' Resets the counters and clears the list so a cancelled or failed load never leaves
            ' the previous result's summary visible.
            CurntValve = -1
            CurntID = " "
            TestCnt = 0
            PassCnt = 0
            FailCnt = 0
            lvwResultSmmry.Items.Clear()

            'First look at the detail result counts.  If there are greater than 500,000 results,
            'then display a popup to the user
            CntResdtl = DBM.GetResultDetail_Count(pRsltMstrKey)
            ' For example, 600,000 detail rows raise the prompt; answering No leaves the summary
            ' list empty.
            If CntResdtl > 500000 Then
                If MsgBox("There are " & CntResdtl & " detail records." & vbCrLf & _
                           "Loading the Result Summary frame may take several minutes" & vbCrLf & _
                           "Click Yes to Load the Summary Data", MsgBoxStyle.YesNo, "Long Running Script....") = _
                   MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            'Retrieve the Result information for each Valve that is associated with this test profile.
            'The Result data is not stored with the Result result,  but we can view the entire profile to insure that each valve has been tested
            taProfValveTstDtl.FillByProfileKey(DsSolvenexEnvironmentTest.ProfileValveTestDtl, tmpCrntProfileKey)
            ' Each valve is worth 100 on the bar, so four valves give a maximum of 400; the step
            ' runs before each valve's query, so the bar is full when the last valve starts.
            sspbSummaryLoad.Maximum = DsSolvenexEnvironmentTest.ProfileValveTestDtl.Rows.Count * 100
            sspbSummaryLoad.Step = 100

            ' The inner Try logs a failed valve and moves on to the next one, so a single bad
            ' valve does not stop the list.
            For Each pProfileValveTestDtlRow In DsSolvenexEnvironmentTest.ProfileValveTestDtl.Rows
                Try
                    'Update Status bar with current Valve number form summary load
                    ssMsg.Text = "Loading summary Results for Valve " & pProfileValveTestDtlRow.ValveNbr.ToString
                    sspbSummaryLoad.PerformStep()
                    ssViewResult.Refresh()
                    ' DoEvents lets the status strip repaint and the form respond during what may
                    ' be a long loop.
                    My.Application.DoEvents()

                    ' TestCnt, PassCnt and CurntID are passed to this call and read back
                    ' immediately afterwards to build the valve's row.
                    DBM.ResultSummaryCnt(pRsltMstrKey, pProfileValveTestDtlRow.ValveNbr, "VCT-Complete%", _
                                         TestCnt, PassCnt, CurntID)
                    ' The fail count is derived, not queried: 10 tests with 7 passes give 3 fails.
                    FailCnt = TestCnt - PassCnt
                    ' A missing ID is shown as a blank so the ID column still has text.
                    If CurntID Is Nothing Then
                        CurntID = " "
                    End If
                    ' Upper bound 4 gives five elements, one per list column: valve, ID, tests,
                    ' passes and fails.
                    Dim RsltData(4) As String
                    RsltData(0) = pProfileValveTestDtlRow.ValveNbr.ToString
                    RsltData(1) = CurntID
                    RsltData(2) = TestCnt.ToString
                    RsltData(3) = PassCnt.ToString
                    RsltData(4) = FailCnt.ToString
                    lvitem = New ListViewItem(RsltData)
                    lvwResultSmmry.Items.Add(lvitem)
                    'Reset counters
                    PassCnt = 0
                    TestCnt = 0
                    FailCnt = 0
                    CurntID = " "
                Catch ex As Exception
                    AppLogger.LogMsgUncond(LogLevel.ERR, _
                                           "Error in frmViewResults.InitResultSummary-LoadSummaryTable:  {0}", ex.ToString)
                End Try
            Next 'pProfileValveTestDtlRow
            'Reset Status Bar
            ssMsg.Text = "Result Summary load complete."
            ' Empties the bar once every valve has been processed.
            sspbSummaryLoad.Value = 0
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ERR, _
               "Error in frmViewResults.InitResultSummary:  {0}", ex.ToString)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub btnResultDtl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnResultDtl.Click
        'Selected the current projects detail page
        If dgvResultsMstr.SelectedRows.Count = 1 Then
            Dim vwResult As New frmViewResultsDtl
            vwResult.ResultMstrKey = tmpRsltMstrKey
            vwResult.StartDate = tmpStartDate
            vwResult.ShowDialog()
        Else
            MsgBox("Select a Test row to view the details.", MsgBoxStyle.Information, "View Test Result Details")
            Exit Sub
        End If

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim datResultDtl As dsSolvenexEnvironmentTest.ResultDetailDataTable
        Dim datResultMstr As dsSolvenexEnvironmentTest.ResultMasterDataTable
        Dim dr As DialogResult
        Dim drResultDtl As dsSolvenexEnvironmentTest.ResultDetailRow
        Dim drResultMstr As dsSolvenexEnvironmentTest.ResultMasterRow

        Try

            ' For an Integer, Nothing means 0, so nothing is deleted before a row has been
            ' selected.
            If tmpRsltMstrKey = Nothing Then
                Exit Sub
            End If

            datResultMstr = New dsSolvenexEnvironmentTest.ResultMasterDataTable
            datResultDtl = New dsSolvenexEnvironmentTest.ResultDetailDataTable
            ResultMasterTableAdapter.FillByResultMstrKey(datResultMstr, tmpRsltMstrKey)

            'Make sure only 1 row is returned from the Test Result Master table.  We only want to delete the selected row
            If datResultMstr.Rows.Count = 1 Then

                'Now retrieve the Result detail information to see if the detail rows still exist
                taResultDtl.FillByResultMstrKey(datResultDtl, tmpRsltMstrKey)
                ' The detail count is shown so the user knows how many rows the OK answer will
                ' remove.
                dr = MessageBox.Show("Click 'OK' to DELETE " & datResultDtl.Rows.Count.ToString & _
                                     " Detail Records and 1 Master Record." & vbCrLf & vbCrLf & _
                                     "Click 'CANCEL' to abort this operation.", "Delete Records?", _
                                     MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If dr = System.Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
                'Remove all the detail records first to comply with FOREIGN KEY constraint
                For Each drResultDtl In datResultDtl
                    ' Delete only marks the row; nothing reaches the database until the adapter's
                    ' Update call.
                    drResultDtl.Delete()
                    drResultDtl.EndEdit()

                Next 'drResultDtl

                'Now remove the Result Master row
                For Each drResultMstr In datResultMstr
                    drResultMstr.Delete()
                    drResultMstr.EndEdit()
                Next 'drResultMstr
                ' Detail deletes are sent before the master delete; reversing these two Update
                ' calls would send the master delete while its details still exist.
                taResultDtl.Update(datResultDtl)
                ResultMasterTableAdapter.Update(datResultMstr)

                'Repopulate the master grid after the delete operation
                PopulateScreen()
            End If

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ERR, _
           "Error in frmViewResults.btnDelete_Click:  {0}", ex.ToString)
        End Try
    End Sub

    Private Sub btnEditDescription_Click(sender As Object, e As EventArgs) Handles btnEditDescription.Click
        Dim editDescriptionDlg As frmEditDescription
        Try
            'Selected the current projects detail page
            If dgvResultsMstr.SelectedRows.Count = 1 Then
                editDescriptionDlg = New frmEditDescription
                ' The dialog gets only the captured key; the master grid is not refilled after it
                ' closes.
                editDescriptionDlg.ResultMstrKey = tmpRsltMstrKey
                editDescriptionDlg.ShowDialog()
            Else
                MsgBox("Select a Test row to edit the description.", MsgBoxStyle.Information, "Edit Test Result Description")
                Exit Sub
            End If

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.ERR, _
       "Error in frmViewResults.btnEditDescription_Click:  {0}", ex.ToString)
        End Try
    End Sub
End Class
