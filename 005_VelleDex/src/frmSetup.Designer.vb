<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetup))
        Me.tcSetup = New System.Windows.Forms.TabControl()
        Me.tpDatabase = New System.Windows.Forms.TabPage()
        Me.lblCanBusComPort = New System.Windows.Forms.Label()
        Me.txtCanBusComPort = New System.Windows.Forms.TextBox()
        Me.btnManageCanCmds = New System.Windows.Forms.Button()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblLogLevel = New System.Windows.Forms.Label()
        Me.cboLogLevel = New System.Windows.Forms.ComboBox()
        Me.lblPeriod4 = New System.Windows.Forms.Label()
        Me.txtIPAddr4 = New System.Windows.Forms.TextBox()
        Me.txtIPAddr3 = New System.Windows.Forms.TextBox()
        Me.lblPeriod2 = New System.Windows.Forms.Label()
        Me.lblPeriod1 = New System.Windows.Forms.Label()
        Me.txtIPAddr2 = New System.Windows.Forms.TextBox()
        Me.txtIPAddr1 = New System.Windows.Forms.TextBox()
        Me.lblIPAddress = New System.Windows.Forms.Label()
        Me.chkLoggingLevel = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtConnectionTimeout = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkUseWindowAuthentication = New System.Windows.Forms.CheckBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.txtDatabaseName = New System.Windows.Forms.TextBox()
        Me.txtServerName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnSQLTest = New System.Windows.Forms.Button()
        Me.tpEnv = New System.Windows.Forms.TabPage()
        Me.chkDisableSensorShutdown = New System.Windows.Forms.CheckBox()
        Me.nudEnvSensorErrorCnt = New System.Windows.Forms.NumericUpDown()
        Me.lblShutDownCount = New System.Windows.Forms.Label()
        Me.nudCoolPin = New System.Windows.Forms.NumericUpDown()
        Me.nudMistPin = New System.Windows.Forms.NumericUpDown()
        Me.nudHeatPin = New System.Windows.Forms.NumericUpDown()
        Me.chkEnableCooling = New System.Windows.Forms.CheckBox()
        Me.lblCoolPin = New System.Windows.Forms.Label()
        Me.lblMistPin = New System.Windows.Forms.Label()
        Me.lblHeatPin = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.tcSetup.SuspendLayout()
        Me.tpDatabase.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tpEnv.SuspendLayout()
        CType(Me.nudEnvSensorErrorCnt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCoolPin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMistPin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHeatPin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcSetup
        '
        Me.tcSetup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcSetup.Controls.Add(Me.tpDatabase)
        Me.tcSetup.Controls.Add(Me.tpEnv)
        Me.tcSetup.Location = New System.Drawing.Point(0, 0)
        Me.tcSetup.Name = "tcSetup"
        Me.tcSetup.SelectedIndex = 0
        Me.tcSetup.Size = New System.Drawing.Size(463, 288)
        Me.tcSetup.TabIndex = 0
        '
        'tpDatabase
        '
        Me.tpDatabase.Controls.Add(Me.lblCanBusComPort)
        Me.tpDatabase.Controls.Add(Me.txtCanBusComPort)
        Me.tpDatabase.Controls.Add(Me.btnManageCanCmds)
        Me.tpDatabase.Controls.Add(Me.lblVersion)
        Me.tpDatabase.Controls.Add(Me.lblLogLevel)
        Me.tpDatabase.Controls.Add(Me.cboLogLevel)
        Me.tpDatabase.Controls.Add(Me.lblPeriod4)
        Me.tpDatabase.Controls.Add(Me.txtIPAddr4)
        Me.tpDatabase.Controls.Add(Me.txtIPAddr3)
        Me.tpDatabase.Controls.Add(Me.lblPeriod2)
        Me.tpDatabase.Controls.Add(Me.lblPeriod1)
        Me.tpDatabase.Controls.Add(Me.txtIPAddr2)
        Me.tpDatabase.Controls.Add(Me.txtIPAddr1)
        Me.tpDatabase.Controls.Add(Me.lblIPAddress)
        Me.tpDatabase.Controls.Add(Me.chkLoggingLevel)
        Me.tpDatabase.Controls.Add(Me.GroupBox3)
        Me.tpDatabase.Location = New System.Drawing.Point(4, 22)
        Me.tpDatabase.Name = "tpDatabase"
        Me.tpDatabase.Size = New System.Drawing.Size(455, 262)
        Me.tpDatabase.TabIndex = 2
        Me.tpDatabase.Text = "Setup"
        Me.tpDatabase.UseVisualStyleBackColor = True
        '
        'lblCanBusComPort
        '
        Me.lblCanBusComPort.AutoSize = True
        Me.lblCanBusComPort.Location = New System.Drawing.Point(10, 237)
        Me.lblCanBusComPort.Name = "lblCanBusComPort"
        Me.lblCanBusComPort.Size = New System.Drawing.Size(96, 13)
        Me.lblCanBusComPort.TabIndex = 28
        Me.lblCanBusComPort.Text = "CAN Bus Com Port"
        '
        'txtCanBusComPort
        '
        Me.txtCanBusComPort.Location = New System.Drawing.Point(120, 234)
        Me.txtCanBusComPort.Name = "txtCanBusComPort"
        Me.txtCanBusComPort.Size = New System.Drawing.Size(108, 20)
        Me.txtCanBusComPort.TabIndex = 27
        '
        'btnManageCanCmds
        '
        Me.btnManageCanCmds.Location = New System.Drawing.Point(322, 187)
        Me.btnManageCanCmds.Name = "btnManageCanCmds"
        Me.btnManageCanCmds.Size = New System.Drawing.Size(115, 23)
        Me.btnManageCanCmds.TabIndex = 26
        Me.btnManageCanCmds.Text = "CanBus Commands"
        Me.btnManageCanCmds.UseVisualStyleBackColor = True
        Me.btnManageCanCmds.Visible = True
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(332, 241)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(96, 13)
        Me.lblVersion.TabIndex = 25
        Me.lblVersion.Tag = "Version: "
        Me.lblVersion.Text = "Version: <xx.xx.xx>"
        '
        'lblLogLevel
        '
        Me.lblLogLevel.AutoSize = True
        Me.lblLogLevel.Location = New System.Drawing.Point(188, 173)
        Me.lblLogLevel.Name = "lblLogLevel"
        Me.lblLogLevel.Size = New System.Drawing.Size(74, 13)
        Me.lblLogLevel.TabIndex = 24
        Me.lblLogLevel.Text = "Logging Level"
        '
        'cboLogLevel
        '
        Me.cboLogLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLogLevel.FormattingEnabled = True
        Me.cboLogLevel.Items.AddRange(New Object() {"CONFIGURATION", "CRITICAL", "ERROR", "INFORMATION", "NONE", "WARNING"})
        Me.cboLogLevel.Location = New System.Drawing.Point(168, 189)
        Me.cboLogLevel.Name = "cboLogLevel"
        Me.cboLogLevel.Size = New System.Drawing.Size(121, 21)
        Me.cboLogLevel.TabIndex = 23
        '
        'lblPeriod4
        '
        Me.lblPeriod4.AutoSize = True
        Me.lblPeriod4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriod4.Location = New System.Drawing.Point(308, 145)
        Me.lblPeriod4.Name = "lblPeriod4"
        Me.lblPeriod4.Size = New System.Drawing.Size(11, 13)
        Me.lblPeriod4.TabIndex = 22
        Me.lblPeriod4.Text = "."
        '
        'txtIPAddr4
        '
        Me.txtIPAddr4.Location = New System.Drawing.Point(325, 142)
        Me.txtIPAddr4.Name = "txtIPAddr4"
        Me.txtIPAddr4.Size = New System.Drawing.Size(44, 20)
        Me.txtIPAddr4.TabIndex = 10
        '
        'txtIPAddr3
        '
        Me.txtIPAddr3.Location = New System.Drawing.Point(258, 142)
        Me.txtIPAddr3.Name = "txtIPAddr3"
        Me.txtIPAddr3.Size = New System.Drawing.Size(44, 20)
        Me.txtIPAddr3.TabIndex = 9
        '
        'lblPeriod2
        '
        Me.lblPeriod2.AutoSize = True
        Me.lblPeriod2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriod2.Location = New System.Drawing.Point(241, 145)
        Me.lblPeriod2.Name = "lblPeriod2"
        Me.lblPeriod2.Size = New System.Drawing.Size(11, 13)
        Me.lblPeriod2.TabIndex = 19
        Me.lblPeriod2.Text = "."
        '
        'lblPeriod1
        '
        Me.lblPeriod1.AutoSize = True
        Me.lblPeriod1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriod1.Location = New System.Drawing.Point(181, 145)
        Me.lblPeriod1.Name = "lblPeriod1"
        Me.lblPeriod1.Size = New System.Drawing.Size(11, 13)
        Me.lblPeriod1.TabIndex = 18
        Me.lblPeriod1.Text = "."
        '
        'txtIPAddr2
        '
        Me.txtIPAddr2.Location = New System.Drawing.Point(191, 142)
        Me.txtIPAddr2.Name = "txtIPAddr2"
        Me.txtIPAddr2.Size = New System.Drawing.Size(44, 20)
        Me.txtIPAddr2.TabIndex = 8
        '
        'txtIPAddr1
        '
        Me.txtIPAddr1.Location = New System.Drawing.Point(135, 142)
        Me.txtIPAddr1.Name = "txtIPAddr1"
        Me.txtIPAddr1.Size = New System.Drawing.Size(44, 20)
        Me.txtIPAddr1.TabIndex = 7
        '
        'lblIPAddress
        '
        Me.lblIPAddress.AutoSize = True
        Me.lblIPAddress.Location = New System.Drawing.Point(19, 145)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.Size = New System.Drawing.Size(110, 13)
        Me.lblIPAddress.TabIndex = 15
        Me.lblIPAddress.Text = "Chipworkx IP Address"
        '
        'chkLoggingLevel
        '
        Me.chkLoggingLevel.AutoSize = True
        Me.chkLoggingLevel.Location = New System.Drawing.Point(19, 178)
        Me.chkLoggingLevel.Name = "chkLoggingLevel"
        Me.chkLoggingLevel.Size = New System.Drawing.Size(106, 17)
        Me.chkLoggingLevel.TabIndex = 11
        Me.chkLoggingLevel.Text = "Logging Verbose"
        Me.chkLoggingLevel.UseVisualStyleBackColor = True
        Me.chkLoggingLevel.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtConnectionTimeout)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.chkUseWindowAuthentication)
        Me.GroupBox3.Controls.Add(Me.txtPassword)
        Me.GroupBox3.Controls.Add(Me.txtUserID)
        Me.GroupBox3.Controls.Add(Me.txtDatabaseName)
        Me.GroupBox3.Controls.Add(Me.txtServerName)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.btnSQLTest)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 10)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(418, 126)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Database Settings"
        '
        'txtConnectionTimeout
        '
        Me.txtConnectionTimeout.Location = New System.Drawing.Point(334, 99)
        Me.txtConnectionTimeout.Name = "txtConnectionTimeout"
        Me.txtConnectionTimeout.Size = New System.Drawing.Size(53, 20)
        Me.txtConnectionTimeout.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(306, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Connection Timeout"
        '
        'chkUseWindowAuthentication
        '
        Me.chkUseWindowAuthentication.AutoSize = True
        Me.chkUseWindowAuthentication.Location = New System.Drawing.Point(9, 19)
        Me.chkUseWindowAuthentication.Name = "chkUseWindowAuthentication"
        Me.chkUseWindowAuthentication.Size = New System.Drawing.Size(163, 17)
        Me.chkUseWindowAuthentication.TabIndex = 1
        Me.chkUseWindowAuthentication.Text = "Use Windows Authentication"
        Me.chkUseWindowAuthentication.UseVisualStyleBackColor = True
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(178, 99)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(108, 20)
        Me.txtPassword.TabIndex = 5
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(178, 60)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(108, 20)
        Me.txtUserID.TabIndex = 4
        '
        'txtDatabaseName
        '
        Me.txtDatabaseName.Location = New System.Drawing.Point(9, 99)
        Me.txtDatabaseName.Name = "txtDatabaseName"
        Me.txtDatabaseName.Size = New System.Drawing.Size(139, 20)
        Me.txtDatabaseName.TabIndex = 3
        '
        'txtServerName
        '
        Me.txtServerName.Location = New System.Drawing.Point(9, 60)
        Me.txtServerName.Name = "txtServerName"
        Me.txtServerName.Size = New System.Drawing.Size(139, 20)
        Me.txtServerName.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(175, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Password"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(175, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "UserID"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Database Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Server Name"
        '
        'btnSQLTest
        '
        Me.btnSQLTest.Location = New System.Drawing.Point(342, 19)
        Me.btnSQLTest.Name = "btnSQLTest"
        Me.btnSQLTest.Size = New System.Drawing.Size(70, 39)
        Me.btnSQLTest.TabIndex = 6
        Me.btnSQLTest.Text = "Test DB"
        Me.btnSQLTest.UseVisualStyleBackColor = True
        '
        'tpEnv
        '
        Me.tpEnv.Controls.Add(Me.chkDisableSensorShutdown)
        Me.tpEnv.Controls.Add(Me.nudEnvSensorErrorCnt)
        Me.tpEnv.Controls.Add(Me.lblShutDownCount)
        Me.tpEnv.Controls.Add(Me.nudCoolPin)
        Me.tpEnv.Controls.Add(Me.nudMistPin)
        Me.tpEnv.Controls.Add(Me.nudHeatPin)
        Me.tpEnv.Controls.Add(Me.chkEnableCooling)
        Me.tpEnv.Controls.Add(Me.lblCoolPin)
        Me.tpEnv.Controls.Add(Me.lblMistPin)
        Me.tpEnv.Controls.Add(Me.lblHeatPin)
        Me.tpEnv.Location = New System.Drawing.Point(4, 22)
        Me.tpEnv.Name = "tpEnv"
        Me.tpEnv.Padding = New System.Windows.Forms.Padding(3)
        Me.tpEnv.Size = New System.Drawing.Size(455, 262)
        Me.tpEnv.TabIndex = 3
        Me.tpEnv.Text = "Environment"
        Me.tpEnv.UseVisualStyleBackColor = True
        '
        'chkDisableSensorShutdown
        '
        Me.chkDisableSensorShutdown.AutoSize = True
        Me.chkDisableSensorShutdown.Location = New System.Drawing.Point(37, 147)
        Me.chkDisableSensorShutdown.Name = "chkDisableSensorShutdown"
        Me.chkDisableSensorShutdown.Size = New System.Drawing.Size(193, 17)
        Me.chkDisableSensorShutdown.TabIndex = 15
        Me.chkDisableSensorShutdown.Text = "Disable Shutdown on Sensor Errors"
        Me.chkDisableSensorShutdown.UseVisualStyleBackColor = True
        '
        'nudEnvSensorErrorCnt
        '
        Me.nudEnvSensorErrorCnt.Location = New System.Drawing.Point(257, 174)
        Me.nudEnvSensorErrorCnt.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudEnvSensorErrorCnt.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudEnvSensorErrorCnt.Name = "nudEnvSensorErrorCnt"
        Me.nudEnvSensorErrorCnt.Size = New System.Drawing.Size(62, 20)
        Me.nudEnvSensorErrorCnt.TabIndex = 14
        Me.nudEnvSensorErrorCnt.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'lblShutDownCount
        '
        Me.lblShutDownCount.AutoSize = True
        Me.lblShutDownCount.Location = New System.Drawing.Point(34, 176)
        Me.lblShutDownCount.Name = "lblShutDownCount"
        Me.lblShutDownCount.Size = New System.Drawing.Size(209, 13)
        Me.lblShutDownCount.TabIndex = 13
        Me.lblShutDownCount.Text = "Environment Sensor Shutdown Error Count"
        '
        'nudCoolPin
        '
        Me.nudCoolPin.Location = New System.Drawing.Point(257, 64)
        Me.nudCoolPin.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudCoolPin.Name = "nudCoolPin"
        Me.nudCoolPin.Size = New System.Drawing.Size(39, 20)
        Me.nudCoolPin.TabIndex = 3
        Me.nudCoolPin.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'nudMistPin
        '
        Me.nudMistPin.Location = New System.Drawing.Point(323, 30)
        Me.nudMistPin.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudMistPin.Name = "nudMistPin"
        Me.nudMistPin.Size = New System.Drawing.Size(39, 20)
        Me.nudMistPin.TabIndex = 1
        Me.nudMistPin.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'nudHeatPin
        '
        Me.nudHeatPin.Location = New System.Drawing.Point(136, 30)
        Me.nudHeatPin.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudHeatPin.Name = "nudHeatPin"
        Me.nudHeatPin.Size = New System.Drawing.Size(39, 20)
        Me.nudHeatPin.TabIndex = 0
        Me.nudHeatPin.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'chkEnableCooling
        '
        Me.chkEnableCooling.AutoSize = True
        Me.chkEnableCooling.Location = New System.Drawing.Point(37, 65)
        Me.chkEnableCooling.Name = "chkEnableCooling"
        Me.chkEnableCooling.Size = New System.Drawing.Size(97, 17)
        Me.chkEnableCooling.TabIndex = 2
        Me.chkEnableCooling.Text = "Enable Cooling"
        Me.chkEnableCooling.UseVisualStyleBackColor = True
        '
        'lblCoolPin
        '
        Me.lblCoolPin.AutoSize = True
        Me.lblCoolPin.Location = New System.Drawing.Point(155, 66)
        Me.lblCoolPin.Name = "lblCoolPin"
        Me.lblCoolPin.Size = New System.Drawing.Size(82, 13)
        Me.lblCoolPin.TabIndex = 12
        Me.lblCoolPin.Text = "Cool Control Pin"
        '
        'lblMistPin
        '
        Me.lblMistPin.AutoSize = True
        Me.lblMistPin.Location = New System.Drawing.Point(221, 32)
        Me.lblMistPin.Name = "lblMistPin"
        Me.lblMistPin.Size = New System.Drawing.Size(80, 13)
        Me.lblMistPin.TabIndex = 11
        Me.lblMistPin.Text = "Mist Control Pin"
        '
        'lblHeatPin
        '
        Me.lblHeatPin.AutoSize = True
        Me.lblHeatPin.Location = New System.Drawing.Point(34, 32)
        Me.lblHeatPin.Name = "lblHeatPin"
        Me.lblHeatPin.Size = New System.Drawing.Size(84, 13)
        Me.lblHeatPin.TabIndex = 10
        Me.lblHeatPin.Text = "Heat Control Pin"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(195, 294)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(98, 22)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(53, 294)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(98, 22)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(463, 321)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tcSetup)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Application Settings"
        Me.tcSetup.ResumeLayout(False)
        Me.tpDatabase.ResumeLayout(False)
        Me.tpDatabase.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.tpEnv.ResumeLayout(False)
        Me.tpEnv.PerformLayout()
        CType(Me.nudEnvSensorErrorCnt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCoolPin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMistPin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHeatPin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tcSetup As System.Windows.Forms.TabControl
    Friend WithEvents tpDatabase As System.Windows.Forms.TabPage
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents txtDatabaseName As System.Windows.Forms.TextBox
    Friend WithEvents txtServerName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnSQLTest As System.Windows.Forms.Button
    Friend WithEvents TT As System.Windows.Forms.ToolTip
    Friend WithEvents chkUseWindowAuthentication As System.Windows.Forms.CheckBox
    Friend WithEvents lblPeriod4 As System.Windows.Forms.Label
    Friend WithEvents txtIPAddr4 As System.Windows.Forms.TextBox
    Friend WithEvents txtIPAddr3 As System.Windows.Forms.TextBox
    Friend WithEvents lblPeriod2 As System.Windows.Forms.Label
    Friend WithEvents lblPeriod1 As System.Windows.Forms.Label
    Friend WithEvents txtIPAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIPAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents lblIPAddress As System.Windows.Forms.Label
    Friend WithEvents chkLoggingLevel As System.Windows.Forms.CheckBox
    Friend WithEvents tpEnv As System.Windows.Forms.TabPage
    Friend WithEvents nudCoolPin As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMistPin As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudHeatPin As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkEnableCooling As System.Windows.Forms.CheckBox
    Friend WithEvents lblCoolPin As System.Windows.Forms.Label
    Friend WithEvents lblMistPin As System.Windows.Forms.Label
    Friend WithEvents lblHeatPin As System.Windows.Forms.Label
    Friend WithEvents nudEnvSensorErrorCnt As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblShutDownCount As System.Windows.Forms.Label
    Friend WithEvents chkDisableSensorShutdown As System.Windows.Forms.CheckBox
    Friend WithEvents lblLogLevel As System.Windows.Forms.Label
    Friend WithEvents cboLogLevel As System.Windows.Forms.ComboBox
    Friend WithEvents txtConnectionTimeout As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents btnManageCanCmds As System.Windows.Forms.Button
    Friend WithEvents lblCanBusComPort As System.Windows.Forms.Label
    Friend WithEvents txtCanBusComPort As System.Windows.Forms.TextBox
End Class
