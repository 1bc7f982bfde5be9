' Edits the ordered CAN bus command steps of one test profile. Load reads the command catalog into
' cboCommand, reads the profile and its detail rows, and binds the rows to dgvCanProfileDtl.
' Selecting a single grid row copies that step into the editor and enters Modify, while Add works
' out the next step number and enters Insert. Choosing a command enables only the inputs that
' command supports. Save checks that step numbers are unique, writes through the shared
' clsDataManager accessors and reloads the grid. rwCanProfileDtl and rwCanBusCommands carry the
' current step and its command between handlers, and CrntScreenState decides what Save and
' validation do.
Imports VelleDex.dsSolvenexEnvironmentTest
Imports RenleTro.Logger
Imports RenleTro.Windows.Forms
Imports System.Windows

Public Class frmCanBusTestDtl

	''' <summary>
	''' Insert is entered by Add, Modify by selecting one grid row, Delete by the delete button, and
	''' View after every reload; Save acts only on Insert and Modify.
	''' </summary>
	Private Enum ScreenState
		Init
		View
		Insert
		Modify
		Delete
	End Enum

	Private Enum ResequenceStep
		Insert
		Update_Increase
		Update_Decrease
		Delete
		None
	End Enum

	''' <summary>
	''' ProfileMasterRow
	''' </summary>
	Public Property ProfileMasterRow1 As dsSolvenexEnvironmentTest.ProfileMasterRow
		Get
			ProfileMasterRow1 = rwProfileMaster2
		End Get
		Set(value As dsSolvenexEnvironmentTest.ProfileMasterRow)
			rwProfileMaster2 = value
		End Set
	End Property

	Private rwProfileMaster As dsSolvenexEnvironmentTest.ProfileMasterRow
	Private rwProfileMaster2 As dsSolvenexEnvironmentTest.ProfileMasterRow
	Private intLargestStep As Integer = 0	'To Calculate the step number for next record
	''' <summary>
	''' Must be set through ProfileKey before the form is shown, since Load reads both the profile
	''' and its steps by this key.
	''' </summary>
	Private mProfileKey As Integer = 0
	Private CrntScreenState As ScreenState = ScreenState.View
	Private StepResequenceAction As ResequenceStep
	Private rwProfileMstr As dsSolvenexEnvironmentTest.ProfileMasterRow
	Private tblCanProfileDtl As dsSolvenexEnvironmentTest.CanProfileDtlDataTable
	''' <summary>
	''' The step being edited: loaded by SetScreenValues, replaced by the new row on an insert Save,
	''' and the row that Delete removes.
	''' </summary>
	Private rwCanProfileDtl As dsSolvenexEnvironmentTest.CanProfileDtlRow
	Private dmCanBus As clsDataManager = Nothing
	Private tblCanBusCommands As dsSolvenexEnvironmentTest.CanBusCommandsDataTable = Nothing
	''' <summary>
	''' Command catalog row for the current step; its HasDirection, HasPosition, HasResult and
	''' Command prefix decide which inputs are enabled and whether a step is saved as Rx or Tx.
	''' </summary>
	Private rwCanBusCommands As dsSolvenexEnvironmentTest.CanBusCommandsRow = Nothing
	Private FrmValidator As FormValidator

	''' <summary>
	''' ProfileKey
	''' </summary>
	Public Property ProfileKey() As Integer
		Get
			ProfileKey = mProfileKey
		End Get
		Set(value As Integer)
			mProfileKey = value
		End Set
	End Property

	Private Sub frmCanBusTestDtl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		dmCanBus = New clsDataManager(My.Settings.SettingsConnectionString)
		Try
			CrntScreenState = ScreenState.Init
			' The catalog is bound only when it loads; if it fails, the combo stays empty and no
			' command can be chosen.
			If Not clsDataManager.dmCanBusCommands.Get_All(tblCanBusCommands) Then
				BigMessageBox.Show("Exception Getting Canbus Commands",
								"Database Error",
								MessageBoxButtons.OK,
								MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
			Else
				cboCommand.DisplayMember = "CommandName"
				cboCommand.ValueMember = "Command"
				cboCommand.DataSource = tblCanBusCommands
			End If
			If clsDataManager.dmProfileMaster.GetByProfileKey(mProfileKey, rwProfileMstr) Then
				lblProfileName.Text = rwProfileMstr.ProfileName
			End If
			If clsDataManager.dmCanProfileDtl.GetByProfileKey(mProfileKey, tblCanProfileDtl) Then
				lblProfileName.Text = rwProfileMstr.ProfileName & " " & tblCanProfileDtl.Rows.Count.ToString
			End If
			' Rebinds the grid and overwrites the label set above with the form "name (count)".
			GetCommandsRecs()
			' Columns are addressed by position, so they follow the column order of the detail
			' table; other code reads cell 0 as the CanDtlKey and cell 2 as the step number.
			With dgvCanProfileDtl
				.Columns(0).Visible = False	'StepKey
				.Columns(1).Visible = False		'ProfileKey
				.Columns(2).HeaderText = "Step"
				.Columns(3).HeaderText = "Cmnd Name"
				.Columns(4).Visible = False
				.Columns(5).HeaderText = "Time in Cmnd"
				.Columns(6).HeaderText = "Direction"
				.Columns(7).HeaderText = "Position"
				.Columns(8).Visible = False
				.Columns(9).HeaderText = "Time Out"
				.Columns(10).HeaderText = "Frequency"
				.Columns(11).HeaderText = "Log Results"
				.Columns(12).Visible = False
			End With
			' Clears any selection left by binding so the editor opens empty instead of showing
			' the first step.
			If dgvCanProfileDtl.SelectedRows.Count > 0 Then
				For Each drv As DataGridViewRow In dgvCanProfileDtl.SelectedRows
					If drv.Selected Then
						drv.Selected = False
					End If
				Next
			End If
			ClearDisplay()
		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.Error, "Error in {0}.{1}.  Exception:  {2}" & vbCrLf & ex.ToString , Me.Name, "frmCanBusTestDtl_Load", ex.Message)
		End Try
	End Sub

	Private Sub ClearDisplay()
		Try
			' nudCommandTimeOut and cboReturnResult are not reset here and keep their last values.
			nudStep.Value = 1
			cboCommand.SelectedIndex = -1
			cboDirection.SelectedIndex = -1
			nudDegrees.Value = 0
			nudJogSteps.Value = 0
			nudNextCmnd.Value = 1
			cboLogEntry.SelectedIndex = -1
		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.Error, "Error in {0}.{1}.  Exception:  {2}" & vbCrLf & ex.ToString , Me.Name, "ClearDisplay", ex.Message)
		End Try
	End Sub

	Private Sub GetCommandsRecs()
		Try
			' Emptying the table first stops rows from an earlier fetch, such as a deleted step,
			' from remaining in the grid.
			tblCanProfileDtl.Clear()
			If clsDataManager.dmCanProfileDtl.GetByProfileKey(mProfileKey, tblCanProfileDtl) Then
				lblProfileName.Text = rwProfileMstr.ProfileName & " (" & tblCanProfileDtl.Rows.Count.ToString & ")"
				dgvCanProfileDtl.DataSource = tblCanProfileDtl
			End If
			' Set after rebinding, so if binding raises a selection change that runs
			' SetScreenValues, the form still ends in View.
			CrntScreenState = ScreenState.View
		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.Error, "Error in {0}.{1}.  Exception:  {2}" & vbCrLf & ex.ToString , Me.Name, "GetCommandsRecs", ex.Message)
		End Try
	End Sub

	Private Sub SetScreenValues()
		Try
			Dim drv As DataGridViewRow = dgvCanProfileDtl.SelectedRows(0)		'pull the PK StepKey
			Dim intStepKey As Integer = drv.Cells(0).Value
			'Find the corresponding command record
			rwCanProfileDtl = tblCanProfileDtl.FindByCanDtlKey(intStepKey)
			nudStep.Value = rwCanProfileDtl._Step
			Dim i As Integer = 0
			' Matches by CommandName rather than by code, and only the command that matches is
			' stored in rwCanBusCommands.
			For Each obj As Object In cboCommand.Items
				Dim r As Data.DataRowView = DirectCast(obj, Data.DataRowView)
				Dim rCanBusCommand As dsSolvenexEnvironmentTest.CanBusCommandsRow = DirectCast(r.Row, dsSolvenexEnvironmentTest.CanBusCommandsRow)
				If rCanBusCommand.CommandName = rwCanProfileDtl.CommandName Then
					' Changing the index raises cboCommand_SelectedIndexChanged, which applies
					' new-record defaults; the values set after this line overwrite those
					' defaults, so this order must stay.
					cboCommand.SelectedIndex = i
					rwCanBusCommands = rCanBusCommand
					Exit For
				End If
				i += 1
			Next
			i = 0
			For Each Dir As Object In cboDirection.Items
				' An empty direction gives no selection; otherwise the item whose text equals the
				' stored direction is chosen.
				If String.IsNullOrEmpty(rwCanProfileDtl.CommandDirection) Then
					cboDirection.SelectedIndex = -1
				ElseIf Dir.ToString() = rwCanProfileDtl.CommandDirection Then
					cboDirection.SelectedIndex = i
					Exit For
				End If
				i += 1
			Next
			' Rx maps to index 1 and Tx to index 0, matching the HasResult rule that Save uses to
			' pick CommandType.
			If rwCanProfileDtl.CommandType = "Rx" Then
				cboReturnResult.SelectedIndex = 1
			ElseIf rwCanProfileDtl.CommandType = "Tx" Then
				cboReturnResult.SelectedIndex = 0
			Else
				cboReturnResult.SelectedIndex = -1
			End If
			nudDegrees.Value = rwCanProfileDtl.CommandPosition
			nudJogSteps.Value = rwCanProfileDtl.Frequency
			nudNextCmnd.Value = rwCanProfileDtl.CommandTime
			nudCommandTimeOut.Value = rwCanProfileDtl.TimeOut
			' LogResult is used directly as the index, and Save stores 1 only when the text is
			' "True", so the item at index 1 must read "True" for a value to survive an edit.
			cboLogEntry.SelectedIndex = rwCanProfileDtl.LogResult
			CrntScreenState = ScreenState.Modify
			' The command cannot be changed on an existing step, and Save in Modify leaves
			' CommandName and CommandCode untouched.
			cboCommand.Enabled = False
			cboReturnResult.Enabled = False
			If rwCanBusCommands.HasDirection = 1 Then
				cboDirection.Enabled = True
			Else
				cboDirection.Enabled = False
			End If
			If rwCanBusCommands.HasPosition = 1 Then
				nudDegrees.Enabled = True
			Else
				nudDegrees.Enabled = False
			End If
			If rwCanBusCommands.Command.StartsWith("JOG") Then
				nudJogSteps.Enabled = True
			Else
				nudJogSteps.Enabled = False
			End If
		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.Error, "Error in {0}.{1}.  Exception:  {2}" & vbCrLf & ex.ToString , Me.Name, "SetScreenValues", ex.Message)
		End Try
	End Sub

	Private Sub SetUpScreenForNewRecord()
		Try
			' Runs after every command choice, in Insert or Modify; it enables inputs only for
			' capabilities the command has and never disables the others.
			If Not rwCanBusCommands Is Nothing Then
				nudStep.Enabled = True
				cboLogEntry.Enabled = True
				cboReturnResult.Enabled = True
				If rwCanBusCommands.HasDirection = 1 Then
					cboDirection.Enabled = True
					cboDirection.SelectedIndex = 0
				End If
				If rwCanBusCommands.HasPosition = 1 Then
					nudDegrees.Enabled = True
					nudDegrees.Value = 0
				End If
				If rwCanBusCommands.Command.StartsWith("JOG") Then
					nudJogSteps.Enabled = True
					nudJogSteps.Value = 1
				End If
				If rwCanBusCommands.HasResult = 1 Then
					cboReturnResult.Enabled = True
					cboReturnResult.SelectedIndex = 0
				End If
			End If

		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.Error, "Error in {0}.{1}.  Exception:  {2}" & vbCrLf & ex.ToString , Me.Name, "SetUpScreenForNewRecord", ex.Message)
		End Try
	End Sub

	''' <summary>
	''' Returns False on any validation failure or exception; Delete and other states pass without
	''' checks.
	''' </summary>
	Private Function ValidateScreen() As Boolean
		Dim boolScreenValid As Boolean = False
		Dim duplicateStep As Integer

		Try
			If CrntScreenState = ScreenState.Insert Then
				If cboCommand.SelectedValue Is Nothing Then
					BigMessageBox.Show("Please select a Command",
									   "Validation Error",
									   MessageBoxButtons.OK,
									   MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
					Return boolScreenValid
				End If
				' Any existing row with the same step number rejects the insert; the suggested
				' step from Add is max plus one, so this fires only after the user edits it.
				For Each drv As DataGridViewRow In dgvCanProfileDtl.Rows
					Dim Value1 As Decimal = drv.Cells(2).Value

					If Value1 = nudStep.Value Then
						BigMessageBox.Show("Duplicate Step Values are not allowed! Please Correct",
										   "Validation Error",
										   MessageBoxButtons.OK,
										   MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

						Return boolScreenValid
					End If
				Next
			ElseIf CrntScreenState = ScreenState.Delete Then

			ElseIf CrntScreenState = ScreenState.Modify Then
				' Compares every pair of grid rows, skipping a row against itself by index, using the
				' edited step for the row being modified. The first duplicate found is reported and selected.
				For Each drv As DataGridViewRow In dgvCanProfileDtl.Rows
					' Example: steps 1, 2, 3, with the row holding 3 edited to 2; on the outer row
					' at index 1 the inner loop meets the edited row, also 2, so the row at index
					' 1 is reported and selected.
					Dim Value1 As Decimal = If(CInt(drv.Cells(0).Value) = rwCanProfileDtl.CanDtlKey, nudStep.Value, drv.Cells(2).Value)
					duplicateStep = drv.Index
					For Each drv2 As DataGridViewRow In dgvCanProfileDtl.Rows
						Dim Value2 As Decimal = If(CInt(drv2.Cells(0).Value) = rwCanProfileDtl.CanDtlKey, nudStep.Value, drv2.Cells(2).Value)
						If Not (duplicateStep = drv2.Index) And Value1 = Value2 Then
							BigMessageBox.Show("Duplicate Step Values are not allowed! Please Correct",
							   "Validation Error",
							   MessageBoxButtons.OK,
							   MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
							drv.Selected = True
							Return boolScreenValid
						End If
					Next
				Next
			End If
			boolScreenValid = True
		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.Error, "Error in {0}.{1}.  Exception:  {2}" & vbCrLf & ex.ToString , Me.Name, "ValidateScreen", ex.Message)
		End Try
		Return boolScreenValid
	End Function

	Private Sub btnAddInstruction_Click(sender As Object, e As EventArgs) Handles btnAddInstruction.Click
		Dim LargestStepSoFar As Decimal
		Dim rwCanProDtl As dsSolvenexEnvironmentTest.CanProfileDtlRow

		Try
			ClearDisplay()
			CrntScreenState = ScreenState.Insert
			If tblCanProfileDtl.Rows.Count = 0 Then
				nudStep.Value = 1
			Else	'Get the Largest Step Number
				' Example: steps 1, 2 and 5 give 6; the step is then locked until a command is
				' chosen, which re-enables nudStep.
				LargestStepSoFar = 0
				For Each rwCanProDtl In tblCanProfileDtl.Rows
					If rwCanProDtl._Step > LargestStepSoFar Then
						LargestStepSoFar = rwCanProDtl._Step
					End If
				Next
				' If the result exceeds nudStep.Maximum, NumericUpDown throws, and the exception
				' is logged with the form already in Insert.
				nudStep.Value = LargestStepSoFar + 1
			End If
			cboCommand.Focus()
			cboDirection.SelectedIndex = -1
			cboReturnResult.SelectedIndex = 0
			nudDegrees.Value = 0
			nudJogSteps.Value = 0
			cboCommand.Enabled = True
			nudStep.Enabled = False
			nudDegrees.Enabled = False
			nudJogSteps.Enabled = False
			nudNextCmnd.Enabled = True
			nudCommandTimeOut.Enabled = True
			cboDirection.Enabled = False
			cboReturnResult.Enabled = False
		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.Error, "Error in {0}.{1}.  Exception:  {2}" & vbCrLf & ex.ToString , Me.Name, "btnAddInstruction_Click", ex.Message)
		End Try
	End Sub

	Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
		Me.Close()
	End Sub

	Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
		Try
			If ValidateScreen() Then
				If CrntScreenState = ScreenState.Insert Then
					rwCanProfileDtl = Nothing
					' NewCanProfileDtlRow builds a row without adding it to the table; the data
					' manager inserts it and the reload below shows it.
					rwCanProfileDtl = tblCanProfileDtl.NewCanProfileDtlRow
					With rwCanProfileDtl
						.CanProfileKey = rwProfileMstr.ProfileKey
						._Step = nudStep.Value
						.CommandName = cboCommand.Text
						.CommandCode = cboCommand.SelectedValue.ToString()
						.CommandTime = CInt(nudNextCmnd.Value)
						.CommandDirection = cboDirection.Text
						.CommandPosition = CInt(nudDegrees.Value)
						' CommandType follows the command's HasResult flag, not the
						' cboReturnResult selection.
						If rwCanBusCommands.HasResult = 1 Then
							.CommandType = "Rx"
						Else
							.CommandType = "Tx"
						End If
						.TimeOut = CInt(nudCommandTimeOut.Value)
						.Frequency = CInt(nudJogSteps.Value)
						If cboLogEntry.Text = "True" Then
							.LogResult = 1
						Else
							.LogResult = 0
						End If
						.TimeStamp = Now
						.EndEdit()
					End With
					If clsDataManager.dmCanProfileDtl.Insert(rwCanProfileDtl) Then
						ClearDisplay()
						' The reload returns the state to View, so a second Save without a new Add
						' or selection writes nothing.
						GetCommandsRecs()
					Else
						BigMessageBox.Show("Error Adding Instruction",
										   "Database Error",
										   MessageBoxButtons.OK,
										   MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
					End If
				ElseIf CrntScreenState = ScreenState.Modify Then
					' Edits the row found in SetScreenValues in place, using rwCanBusCommands from
					' that same lookup for the Rx or Tx choice.
					With rwCanProfileDtl
						._Step = nudStep.Value
						.CommandTime = CInt(nudNextCmnd.Value)
						.CommandDirection = cboDirection.Text
						.CommandPosition = CInt(nudDegrees.Value)
						If rwCanBusCommands.HasResult = 1 Then
							.CommandType = "Rx"
						Else
							.CommandType = "Tx"
						End If
						.TimeOut = CInt(nudCommandTimeOut.Value)
						.Frequency = CInt(nudJogSteps.Value)
						If cboLogEntry.Text = "True" Then
							.LogResult = 1
						Else
							.LogResult = 0
						End If
						.TimeStamp = Now
						.EndEdit()
					End With
					If clsDataManager.dmCanProfileDtl.Update(rwCanProfileDtl) Then
						GetCommandsRecs()
						ClearDisplay()
					Else
						BigMessageBox.Show("Error Updating Instruction",
										   "Database Error",
										   MessageBoxButtons.OK,
										   MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
					End If
				ElseIf CrntScreenState = ScreenState.Delete Then

				End If
			End If
		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.Error, "Error in {0}.{1}.  Exception:  {2}" & vbCrLf & ex.ToString , Me.Name, "btnSave_Click", ex.Message)
		End Try
	End Sub

	Private Sub cboCommand_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCommand.SelectedIndexChanged
		Try
			' SelectedIndex -1 from clearing and a null value during data binding are both
			' ignored, so no command lookup or setup runs then.
			If cboCommand.SelectedIndex >= 0 AndAlso cboCommand.SelectedValue IsNot Nothing Then
				rwCanBusCommands = Nothing
				' Looks up the catalog row by the Command value, because SelectedValue comes from
				' the combo's ValueMember.
				For Each rCanBusCommand As dsSolvenexEnvironmentTest.CanBusCommandsRow In tblCanBusCommands.Rows
					If cboCommand.SelectedValue.ToString = rCanBusCommand.Command Then
						rwCanBusCommands = rCanBusCommand
						Exit For
					End If
				Next
				SetUpScreenForNewRecord()
			End If
		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.Error, "Error in {0}.{1}.  Exception:  {2}" & vbCrLf & ex.ToString , Me.Name, "cboCommand_SelectedIndexChanged", ex.Message)
		End Try
	End Sub

	Private Sub dgvCanProfileDtl_SelectionChanged(sender As Object, e As EventArgs) Handles dgvCanProfileDtl.SelectionChanged
		Try
			' Requiring exactly one row avoids SelectedRows(0) failing on an empty selection and
			' ignores multi-row selections.
			If dgvCanProfileDtl.SelectedRows.Count = 1 Then
				SetScreenValues()
			End If
		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.Error, "Error in {0}.{1}.  Exception:  {2}" & vbCrLf & ex.ToString , Me.Name, "dgvCanProfileDtl_SelectionChanged", ex.Message)
		End Try
	End Sub

	Private Sub btnDeleteInstruction_Click(sender As Object, e As EventArgs) Handles btnDeleteInstruction.Click
		Try
			CrntScreenState = ScreenState.Delete
			' Deletes whichever row rwCanProfileDtl last held, with no confirmation, and sets
			' Delete state even when nothing is selected.
			If Not rwCanProfileDtl Is Nothing Then
				If clsDataManager.dmCanProfileDtl.Delete(rwCanProfileDtl.CanDtlKey) Then
					GetCommandsRecs()
					ClearDisplay()
				Else
					BigMessageBox.Show("Delete Failed",
									   "Database Error",
									   MessageBoxButtons.OK,
									   MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
				End If
			End If
		Catch ex As Exception
			AppLogger.LogMsg(LogLevel.Error, "Error in {0}.{1}.  Exception:  {2}" & vbCrLf & ex.ToString , Me.Name, "btnDeleteInstruction_Click", ex.Message)
		End Try
	End Sub
End Class
