''' <summary>
''' Lets the user edit the ordered steps of one profile, where each step can carry a temperature
''' instruction, a humidity instruction, or both. On load, the master row for ProfileKey is read and
''' its detail rows are filled into a typed dataset that the grid is bound to. Selecting a grid row
''' copies that row into the editor controls. Add, Update List and Delete change rows only in the
''' in-memory table and renumber the other steps, and Save List writes every pending change through
''' the detail table adapter and reloads. DBAction holds the pending operation and
''' rwNewProfileDetail the row under edit; the selection handler and the Add and Delete buttons set
''' them, and Update List reads both.
''' </summary>
Public Class frmProfileDetails
    ''' <summary>
    ''' Dataset holding the master and detail tables; the grid binds to it, so changes to its
    ''' ProfileDetail rows show in the grid without a reload.
    ''' </summary>
    Private dsSolvenex As New dsSolvenexEnvironmentTest
    Private taProfileDtl As New dsSolvenexEnvironmentTestTableAdapters.ProfileDetailTableAdapter
    Private taProfileMstr As New dsSolvenexEnvironmentTestTableAdapters.ProfileMasterTableAdapter
    ''' <summary>
    ''' The single master row loaded for ProfileKey; its ProfileKey filters the detail fill and is
    ''' stamped onto each new detail row.
    ''' </summary>
    Private rwProfileMaster As dsSolvenexEnvironmentTest.ProfileMasterRow
    Private rwProfileMaster2 As dsSolvenexEnvironmentTest.ProfileMasterRow
    Private rwProfileDetail As dsSolvenexEnvironmentTest.ProfileDetailRow
    ''' <summary>
    ''' Row the editors read from and write to: an existing table row after PopulateFields, a
    ''' detached row after CreateDetailRow, or Nothing after a delete. The action combo box handlers
    ''' write into it directly, so it must be set before they fire.
    ''' </summary>
    Private rwNewProfileDetail As dsSolvenexEnvironmentTest.ProfileDetailRow
    ''' <summary>
    ''' Largest live step found when Add is pressed; the new row is offered the next number.
    ''' </summary>
    Private intLargestStep As Integer = 0
    ''' <summary>
    ''' Zero means no profile was supplied, and Load then leaves the form empty.
    ''' </summary>
    Private mProfileKey As Integer = 0

    ''' <summary>
    ''' DBAction starts as SelectRec, the first enum member. Selecting a grid row sets Update, Add
    ''' sets Insert and Delete sets Delete; only Add moves it away from Delete, so after a delete
    ''' the selection handler leaves the editors hidden until Add is pressed. StepResequenceAction
    ''' is worked out afresh on each Update List click.
    ''' </summary>
    Private DBAction As DataBaseAction, StepResequenceAction As ResequenceStep
    Private Enum DataBaseAction
        SelectRec
        Insert
        Update
        Delete
    End Enum

    ''' <summary>
    ''' How the other rows' step numbers must shift so that steps stay a gap-free sequence once the
    ''' edited row takes its new number.
    ''' </summary>
    Private Enum ResequenceStep
        Insert
        Update_Increase
        Update_Decrease
        Delete
        None
    End Enum

    ''' <summary>
    ''' Holds only the most recently opened help window.
    ''' </summary>
    Private frmHelp As frmProfileDtlHelp


    Public Property ProfileMasterRow1() As dsSolvenexEnvironmentTest.ProfileMasterRow
        Get
            Return rwProfileMaster2
        End Get
        Set(ByVal value As dsSolvenexEnvironmentTest.ProfileMasterRow)
            rwProfileMaster2 = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the form is shown, since Load reads it once to choose the profile.
    ''' </summary>
    Public Property ProfileKey() As Integer
        Get
            Return mProfileKey
        End Get
        Set(ByVal value As Integer)
            mProfileKey = value
        End Set
    End Property

    Private Sub frmProfileDetails_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' look to see whether help form is open
        ' if it is unload it
        Dim blnHelpFormLoaded As Boolean = False
        ' Only the most recent help window is kept in frmHelp, so only that one is closed here.
        For Each frm As Form In My.Application.OpenForms
            If frm.Name = "frmProfileDtlHelp" Then blnHelpFormLoaded = True
        Next

        ' The kept reference alone is not enough; the scan first confirms that some help window is
        ' still open before Close is called on it.
        If blnHelpFormLoaded Then
            If frmHelp IsNot Nothing Then
                frmHelp.Close()
                frmHelp = Nothing
            End If
        End If

    End Sub

    Private Sub frmProfileDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Runs first because each Fill below opens the adapter connection.
            Set_DBConnectionString()
            HideFields()
            ' With no key the form stays blank: HideFields has already hidden every editor and the
            ' grid is left unbound.
            If ProfileKey <> 0 Then
                taProfileMstr.FillByProfileKey(dsSolvenex.ProfileMaster, ProfileKey)
                ' Exactly one master row is required; zero or several leave the grid unbound and
                ' no details loaded.
                If dsSolvenex.ProfileMaster.Rows.Count = 1 Then
                    ' The grid is bound before the detail fill so the filled rows appear in it and
                    ' GetDetailRecords can select its first row.
                    dgvProfileDtls.DataSource = dsSolvenex
                    dgvProfileDtls.DataMember = "ProfileDetail"
                    rwProfileMaster = dsSolvenex.ProfileMaster.Rows(0)
                    lblProfileName.Text = rwProfileMaster.ProfileName
                    GetDetailRecords()
                End If
            End If

        Catch ex As Exception
            ' Any failure during load is shown with its full exception text, and the form stays
            ' open.
            MsgBox(ex.ToString())
        End Try

    End Sub

    Private Sub Set_DBConnectionString()
        ' The form's own ProfileDetailTableAdapter component and both private adapters all take
        ' the connection string from the application settings.
        ProfileDetailTableAdapter.Connection.ConnectionString = My.Settings.SettingsConnectionString
        taProfileDtl.Connection.ConnectionString = My.Settings.SettingsConnectionString
        taProfileMstr.Connection.ConnectionString = My.Settings.SettingsConnectionString
    End Sub

    Private Sub GetDetailRecords()

        Try
            ' Fills only the details of the loaded master; it is also used after a save to reload
            ' rows with their stored keys and unchanged row states.
            taProfileDtl.FillByProfileKey(dsSolvenex.ProfileDetail, rwProfileMaster.ProfileKey)
            ' The count is padded with a space on each side for the status strip, so 4 rows show
            ' as " 4 ".
            tssRecCount.Text = " " + dsSolvenex.ProfileDetail.Rows.Count.ToString + " "
            If dsSolvenex.ProfileDetail.Rows.Count > 0 Then
                ' Selecting the first row raises SelectionChanged, which fills the editors for it;
                ' with no rows the editors stay hidden. Errors from the fill are ignored here.
                dgvProfileDtls.Rows(0).Selected = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets the editor panel to its empty state; the display routines below turn back on only
    ''' what the current action needs.
    ''' </summary>
    Private Sub HideFields()
        lblStep.Visible = False
        nudStep.Visible = False
        HideTempFields()
        HideHumidFields()
    End Sub

    Private Sub HideTempFields()
        gbxTemperatureControl.Visible = False
        lblAction.Visible = False
        lblSource.Visible = False
        lblInstruction.Visible = False
        lblInstruction1.Visible = False
        lblInstruction2.Visible = False
        lblInstruction3.Visible = False
        lblInstruction4.Visible = False
        cboAction.Visible = False
        cboSource.Visible = False
        cboTimeInterval.Visible = False
        nudMinDegree.Visible = False
        nudMaxDegree.Visible = False
        nudMinutes.Visible = False
    End Sub

    Private Sub HideHumidFields()
        gbxHumidityControl.Visible = False
        lblActionHumid.Visible = False
        lblSourceHumid.Visible = False
        lblInstructionHumid.Visible = False
        lblInstruction1Humid.Visible = False
        lblInstruction2Humid.Visible = False
        lblInstruction3Humid.Visible = False
        lblInstruction4Humid.Visible = False
        cboActionHumid.Visible = False
        cboSourceHumid.Visible = False
        cboTimeIntervalHumid.Visible = False
        nudMinPercentHumid.Visible = False
        nudMaxPercentHumid.Visible = False
        nudMinutesHumid.Visible = False
    End Sub

    Private Sub PopulateFields()

        ' Key of the grid's selected row; the only caller has already checked that a row is
        ' selected.
        Dim ProfileDtlKey As Integer = CInt(dgvProfileDtls.SelectedRows(0).Cells("ProfileDtlKeyDataGridViewTextBoxColumn").Value)
        For Each rw As dsSolvenexEnvironmentTest.ProfileDetailRow In dsSolvenex.ProfileDetail
            If ProfileDtlKey = rw.ProfileDtlKey Then
                ' Assigned before the display calls because they set the action combo boxes, whose
                ' SelectedIndexChanged handlers can write the selected action back into
                ' rwNewProfileDetail.
                rwNewProfileDetail = rw
                DisplayDetailBase(rw)
                DisplayDetailBaseHumid(rw)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Shows the step and the temperature action for a row. A null action, or one equal to "None",
    ''' selects index 0 and shows nothing more. Otherwise the source list is rebuilt for that
    ''' action, and the instruction controls are chosen by the action's first word: Turn, Adjust or
    ''' Maintain.
    ''' </summary>
    Private Sub DisplayDetailBase(ByVal rwProfileDtl As dsSolvenexEnvironmentTest.ProfileDetailRow)
        lblStep.Visible = True
        nudStep.Visible = True
        nudStep.Value = CDec(rwProfileDtl._Step)
        gbxTemperatureControl.Visible = True
        lblAction.Visible = True
        cboAction.Visible = True
        If rwProfileDtl.IsActionNull Then
            cboAction.SelectedIndex = 0
        Else
            If rwProfileDtl.Action = "None" Then
                cboAction.SelectedIndex = 0
            Else
                cboAction.Text = rwProfileDtl.Action
                lblSource.Visible = True
                cboSource.Visible = True
                ' The source list depends on the action, so it is rebuilt before the saved source
                ' is put into it.
                LoadcboSource(rwProfileDtl)
                If Not rwProfileDtl.IsSourceNull Then
                    cboSource.Text = rwProfileDtl.Source
                End If
                lblInstruction.Visible = True
                lblInstruction1.Visible = True
                ' Matching is by prefix, so any action text beginning with Turn, Adjust or
                ' Maintain takes that branch; any other text only re-shows the action picker.
                If rwProfileDtl.Action.StartsWith("Turn") Then
                    DisplayTurnAction("TEMP", rwProfileDtl)
                ElseIf rwProfileDtl.Action.StartsWith("Adjust") Then
                    DisplayAdjustAction("TEMP", rwProfileDtl)
                ElseIf rwProfileDtl.Action.StartsWith("Maintain") Then
                    DisplayMaintainAction("TEMP", rwProfileDtl)
                Else
                    displayNoneAction("TEMP", rwProfileDtl)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as DisplayDetailBase for the humidity columns, using the humidity controls and
    ''' passing "HUMID" so the shared display routines pick the humidity side.
    ''' </summary>
    Private Sub DisplayDetailBaseHumid(ByVal rwProfileDtl As dsSolvenexEnvironmentTest.ProfileDetailRow)
        gbxHumidityControl.Visible = True
        lblActionHumid.Visible = True
        cboActionHumid.Visible = True
        If rwProfileDtl.IsActionHumidNull Then
            cboActionHumid.SelectedIndex = 0
        Else
            If rwProfileDtl.ActionHumid = "None" Then
                cboActionHumid.SelectedIndex = 0
            Else
                cboActionHumid.Text = rwProfileDtl.ActionHumid
                lblSourceHumid.Visible = True
                cboSourceHumid.Visible = True
                LoadcboSourceHumid(rwProfileDtl)
                If Not rwProfileDtl.IsSourceHumidNull Then
                    cboSourceHumid.Text = rwProfileDtl.SourceHumid
                End If
                lblInstructionHumid.Visible = True
                lblInstruction1Humid.Visible = True
                If rwProfileDtl.ActionHumid.StartsWith("Turn") Then
                    DisplayTurnAction("HUMID", rwProfileDtl)
                ElseIf rwProfileDtl.ActionHumid.StartsWith("Adjust") Then
                    DisplayAdjustAction("HUMID", rwProfileDtl)
                ElseIf rwProfileDtl.ActionHumid.StartsWith("Maintain") Then
                    DisplayMaintainAction("HUMID", rwProfileDtl)
                Else
                    displayNoneAction("HUMID", rwProfileDtl)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Re-shows only the group box and action picker for the side named by pSource; the comparison
    ''' ignores case, and any other value does nothing.
    ''' </summary>
    Private Sub displayNoneAction(ByVal pSource As String, ByVal rwProfileDtl As dsSolvenexEnvironmentTest.ProfileDetailRow)

        If pSource.ToUpper = "TEMP" Then
            gbxTemperatureControl.Visible = True
            lblAction.Visible = True
            cboAction.Visible = True
        ElseIf pSource.ToUpper = "HUMID" Then
            gbxHumidityControl.Visible = True
            lblActionHumid.Visible = True
            cboActionHumid.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' A Turn instruction reads as source, "for", a number of minutes and a time interval. Each
    ''' control is placed 5 pixels right of the one before, so the SetAlignment calls must run left
    ''' to right.
    ''' </summary>
    Private Sub DisplayTurnAction(ByVal pSource As String, ByVal rwProfileDtl As dsSolvenexEnvironmentTest.ProfileDetailRow)

        If pSource.ToUpper = "TEMP" Then
            lblInstruction1.Text = "for"
            SetAlignment(cboSource, lblInstruction1, 5)
            nudMinutes.Visible = True
            If Not rwProfileDtl.IsNbrMinutesNull Then
                nudMinutes.Value = CDec(rwProfileDtl.NbrMinutes)
            Else
                ' A row with no stored duration shows 1, and its interval falls back to the entry
                ' at index 1.
                nudMinutes.Value = 1
            End If
            SetAlignment(lblInstruction1, nudMinutes, 5)
            cboTimeInterval.Visible = True
            If Not rwProfileDtl.IsTimeIntervalNull Then
                cboTimeInterval.SelectedItem = rwProfileDtl.TimeInterval
            Else
                cboTimeInterval.SelectedIndex = 1
            End If
            SetAlignment(nudMinutes, cboTimeInterval, 5)
        ElseIf pSource.ToUpper = "HUMID" Then
            lblInstruction1Humid.Text = "for"
            SetAlignment(cboSourceHumid, lblInstruction1Humid, 5)
            nudMinutesHumid.Visible = True
            If Not rwProfileDtl.IsNbrMinutesHumidNull Then
                nudMinutesHumid.Value = CDec(rwProfileDtl.NbrMinutesHumid)
            Else
                nudMinutesHumid.Value = 1
            End If
            SetAlignment(lblInstruction1Humid, nudMinutesHumid, 5)
            cboTimeIntervalHumid.Visible = True
            If Not rwProfileDtl.IsTimeIntervalHumidNull Then
                cboTimeIntervalHumid.SelectedItem = rwProfileDtl.TimeIntervalHumid
            Else
                cboTimeIntervalHumid.SelectedIndex = 1
            End If
            SetAlignment(nudMinutesHumid, cboTimeIntervalHumid, 5)
        End If

    End Sub

    ''' <summary>
    ''' An Adjust instruction shows one target, the minimum field, followed by "degrees" or
    ''' "percent". Missing targets default to 60 degrees and 30 percent; the maximum field stays
    ''' hidden, and Update List clears it on the row.
    ''' </summary>
    Private Sub DisplayAdjustAction(ByVal pSource As String, ByVal rwProfileDtl As dsSolvenexEnvironmentTest.ProfileDetailRow)

        If pSource.ToUpper = "TEMP" Then
            lblInstruction1.Text = "to"
            nudMinDegree.Visible = True
            If Not rwProfileDtl.IsMinTargetTempNull Then
                nudMinDegree.Value = rwProfileDtl.MinTargetTemp
            Else
                nudMinDegree.Value = 60
            End If
            SetAlignment(lblInstruction1, nudMinDegree, 5)
            lblInstruction2.Visible = True
            lblInstruction2.Text = "degrees"
            SetAlignment(nudMinDegree, lblInstruction2, 5)
        ElseIf pSource.ToUpper = "HUMID" Then
            lblInstruction1Humid.Text = "to"
            nudMinPercentHumid.Visible = True
            If Not rwProfileDtl.IsMinTargetHumidNull Then
                nudMinPercentHumid.Value = rwProfileDtl.MinTargetHumid
            Else
                nudMinPercentHumid.Value = 30
            End If
            SetAlignment(lblInstruction1Humid, nudMinPercentHumid, 5)
            lblInstruction2Humid.Visible = True
            lblInstruction2Humid.Text = "percent"
            SetAlignment(nudMinPercentHumid, lblInstruction2Humid, 5)
        End If
    End Sub

    ''' <summary>
    ''' A Maintain instruction shows a range and a duration: "between" min "and" max "for" minutes
    ''' and interval. Missing values default to 60 and 70 for both temperature and humidity, 1 for
    ''' minutes and index 1 for the interval.
    ''' </summary>
    Private Sub DisplayMaintainAction(ByVal pSource As String, ByVal rwProfileDtl As dsSolvenexEnvironmentTest.ProfileDetailRow)
        If pSource.ToUpper = "TEMP" Then
            lblInstruction1.Text = "between"
            SetAlignment(cboSource, lblInstruction1, 5)
            nudMinDegree.Visible = True
            If Not rwProfileDtl.IsMinTargetTempNull Then
                nudMinDegree.Value = rwProfileDtl.MinTargetTemp
            Else
                nudMinDegree.Value = 60
            End If
            SetAlignment(lblInstruction1, nudMinDegree, 5)
            lblInstruction2.Visible = True
            lblInstruction2.Text = "and"
            SetAlignment(nudMinDegree, lblInstruction2, 5)
            nudMaxDegree.Visible = True
            If Not rwProfileDtl.IsMaxTargetTempNull Then
                nudMaxDegree.Value = rwProfileDtl.MaxTargetTemp
            Else
                nudMaxDegree.Value = 70
            End If
            SetAlignment(lblInstruction2, nudMaxDegree, 5)
            lblInstruction3.Visible = True
            lblInstruction3.Text = "for"
            SetAlignment(nudMaxDegree, lblInstruction3, 5)
            nudMinutes.Visible = True
            If Not rwProfileDtl.IsNbrMinutesNull Then
                nudMinutes.Value = CDec(rwProfileDtl.NbrMinutes)
            Else
                nudMinutes.Value = 1
            End If
            SetAlignment(lblInstruction3, nudMinutes, 5)
            cboTimeInterval.Visible = True
            If Not rwProfileDtl.IsTimeIntervalNull Then
                cboTimeInterval.SelectedItem = rwProfileDtl.TimeInterval
            Else
                cboTimeInterval.SelectedIndex = 1
            End If
            SetAlignment(nudMinutes, cboTimeInterval, 5)
        ElseIf pSource.ToUpper = "HUMID" Then
            lblInstruction1Humid.Text = "between"
            SetAlignment(cboSourceHumid, lblInstruction1Humid, 5)
            nudMinPercentHumid.Visible = True
            If Not rwProfileDtl.IsMinTargetHumidNull Then
                nudMinPercentHumid.Value = rwProfileDtl.MinTargetHumid
            Else
                nudMinPercentHumid.Value = 60
            End If
            SetAlignment(lblInstruction1Humid, nudMinPercentHumid, 5)
            lblInstruction2Humid.Visible = True
            lblInstruction2Humid.Text = "and"
            SetAlignment(nudMinPercentHumid, lblInstruction2Humid, 5)
            nudMaxPercentHumid.Visible = True
            If Not rwProfileDtl.IsMaxTargetHumidNull Then
                nudMaxPercentHumid.Value = rwProfileDtl.MaxTargetHumid
            Else
                nudMaxPercentHumid.Value = 70
            End If
            SetAlignment(lblInstruction2Humid, nudMaxPercentHumid, 5)
            lblInstruction3Humid.Visible = True
            lblInstruction3Humid.Text = "for"
            SetAlignment(nudMaxPercentHumid, lblInstruction3Humid, 5)
            nudMinutesHumid.Visible = True
            If Not rwProfileDtl.IsNbrMinutesHumidNull Then
                nudMinutesHumid.Value = CDec(rwProfileDtl.NbrMinutesHumid)
            Else
                nudMinutesHumid.Value = 1
            End If
            SetAlignment(lblInstruction3Humid, nudMinutesHumid, 5)
            cboTimeIntervalHumid.Visible = True
            If Not rwProfileDtl.IsTimeIntervalHumidNull Then
                cboTimeIntervalHumid.SelectedItem = rwProfileDtl.TimeIntervalHumid
            Else
                cboTimeIntervalHumid.SelectedIndex = 1
            End If
            SetAlignment(nudMinutesHumid, cboTimeIntervalHumid, 5)
        End If

    End Sub

    ''' <summary>
    ''' Clears the editors whenever the grid has rows and the selection moves, then refills them
    ''' from the selected row unless a delete is pending. Switching to Update means the next Update
    ''' List edits that row in place, including the row reselected by Update List after its sort.
    ''' </summary>
    Private Sub dgvProfileDtls_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvProfileDtls.SelectionChanged

        If dgvProfileDtls.Rows.Count > 0 Then
            HideFields()
            ' Not binds more loosely than =, so this reads as: a selected row exists and DBAction
            ' is not Delete.
            If dgvProfileDtls.SelectedRows.Count > 0 And Not DBAction = DataBaseAction.Delete Then
                PopulateFields()
                DBAction = DataBaseAction.Update
            End If
        End If

    End Sub

    ''' <summary>
    ''' Places ctrl2 on ctrl1's top edge and space pixels past ctrl1's right edge. For example,
    ''' ctrl1 at Left 100 with Width 80 and space 5 puts ctrl2 at Left 185.
    ''' </summary>
    Private Sub SetAlignment(ByVal ctrl1 As Control, ByVal ctrl2 As Control, ByVal space As Integer)
        ctrl2.Top = ctrl1.Top
        ctrl2.Left = ctrl1.Left + ctrl1.Width + space
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prepares a new step. Insert is set first so the action handlers treat the following combo
    ''' box changes as edits to the new row.
    ''' </summary>
    Private Sub btnAddInstruction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddInstruction.Click
        DBAction = DataBaseAction.Insert
        HideFields()
        gbxTemperatureControl.Visible = True
        gbxHumidityControl.Visible = True
        lblStep.Visible = True
        nudStep.Visible = True
        intLargestStep = LargestStep()
        ' The offered step is one past the largest live step, so steps 1 to 4 give 5; the user may
        ' lower it to insert between existing steps.
        nudStep.Value = CDec(intLargestStep + 1)
        lblAction.Visible = True
        cboAction.Visible = True
        lblActionHumid.Visible = True
        cboActionHumid.Visible = True

        ' Created after the step box is set because the row copies its value. Index 0 is then
        ' selected on both action pickers so their handlers draw the panels from the new row.
        CreateDetailRow()
        cboAction.SelectedIndex = 0
        cboActionHumid.SelectedIndex = 0
    End Sub

    Private Sub CreateDetailRow()
        ' The row is detached and not in the table, so the grid and ResequenceSteps ignore it
        ' until Update List adds it.
        rwNewProfileDetail = dsSolvenex.ProfileDetail.NewProfileDetailRow
        rwNewProfileDetail.ProfileKey = rwProfileMaster.ProfileKey
        rwNewProfileDetail._Step = CInt(nudStep.Value)
    End Sub

    ''' <summary>
    ''' Returns the highest step among rows not marked deleted, or 0 for an empty table; steps 1, 3
    ''' and 2 give 3.
    ''' </summary>
    Private Function LargestStep() As Integer
        Dim mvarStep As Integer = 0

        If dsSolvenex.ProfileDetail.Rows.Count > 0 Then
            For Each rw As dsSolvenexEnvironmentTest.ProfileDetailRow In dsSolvenex.ProfileDetail
                ' Deleted rows are skipped because reading their current values throws.
                If rw.RowState <> DataRowState.Deleted AndAlso rw._Step > mvarStep Then
                    mvarStep = rw._Step
                End If
            Next
        End If

        Return mvarStep
    End Function

    ''' <summary>
    ''' Writes the chosen action into the row under edit and redraws the temperature panel from it,
    ''' so the instruction controls follow the choice before anything is saved. For a new row,
    ''' picking a Maintain entry shows the range and duration editors with defaults 60, 70 and 1.
    ''' </summary>
    Private Sub cboAction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAction.SelectedIndexChanged

        If DBAction = DataBaseAction.Insert Or cboAction.SelectedIndex > 0 Then
            HideTempFields()
            rwNewProfileDetail.Action = cboAction.SelectedItem.ToString
            DisplayDetailBase(rwNewProfileDetail)
        End If
        If cboAction.SelectedIndex = 0 Then
            HideTempFields()
            rwNewProfileDetail.Action = cboAction.SelectedItem.ToString
            DisplayDetailBase(rwNewProfileDetail)
        End If

    End Sub

    ''' <summary>
    ''' Humidity counterpart of the temperature handler, writing ActionHumid and redrawing the
    ''' humidity panel.
    ''' </summary>
    Private Sub cboActionHumid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboActionHumid.SelectedIndexChanged

        If DBAction = DataBaseAction.Insert Or cboActionHumid.SelectedIndex > 0 Then
            HideHumidFields()
            rwNewProfileDetail.ActionHumid = cboActionHumid.SelectedItem.ToString
            DisplayDetailBaseHumid(rwNewProfileDetail)
        End If
        If cboActionHumid.SelectedIndex = 0 Then
            HideHumidFields()
            rwNewProfileDetail.ActionHumid = cboActionHumid.SelectedItem.ToString
            DisplayDetailBaseHumid(rwNewProfileDetail)
        End If

    End Sub

    ''' <summary>
    ''' Turn actions offer two sources with nothing preselected, so the user must pick one, which
    ''' Update List enforces. Every other action gets the single source Temperature, preselected. A
    ''' null action leaves the list empty.
    ''' </summary>
    Private Sub LoadcboSource(ByVal rwDtl As dsSolvenexEnvironmentTest.ProfileDetailRow)
        cboSource.Items.Clear()
        If Not rwDtl.IsActionNull Then
            If rwDtl.Action.StartsWith("Turn") Then
                cboSource.Items.Add("Cooling")
                cboSource.Items.Add("Heating")
                cboSource.SelectedIndex = -1
            Else
                cboSource.Items.Add("Temperature")
                cboSource.SelectedIndex = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Humidity offers one source, Misting for Turn and Humidity otherwise, and it is preselected
    ''' whenever the action is not null.
    ''' </summary>
    Private Sub LoadcboSourceHumid(ByVal rwdtl As dsSolvenexEnvironmentTest.ProfileDetailRow)
        cboSourceHumid.Items.Clear()
        If Not rwdtl.IsActionHumidNull Then
            If rwdtl.ActionHumid.StartsWith("Turn") Then
                cboSourceHumid.Items.Add("Misting")
            Else
                cboSourceHumid.Items.Add("Humidity")
            End If
            cboSourceHumid.SelectedIndex = 0
        End If

    End Sub


    ''' <summary>
    ''' Commits the editors into rwNewProfileDetail. It decides how other steps must shift and
    ''' renumbers them, then writes the step, timestamp and both instructions. It adds a new row to
    ''' the table, resorts the grid and reselects the edited row. Nothing reaches the database until
    ''' Save List.
    ''' </summary>
    Private Sub btnUpdateList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateList.Click

        Dim mvarStep As Integer
        Try
            mvarStep = 0
            ' A Turn step has no source chosen in advance; stop before any step is renumbered.
            If cboAction.SelectedIndex > 0 AndAlso cboSource.SelectedItem Is Nothing Then MsgBox("Select a Source.", MsgBoxStyle.Exclamation, Text) : Return
            ' Worked cases with steps 1 to 5: updating step 2 to 4 is Update_Increase, so old 3
            ' and 4 become 2 and 3. Updating step 4 to 2 is Update_Decrease, so old 2 and 3 become
            ' 3 and 4. Inserting at 2 is Insert, so 2 to 5 become 3 to 6, and inserting at 6 or
            ' above needs no shift.
            With rwNewProfileDetail
                If DBAction = DataBaseAction.Update Then
                    If ._Step <> CInt(nudStep.Value) Then
                        If CInt(nudStep.Value) < ._Step Then
                            StepResequenceAction = ResequenceStep.Update_Decrease
                        Else
                            StepResequenceAction = ResequenceStep.Update_Increase
                        End If
                    Else
                        StepResequenceAction = ResequenceStep.None
                    End If
                ElseIf DBAction = DataBaseAction.Insert Then
                    ' The new row is still detached, so LargestStep and the shift below count only
                    ' existing rows.
                    If CInt(nudStep.Value) <= LargestStep() Then
                        StepResequenceAction = ResequenceStep.Insert
                    Else
                        StepResequenceAction = ResequenceStep.None
                    End If
                ElseIf DBAction = DataBaseAction.Delete Then
                    If ._Step <> LargestStep() Then
                        StepResequenceAction = ResequenceStep.Delete
                    Else
                        StepResequenceAction = ResequenceStep.None
                    End If
                Else
                    StepResequenceAction = ResequenceStep.None
                End If

                If StepResequenceAction <> ResequenceStep.None Then
                    ' The row's old step is passed before it is overwritten below; Update_Increase
                    ' and Update_Decrease need both numbers.
                    ResequenceSteps(StepResequenceAction, rwNewProfileDetail._Step, CInt(nudStep.Value))
                End If

                ._Step = CInt(nudStep.Value)
                ' Kept to find the edited row again after the grid is sorted.
                mvarStep = ._Step
                .TimeStamp = Now

                ' Temperature is written before humidity because the humidity routines append to
                ' the Description built here, joined by " and ". A "None" temperature leaves
                ' Description empty, so the humidity text starts it.
                If cboAction.SelectedItem.ToString = "None" Then
                    .SetActionNull()
                    .SetSourceNull()
                    .SetTimeIntervalNull()
                    InitNoRecordTemp()
                Else
                    .Action = cboAction.SelectedItem.ToString
                    .Source = cboSource.SelectedItem.ToString
                    If .Action.StartsWith("Turn") Then
                        InitTurnRecord()
                    ElseIf .Action.StartsWith("Adjust") Then
                        InitAdjustRecord()
                    ElseIf .Action.StartsWith("Maintain") Then
                        InitMaintainRecord()
                    End If
                End If

                ' A "None" humidity action leaves Description as the temperature part alone.
                If cboActionHumid.SelectedItem.ToString = "None" Then
                    .SetActionHumidNull()
                    .SetSourceHumidNull()
                    InitNoRecordHumid()
                Else
                    .ActionHumid = cboActionHumid.SelectedItem.ToString
                    .SourceHumid = cboSourceHumid.SelectedItem.ToString

                    If .ActionHumid.StartsWith("Turn") Then
                        InitTurnRecordHumid()
                    ElseIf .ActionHumid.StartsWith("Adjust") Then
                        InitAdjustRecordHumid()
                    ElseIf .ActionHumid.StartsWith("Maintain") Then
                        InitMaintainRecordHumid()
                    End If
                End If

            End With

            ' Existing rows are edited in place; only a row made by CreateDetailRow is still
            ' detached, and it is added here, which also puts it in the grid.
            rwNewProfileDetail.EndEdit()
            If rwNewProfileDetail.RowState = DataRowState.Detached Then
                dsSolvenex.ProfileDetail.AddProfileDetailRow(rwNewProfileDetail)
            End If

            ' Sorting by step shows the renumbered order. Selecting the matching row then raises
            ' SelectionChanged, which refills the editors and sets DBAction to Update.
            dgvProfileDtls.Sort(dgvProfileDtls.Columns("StepDataGridViewTextBoxColumn"), System.ComponentModel.ListSortDirection.Ascending)

            For Each rw As DataGridViewRow In dgvProfileDtls.Rows
                ' Compared as text because the cell holds an Object.
                If rw.Cells("StepDataGridViewTextBoxColumn").Value.ToString = mvarStep.ToString Then
                    rw.Selected = True
                End If
            Next

        Catch ex As Exception
            ' Errors are reported with the method name; changes already made to the rows stay in
            ' the table.
            MsgBox("ProfileDetail.btnUpdateList_Click error: " + ex.ToString, MsgBoxStyle.Critical, "Profile Detail Error")
        End Try

    End Sub

    ' the following sub procedures format each new record added to the grid
    Private Sub InitTurnRecord()

        Try
            With rwNewProfileDetail
                ' Stores the duration and interval and clears both temperature targets, which a
                ' Turn does not use. With 5 minutes, the text ends in " for 5 " followed by the
                ' interval text.
                .NbrMinutes = CInt(nudMinutes.Value)
                .TimeInterval = cboTimeInterval.SelectedItem.ToString
                .Description = .Action.Trim + " " + .Source + " for " + .NbrMinutes.ToString + " " + cboTimeInterval.SelectedItem.ToString
                .SetMinTargetTempNull()
                .SetMaxTargetTempNull()
            End With

        Catch ex As Exception
            MsgBox("ProfileDetail.InitTurnRecord error: " + ex.ToString, MsgBoxStyle.Critical, "Profile Detail Error")
        End Try

    End Sub

    Private Sub InitTurnRecordHumid()

        Try
            With rwNewProfileDetail
                ' Same as InitTurnRecord for humidity, except the text is appended to an existing
                ' temperature description with " and ".
                .NbrMinutesHumid = CInt(nudMinutesHumid.Value)
                .TimeIntervalHumid = cboTimeIntervalHumid.SelectedItem.ToString

                If .Description = "" Then
                    .Description = .ActionHumid.Trim + " " + .SourceHumid + " for " + .NbrMinutesHumid.ToString + " " + cboTimeIntervalHumid.SelectedItem.ToString
                Else
                    .Description = .Description + " and " + .ActionHumid.Trim + " " + .SourceHumid + " for " + .NbrMinutesHumid.ToString + " " + cboTimeIntervalHumid.SelectedItem.ToString
                End If

                .SetMinTargetHumidNull()
                .SetMaxTargetHumidNull()
            End With

        Catch ex As Exception
            MsgBox("ProfileDetail.InitTurnRecordHumid error: " + ex.ToString, MsgBoxStyle.Critical, "Profile Detail Error")
        End Try

    End Sub


    Private Sub InitAdjustRecord()

        Try
            With rwNewProfileDetail
                ' Only the minimum target is kept; maximum, minutes and interval are cleared. The
                ' "###.0" format always shows one decimal and drops a leading zero, so 72 gives
                ' "72.0" and 0.5 gives ".5".
                .MinTargetTemp = nudMinDegree.Value
                .Description = .Action.Trim + " " + .Source + " to " + .MinTargetTemp.ToString("###.0") + " degrees"
                .SetMaxTargetTempNull()
                .SetNbrMinutesNull()
                .SetTimeIntervalNull()
            End With

        Catch ex As Exception
            MsgBox("ProfileDetail.InitAdjustRecord error: " + ex.ToString, MsgBoxStyle.Critical, "Profile Detail Error")
        End Try

    End Sub

    Private Sub InitAdjustRecordHumid()

        Try
            With rwNewProfileDetail
                ' Same as InitAdjustRecord with percent; a target of 40 gives " to 40.0 percent"
                ' after the action and trimmed source.
                .MinTargetHumid = nudMinPercentHumid.Value

                If .Description = "" Then
                    .Description = .ActionHumid.Trim + " " + .SourceHumid.Trim + " to " + .MinTargetHumid.ToString("###.0") + " percent"
                Else
                    .Description = .Description + " and " + .ActionHumid.Trim + " " + .SourceHumid.Trim + " to " + .MinTargetHumid.ToString("###.0") + " percent"
                End If

                .SetMaxTargetHumidNull()
                .SetNbrMinutesHumidNull()
                .SetTimeIntervalHumidNull()
            End With

        Catch ex As Exception
            MsgBox("ProfileDetail.InitAdjustRecordHumid error: " + ex.ToString, MsgBoxStyle.Critical, "Profile Detail Error")
        End Try

    End Sub

    Private Sub InitMaintainRecord()

        Try
            With rwNewProfileDetail
                ' Stores both targets, the duration and the interval, and clears nothing because a
                ' Maintain uses every temperature field. Targets 60 and 70 with 1 minute give text
                ' containing " between 60.0 and 70.0 degrees for 1 ".
                .MinTargetTemp = nudMinDegree.Value
                .MaxTargetTemp = nudMaxDegree.Value
                .NbrMinutes = CInt(nudMinutes.Value)
                .TimeInterval = cboTimeInterval.SelectedItem.ToString
                .Description = .Action.Trim + " " + .Source + " between " + .MinTargetTemp.ToString("###.0") + " and " + .MaxTargetTemp.ToString("###.0") + " degrees for " + .NbrMinutes.ToString + " " + cboTimeInterval.SelectedItem.ToString
            End With

        Catch ex As Exception
            MsgBox("ProfileDetail.InitMaintainRecord error: " + ex.ToString, MsgBoxStyle.Critical, "Profile Detail Error")
        End Try

    End Sub

    Private Sub InitMaintainRecordHumid()

        Try
            With rwNewProfileDetail
                ' Humidity range, duration and interval, with the text appended after " and " when
                ' a temperature description exists.
                .MinTargetHumid = nudMinPercentHumid.Value
                .MaxTargetHumid = nudMaxPercentHumid.Value
                .NbrMinutesHumid = CInt(nudMinutesHumid.Value)
                .TimeIntervalHumid = cboTimeIntervalHumid.SelectedItem.ToString

                If .Description = "" Then
                    .Description = .ActionHumid.Trim + " " + .SourceHumid + " between " + .MinTargetHumid.ToString("###.0") + " and " + .MaxTargetHumid.ToString("###.0") + " percent for " + .NbrMinutesHumid.ToString + " " + cboTimeIntervalHumid.SelectedItem.ToString
                Else
                    .Description = .Description + " and " + .ActionHumid.Trim + " " + .SourceHumid + " between " + .MinTargetHumid.ToString("###.0") + " and " + .MaxTargetHumid.ToString("###.0") + " percent for " + .NbrMinutesHumid.ToString + " " + cboTimeIntervalHumid.SelectedItem.ToString
                End If

            End With

        Catch ex As Exception
            MsgBox("ProfileDetail.InitMaintainRecord error: " + ex.ToString, MsgBoxStyle.Critical, "Profile Detail Error")
        End Try

    End Sub

    Private Sub InitNoRecordTemp()

        Try
            ' Clears every temperature value and empties Description so the humidity routines
            ' start a fresh text; errors here are ignored.
            With rwNewProfileDetail
                .SetMaxTargetTempNull()
                .SetMinTargetTempNull()
                .SetTimeIntervalNull()
                .SetNbrMinutesNull()
                .SetTimeIntervalNull()
                .Description = ""
            End With

        Catch ex As Exception

        End Try

    End Sub

    Private Sub InitNoRecordHumid()

        Try
            ' Clears the humidity values only; Description keeps whatever temperature text was
            ' just built.
            With rwNewProfileDetail
                .SetMaxTargetHumidNull()
                .SetMinTargetHumidNull()
                .SetNbrMinutesHumidNull()
                .SetTimeIntervalHumidNull()
            End With

        Catch ex As Exception
            MsgBox("ProfileDetail.InitNoRecordHumid error: " + ex.ToString, MsgBoxStyle.Critical, "Profile Detail Error")
        End Try

    End Sub


    ''' <summary>
    ''' Shifts the steps of other rows in the table so that, once the caller gives the edited row
    ''' its new step, numbers run without gaps or duplicates. Rows marked deleted are skipped, and a
    ''' detached new row is never visited because it is not in the table.
    ''' </summary>
    Private Sub ResequenceSteps(ByVal pType As ResequenceStep, ByVal pOldValue As Integer, ByVal pNewValue As Integer)

        Try
            If pType = ResequenceStep.Insert Then
                ' increment all records >= pNewValue by 1
                For Each rw As dsSolvenexEnvironmentTest.ProfileDetailRow In dsSolvenex.ProfileDetail
                    If rw.RowState <> DataRowState.Deleted AndAlso pNewValue <= rw._Step Then
                        ' Inserting at 2 among 1 to 5 moves 2 to 5 up to 3 to 6, leaving 2 free.
                        rw._Step += 1
                        rw.EndEdit()
                    End If
                Next
            ElseIf pType = ResequenceStep.Delete Then
                ' decrement all records where Step > pOldValue by 1
                For Each rw As dsSolvenexEnvironmentTest.ProfileDetailRow In dsSolvenex.ProfileDetail
                    If rw.RowState <> DataRowState.Deleted Then
                        ' Deleting step 3 among 1 to 5 moves 4 and 5 down to 3 and 4.
                        If pOldValue < rw._Step Then
                            rw._Step -= 1
                            rw.EndEdit()
                        End If
                    End If
                Next
            ElseIf pType = ResequenceStep.Update_Decrease Then
                ' increment all records:  pNewValue <= rw.step And  pOldValue > rw.step
                For Each rw As dsSolvenexEnvironmentTest.ProfileDetailRow In dsSolvenex.ProfileDetail
                    ' Moving step 4 to 2 shifts 2 and 3 up to 3 and 4; the moved row itself, still
                    ' at 4, fails pOldValue > step and is left for the caller.
                    If rw.RowState <> DataRowState.Deleted AndAlso (pNewValue <= rw._Step And pOldValue > rw._Step) Then
                        rw._Step += 1
                    End If
                Next
            ElseIf pType = ResequenceStep.Update_Increase Then
                ' decrement all records:  pOldValue < rw.Step  And  pNewValue >= rw.Step
                For Each rw As dsSolvenexEnvironmentTest.ProfileDetailRow In dsSolvenex.ProfileDetail
                    ' Moving step 2 to 4 shifts 3 and 4 down to 2 and 3; the moved row, still at
                    ' 2, fails pOldValue < step.
                    If rw.RowState <> DataRowState.Deleted AndAlso (pOldValue < rw._Step And pNewValue >= rw._Step) Then
                        rw._Step -= 1
                    End If
                Next
            End If

        Catch ex As Exception
            MsgBox("ProfileDetail.ResequenceSteps error: " + ex.ToString, MsgBoxStyle.Critical, "Profile Detail Error")
        End Try

    End Sub

    Private Sub btnSaveList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveList.Click

        Try
            ' The adapter sends the inserts, edits and deletes recorded by each row's state; the
            ' reload then brings back the stored rows and selects the first one.
            taProfileDtl.Update(dsSolvenex.ProfileDetail)
            GetDetailRecords()
        Catch ex As Exception
            MsgBox("ProfileDetail.btnSaveList_Click error: " + ex.ToString, MsgBoxStyle.Critical, "Profile Detail Error")
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the selected step from the table and closes the gap behind it. DBAction is set
    ''' before the row goes so the SelectionChanged raised by the grid does not refill the editors.
    ''' rwNewProfileDetail is cleared because its row may be the one being deleted.
    ''' </summary>
    Private Sub btnDeleteInstruction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteInstruction.Click
        Dim intSelectedStep As Integer = 0
        Dim intProfileDtlKey As Integer
        Try
            ' Requires exactly one selected row; otherwise nothing changes.
            If dgvProfileDtls.SelectedRows.Count = 1 Then
                DBAction = DataBaseAction.Delete
                HideFields()
                rwNewProfileDetail = Nothing
                intProfileDtlKey = CInt(dgvProfileDtls.SelectedRows(0).Cells("ProfileDtlKeyDataGridViewTextBoxColumn").Value)
                For Each rw As dsSolvenexEnvironmentTest.ProfileDetailRow In dsSolvenex.ProfileDetail
                    ' Rows deleted earlier cannot be read, and deleting an unsaved row removes it
                    ' from the table, so the loop stops at the match.
                    If rw.RowState <> DataRowState.Deleted AndAlso intProfileDtlKey = rw.ProfileDtlKey Then
                        intSelectedStep = rw._Step
                        rw.Delete()
                        rw.EndEdit()
                        Exit For
                    End If
                Next
                ' Every later step moves down by one, so deleting 2 of 1 to 4 leaves 1, 2, 3.
                ' Errors during the delete are ignored.
                ResequenceSteps(ResequenceStep.Delete, intSelectedStep, 0)
            End If

        Catch ex As Exception

        End Try
    End Sub


    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

        ' Opens a new help window on each click, passing values taken from this form's bounds: 100
        ' below its top, and its right edge.
        frmHelp = New frmProfileDtlHelp
        frmHelp.tmpTop = Me.Top + 100
        frmHelp.tmpLeft = Me.Left + Me.Width
        frmHelp.Show()

    End Sub


End Class
