' Edits test profile master records. It loads every profile into a list box, copies the chosen
' row's columns into the controls, and writes control changes back into that same row through
' shared change handlers. DBAction controls those handlers: SelectRec while PopulateFields fills
' the controls, so nothing is written back; Insert after the add button; Update once a profile is
' shown or saved. The RowChanged handler hooked at load sets ProfileMasterChanged, and the save
' button writes to the database only when that flag is set and validation passes. The valve type
' ("Regular" or any other value) picks the stop-on options and which environment controls are
' visible.
Option Explicit On
Option Strict On

Public Class frmTestProfile

#Region "Member Variables"
    ''' <summary>
    ''' States read by every change handler. SelectRec makes them skip writing to rwSelected, while
    ''' Insert and Update let them enable the Save button.
    ''' </summary>
    Private Enum DataBaseAction As Integer
        SelectRec = 0
        Insert = 1
        Update = 2
        Delete = 3
    End Enum

    ''' <summary>
    ''' Holds the ProfileMaster table that all profiles are filled into. Clearing or refilling that
    ''' table leaves rwSelected pointing at a row outside it until SetSelectedRow runs again.
    ''' </summary>
    Private WithEvents dsSolvenex As New dsSolvenexEnvironmentTest
    Private taProfileMaster As New dsSolvenexEnvironmentTestTableAdapters.ProfileMasterTableAdapter
    ''' <summary>
    ''' The row that every field handler writes into. It is Nothing when the table is empty or the
    ''' list selection matches no profile name.
    ''' </summary>
    Public rwSelected As dsSolvenexEnvironmentTest.ProfileMasterRow

    'Profile Valve Test Detail
    Private taProfileValveTest As New dsSolvenexEnvironmentTestTableAdapters.ProfileValveTestDtlTableAdapter
    Private rwProfileValveTest As dsSolvenexEnvironmentTest.ProfileValveTestDtlRow

    'Profile Detail - EnvStep - Information
    Private taProfileDtl As New dsSolvenexEnvironmentTestTableAdapters.ProfileDetailTableAdapter
    Private rwProfileDtl As dsSolvenexEnvironmentTest.ProfileDetailRow

    ''' <summary>
    ''' Both values are copied from the selected row in PopulateFields.
    ''' </summary>
    Private RowKey As Integer = 0     'Identity column value of current Serial Record
    Private LastUpdate As Date        'TimeStamp to compare for detection of update conflict
    Private DBAction As DataBaseAction
    ''' <summary>
    ''' Gates the database write in btnSaveProfile_Click; it is set by mMstrRowChanged.
    ''' </summary>
    Private ProfileMasterChanged As Boolean = False

    ''' <summary>
    ''' Order matters, because ValidateData, btnSaveProfile_Click and
    ''' cboStopTestOn_SelectedIndexChanged switch on the selected index. Index 0 is time in both
    ''' lists, index 1 is environment cycles for Regular but valve test cycles otherwise, and index
    ''' 2 exists only for Regular.
    ''' </summary>
    Private StopTestOn_RegOpt() As String = {"Maximum Time", "Environment Cycles", "Valve Test Cycles"}
    Private StopTestOn_CanOpt() As String = {"Maximum Time", "Valve Test Cycles"}

#End Region


#Region "Form Events"
    ''' <summary>
    ''' Connection strings must be set before the first Fill. DBAction is still its default
    ''' SelectRec here, so the change events raised by these default values do not write into any
    ''' row.
    ''' </summary>
    Private Sub frmTestProfile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call Set_DBConnectionString()
            Call GetAllProfiles()

            cboMaxTimeUOM.SelectedIndex = 0

            nudMaxMinutes.Value = 1
            ' -1 marks a count that the current stop condition does not use; ValidateData and the
            ' stop-on handler follow the same convention.
            nudValveTestCount.Value = -1
            nudCycleCount.Value = -1

            'Set these to disabled for Regular Valve
            nudCycleCount.Enabled = False
            nudValveTestCount.Enabled = False

            ' Hooked only after the initial fill, so loading the table does not set
            ' ProfileMasterChanged; later refills from save or delete do raise it.
            AddHandler dsSolvenex.ProfileMaster.ProfileMasterRowChanged, AddressOf mMstrRowChanged
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile_Loads:  {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Picks and shows a profile once the form is visible. The form moves to Update only when at
    ''' least one profile exists; with an empty table DBAction stays SelectRec, and edits are
    ''' ignored until Add sets Insert.
    ''' </summary>
    Private Sub frmTestProfile_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        If dsSolvenex.ProfileMaster.Count > 0 Then
            Call SetSelectedRow()
            Call PopulateFields()

            DBAction = DataBaseAction.Update
        End If
        ' Stays disabled until a change handler running under Update or Insert enables it.
        btnSaveProfile.Enabled = False

    End Sub


    ''' <summary>
    ''' All three adapters use the same settings string.
    ''' </summary>
    Private Sub Set_DBConnectionString()

        taProfileMaster.Connection.ConnectionString = My.Settings.SettingsConnectionString
        taProfileValveTest.Connection.ConnectionString = My.Settings.SettingsConnectionString
        taProfileDtl.Connection.ConnectionString = My.Settings.SettingsConnectionString
    End Sub

    ''' <summary>
    ''' Reloads the whole table from the database and rebuilds the list in table order; rows are
    ''' later matched to list items by name, not by index.
    ''' </summary>
    Private Sub GetAllProfiles()

        Try
            dsSolvenex.ProfileMaster.Clear()
            taProfileMaster.Fill(dsSolvenex.ProfileMaster)
            tssRecCount.Text = dsSolvenex.ProfileMaster.Rows.Count.ToString

            If lstProfiles.Items.Count > 0 Then
                lstProfiles.Items.Clear()
            End If

            If dsSolvenex.ProfileMaster.Count > 0 Then
                For Each row As dsSolvenexEnvironmentTest.ProfileMasterRow In dsSolvenex.ProfileMaster
                    lstProfiles.Items.Add(row.ProfileName)
                Next
            End If

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile.GetAllProfiles:  {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the stop-on items for the valve type. Any value other than exactly "Regular" gets
    ''' the two-option list. When rwSelected or its ValveType is null, nothing is cleared and the
    ''' old items stay.
    ''' </summary>
    Private Sub LoadStopOnComboData()
        Try

            If Not (rwSelected Is Nothing OrElse rwSelected.IsValveTypeNull) Then
                cboStopTestOn.Items.Clear()

                If rwSelected.ValveType = "Regular" Then                    'Load the Regular Options for Stop On
                    For i = 0 To StopTestOn_RegOpt.Count - 1
                        cboStopTestOn.Items.Add(StopTestOn_RegOpt(i))
                    Next
                Else                                                        'Load the CanBus options for Stop On
                    For i = 0 To StopTestOn_CanOpt.Count - 1
                        cboStopTestOn.Items.Add(StopTestOn_CanOpt(i))
                    Next
                End If
            End If
            

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile.LoadStopOnComboData:  {0}", ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Finds rwSelected by the selected list name, or takes row 0 when nothing is selected (none when
    ''' the table is empty). It then shows or hides the environment controls for the valve type.
    ''' </summary>
    Private Sub SetSelectedRow()
        Try
            Dim foundName As String = ""

            ' Matching is by exact name, and the first equal row wins. If no row matches,
            ' rwSelected stays Nothing.
            If lstProfiles.SelectedIndex >= 0 Then
                foundName = lstProfiles.SelectedItem.ToString
                'find the selected Profile in Profile Mstr table and populate fields
                If Not rwSelected Is Nothing Then
                    rwSelected = Nothing
                End If

                For Each r As dsSolvenexEnvironmentTest.ProfileMasterRow In dsSolvenex.ProfileMaster
                    If foundName = r.ProfileName Then
                        rwSelected = r
                        Exit For
                    End If
                Next
            Else
                'Set the rwSelected row as the first in the ProfileMaster Table, or none when it is empty
                rwSelected = dsSolvenex.ProfileMaster.FirstOrDefault()
            End If


            ' A null valve type leaves visibility as it was. Only the Regular branch sets
            ' nudValveCount.Maximum to 8; the other branch hides that control but keeps its
            ' maximum.
            If rwSelected IsNot Nothing AndAlso rwSelected.IsValveTypeNull = False Then

                If rwSelected.ValveType = "Regular" Then
                    'Handle Log Env Step information and Cycle count
                    lblLogEnvironment.Visible = True
                    nudLogEnvironment.Visible = True
                    cboEnvironmentUOM.Visible = True
                    lblCycleCount.Visible = True
                    nudCycleCount.Visible = True
                    btnProfileDetails.Visible = True
                    nudValveCount.Maximum = 8
                    lblValveNumber.Visible = True
                    nudValveCount.Visible = True
                Else                    'The selected Valve is a Can Bus test
                    lblLogEnvironment.Visible = False
                    nudLogEnvironment.Visible = False
                    cboEnvironmentUOM.Visible = False
                    lblCycleCount.Visible = False
                    nudCycleCount.Visible = False
                    btnProfileDetails.Visible = False
                    lblValveNumber.Visible = False
                    nudValveCount.Visible = False
                End If
            End If

            

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile.SetSelectedRow:  {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies rwSelected into the controls. DBAction is held at SelectRec for the duration so the
    ''' change handlers raised by these assignments do not write the same values back or enable
    ''' Save. If a step throws (for example, rwSelected is Nothing after the last profile is
    ''' deleted), the catch logs it and the restore at the end is skipped, leaving DBAction at
    ''' SelectRec.
    ''' </summary>
    Private Sub PopulateFields()
        Try
            Dim prevAction As DataBaseAction = DBAction

            DBAction = DataBaseAction.SelectRec

            RowKey = rwSelected.ProfileKey
            LastUpdate = rwSelected.TimeStamp
            lblProfileName.Text = rwSelected.ProfileName
            txtProfileDescription.Text = rwSelected.Description
            txtCreatedBy.Text = rwSelected.Creator
            dtpDateCreated.Value = rwSelected.CreateDate
            nudCycleCount.Value = rwSelected.CycleCount
            nudMaxMinutes.Value = rwSelected.MaxRunTime
            nudValveCount.Value = rwSelected.ValveCount
            nudLogEnvironment.Value = rwSelected.LogEnvironmentFreq
            cboEnvironmentUOM.Text = rwSelected.LogEnvironmentUOM

            If rwSelected IsNot Nothing AndAlso rwSelected.IsValveTypeNull = False Then
                Dim i As Integer = 0

                ' The loop does not stop at a match, so the last equal item wins. With no match,
                ' the previous selection stays.
                For Each o As Object In cboValveType.Items
                    If rwSelected.ValveType = o.ToString Then
                        cboValveType.SelectedIndex = i
                    End If

                    i += 1
                Next
            End If

            ' The stop-on list must be the one for this row's valve type before it is matched.
            LoadStopOnComboData()
            If rwSelected IsNot Nothing AndAlso rwSelected.IsStopTestOnNull = False Then
                Dim i As Integer = 0

                ' The stored text must equal one of the item strings exactly.
                For Each o As Object In cboStopTestOn.Items
                    If rwSelected.StopTestOn = o.ToString Then
                        cboStopTestOn.SelectedIndex = i
                    End If

                    i += 1
                Next
            End If


            ' A null count is shown as 1.
            If rwSelected.IsValveTestCountNull Then
                nudValveTestCount.Value = 1
            Else
                nudValveTestCount.Value = rwSelected.ValveTestCount
            End If

            If rwSelected.IsStatusNull Then
                ' Index 2 is the Incomplete status, as btnProfileDetails_Click also assumes.
                cboStatus.SelectedIndex = 2
            Else
                cboStatus.Text = rwSelected.Status
            End If

            If rwSelected.IsMaxTimeUOMNull Then
                cboMaxTimeUOM.SelectedIndex = 0
            Else
                cboMaxTimeUOM.Text = rwSelected.MaxTimeUOM
            End If

            DBAction = prevAction

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile.PopulateFields:  {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when at least one detail row of rwSelected's profile has an Action or
    ''' ActionHumid that is not null and not "NONE" in any case. For example, rows with Action
    ''' "none" and ActionHumid "Heat" give True, while rows where both are null or "NONE" give
    ''' False. Each call reads a fresh table from the database. No rows or an exception gives False.
    ''' </summary>
    Private Function ValidEnvironmentSteps(ByVal pProfileMstrKey As Int32) As Boolean
        Dim rv As Boolean = False
        Dim envSteps As New dsSolvenexEnvironmentTest.ProfileDetailDataTable

        Try
            taProfileDtl.FillByProfileKey(envSteps, rwSelected.ProfileKey)

            For Each er As dsSolvenexEnvironmentTest.ProfileDetailRow In envSteps
                If er.IsActionNull = False AndAlso er.Action.ToUpper <> "NONE" Then
                    rv = True
                End If

                If er.IsActionHumidNull = False AndAlso er.ActionHumid.ToUpper <> "NONE" Then
                    rv = True
                End If
            Next

            Return rv
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfileValidEnvironmentSteps:  {0}", ex.ToString)
            Return rv
        End Try

    End Function

    ''' <summary>
    ''' Also runs when the save handler sets SelectedIndex in code. Save is disabled because the
    ''' freshly loaded values have no edits yet.
    ''' </summary>
    Private Sub lstProfiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstProfiles.SelectedIndexChanged
        Call SetSelectedRow()
        Call PopulateFields()

        btnSaveProfile.Enabled = False
        btnAddProfile.Enabled = True

    End Sub

    ''' <summary>
    ''' Opens the environment-step editor modally for the current profile and assumes rwSelected is
    ''' set. Afterwards, if no active step remains, the status is set to Incomplete and the save
    ''' handler is called directly, so ValidateData and the usual write path still apply.
    ''' </summary>
    Private Sub btnProfileDetails_Click(sender As Object, e As EventArgs) Handles btnProfileDetails.Click
        Dim frmDtl As New frmProfileDetails

        frmDtl.ProfileKey = rwSelected.ProfileKey
        frmDtl.ShowDialog()

        If Not ValidEnvironmentSteps(rwSelected.ProfileKey) Then
            ' Under Update or Insert, the shared combo handler copies this status into rwSelected
            ' before the save runs.
            cboStatus.SelectedIndex = 2     'Incomplete

            btnSaveProfile_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts a new profile. A blank or cancelled input does nothing. A name equal (case-sensitive,
    ''' after trimming) to an existing profile is refused. Otherwise the list and the other buttons
    ''' are locked until a save re-enables them.
    ''' </summary>
    Private Sub btnAddProfile_Click(sender As Object, e As EventArgs) Handles btnAddProfile.Click
        Dim input As String
        Try

            input = InputBox("Enter the Test Profile Name", "New Test Profile")

            If input.Trim <> "" Then
                For Each pRow As dsSolvenexEnvironmentTest.ProfileMasterRow In dsSolvenex.ProfileMaster
                    If input.Trim = pRow.ProfileName Then
                        MsgBox("The profile '" & input & "' already exists." & ControlChars.NewLine & "Please choose another name.", MsgBoxStyle.Exclamation, "Duplicate Profile Name Error")
                        Return
                    End If
                Next

                btnAddProfile.Enabled = False
                btnProfileDetails.Enabled = False
                btnValveTestDef.Enabled = False
                lstProfiles.SelectedItems.Clear()
                lstProfiles.Enabled = False

                btnSaveProfile.Enabled = True

                ' The label keeps the untrimmed text, and AddNewProfileMaster stores that label
                ' text as ProfileName.
                lblProfileName.Text = input
                ' With no profile yet there is no row for the field handlers to write into, so a
                ' placeholder row is added; AddNewProfileMaster clears it before adding the new row.
                If rwSelected Is Nothing Then rwSelected = dsSolvenex.ProfileMaster.AddProfileMasterRow(input.Trim, Now, "", 1, 1, 1, "", Now, "Minutes", 1, "Incomplete", 1, "Minutes", "Maximum Time", "Regular")
                Call ClearFields()

                ' From here the change handlers enable Save, and for Regular profiles ValidateData
                ' forces the status to Incomplete.
                DBAction = DataBaseAction.Insert
            End If
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile.btnAddProfile_Click:  {0}", ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Fills in null MaxTimeUOM/StopTestOn and forces the unused counts to -1. Some values are
    ''' corrected in place, only some failures return False, and an exception returns False.
    ''' </summary>
    Private Function ValidateData() As Boolean
        ValidateData = True

        Try

            ' Null columns are filled from the current combo selection. A combo with no selection
            ' throws, which the catch turns into False.
            If rwSelected.IsMaxTimeUOMNull Then
                rwSelected.MaxTimeUOM = cboMaxTimeUOM.SelectedItem.ToString
            End If

            If rwSelected.IsStopTestOnNull Then
                rwSelected.StopTestOn = cboStopTestOn.SelectedItem.ToString
            End If

            ' Each stop condition keeps only its own limit and sets the others to -1. These
            ' assignments raise ValueChanged, so under Update or Insert the corrected values reach
            ' rwSelected. For example, a Regular profile with index 1 and cycle count 0 gets count
            ' 1 and a message, MaxMinutes and ValveTestCount become -1, and the result is still
            ' True.
            If rwSelected.ValveType = "Regular" Then
                Select Case cboStopTestOn.SelectedIndex
                    Case 0                  'Stop On Time
                        If nudMaxMinutes.Value < 1 Then
                            nudMaxMinutes.Value = 1
                            Me.DisplayUserMsg("The Maximum Test Time must be at least 1 minute.", nudMaxMinutes)
                        End If

                        nudCycleCount.Value = -1
                        nudValveTestCount.Value = -1
                    Case 1                  'Cycles
                        If nudCycleCount.Value < 1 Then
                            nudCycleCount.Value = 1
                            Me.DisplayUserMsg("The Cycle Count must be at least 1 cycle.", nudCycleCount)
                        End If

                        nudMaxMinutes.Value = -1
                        nudValveTestCount.Value = -1
                    Case 2                  'ValveTestCount
                        If nudValveTestCount.Value < 1 Then
                            Me.DisplayUserMsg("The Valve Test Cycle count must be at least 1.", nudValveTestCount)
                            nudValveTestCount.Value = 1

                            ValidateData = False
                        End If

                        nudMaxMinutes.Value = -1
                        nudCycleCount.Value = -1

                End Select

                ' Loads the saved valve-test detail rows for this key so their number can be
                ' compared with the valve count.
                taProfileValveTest.FillByProfileKey(dsSolvenex.ProfileValveTestDtl, rwSelected.ProfileKey)

                ' For example, a valve count of 4 with 3 detail rows sets the status to Incomplete
                ' and shows the message. On Insert the status is always forced to Incomplete, but
                ' the message is suppressed.
                If nudValveCount.Value <> dsSolvenex.ProfileValveTestDtl.Rows.Count Or DBAction = DataBaseAction.Insert Then
                    cboStatus.SelectedIndex = 2

                    If DBAction <> DataBaseAction.Insert Then
                        Me.DisplayUserMsg("The Valve Count does not match Valve Test Detail Count. " & vbCrLf & _
                                          "Status value will be set to Incomplete until the this issue has been corrected." & vbCrLf & vbCrLf & _
                                          "Please use the Define Valve Test screen to create " & nudValveCount.Value.ToString & " entries." & vbCrLf, nudValveCount)

                    End If

                End If

            Else                                        'The valve type is CanBus needs Max Runtime or ValveTestCount

                Select Case cboStopTestOn.SelectedIndex
                    Case 0
                        If nudMaxMinutes.Value < 1 Then
                            nudMaxMinutes.Value = 1
                            Me.DisplayUserMsg("The Maximum Test Time must be at least 1 minute.", nudMaxMinutes)
                        End If

                        nudCycleCount.Value = -1
                        nudValveTestCount.Value = -1
                    Case 1
                        If nudValveTestCount.Value < 1 Then
                            Me.DisplayUserMsg("The Valve Test Cycle count must be at least 1.", nudValveTestCount)
                            nudValveTestCount.Value = 1

                            ValidateData = False
                        End If

                        nudMaxMinutes.Value = -1
                        nudCycleCount.Value = -1

                End Select
            End If

            ' Only this check and the valve-test-count checks make the result False for a value
            ' the user entered.
            If lblProfileName.Text.Trim = "" Then
                Me.DisplayUserMsg("The Profile Name is required.")

                ValidateData = False
            End If

            ' A Regular profile needs a non-blank environment unit. A combo with no selection
            ' throws here and yields False through the catch.
            If rwSelected.ValveType = "Regular" Then
                If IsDBNull(cboEnvironmentUOM.SelectedItem.ToString.Trim) Then
                    Me.DisplayUserMsg("Select a value for the Environment Unit of Measure", cboEnvironmentUOM)

                    ValidateData = False
                End If

                If cboEnvironmentUOM.SelectedItem.ToString.Trim = "" Then
                    Me.DisplayUserMsg("Select a value for the Environment Unit of Measure", cboEnvironmentUOM)

                    ValidateData = False
                End If
            End If
            

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile.ValidateData:  {0}", ex.ToString)
            ValidateData = False
        End Try

    End Function

    ''' <summary>
    ''' Builds the new master row from the current control values. Clearing the table first drops
    ''' the placeholder row and any other loaded rows. Clear removes rows rather than marking them
    ''' deleted, so the following adapter Update inserts only this one Added row. rwSelected is not
    ''' moved to the new row; the reselection after the save handles that.
    ''' </summary>
    Private Sub AddNewProfileMaster()
        Try
            Dim newProfMstr As dsSolvenexEnvironmentTest.ProfileMasterRow
            Dim NewDescr As String

            dsSolvenex.ProfileMaster.Clear()
            newProfMstr = dsSolvenex.ProfileMaster.NewProfileMasterRow

            With newProfMstr
                .ProfileName = lblProfileName.Text
                .CreateDate = Now()
                .Creator = txtCreatedBy.Text.Trim
                .MaxRunTime = CInt(nudMaxMinutes.Value)
                .CycleCount = CInt(nudCycleCount.Value)
                .ValveCount = CInt(nudValveCount.Value)
                .Description = txtProfileDescription.Text.Trim
                .TimeStamp = Now()
                .Status = cboStatus.SelectedItem.ToString
                .LogEnvironmentUOM = cboEnvironmentUOM.SelectedItem.ToString
                .LogEnvironmentFreq = CInt(nudLogEnvironment.Value)
                .ValveTestCount = CInt(nudValveTestCount.Value)
                .MaxTimeUOM = cboMaxTimeUOM.SelectedItem.ToString
                .StopTestOn = cboStopTestOn.SelectedItem.ToString
                .ValveType = cboValveType.SelectedItem.ToString
            End With

            newProfMstr.EndEdit()

            If newProfMstr.HasVersion(DataRowVersion.Proposed) Then
                NewDescr = newProfMstr("Description", DataRowVersion.Proposed).ToString
            End If

            ' Adding the row raises RowChanged, which sets ProfileMasterChanged.
            dsSolvenex.ProfileMaster.AddProfileMasterRow(newProfMstr)

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile.AddNewProfileMaster:  {0}", ex.ToString)
            MsgBox("Error adding Record to ProfileMaster Table in DataSet" & ControlChars.NewLine & ex.ToString, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Resets the controls to new-profile defaults, with status index 2 (Incomplete). Each
    ''' assignment raises its change event, so unless DBAction is SelectRec, the handlers copy these
    ''' defaults into rwSelected.
    ''' </summary>
    Private Sub ClearFields()
        Try

            txtProfileDescription.Text = ""
            txtCreatedBy.Text = ""

            dtpDateCreated.Value = Now

            nudCycleCount.Value = 1
            nudLogEnvironment.Value = 1
            nudMaxMinutes.Value = 1
            nudValveCount.Value = 1
            nudValveTestCount.Value = 1

            'default to Minutes
            cboEnvironmentUOM.SelectedIndex = 1
            cboStatus.SelectedIndex = 2
            cboMaxTimeUOM.SelectedIndex = 0
            ' This also runs cboStopTestOn_SelectedIndexChanged, which sets the cycle and
            ' valve-test counts set above back to -1. With no stop-on items, this line throws and
            ' is logged.
            cboStopTestOn.SelectedIndex = 0
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile.ClearFields:  {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a modal error box and then moves focus to the control, if one was given, so the user
    ''' lands on the field at fault.
    ''' </summary>
    Private Sub DisplayUserMsg(ByVal pMsg As String, Optional ByVal pCtrl As Control = Nothing)
        Try

            Call MsgBox(pMsg, MsgBoxStyle.Critical, "Test Profile Issue")
            If Not pCtrl Is Nothing Then
                pCtrl.Focus()
            End If
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile.DisplayUserMsg:  {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Order of steps: ValidateData first, then the Regular-only stop-condition checks, then a
    ''' database write only if some ProfileMaster row changed. Insert adds the new row and updates
    ''' the table, and Update sends only rwSelected. Any failed check returns before the list is
    ''' reloaded, so the form keeps its current state.
    ''' </summary>
    Private Sub btnSaveProfile_Click(sender As Object, e As EventArgs) Handles btnSaveProfile.Click
        Try
            If ValidateData() Then
                If rwSelected.ValveType = "Regular" Then                    'Validate Valve Count and ProfileValveTestDetail entries and Stop on Values
                    Dim envSteps As Boolean

                    Select Case cboStopTestOn.SelectedIndex
                        Case 1                              'Stop On Cycles
                            ' Stopping on environment cycles needs at least one active step to
                            ' cycle through.
                            envSteps = ValidEnvironmentSteps(rwSelected.ProfileKey)         'There must be at least 1 Environment Step to cycle 

                            If envSteps = False Then        'There are no environment steps to Exercise
                                Me.DisplayUserMsg("The test is to Stop after a predetermined number of Environment Cycles." & vbCrLf & _
                                                  "There must be at least 1 cycle to test.", nudCycleCount)
                                Return
                            End If

                        Case 2                              'Stop on Valve Cycles
                            ' Any value below 1 is reset to 1, and the save stops so the user can
                            ' review it.
                            If nudValveCount.Value < 1 Then
                                Call DisplayUserMsg("This test is designed to test Valves.  There must be at least 1 Valve to test." & vbCrLf & _
                                                "The Valve Cycle count must be at least 1.", nudValveCount)
                                nudValveCount.Value = 1
                                Return
                            End If
                    End Select
                End If

                If ProfileMasterChanged Then
                    If DBAction = DataBaseAction.Insert Then
                        AddNewProfileMaster()

                        rwSelected.EndEdit()
                        taProfileMaster.Update(dsSolvenex.ProfileMaster)
                    ElseIf DBAction = DataBaseAction.Update Then
                        rwSelected.EndEdit()
                        ' Passing the single row sends only that row's change, not other pending
                        ' rows in the table.
                        taProfileMaster.Update(rwSelected)
                    ElseIf DBAction = DataBaseAction.Delete Then
                        rwSelected.EndEdit()
                        taProfileMaster.Update(dsSolvenex.ProfileMaster)
                    End If
                End If
            Else
                Return
            End If

            ' Runs after a valid save, whether or not anything was written.
            Call GetAllProfiles()
            Dim insInd As Integer = 0

            ' Finds the list index whose text equals the label. For items "A","B","C" and label
            ' "B", insInd ends at 1. With no match, insInd equals the item count and setting
            ' SelectedIndex throws, which the catch reports.
            For Each lstItem As Object In lstProfiles.Items
                If lstItem.ToString = lblProfileName.Text Then       'Found the newly added profile
                    Exit For
                End If

                insInd += 1
            Next

            ' Changing the index raises SelectedIndexChanged, which re-resolves rwSelected from
            ' the fresh table and refills the fields.
            lstProfiles.SelectedIndex = insInd

            DBAction = DataBaseAction.Update
            btnAddProfile.Enabled = True
            btnProfileDetails.Enabled = True
            btnValveTestDef.Enabled = True

            lstProfiles.Enabled = True
            btnSaveProfile.Enabled = False

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile.btnSaveProfile_Click:  {0}", ex.ToString)
            MsgBox("Error Saving Record to ProfileMaster Table in DataSet" & ControlChars.NewLine & ex.ToString, MsgBoxStyle.Critical, Text & " - Error")
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both text boxes and routed by control name. Trimmed text is written only when it
    ''' differs from the stored value after trimming, so edits that only add whitespace do not
    ''' change the row.
    ''' </summary>
    Private Sub txtCreatedBy_TextChanged(sender As Object, e As EventArgs) Handles txtProfileDescription.TextChanged, txtCreatedBy.TextChanged
        Dim sndr As TextBox

        Try
            If DBAction <> DataBaseAction.SelectRec AndAlso _
               Not rwSelected Is Nothing Then 'Not filling fields on shown

                If TypeOf (sender) Is TextBox Then
                    sndr = CType(sender, TextBox)

                    Select Case sndr.Name
                        Case "txtCreatedBy"
                            If rwSelected.Creator.Trim <> txtCreatedBy.Text.Trim Then
                                rwSelected.Creator = txtCreatedBy.Text.Trim
                            End If
                        Case "txtProfileDescription"
                            If rwSelected.Description.Trim <> txtProfileDescription.Text.Trim Then
                                rwSelected.Description = txtProfileDescription.Text.Trim
                            End If

                    End Select
                End If

                If DBAction = DataBaseAction.Update Or DBAction = DataBaseAction.Insert Then
                    btnSaveProfile.Enabled = True
                    btnAddProfile.Enabled = False
                End If
            End If
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile.txtCreatedBy_TextChanged:  {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by five numeric controls and routed by control name. Each value is copied to its
    ''' matching column, which raises RowChanged and sets ProfileMasterChanged.
    ''' </summary>
    Private Sub nudCycleCount_ValueChanged(sender As Object, e As EventArgs) Handles nudCycleCount.ValueChanged, _
                                                                                     nudMaxMinutes.ValueChanged, _
                                                                                     nudValveCount.ValueChanged, _
                                                                                     nudValveTestCount.ValueChanged, _
                                                                                     nudLogEnvironment.ValueChanged
        Dim nud As NumericUpDown
        Try
            If DBAction <> DataBaseAction.SelectRec Then 'Don't change when filling fields on shown
                nud = CType(sender, NumericUpDown)

                If Not rwSelected Is Nothing Then
                    Select Case nud.Name
                        Case "nudCycleCount"
                            rwSelected.CycleCount = CInt(nudCycleCount.Value)
                        Case "nudLogEnvironment"
                            rwSelected.LogEnvironmentFreq = CInt(nudLogEnvironment.Value)
                        Case "nudMaxMinutes"
                            rwSelected.MaxRunTime = CInt(nudMaxMinutes.Value)
                        Case "nudValveCount"
                            rwSelected.ValveCount = CInt(nudValveCount.Value)
                        Case "nudValveTestCount"
                            rwSelected.ValveTestCount = CInt(nudValveTestCount.Value)

                    End Select
                End If

                If DBAction = DataBaseAction.Update Or DBAction = DataBaseAction.Insert Then
                    btnSaveProfile.Enabled = True
                    btnAddProfile.Enabled = False
                End If
            End If
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile.nudCycleCount_ValueChanged:  {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by five combos and routed by control name; each copies its selected item text to the
    ''' matching column. A valve type change also rebuilds the stop-on items. cboStopTestOn also has
    ''' its own handler, and both run.
    ''' </summary>
    Private Sub cboEnvironmentUOM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEnvironmentUOM.SelectedIndexChanged, _
                                                                                              cboStatus.SelectedIndexChanged, _
                                                                                              cboMaxTimeUOM.SelectedIndexChanged, _
                                                                                              cboValveType.SelectedIndexChanged, _
                                                                                              cboStopTestOn.SelectedIndexChanged
        Dim cbo As ComboBox

        Try
            If DBAction <> DataBaseAction.SelectRec Then 'Don't change when filling fields on shown
                cbo = CType(sender, ComboBox)

                If Not rwSelected Is Nothing Then
                    Select Case cbo.Name
                        Case "cboValveType"
                            rwSelected.ValveType = cboValveType.SelectedItem.ToString
                            LoadStopOnComboData()
                        Case "cboEnvironmentUOM"
                            rwSelected.LogEnvironmentUOM = cboEnvironmentUOM.SelectedItem.ToString
                        Case "cboStatus"
                            rwSelected.Status = cboStatus.SelectedItem.ToString
                        Case "cboMaxTimeUOM"
                            rwSelected.MaxTimeUOM = cboMaxTimeUOM.SelectedItem.ToString
                        Case "cboStopTestOn"
                            rwSelected.StopTestOn = cboStopTestOn.SelectedItem.ToString

                    End Select
                End If


                ' Re-resolves rwSelected from the list selection, or the first row when nothing is
                ' selected, and refreshes which controls are shown for the valve type.
                SetSelectedRow()

                If DBAction = DataBaseAction.Update Or DBAction = DataBaseAction.Insert Then
                    btnSaveProfile.Enabled = True
                    btnAddProfile.Enabled = False
                End If
            End If
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile.cboEnvironmentUOM_SelectedIndexChanged:  {0}", ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' A Regular profile opens the valve test definition with the current valve count and key. Any
    ''' other type opens the CAN bus detail form, which the Using block disposes after it closes.
    ''' </summary>
    Private Sub btnValveTestDef_Click(sender As Object, e As EventArgs) Handles btnValveTestDef.Click
        'Display the Valve Test Definition Form
        Try
            If rwSelected.ValveType = "Regular" Then
                Dim frmValveTest As New frmValveTestDef
                frmValveTest.TestValveCount = CInt(nudValveCount.Value)
                frmValveTest.ProfileMstrKey = rwSelected.ProfileKey
                frmValveTest.ShowDialog()
            Else
                Using frmCanBusTestParm As New frmCanBusTestDtl
                    frmCanBusTestParm.ProfileKey = rwSelected.ProfileKey
                    frmCanBusTestParm.ShowDialog()
                End Using
            End If

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile.cboEnvironmentUOM_SelectedIndexChanged:  {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs for any row change in the ProfileMaster table, including field writes, added rows and
    ''' rows added by refills after load.
    ''' </summary>
    Private Sub mMstrRowChanged(ByVal sender As Object, ByVal e As EventArgs)
        ProfileMasterChanged = True
    End Sub

    ''' <summary>
    ''' Deletes the selected profile when it has a key of at least 1. The row is fetched again by
    ''' key, and only when exactly one row comes back are the detail rows, the valve-test rows and
    ''' then the master row deleted in that order. The list is then reloaded and the fields show the
    ''' list selection or the first remaining profile.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            Dim pMst As New dsSolvenexEnvironmentTest.ProfileMasterDataTable
            Dim pKey As Integer = 0

            If rwSelected Is Nothing Then
                MsgBox("Select a profile to Delete", MsgBoxStyle.Information, Text & " - Delete")
            Else
                If rwSelected.ProfileKey < 1 Then
                    MsgBox("Select a profile to Delete", MsgBoxStyle.Information, Text & " - Delete")
                Else
                    pKey = rwSelected.ProfileKey

                    ' Fetches the row again by key into its own table, so the delete does not
                    ' touch edits held in dsSolvenex.
                    taProfileMaster.FillByProfileKey(pMst, pKey)

                    If pMst.Rows.Count = 1 Then
                        DeleteProfileDetail(pKey)
                        DeleteProfileValveTestDtl(pKey)

                        ' The fetched row is Unchanged, so Delete marks it Deleted, and Update
                        ' sends the delete for that row alone.
                        pMst.Rows.Item(0).Delete()
                        pMst.Rows.Item(0).EndEdit()
                        taProfileMaster.Update(pMst)

                        ClearFields()

                        Call GetAllProfiles()
                        Call SetSelectedRow()
                        Call PopulateFields()
                    End If
                End If
            End If

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile.btnDelete_Click:  {0}", ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Removes every environment-step row for the key. Fetched rows are Unchanged, so Delete marks
    ''' each one Deleted instead of removing it from the table, and one Update sends all the
    ''' deletes. With no rows, no Update call is made.
    ''' </summary>
    Private Sub DeleteProfileDetail(ByVal pProfileKey As Integer)
        Try
            Dim pDtl As New dsSolvenexEnvironmentTest.ProfileDetailDataTable

            taProfileDtl.FillByProfileKey(pDtl, pProfileKey)

            If pDtl.Rows.Count > 0 Then
                For Each r As dsSolvenexEnvironmentTest.ProfileDetailRow In pDtl
                    r.Delete()
                    r.EndEdit()
                Next

                taProfileDtl.Update(pDtl)
            End If
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile.DeleteProfileDetail:  {0}", ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Same pattern as DeleteProfileDetail, applied to the valve-test detail rows for the key.
    ''' </summary>
    Private Sub DeleteProfileValveTestDtl(ByVal pProfileKey As Integer)
        Try
            Dim pValveTestDtl As New dsSolvenexEnvironmentTest.ProfileValveTestDtlDataTable

            taProfileValveTest.FillByProfileKey(pValveTestDtl, pProfileKey)

            If pValveTestDtl.Rows.Count > 0 Then
                For Each r As dsSolvenexEnvironmentTest.ProfileValveTestDtlRow In pValveTestDtl
                    r.Delete()
                    r.EndEdit()
                Next

                taProfileValveTest.Update(pValveTestDtl)
            End If
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "frmTestProfile.DeleteProfileValveTestDtl:  {0}", ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Enables only the input for the chosen stop condition, raises its value to at least 1 and
    ''' sets the others to -1. It runs whatever DBAction is, including during PopulateFields. For
    ''' example, a Regular profile at index 1 with cycle count 0 gets count 1, MaxMinutes -1 and
    ''' disabled, and ValveTestCount -1 and disabled.
    ''' </summary>
    Private Sub cboStopTestOn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStopTestOn.SelectedIndexChanged
        Try
            If rwSelected.ValveType = "Regular" Then
                Select Case cboStopTestOn.SelectedIndex
                    Case 0                  'Stop On Time
                        nudMaxMinutes.Enabled = True

                        If nudMaxMinutes.Value < 1 Then
                            nudMaxMinutes.Value = 1
                        End If

                        cboMaxTimeUOM.Enabled = True

                        nudCycleCount.Value = -1
                        nudCycleCount.Enabled = False

                        nudValveTestCount.Value = -1
                        nudValveTestCount.Enabled = False
                    Case 1                  'Stop On Cycles
                        nudMaxMinutes.Value = -1
                        nudMaxMinutes.Enabled = False
                        cboMaxTimeUOM.Enabled = False

                        If nudCycleCount.Value < 1 Then
                            nudCycleCount.Value = 1
                        End If
                        nudCycleCount.Enabled = True

                        nudValveTestCount.Value = -1
                        nudValveTestCount.Enabled = False
                    Case 2                  'Stop On Valve Test Cycles
                        nudMaxMinutes.Value = -1
                        nudMaxMinutes.Enabled = False
                        cboMaxTimeUOM.Enabled = False

                        nudCycleCount.Value = -1
                        nudCycleCount.Enabled = False

                        nudValveTestCount.Enabled = True

                        If nudValveTestCount.Value < 1 Then
                            nudValveTestCount.Value = 1
                        End If
                End Select
            Else                'CanBus Valves
                Select Case cboStopTestOn.SelectedIndex
                    Case 0                  'Stop On Time
                        nudMaxMinutes.Enabled = True

                        If nudMaxMinutes.Value < 1 Then
                            nudMaxMinutes.Value = 1
                        End If

                        cboMaxTimeUOM.Enabled = True

                        nudCycleCount.Value = -1
                        nudCycleCount.Enabled = False

                        nudValveTestCount.Value = -1
                        nudValveTestCount.Enabled = False
                    ' Here nudCycleCount is set to -1 but stays enabled; for non-Regular profiles
                    ' SetSelectedRow keeps it hidden.
                    Case 1                  'Stop On Valve Test Cycles
                        nudMaxMinutes.Value = -1
                        nudMaxMinutes.Enabled = False
                        cboMaxTimeUOM.Enabled = False

                        nudCycleCount.Value = -1
                        nudCycleCount.Enabled = True

                        nudValveTestCount.Enabled = True

                        If nudValveTestCount.Value < 1 Then
                            nudValveTestCount.Value = 1
                        End If
                End Select
            End If

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "cboStopTestOn_SelectedIndexChanged:  {0}", ex.ToString)

        End Try

    End Sub

#End Region

End Class
