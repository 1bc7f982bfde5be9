' Settings dialog for the database connection, the I/O controller's IP address and output pins,
' sensor error handling, log level and serial port, persisted through My.Settings. On load,
' LoadAppSettings copies stored values into the controls. OK runs ValidateSettings, then
' SaveAppSettings, then closes with DialogResult.OK. mTestedSQLConnectionString links load, test
' and validation: it holds the last connection string that was loaded or successfully opened, so
' validation can tell whether the server fields were edited without a new test. The Windows-auth
' checkbox and the log-level combo write to My.Settings as soon as they change, so Cancel does not
' undo them.
Imports RenleTro.Logger
Imports System.Data.SqlClient
Imports RenleTro
Imports RenleTro.Windows.Forms

Public Class frmSetup


#Region "Class Data"
    ''' <summary>
    ''' Connection string built by ValidateSettings from the current field values; it is compared
    ''' with mTestedSQLConnectionString.
    ''' </summary>
    Private ConnString As String
    ''' <summary>
    ''' Created in frmSetup_Load; every connection-string builder in this form depends on it, so
    ''' nothing that uses DBM may run before Load.
    ''' </summary>
    Private DBM As DBManager
    Private DBConnString As String
    ''' <summary>
    ''' Baseline for change detection. It is set from the stored values on load and replaced after
    ''' each successful test.
    ''' </summary>
    Private mTestedSQLConnectionString As String
    ''' <summary>
    ''' Must be assigned through TheParent before OK is pressed, because SaveAppSettings sets
    ''' IPAddrChanged on it when the IP address changes.
    ''' </summary>
    Public mTheParent As frmMain


#End Region

#Region "Properties"
    Public Property TheParent() As frmMain
        Get
            Return mTheParent
        End Get
        Set(ByVal value As frmMain)
            mTheParent = value
        End Set
    End Property

#End Region

#Region "Form Control Events"
    Private Sub frmSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            DBM = New DBManager
            ' DBM must exist before this call, because LoadAppSettings builds the baseline
            ' connection string with it.
            LoadAppSettings()
            ' The label's Tag holds the prefix text, so a label without a Tag throws here and the
            ' error is reported by the catch.
            lblVersion.Text = lblVersion.Tag.ToString & My.Application.Info.Version.ToString
        Catch ex As Exception
            MsgBox("Error loading Options form:  " & ex.Message)
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmSetup_Load:  " & ex.Message)
        End Try

    End Sub

    Private Sub btnSQLTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) 
        Try
            btnSQLTest.Enabled = False
            TestSQLConnectionString()
            btnSQLTest.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in btnSQLTest_Click:  " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The dialog stays open when validation fails, so the user can correct the field that
    ''' validation selected.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try


            If ValidateSettings() Then
                SaveAppSettings()
                DialogResult = DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in btnOK_Click:  " & ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Any exception stops loading at that point, and the controls after the failing step keep
    ''' their designer defaults.
    ''' </summary>
    Private Sub LoadAppSettings()
        Dim tmpConnString As String
        Try
            chkUseWindowAuthentication.Checked = My.Settings.DBSecurityUseWindowAuth
            ' This is called explicitly because setting Checked to the value it already has does
            ' not raise CheckedChanged.
            Enable_DBControls()
            txtServerName.Text = My.Settings.DBServername
            txtDatabaseName.Text = My.Settings.DBName
            txtUserID.Text = My.Settings.DBUserID
            txtPassword.Text = My.Settings.DBPassword
            txtConnectionTimeout.Text = My.Settings.DBConnectionTimeout.ToString
            ' The string is built the same way as in ValidateSettings and TestSQLConnectionString,
            ' so untouched fields compare equal and no "changed without testing" warning appears.
            tmpConnString = DBM.CreateConnectionString(txtServerName.Text, txtDatabaseName.Text, txtUserID.Text, txtPassword.Text)
            tmpConnString &= ";Connection Timeout=" & txtConnectionTimeout.Text & ";MultipleActiveResultSets=True"
            mTestedSQLConnectionString = tmpConnString

            ' The address is stored as "a.b.c.d". Any value that does not split into exactly four
            ' parts leaves the four boxes at their defaults.
            If My.Settings.ChipWorkxIPAddr.Trim <> "" Then
                Dim split() As String = My.Settings.ChipWorkxIPAddr.Split(".")
                If split.Length = 4 Then
                    txtIPAddr1.Text = split(0)
                    txtIPAddr2.Text = split(1)
                    txtIPAddr3.Text = split(2)
                    txtIPAddr4.Text = split(3)

                End If
            End If

            ' NumericUpDown.Value throws if the stored pin lies outside the control's
            ' Minimum/Maximum, which aborts the rest of the load.
            nudHeatPin.Value = My.Settings.HeatOutputPin
            nudCoolPin.Value = My.Settings.CoolOutputPin
            nudMistPin.Value = My.Settings.MistOutputPin

            chkEnableCooling.Checked = My.Settings.CoolEnabled
            nudCoolPin.Enabled = My.Settings.CoolEnabled

            nudEnvSensorErrorCnt.Value = My.Settings.EnvSensorErrorCnt
            ' Copies the stored count into the shared global as well as the control, so the global
            ' matches the setting even before OK is pressed.
            gEnvSensorErrorCnt = My.Settings.EnvSensorErrorCnt
            chkDisableSensorShutdown.Checked = My.Settings.DisableShutdownOnSensorErrors

            ' Assigning SelectedItem raises cboLogLevel_SelectedIndexChanged when the selection
            ' actually changes, which applies the logging level during load.
            cboLogLevel.SelectedItem = My.Settings.LogLevel

            txtCanBusComPort.Text = My.Settings.SerialComPort

        Catch ex As Exception
            MsgBox(ex.Message)
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in LoadAppSettings:  " & ex.Message)
        End Try
    End Sub


    Private Sub Enable_DBControls()
        If chkUseWindowAuthentication.Checked Then
            txtUserID.Enabled = False
            txtPassword.Enabled = False
        Else
            txtUserID.Enabled = True
            txtPassword.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each check can stop the save by returning False; some checks instead let the user confirm or
    ''' quietly replace a bad value. Status stays False when an exception is caught, so any
    ''' exception blocks the save.
    ''' </summary>
    Private Function ValidateSettings() As Boolean
        Dim Status = False

        Try

            If txtServerName.Text.Trim = "" Then
                If BigMessageBox.Show("The SQL Server Name is blank. Continue?", "Warning...", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) <> System.Windows.Forms.DialogResult.Yes Then
                    txtServerName.Select()
                    Return False
                End If
            End If

            ' A blank timeout silently becomes 300. A non-numeric timeout is reported and then
            ' also reset to 300, and validation continues.
            If txtConnectionTimeout.Text = "" Then
                txtConnectionTimeout.Text = "300"
            ElseIf Not IsNumeric(txtConnectionTimeout.Text) Then
                BigMessageBox.Show("The Connection Timeout must be numeric.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtConnectionTimeout.Text = "300"
            End If

            ConnString = DBM.CreateConnectionString(txtServerName.Text, txtDatabaseName.Text, txtUserID.Text, txtPassword.Text)
            ConnString &= ";Connection Timeout=" & txtConnectionTimeout.Text & ";MultipleActiveResultSets=True"

            ' If the user answers anything but Yes to the prompt, focus moves to the server name
            ' and the save is cancelled.
            If mTestedSQLConnectionString <> ConnString Then
                If BigMessageBox.Show("The SQL Connection String has been changed without Testing.  Continue without testing?", "Warning...", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) <> System.Windows.Forms.DialogResult.Yes Then
                    txtServerName.Focus()
                    Return False
                End If
            End If

            ' The boxes are checked in order and the first refusal stops the check. An accepted
            ' blank or non-numeric part is rewritten as "0".
            If Not EditIP(txtIPAddr1) Then Return False
            If Not EditIP(txtIPAddr2) Then Return False
            If Not EditIP(txtIPAddr3) Then Return False
            If Not EditIP(txtIPAddr4) Then Return False

            'Make sure the user keyed in a valid serial port
            If txtCanBusComPort.Text.Trim <> "" Then
                ' The check ignores case, so "com3" passes.
                If Not txtCanBusComPort.Text.ToUpper.StartsWith("COM") Then
                    BigMessageBox.Show("A Serial Port must start with 'COM'", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If

                ' Whatever follows the first three characters must be numeric. "COM3" gives "3"
                ' and passes, while "COMX" fails.
                If txtCanBusComPort.Text.Length >= 4 Then
                    If Not IsNumeric(txtCanBusComPort.Text.Substring(3, txtCanBusComPort.Text.Length - 3)) Then
                        BigMessageBox.Show("Invalid serial port.  Please correct!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                ElseIf txtCanBusComPort.Text.Length <> 5 Then
                    BigMessageBox.Show("Invalid serial port.  Please correct!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If

            End If

            Status = True
            Return True

        Catch ex As Exception
            MsgBox(ex.Message)
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in ValidateSettings:  " & ex.Message)
        End Try

        Return Status
    End Function

    ''' <summary>
    ''' Returns False only when the user declines to continue. In that case the box is selected so
    ''' the user can correct it.
    ''' </summary>
    Private Function EditIP(ByVal IPtxtbox As TextBox) As Boolean
        Dim Result As Boolean = True
        If IPtxtbox.Text.Trim = "" Then
            If BigMessageBox.Show("A section of the IP address has not been entered. Continue?", "Warning...", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) <> System.Windows.Forms.DialogResult.Yes Then
                IPtxtbox.Select()
                Result = False
            Else
                IPtxtbox.Text = "0"
            End If
        ElseIf Not IsNumeric(IPtxtbox.Text) Then
            If BigMessageBox.Show("A section of the IP address is not Numeric. Continue?", "Warning...", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) <> System.Windows.Forms.DialogResult.Yes Then
                IPtxtbox.Select()
                Result = False
            Else
                IPtxtbox.Text = "0"
            End If

        End If
        Return Result
    End Function

    Private Sub SaveAppSettings()
        Dim tmpConnString As String
        Dim TempIPAddr As String
        Try

            My.Settings.DBSecurityUseWindowAuth = chkUseWindowAuthentication.Checked
            My.Settings.DBPassword = txtPassword.Text
            My.Settings.DBServername = txtServerName.Text
            My.Settings.DBUserID = txtUserID.Text
            My.Settings.DBName = txtDatabaseName.Text
            ' CInt relies on ValidateSettings having left a numeric value here, and a fractional
            ' entry is rounded.
            My.Settings.DBConnectionTimeout = CInt(txtConnectionTimeout.Text)

            ' The saved SettingsConnectionString is rebuilt from the converted timeout, not from
            ' the raw text box.
            tmpConnString = DBM.CreateConnectionString(txtServerName.Text, txtDatabaseName.Text, txtUserID.Text, txtPassword.Text)
            tmpConnString &= ";Connection Timeout=" & My.Settings.DBConnectionTimeout.ToString
            My.Settings.SettingsConnectionString = tmpConnString & ";MultipleActiveResultSets=True"

            TempIPAddr = txtIPAddr1.Text & "." & txtIPAddr2.Text & "." & txtIPAddr3.Text & "." & txtIPAddr4.Text

            ' Compares against the stored address before it is overwritten, so the parent form is
            ' told only when the address really changed.
            If TempIPAddr <> My.Settings.ChipWorkxIPAddr Then
                mTheParent.IPAddrChanged = True
            End If

            My.Settings.ChipWorkxIPAddr = TempIPAddr

            My.Settings.HeatOutputPin = nudHeatPin.Value
            My.Settings.CoolOutputPin = nudCoolPin.Value
            My.Settings.MistOutputPin = nudMistPin.Value

            My.Settings.CoolEnabled = chkEnableCooling.Checked

            My.Settings.EnvSensorErrorCnt = nudEnvSensorErrorCnt.Value

            If cboLogLevel.SelectedItem IsNot Nothing Then
                My.Settings.LogLevel = cboLogLevel.SelectedItem.ToString
            Else
                My.Settings.LogLevel = "Information"
            End If

            ' Pushes the new values to the shared globals, so the rest of the program sees them
            ' without re-reading settings.
            gEnvSensorErrorCnt = My.Settings.EnvSensorErrorCnt
            My.Settings.DisableShutdownOnSensorErrors = chkDisableSensorShutdown.Checked
            gDisableShutdownOnSensorErrors = chkDisableSensorShutdown.Checked


            My.Settings.SerialComPort = txtCanBusComPort.Text.Trim

            ' Nothing above is written to the persisted settings until this call.
            My.Settings.Save()

        Catch ex As Exception
            MsgBox(ex.Message)
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in SaveAppSettings:  " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the connection string from the current fields and opens and closes a real connection
    ''' to prove it. SqlException and other errors are shown to the user but not logged. Only the
    ''' outer catch logs.
    ''' </summary>
    Private Sub TestSQLConnectionString()
        Dim tmpConnString As String

        Try
            tmpConnString = DBM.CreateConnectionString(txtServerName.Text, txtDatabaseName.Text, txtUserID.Text, txtPassword.Text)
            tmpConnString &= ";Connection Timeout=" & txtConnectionTimeout.Text & ";MultipleActiveResultSets=True"

            Try
                Using XConn As New SqlConnection()
                    XConn.ConnectionString = tmpConnString
                    XConn.Open()
                    XConn.Close()
                    ' Both connection-string settings are updated only after Open succeeds, so a
                    ' failed test leaves them unchanged.
                    My.Settings.SQLConnectionString = tmpConnString
                End Using

                ' Recording the tested string here stops ValidateSettings from warning about an
                ' untested change.
                mTestedSQLConnectionString = tmpConnString
                BigMessageBox.Show("Database Connected Successfully!", "Connection Test", MessageBoxButtons.OK, MessageBoxIcon.Information)
                My.Settings.SQLConnectionString = mTestedSQLConnectionString
                My.Settings.SettingsConnectionString = mTestedSQLConnectionString

            Catch sqlX As SqlException
                BigMessageBox.Show(sqlX.Message, "SQL Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As Exception
                BigMessageBox.Show(ex.Message, "Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Catch ex As Exception
            MsgBox(ex.Message)
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in TestSQLConnectionString:  " & ex.Message)
        End Try
    End Sub


#End Region

#Region "Form Control Events"

    ''' <summary>
    ''' The button is disabled while Open may block for the whole timeout. TestSQLConnectionString
    ''' catches its own exceptions, so the button is always re-enabled.
    ''' </summary>
    Private Sub btnSQLTest_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSQLTest.Click
        btnSQLTest.Enabled = False
        TestSQLConnectionString()
        btnSQLTest.Enabled = True
    End Sub

    ''' <summary>
    ''' Replaces all loggers with a single file logger, verbose when the box is checked and
    ''' errors-only otherwise.
    ''' </summary>
    Private Sub chkLogLevel_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            AppLogger.Clear()
            If chkLoggingLevel.Checked Then
                AppLogger.Add(New FileLogger(LogLevel.Verbose))
            Else
                AppLogger.Add(New FileLogger(LogLevel.Error))
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in chkLogLevel_CheckedChanged:  " & ex.Message)
        End Try
    End Sub

    Private Sub chkUseWindowAuthentication_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseWindowAuthentication.CheckedChanged
        Enable_DBControls()
        ' Writes the setting immediately, so Cancel does not restore the previous value.
        My.Settings.DBSecurityUseWindowAuth = chkUseWindowAuthentication.Checked
    End Sub

    Private Sub chkEnableCooling_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableCooling.CheckedChanged
        nudCoolPin.Enabled = chkEnableCooling.Checked
    End Sub

    ''' <summary>
    ''' Applies the new level at once through SetLoggingLevel. SelectedItem is assumed non-null
    ''' whenever the index changes.
    ''' </summary>
    Private Sub cboLogLevel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLogLevel.SelectedIndexChanged
        My.Settings.LogLevel = cboLogLevel.SelectedItem.ToString
        Call SetLoggingLevel()
    End Sub

    ''' <summary>
    ''' Opens the CAN bus command maintenance form modally and disposes it when it closes.
    ''' </summary>
    Private Sub btnManageCanCmds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManageCanCmds.Click
        Using CBCm As New frmCanBusCmdMnt
            CBCm.ShowDialog()
        End Using
    End Sub

#End Region
End Class
