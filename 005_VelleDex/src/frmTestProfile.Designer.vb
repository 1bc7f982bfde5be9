<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTestProfile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTestProfile))
        Me.lstProfiles = New System.Windows.Forms.ListBox()
        Me.lblCurrentProfiles = New System.Windows.Forms.Label()
        Me.btnAddProfile = New System.Windows.Forms.Button()
        Me.lblProfileName = New System.Windows.Forms.Label()
        Me.gbProfileDetails = New System.Windows.Forms.GroupBox()
        Me.cboValveType = New System.Windows.Forms.ComboBox()
        Me.lblValveType = New System.Windows.Forms.Label()
        Me.cboMaxTimeUOM = New System.Windows.Forms.ComboBox()
        Me.cboStopTestOn = New System.Windows.Forms.ComboBox()
        Me.lblStopTestOn = New System.Windows.Forms.Label()
        Me.nudValveTestCount = New System.Windows.Forms.NumericUpDown()
        Me.lblNbrValveCycles = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.btnValveTestDef = New System.Windows.Forms.Button()
        Me.cboEnvironmentUOM = New System.Windows.Forms.ComboBox()
        Me.nudLogEnvironment = New System.Windows.Forms.NumericUpDown()
        Me.lblLogEnvironment = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSaveProfile = New System.Windows.Forms.Button()
        Me.nudCycleCount = New System.Windows.Forms.NumericUpDown()
        Me.lblCycleCount = New System.Windows.Forms.Label()
        Me.nudValveCount = New System.Windows.Forms.NumericUpDown()
        Me.lblValveNumber = New System.Windows.Forms.Label()
        Me.btnProfileDetails = New System.Windows.Forms.Button()
        Me.dtpDateCreated = New System.Windows.Forms.DateTimePicker()
        Me.txtCreatedBy = New System.Windows.Forms.TextBox()
        Me.lblCreateDate = New System.Windows.Forms.Label()
        Me.lblCreatedBy = New System.Windows.Forms.Label()
        Me.nudMaxMinutes = New System.Windows.Forms.NumericUpDown()
        Me.lblMaxTime = New System.Windows.Forms.Label()
        Me.txtProfileDescription = New System.Windows.Forms.TextBox()
        Me.lblProfileDescription = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssRecCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslblRecords = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLblFiller = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssMessage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lblInstruct = New System.Windows.Forms.Label()
        Me.gbProfileDetails.SuspendLayout()
        CType(Me.nudValveTestCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLogEnvironment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCycleCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudValveCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMaxMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstProfiles
        '
        Me.lstProfiles.FormattingEnabled = True
        Me.lstProfiles.Location = New System.Drawing.Point(12, 74)
        Me.lstProfiles.Name = "lstProfiles"
        Me.lstProfiles.Size = New System.Drawing.Size(120, 121)
        Me.lstProfiles.TabIndex = 1
        '
        'lblCurrentProfiles
        '
        Me.lblCurrentProfiles.AutoSize = True
        Me.lblCurrentProfiles.Location = New System.Drawing.Point(12, 58)
        Me.lblCurrentProfiles.Name = "lblCurrentProfiles"
        Me.lblCurrentProfiles.Size = New System.Drawing.Size(78, 13)
        Me.lblCurrentProfiles.TabIndex = 1
        Me.lblCurrentProfiles.Text = "Current Profiles"
        '
        'btnAddProfile
        '
        Me.btnAddProfile.Location = New System.Drawing.Point(15, 24)
        Me.btnAddProfile.Name = "btnAddProfile"
        Me.btnAddProfile.Size = New System.Drawing.Size(97, 30)
        Me.btnAddProfile.TabIndex = 0
        Me.btnAddProfile.Text = "Add Profile"
        Me.btnAddProfile.UseVisualStyleBackColor = True
        '
        'lblProfileName
        '
        Me.lblProfileName.AutoSize = True
        Me.lblProfileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileName.Location = New System.Drawing.Point(260, 9)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Size = New System.Drawing.Size(101, 13)
        Me.lblProfileName.TabIndex = 3
        Me.lblProfileName.Text = "< Profile Name >"
        '
        'gbProfileDetails
        '
        Me.gbProfileDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbProfileDetails.Controls.Add(Me.cboValveType)
        Me.gbProfileDetails.Controls.Add(Me.lblValveType)
        Me.gbProfileDetails.Controls.Add(Me.cboMaxTimeUOM)
        Me.gbProfileDetails.Controls.Add(Me.cboStopTestOn)
        Me.gbProfileDetails.Controls.Add(Me.lblStopTestOn)
        Me.gbProfileDetails.Controls.Add(Me.nudValveTestCount)
        Me.gbProfileDetails.Controls.Add(Me.lblNbrValveCycles)
        Me.gbProfileDetails.Controls.Add(Me.cboStatus)
        Me.gbProfileDetails.Controls.Add(Me.lblStatus)
        Me.gbProfileDetails.Controls.Add(Me.btnValveTestDef)
        Me.gbProfileDetails.Controls.Add(Me.cboEnvironmentUOM)
        Me.gbProfileDetails.Controls.Add(Me.nudLogEnvironment)
        Me.gbProfileDetails.Controls.Add(Me.lblLogEnvironment)
        Me.gbProfileDetails.Controls.Add(Me.btnExit)
        Me.gbProfileDetails.Controls.Add(Me.btnSaveProfile)
        Me.gbProfileDetails.Controls.Add(Me.nudCycleCount)
        Me.gbProfileDetails.Controls.Add(Me.lblCycleCount)
        Me.gbProfileDetails.Controls.Add(Me.nudValveCount)
        Me.gbProfileDetails.Controls.Add(Me.lblValveNumber)
        Me.gbProfileDetails.Controls.Add(Me.btnProfileDetails)
        Me.gbProfileDetails.Controls.Add(Me.dtpDateCreated)
        Me.gbProfileDetails.Controls.Add(Me.txtCreatedBy)
        Me.gbProfileDetails.Controls.Add(Me.lblCreateDate)
        Me.gbProfileDetails.Controls.Add(Me.lblCreatedBy)
        Me.gbProfileDetails.Controls.Add(Me.nudMaxMinutes)
        Me.gbProfileDetails.Controls.Add(Me.lblMaxTime)
        Me.gbProfileDetails.Controls.Add(Me.txtProfileDescription)
        Me.gbProfileDetails.Controls.Add(Me.lblProfileDescription)
        Me.gbProfileDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbProfileDetails.Location = New System.Drawing.Point(213, 24)
        Me.gbProfileDetails.Name = "gbProfileDetails"
        Me.gbProfileDetails.Size = New System.Drawing.Size(509, 456)
        Me.gbProfileDetails.TabIndex = 19
        Me.gbProfileDetails.TabStop = False
        Me.gbProfileDetails.Text = "Profile Information"
        '
        'cboValveType
        '
        Me.cboValveType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboValveType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboValveType.FormattingEnabled = True
        Me.cboValveType.Items.AddRange(New Object() {"CanBus", "Regular"})
        Me.cboValveType.Location = New System.Drawing.Point(94, 26)
        Me.cboValveType.Name = "cboValveType"
        Me.cboValveType.Size = New System.Drawing.Size(120, 21)
        Me.cboValveType.TabIndex = 28
        '
        'lblValveType
        '
        Me.lblValveType.AutoSize = True
        Me.lblValveType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveType.Location = New System.Drawing.Point(27, 29)
        Me.lblValveType.Name = "lblValveType"
        Me.lblValveType.Size = New System.Drawing.Size(61, 13)
        Me.lblValveType.TabIndex = 27
        Me.lblValveType.Text = "Valve Type"
        '
        'cboMaxTimeUOM
        '
        Me.cboMaxTimeUOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMaxTimeUOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMaxTimeUOM.FormattingEnabled = True
        Me.cboMaxTimeUOM.Items.AddRange(New Object() {"Minutes", "Hours", "Days"})
        Me.cboMaxTimeUOM.Location = New System.Drawing.Point(160, 286)
        Me.cboMaxTimeUOM.Name = "cboMaxTimeUOM"
        Me.cboMaxTimeUOM.Size = New System.Drawing.Size(84, 21)
        Me.cboMaxTimeUOM.TabIndex = 7
        '
        'cboStopTestOn
        '
        Me.cboStopTestOn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStopTestOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStopTestOn.FormattingEnabled = True
        Me.cboStopTestOn.Items.AddRange(New Object() {"Maximum Time", "Environment Cycles", "Valve Test Cycles"})
        Me.cboStopTestOn.Location = New System.Drawing.Point(87, 253)
        Me.cboStopTestOn.Name = "cboStopTestOn"
        Me.cboStopTestOn.Size = New System.Drawing.Size(133, 21)
        Me.cboStopTestOn.TabIndex = 5
        '
        'lblStopTestOn
        '
        Me.lblStopTestOn.AutoSize = True
        Me.lblStopTestOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopTestOn.Location = New System.Drawing.Point(8, 256)
        Me.lblStopTestOn.Name = "lblStopTestOn"
        Me.lblStopTestOn.Size = New System.Drawing.Size(73, 13)
        Me.lblStopTestOn.TabIndex = 26
        Me.lblStopTestOn.Text = "Stop Test On:"
        '
        'nudValveTestCount
        '
        Me.nudValveTestCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudValveTestCount.Location = New System.Drawing.Point(280, 381)
        Me.nudValveTestCount.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudValveTestCount.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.nudValveTestCount.Name = "nudValveTestCount"
        Me.nudValveTestCount.Size = New System.Drawing.Size(79, 20)
        Me.nudValveTestCount.TabIndex = 13
        Me.nudValveTestCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudValveTestCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblNbrValveCycles
        '
        Me.lblNbrValveCycles.AutoSize = True
        Me.lblNbrValveCycles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNbrValveCycles.Location = New System.Drawing.Point(147, 386)
        Me.lblNbrValveCycles.Name = "lblNbrValveCycles"
        Me.lblNbrValveCycles.Size = New System.Drawing.Size(124, 13)
        Me.lblNbrValveCycles.TabIndex = 25
        Me.lblNbrValveCycles.Text = "Nbr of Valve Test Cycles"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"Active", "InActive", "Incomplete"})
        Me.cboStatus.Location = New System.Drawing.Point(156, 424)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(84, 21)
        Me.cboStatus.TabIndex = 15
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(113, 427)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(37, 13)
        Me.lblStatus.TabIndex = 23
        Me.lblStatus.Text = "Status"
        '
        'btnValveTestDef
        '
        Me.btnValveTestDef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValveTestDef.Location = New System.Drawing.Point(365, 378)
        Me.btnValveTestDef.Name = "btnValveTestDef"
        Me.btnValveTestDef.Size = New System.Drawing.Size(101, 23)
        Me.btnValveTestDef.TabIndex = 14
        Me.btnValveTestDef.Text = "Define Valve Test"
        Me.btnValveTestDef.UseVisualStyleBackColor = True
        '
        'cboEnvironmentUOM
        '
        Me.cboEnvironmentUOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEnvironmentUOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEnvironmentUOM.FormattingEnabled = True
        Me.cboEnvironmentUOM.Items.AddRange(New Object() {"Degrees", "Minutes"})
        Me.cboEnvironmentUOM.Location = New System.Drawing.Point(190, 347)
        Me.cboEnvironmentUOM.Name = "cboEnvironmentUOM"
        Me.cboEnvironmentUOM.Size = New System.Drawing.Size(84, 21)
        Me.cboEnvironmentUOM.TabIndex = 11
        '
        'nudLogEnvironment
        '
        Me.nudLogEnvironment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudLogEnvironment.Location = New System.Drawing.Point(142, 348)
        Me.nudLogEnvironment.Maximum = New Decimal(New Integer() {43200, 0, 0, 0})
        Me.nudLogEnvironment.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLogEnvironment.Name = "nudLogEnvironment"
        Me.nudLogEnvironment.Size = New System.Drawing.Size(42, 20)
        Me.nudLogEnvironment.TabIndex = 10
        Me.nudLogEnvironment.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudLogEnvironment.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblLogEnvironment
        '
        Me.lblLogEnvironment.AutoSize = True
        Me.lblLogEnvironment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogEnvironment.Location = New System.Drawing.Point(11, 350)
        Me.lblLogEnvironment.Name = "lblLogEnvironment"
        Me.lblLogEnvironment.Size = New System.Drawing.Size(125, 13)
        Me.lblLogEnvironment.TabIndex = 16
        Me.lblLogEnvironment.Text = "Log Env. condition every"
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(358, 422)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(94, 23)
        Me.btnExit.TabIndex = 17
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSaveProfile
        '
        Me.btnSaveProfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveProfile.Location = New System.Drawing.Point(253, 422)
        Me.btnSaveProfile.Name = "btnSaveProfile"
        Me.btnSaveProfile.Size = New System.Drawing.Size(94, 23)
        Me.btnSaveProfile.TabIndex = 16
        Me.btnSaveProfile.Text = "Save Profile"
        Me.btnSaveProfile.UseVisualStyleBackColor = True
        '
        'nudCycleCount
        '
        Me.nudCycleCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudCycleCount.Location = New System.Drawing.Point(112, 321)
        Me.nudCycleCount.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudCycleCount.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.nudCycleCount.Name = "nudCycleCount"
        Me.nudCycleCount.Size = New System.Drawing.Size(72, 20)
        Me.nudCycleCount.TabIndex = 8
        Me.nudCycleCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudCycleCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblCycleCount
        '
        Me.lblCycleCount.AutoSize = True
        Me.lblCycleCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCycleCount.Location = New System.Drawing.Point(11, 323)
        Me.lblCycleCount.Name = "lblCycleCount"
        Me.lblCycleCount.Size = New System.Drawing.Size(95, 13)
        Me.lblCycleCount.TabIndex = 12
        Me.lblCycleCount.Text = "Nbr of Env. Cycles"
        '
        'nudValveCount
        '
        Me.nudValveCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudValveCount.Location = New System.Drawing.Point(87, 381)
        Me.nudValveCount.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nudValveCount.Name = "nudValveCount"
        Me.nudValveCount.Size = New System.Drawing.Size(42, 20)
        Me.nudValveCount.TabIndex = 12
        Me.nudValveCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudValveCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblValveNumber
        '
        Me.lblValveNumber.AutoSize = True
        Me.lblValveNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveNumber.Location = New System.Drawing.Point(10, 383)
        Me.lblValveNumber.Name = "lblValveNumber"
        Me.lblValveNumber.Size = New System.Drawing.Size(71, 13)
        Me.lblValveNumber.TabIndex = 10
        Me.lblValveNumber.Text = "Nbr of Valves"
        '
        'btnProfileDetails
        '
        Me.btnProfileDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProfileDetails.Location = New System.Drawing.Point(190, 318)
        Me.btnProfileDetails.Name = "btnProfileDetails"
        Me.btnProfileDetails.Size = New System.Drawing.Size(111, 23)
        Me.btnProfileDetails.TabIndex = 9
        Me.btnProfileDetails.Text = "Define Env. Steps"
        Me.btnProfileDetails.UseVisualStyleBackColor = True
        '
        'dtpDateCreated
        '
        Me.dtpDateCreated.Enabled = False
        Me.dtpDateCreated.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDateCreated.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateCreated.Location = New System.Drawing.Point(310, 218)
        Me.dtpDateCreated.Name = "dtpDateCreated"
        Me.dtpDateCreated.Size = New System.Drawing.Size(83, 20)
        Me.dtpDateCreated.TabIndex = 4
        '
        'txtCreatedBy
        '
        Me.txtCreatedBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreatedBy.Location = New System.Drawing.Point(73, 221)
        Me.txtCreatedBy.Name = "txtCreatedBy"
        Me.txtCreatedBy.Size = New System.Drawing.Size(147, 20)
        Me.txtCreatedBy.TabIndex = 3
        '
        'lblCreateDate
        '
        Me.lblCreateDate.AutoSize = True
        Me.lblCreateDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreateDate.Location = New System.Drawing.Point(234, 224)
        Me.lblCreateDate.Name = "lblCreateDate"
        Me.lblCreateDate.Size = New System.Drawing.Size(70, 13)
        Me.lblCreateDate.TabIndex = 6
        Me.lblCreateDate.Text = "Date Created"
        '
        'lblCreatedBy
        '
        Me.lblCreatedBy.AutoSize = True
        Me.lblCreatedBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreatedBy.Location = New System.Drawing.Point(8, 224)
        Me.lblCreatedBy.Name = "lblCreatedBy"
        Me.lblCreatedBy.Size = New System.Drawing.Size(59, 13)
        Me.lblCreatedBy.TabIndex = 5
        Me.lblCreatedBy.Text = "Created By"
        '
        'nudMaxMinutes
        '
        Me.nudMaxMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMaxMinutes.Location = New System.Drawing.Point(94, 287)
        Me.nudMaxMinutes.Maximum = New Decimal(New Integer() {43200, 0, 0, 0})
        Me.nudMaxMinutes.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.nudMaxMinutes.Name = "nudMaxMinutes"
        Me.nudMaxMinutes.Size = New System.Drawing.Size(54, 20)
        Me.nudMaxMinutes.TabIndex = 6
        Me.nudMaxMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudMaxMinutes.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblMaxTime
        '
        Me.lblMaxTime.AutoSize = True
        Me.lblMaxTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxTime.Location = New System.Drawing.Point(11, 289)
        Me.lblMaxTime.Name = "lblMaxTime"
        Me.lblMaxTime.Size = New System.Drawing.Size(77, 13)
        Me.lblMaxTime.TabIndex = 2
        Me.lblMaxTime.Text = "Maximum Time"
        '
        'txtProfileDescription
        '
        Me.txtProfileDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProfileDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfileDescription.Location = New System.Drawing.Point(18, 79)
        Me.txtProfileDescription.Multiline = True
        Me.txtProfileDescription.Name = "txtProfileDescription"
        Me.txtProfileDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProfileDescription.Size = New System.Drawing.Size(476, 133)
        Me.txtProfileDescription.TabIndex = 2
        '
        'lblProfileDescription
        '
        Me.lblProfileDescription.AutoSize = True
        Me.lblProfileDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileDescription.Location = New System.Drawing.Point(117, 62)
        Me.lblProfileDescription.Name = "lblProfileDescription"
        Me.lblProfileDescription.Size = New System.Drawing.Size(92, 13)
        Me.lblProfileDescription.TabIndex = 0
        Me.lblProfileDescription.Text = "Profile Description"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssRecCount, Me.tsslblRecords, Me.tssLblFiller, Me.tssMessage})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 498)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(734, 24)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tssRecCount
        '
        Me.tssRecCount.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tssRecCount.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.tssRecCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tssRecCount.Name = "tssRecCount"
        Me.tssRecCount.Size = New System.Drawing.Size(17, 19)
        Me.tssRecCount.Text = "0"
        '
        'tsslblRecords
        '
        Me.tsslblRecords.Name = "tsslblRecords"
        Me.tsslblRecords.Size = New System.Drawing.Size(86, 19)
        Me.tsslblRecords.Text = "Profile Records"
        '
        'tssLblFiller
        '
        Me.tssLblFiller.AutoSize = False
        Me.tssLblFiller.Name = "tssLblFiller"
        Me.tssLblFiller.Size = New System.Drawing.Size(19, 19)
        Me.tssLblFiller.Text = "    "
        '
        'tssMessage
        '
        Me.tssMessage.Name = "tssMessage"
        Me.tssMessage.Size = New System.Drawing.Size(597, 19)
        Me.tssMessage.Spring = True
        Me.tssMessage.Text = " "
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(18, 218)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(94, 47)
        Me.btnDelete.TabIndex = 18
        Me.btnDelete.Text = "Delete Selected Profile"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'lblInstruct
        '
        Me.lblInstruct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstruct.Location = New System.Drawing.Point(9, 313)
        Me.lblInstruct.Name = "lblInstruct"
        Me.lblInstruct.Size = New System.Drawing.Size(198, 149)
        Me.lblInstruct.TabIndex = 29
        Me.lblInstruct.Text = resources.GetString("lblInstruct.Text")
        '
        'frmTestProfile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 522)
        Me.Controls.Add(Me.lblInstruct)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.gbProfileDetails)
        Me.Controls.Add(Me.lblProfileName)
        Me.Controls.Add(Me.btnAddProfile)
        Me.Controls.Add(Me.lblCurrentProfiles)
        Me.Controls.Add(Me.lstProfiles)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTestProfile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Test Profiles"
        Me.gbProfileDetails.ResumeLayout(False)
        Me.gbProfileDetails.PerformLayout()
        CType(Me.nudValveTestCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLogEnvironment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCycleCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudValveCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMaxMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstProfiles As System.Windows.Forms.ListBox
    Friend WithEvents lblCurrentProfiles As System.Windows.Forms.Label
    Friend WithEvents btnAddProfile As System.Windows.Forms.Button
    Friend WithEvents lblProfileName As System.Windows.Forms.Label
    Friend WithEvents gbProfileDetails As System.Windows.Forms.GroupBox
    Friend WithEvents btnProfileDetails As System.Windows.Forms.Button
    Friend WithEvents dtpDateCreated As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCreatedBy As System.Windows.Forms.TextBox
    Friend WithEvents lblCreateDate As System.Windows.Forms.Label
    Friend WithEvents lblCreatedBy As System.Windows.Forms.Label
    Friend WithEvents nudMaxMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMaxTime As System.Windows.Forms.Label
    Friend WithEvents txtProfileDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblProfileDescription As System.Windows.Forms.Label
    Friend WithEvents nudCycleCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCycleCount As System.Windows.Forms.Label
    Friend WithEvents nudValveCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblValveNumber As System.Windows.Forms.Label
    Friend WithEvents btnSaveProfile As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents cboEnvironmentUOM As System.Windows.Forms.ComboBox
    Friend WithEvents nudLogEnvironment As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLogEnvironment As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tssRecCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslblRecords As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssLblFiller As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssMessage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnValveTestDef As System.Windows.Forms.Button
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents nudValveTestCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNbrValveCycles As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents cboStopTestOn As System.Windows.Forms.ComboBox
    Friend WithEvents lblStopTestOn As System.Windows.Forms.Label
    Friend WithEvents cboMaxTimeUOM As System.Windows.Forms.ComboBox
    Friend WithEvents lblInstruct As System.Windows.Forms.Label
    Friend WithEvents cboValveType As System.Windows.Forms.ComboBox
    Friend WithEvents lblValveType As System.Windows.Forms.Label
End Class
