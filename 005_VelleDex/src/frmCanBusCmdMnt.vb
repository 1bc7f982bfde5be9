' Maintains the CanBus command records in a grid with an edit panel beside it, so the user can
' add, change and delete them. Load binds the typed CanBusCommands table to the grid through
' GetCommands. Selecting a row copies it into the panel through SetScreenValues. Save and Delete
' pass the row or its Ident to the static clsDataManager.dmCanBusCommands calls, then clear the
' panel and reload. CrntScreenState steers all of this: grid selection fills the panel only in
' View, any edit made in View switches to Modify, the Add button sets Insert, and each reload
' returns to View.
Imports System.Windows.Forms
Imports RenleTro
Imports RenleTro.Windows.Forms

Public Class frmCanBusCmdMnt

    Private dmCanBus As clsDataManager = Nothing

    Private tblCanBusCommands As dsSolvenexEnvironmentTest.CanBusCommandsDataTable = Nothing
    ''' <summary>
    ''' Current record for the panel: a row of tblCanBusCommands after a grid selection, a detached
    ''' new row during an insert, or Nothing after ClearDisplay; btnSave_Click uses Nothing to
    ''' decide between insert and update.
    ''' </summary>
    Private rwCanBusCommands As dsSolvenexEnvironmentTest.CanBusCommandsRow = Nothing

    ''' <summary>
    ''' The handlers that react to grid selection and to edits act only when the state is View, so
    ''' the code sets this value before and after any programmatic change to the controls.
    ''' </summary>
    Private CrntScreenState As ScreenState = ScreenState.View
    Private Enum ScreenState
        Init
        View
        Insert
        Modify
        Delete
    End Enum

    Private FrmValidator As FormValidator

#Region " Form "

    Private Sub frmCanBusCmdMnt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Init keeps SelectionChanged and the edit handlers idle while the grid is bound,
            ' because GetCommands switches to View only after it sets DataSource.
            CrntScreenState = ScreenState.Init

            ' Create a new validator.
            FrmValidator = New FormValidator
            ' Name and Code are the only required fields; ValidateForm checks these two
            ' registrations in that order.
            FrmValidator.AddNotBlank(txtName, "")
            FrmValidator.AddNotBlank(txtCode, "")

            'Get the DataManager:
            dmCanBus = New clsDataManager(My.Settings.SettingsConnectionString)

            'Initialize the datatables, etc.
            tblCanBusCommands = New dsSolvenexEnvironmentTest.CanBusCommandsDataTable

            'Retrieve Commands:
            GetCommands()

            ' Column Tweaks
            dgvCanBusCommands.Columns(0).Visible = False
            ' These indexes follow the table's column order: column 0 holds the Ident that
            ' SetScreenValues and the delete handler read through Cells(0), so it is hidden rather
            ' than removed.
            dgvCanBusCommands.Columns(1).HeaderText = "Name"
            dgvCanBusCommands.Columns(2).HeaderText = "Description"
            dgvCanBusCommands.Columns(2).Width = 300
            dgvCanBusCommands.Columns(3).HeaderText = "Command"
            dgvCanBusCommands.Columns(4).HeaderText = "Has Direction"
            dgvCanBusCommands.Columns(4).Width = 85
            dgvCanBusCommands.Columns(5).HeaderText = "Has Position"
            dgvCanBusCommands.Columns(5).Width = 85
            dgvCanBusCommands.Columns(6).HeaderText = "Has Result"
            dgvCanBusCommands.Columns(6).Width = 85
            dgvCanBusCommands.Columns(7).HeaderText = "Last Updated"
            dgvCanBusCommands.Columns(7).Width = 100
            ' "G" shows the timestamp as general date plus long time, in the current culture.
            dgvCanBusCommands.Columns(7).DefaultCellStyle.Format = "G"

            ' Makes sure that the DGV on start dont have rowheaders selected, which would show as gray.
            If dgvCanBusCommands.SelectedRows.Count > 0 Then
                ' Clearing a selection here raises SelectionChanged while the state is already
                ' View.
                For Each r As DataGridViewRow In dgvCanBusCommands.SelectedRows
                    If r.Selected = True Then
                        r.Selected = False
                    End If
                Next
            End If

        Catch ex As Exception
            ' The template fills {0}, {1} and {2} with the form name, the method name and the
            ' exception message, and appends the full exception text after a line break.
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERR, "Error in {0}.{1}.  Exception:  {2}" & ControlChars.NewLine & ex.ToString, Me.Name, "frmCanBusCmdMnt_Load", ex.Message)
        End Try
    End Sub

#End Region

#Region " Buttons "

    Private Sub btnAddInstruction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddInstruction.Click
        Try
            ' ClearDisplay also sets rwCanBusCommands to Nothing, so a later Save cannot update
            ' the previously selected row.
            ClearDisplay()

            txtName.Focus()
            ' Index 1 is the default for new records; Save stores 1 only when the combo's text is
            ' "True".
            cboHasDirection.SelectedIndex = 1
            cboHasPosition.SelectedIndex = 1
            cboHasResult.SelectedIndex = 1
            ' The state is set last because the clears and index changes above can raise the edit
            ' handlers, which switch View to Modify.
            CrntScreenState = ScreenState.Insert

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERR, "Error in {0}.{1}.  Exception:  {2}" & ControlChars.NewLine & ex.ToString, Me.Name, "btnAddInstruction_Click", ex.Message)
        End Try
    End Sub

    Private Sub GetCommands()
        Try
            tblCanBusCommands.Clear()

            ' The grid is bound only when the load reports success; otherwise it keeps its
            ' previous DataSource, and the table has already been emptied.
            If clsDataManager.dmCanBusCommands.Get_All(tblCanBusCommands) = True Then
                dgvCanBusCommands.DataSource = tblCanBusCommands
            End If

            ' Every reload ends in View, so after a save or delete the next grid selection loads
            ' the panel again.
            CrntScreenState = ScreenState.View
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERR, "Error in {0}.{1}.  Exception:  {2}" & ControlChars.NewLine & ex.ToString, Me.Name, "GetCommands", ex.Message)
        End Try
    End Sub

    Private Sub ClearDisplay()
        Try
            txtName.Text = String.Empty
            txtCode.Text = String.Empty
            txtDescription.Text = String.Empty
            cboHasDirection.SelectedIndex = -1
            cboHasPosition.SelectedIndex = -1
            cboHasResult.SelectedIndex = -1
            rwCanBusCommands = Nothing


        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERR, "Error in {0}.{1}.  Exception:  {2}" & ControlChars.NewLine & ex.ToString, Me.Name, "ClearDisplay", ex.Message)
        End Try
    End Sub

    Private Sub SetScreenValues()
        Try
            ' Reads the first selected row; when nothing is selected the indexer throws, and the
            ' catch below logs the error.
            Dim r As DataGridViewRow = dgvCanBusCommands.SelectedRows(0)
            Dim Ident As Int32 = CInt(r.Cells(0).Value)

            ' FindByIdent searches only the rows loaded into tblCanBusCommands and returns Nothing
            ' when the Ident is not there.
            rwCanBusCommands = tblCanBusCommands.FindByIdent(Ident)
            txtName.Text = rwCanBusCommands.CommandName
            txtCode.Text = rwCanBusCommands.Command
            txtDescription.Text = rwCanBusCommands.Description
            ' The stored flag is used directly as the combo index, so a value of 0 or 1 selects
            ' item 0 or item 1; Save maps the text back to 1 only when it reads "True", so the two
            ' agree only when item 1 is "True".
            cboHasDirection.SelectedIndex = rwCanBusCommands.HasDirection
            cboHasPosition.SelectedIndex = rwCanBusCommands.HasPosition
            cboHasResult.SelectedIndex = rwCanBusCommands.HasResult

            ' Setting the text boxes and combos above raises the edit handlers, which switch View
            ' to Modify; resetting to View here keeps later grid selections loading into the
            ' panel.
            CrntScreenState = ScreenState.View
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERR, "Error in {0}.{1}.  Exception:  {2}" & ControlChars.NewLine & ex.ToString, Me.Name, "SetScreenValues", ex.Message)
        End Try

    End Sub

    Private Function ValidateForm() As Boolean
        Dim result As Boolean = True

        Try
            If FrmValidator.IsControlValid(txtName) = False Then
                BigMessageBox.Show("A Value is Required for 'Name'.  Please Correct!", "Form Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, 0)
                Call txtName.Focus()
                result = False
                ' Exit Try stops at the first empty field, so the user sees only one message at a
                ' time: Name is checked first, then Code.
                Exit Try
            End If

            If FrmValidator.IsControlValid(txtCode) = False Then
                BigMessageBox.Show("A Value is Required for 'Code'.  Please Correct!", "Form Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, 0)
                Call txtCode.Focus()
                result = False
                Exit Try
            End If

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERR, "Error in {0}.{1}.  Exception:  {2}" & ControlChars.NewLine & ex.ToString, Me.Name, "ValidateForm", ex.Message)
        End Try

        Return result
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If ValidateForm() = True Then
                ' A Modify with no current row, for example text typed into the cleared panel
                ' without selecting a grid row, is saved as a new record and not as an update.
                If CrntScreenState = ScreenState.Insert OrElse (CrntScreenState = ScreenState.Modify AndAlso rwCanBusCommands Is Nothing) Then
                    ' The new row is built from a throwaway table, so the bound tblCanBusCommands
                    ' is not changed; the inserted record appears only after GetCommands reloads.
                    Dim tblTmp As New dsSolvenexEnvironmentTest.CanBusCommandsDataTable
                    rwCanBusCommands = tblTmp.NewCanBusCommandsRow
                    rwCanBusCommands.CommandName = txtName.Text.Trim
                    rwCanBusCommands.Command = txtCode.Text.Trim
                    rwCanBusCommands.Description = txtDescription.Text.Trim
                    rwCanBusCommands.TimeStamp = Now


                    ' Each flag is stored as 1 when the combo text is "True" and as 0 otherwise,
                    ' which includes a blank combo with index -1.
                    If cboHasDirection.Text = "True" Then
                        rwCanBusCommands.HasDirection = 1
                    Else
                        rwCanBusCommands.HasDirection = 0
                    End If

                    If cboHasPosition.Text = "True" Then
                        rwCanBusCommands.HasPosition = 1
                    Else
                        rwCanBusCommands.HasPosition = 0
                    End If

                    If cboHasResult.Text = "True" Then
                        rwCanBusCommands.HasResult = 1
                    Else
                        rwCanBusCommands.HasResult = 0
                    End If

                    rwCanBusCommands.EndEdit()

                    If clsDataManager.dmCanBusCommands.Insert(rwCanBusCommands) = True Then
                        ClearDisplay()
                        GetCommands()
                    Else
                        BigMessageBox.Show("An Error occured inserting the CanBus Command!", "Database Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, 0)
                    End If
                ElseIf CrntScreenState = ScreenState.Modify Then
                    rwCanBusCommands.CommandName = txtName.Text.Trim
                    rwCanBusCommands.Command = txtCode.Text.Trim
                    rwCanBusCommands.Description = txtDescription.Text.Trim
                    rwCanBusCommands.TimeStamp = Now


                    If cboHasDirection.Text = "True" Then
                        rwCanBusCommands.HasDirection = 1
                    Else
                        rwCanBusCommands.HasDirection = 0
                    End If

                    If cboHasPosition.Text = "True" Then
                        rwCanBusCommands.HasPosition = 1
                    Else
                        rwCanBusCommands.HasPosition = 0
                    End If

                    If cboHasResult.Text = "True" Then
                        rwCanBusCommands.HasResult = 1
                    Else
                        rwCanBusCommands.HasResult = 0
                    End If

                    rwCanBusCommands.EndEdit()

                    ' On success the panel is cleared and the data reloaded, which returns the
                    ' form to View.
                    If clsDataManager.dmCanBusCommands.Update(rwCanBusCommands) = True Then
                        ClearDisplay()
                        GetCommands()
                    Else
                        BigMessageBox.Show("An Error occured Updating the CanBus Command!", "Database Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, 0)
                    End If
                End If
            End If
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERR, "Error in {0}.{1}.  Exception:  {2}" & ControlChars.NewLine & ex.ToString, Me.Name, "btnSave_Click", ex.Message)
        End Try
    End Sub

#End Region

#Region " dgv "
    Private Sub dgvCanBusCommands_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvCanBusCommands.CellFormatting
        Try
            Select Case e.ColumnIndex
                ' Columns 4 to 6 hold the three flags: 0 is shown as "False" and any other value
                ' as "True", for example 2 shows as "True".
                Case 4, 5, 6
                    ' Only rows whose Ident in column 0 is greater than zero are converted; any
                    ' other row shows its raw flag values.
                    If CInt(Me.dgvCanBusCommands.Item(0, e.RowIndex).Value) > 0 Then

                        If CInt(e.Value) = 0 Then
                            e.Value = "False"
                        Else
                            e.Value = "True"
                        End If
                    End If

            End Select
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERR, "Error in {0}.{1}.  Exception:  {2}" & ControlChars.NewLine & ex.ToString, Me.Name, "dgvCanBusCommands_CellFormatting", ex.Message)
        End Try
    End Sub
#End Region

 
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub dgvCanBusCommands_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvCanBusCommands.SelectionChanged
        Try
            ' Selection changes that happen during Init, Insert or Modify leave the panel as it
            ' is, so edits in progress are not overwritten.
            If CrntScreenState = ScreenState.View Then
                SetScreenValues()
            End If
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERR, "Error in {0}.{1}.  Exception:  {2}" & ControlChars.NewLine & ex.ToString, Me.Name, "dgvCanBusCommands_SelectionChanged", ex.Message)
        End Try
    End Sub

#Region " Events which change state to Modify "

    ''' <summary>
    ''' One handler serves all three text boxes; any change made while in View marks the panel as
    ''' Modify.
    ''' </summary>
    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged, txtCode.TextChanged, txtDescription.TextChanged
        If CrntScreenState = ScreenState.View Then
            CrntScreenState = ScreenState.Modify
        End If
    End Sub

    ''' <summary>
    ''' The three flag combos follow the same rule as the text boxes: a change made while in View
    ''' switches to Modify.
    ''' </summary>
    Private Sub cboHasDirection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboHasDirection.SelectedIndexChanged, cboHasPosition.SelectedIndexChanged, cboHasResult.SelectedIndexChanged
        If CrntScreenState = ScreenState.View Then
            CrntScreenState = ScreenState.Modify
        End If
    End Sub


#End Region

    Private Sub btnDeleteInstruction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteInstruction.Click

        Try
            ' Deleting requires exactly one selected row; with none or several selected, nothing
            ' happens.
            If dgvCanBusCommands.SelectedRows.Count = 1 Then
                Dim r As DataGridViewRow = dgvCanBusCommands.SelectedRows(0)
                If r IsNot Nothing Then
                    Dim Ident As Int32 = CInt(r.Cells(0).Value)
                    ' The Ident must match a row in the loaded table before Delete is called, and
                    ' the row that is found also becomes the panel's current record.
                    rwCanBusCommands = tblCanBusCommands.FindByIdent(Ident)
                    If rwCanBusCommands IsNot Nothing Then
                        ' Delete is called with the Ident only; on success the panel is cleared
                        ' and the grid reloaded from the data store.
                        If clsDataManager.dmCanBusCommands.Delete(Ident) = True Then
                            ClearDisplay()
                            GetCommands()
                        Else
                            BigMessageBox.Show("An error occured Deleting the data record!", "Database Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, 0)
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERR, "Error in {0}.{1}.  Exception:  {2}" & ControlChars.NewLine & ex.ToString, Me.Name, "btnDeleteInstruction_Click", ex.Message)
        End Try

    End Sub

End Class
