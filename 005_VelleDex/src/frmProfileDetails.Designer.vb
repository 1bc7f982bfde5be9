<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfileDetails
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfileDetails))
        Me.lblProfileName = New System.Windows.Forms.Label()
        Me.dgvProfileDtls = New System.Windows.Forms.DataGridView()
        Me.ProfileDtlKeyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProfileKeyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StepDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ActionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SourceDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MinTargetTempDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MaxTargetTempDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NbrMinutesDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescriptionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimeStampDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProfileDetailBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsSolvenexEnvironmentTestBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsSolvenexEnvironmentTest = New VelleDex.dsSolvenexEnvironmentTest()
        Me.lblStep = New System.Windows.Forms.Label()
        Me.nudStep = New System.Windows.Forms.NumericUpDown()
        Me.lblAction = New System.Windows.Forms.Label()
        Me.cboAction = New System.Windows.Forms.ComboBox()
        Me.lblSource = New System.Windows.Forms.Label()
        Me.cboSource = New System.Windows.Forms.ComboBox()
        Me.lblInstruction = New System.Windows.Forms.Label()
        Me.lblInstruction1 = New System.Windows.Forms.Label()
        Me.lblInstruction2 = New System.Windows.Forms.Label()
        Me.lblInstruction3 = New System.Windows.Forms.Label()
        Me.lblInstruction4 = New System.Windows.Forms.Label()
        Me.btnAddInstruction = New System.Windows.Forms.Button()
        Me.btnDeleteInstruction = New System.Windows.Forms.Button()
        Me.btnSaveList = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.nudMinutes = New System.Windows.Forms.NumericUpDown()
        Me.nudMinDegree = New System.Windows.Forms.NumericUpDown()
        Me.nudMaxDegree = New System.Windows.Forms.NumericUpDown()
        Me.btnUpdateList = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssRecCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslblStepCnt = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssFiller = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssMsg = New System.Windows.Forms.ToolStripStatusLabel()
        Me.gbxTemperatureControl = New System.Windows.Forms.GroupBox()
        Me.cboTimeInterval = New System.Windows.Forms.ComboBox()
        Me.gbxHumidityControl = New System.Windows.Forms.GroupBox()
        Me.cboTimeIntervalHumid = New System.Windows.Forms.ComboBox()
        Me.nudMaxPercentHumid = New System.Windows.Forms.NumericUpDown()
        Me.nudMinPercentHumid = New System.Windows.Forms.NumericUpDown()
        Me.lblInstruction3Humid = New System.Windows.Forms.Label()
        Me.lblInstruction4Humid = New System.Windows.Forms.Label()
        Me.lblInstruction2Humid = New System.Windows.Forms.Label()
        Me.nudMinutesHumid = New System.Windows.Forms.NumericUpDown()
        Me.lblInstructionHumid = New System.Windows.Forms.Label()
        Me.lblInstruction1Humid = New System.Windows.Forms.Label()
        Me.cboSourceHumid = New System.Windows.Forms.ComboBox()
        Me.lblSourceHumid = New System.Windows.Forms.Label()
        Me.cboActionHumid = New System.Windows.Forms.ComboBox()
        Me.lblActionHumid = New System.Windows.Forms.Label()
        Me.ProfileDetailTableAdapter = New VelleDex.dsSolvenexEnvironmentTestTableAdapters.ProfileDetailTableAdapter()
        Me.btnHelp = New System.Windows.Forms.Button()
        CType(Me.dgvProfileDtls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProfileDetailBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSolvenexEnvironmentTestBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSolvenexEnvironmentTest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMinDegree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMaxDegree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxTemperatureControl.SuspendLayout()
        Me.gbxHumidityControl.SuspendLayout()
        CType(Me.nudMaxPercentHumid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMinPercentHumid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMinutesHumid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblProfileName
        '
        Me.lblProfileName.AutoSize = True
        Me.lblProfileName.Font = New System.Drawing.Font("Rockwell", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileName.Location = New System.Drawing.Point(206, 9)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Size = New System.Drawing.Size(144, 19)
        Me.lblProfileName.TabIndex = 0
        Me.lblProfileName.Text = "< Profile Name >"
        Me.lblProfileName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvProfileDtls
        '
        Me.dgvProfileDtls.AllowUserToAddRows = False
        Me.dgvProfileDtls.AllowUserToDeleteRows = False
        Me.dgvProfileDtls.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvProfileDtls.AutoGenerateColumns = False
        Me.dgvProfileDtls.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProfileDtls.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvProfileDtls.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvProfileDtls.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ProfileDtlKeyDataGridViewTextBoxColumn, Me.ProfileKeyDataGridViewTextBoxColumn, Me.StepDataGridViewTextBoxColumn, Me.ActionDataGridViewTextBoxColumn, Me.SourceDataGridViewTextBoxColumn, Me.MinTargetTempDataGridViewTextBoxColumn, Me.MaxTargetTempDataGridViewTextBoxColumn, Me.NbrMinutesDataGridViewTextBoxColumn, Me.DescriptionDataGridViewTextBoxColumn, Me.TimeStampDataGridViewTextBoxColumn})
        Me.dgvProfileDtls.DataSource = Me.ProfileDetailBindingSource
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProfileDtls.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvProfileDtls.Location = New System.Drawing.Point(12, 43)
        Me.dgvProfileDtls.MultiSelect = False
        Me.dgvProfileDtls.Name = "dgvProfileDtls"
        Me.dgvProfileDtls.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProfileDtls.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvProfileDtls.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvProfileDtls.Size = New System.Drawing.Size(628, 150)
        Me.dgvProfileDtls.TabIndex = 1
        '
        'ProfileDtlKeyDataGridViewTextBoxColumn
        '
        Me.ProfileDtlKeyDataGridViewTextBoxColumn.DataPropertyName = "ProfileDtlKey"
        Me.ProfileDtlKeyDataGridViewTextBoxColumn.HeaderText = "ProfileDtlKey"
        Me.ProfileDtlKeyDataGridViewTextBoxColumn.Name = "ProfileDtlKeyDataGridViewTextBoxColumn"
        Me.ProfileDtlKeyDataGridViewTextBoxColumn.ReadOnly = True
        Me.ProfileDtlKeyDataGridViewTextBoxColumn.Visible = False
        '
        'ProfileKeyDataGridViewTextBoxColumn
        '
        Me.ProfileKeyDataGridViewTextBoxColumn.DataPropertyName = "ProfileKey"
        Me.ProfileKeyDataGridViewTextBoxColumn.HeaderText = "ProfileKey"
        Me.ProfileKeyDataGridViewTextBoxColumn.Name = "ProfileKeyDataGridViewTextBoxColumn"
        Me.ProfileKeyDataGridViewTextBoxColumn.ReadOnly = True
        Me.ProfileKeyDataGridViewTextBoxColumn.Visible = False
        '
        'StepDataGridViewTextBoxColumn
        '
        Me.StepDataGridViewTextBoxColumn.DataPropertyName = "Step"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.StepDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.StepDataGridViewTextBoxColumn.HeaderText = "Step"
        Me.StepDataGridViewTextBoxColumn.Name = "StepDataGridViewTextBoxColumn"
        Me.StepDataGridViewTextBoxColumn.ReadOnly = True
        Me.StepDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.StepDataGridViewTextBoxColumn.Width = 50
        '
        'ActionDataGridViewTextBoxColumn
        '
        Me.ActionDataGridViewTextBoxColumn.DataPropertyName = "Action"
        Me.ActionDataGridViewTextBoxColumn.HeaderText = "Action"
        Me.ActionDataGridViewTextBoxColumn.Name = "ActionDataGridViewTextBoxColumn"
        Me.ActionDataGridViewTextBoxColumn.ReadOnly = True
        Me.ActionDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ActionDataGridViewTextBoxColumn.Visible = False
        '
        'SourceDataGridViewTextBoxColumn
        '
        Me.SourceDataGridViewTextBoxColumn.DataPropertyName = "Source"
        Me.SourceDataGridViewTextBoxColumn.HeaderText = "Source"
        Me.SourceDataGridViewTextBoxColumn.Name = "SourceDataGridViewTextBoxColumn"
        Me.SourceDataGridViewTextBoxColumn.ReadOnly = True
        Me.SourceDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SourceDataGridViewTextBoxColumn.Visible = False
        '
        'MinTargetTempDataGridViewTextBoxColumn
        '
        Me.MinTargetTempDataGridViewTextBoxColumn.DataPropertyName = "MinTargetTemp"
        Me.MinTargetTempDataGridViewTextBoxColumn.HeaderText = "MinTargetTemp"
        Me.MinTargetTempDataGridViewTextBoxColumn.Name = "MinTargetTempDataGridViewTextBoxColumn"
        Me.MinTargetTempDataGridViewTextBoxColumn.ReadOnly = True
        Me.MinTargetTempDataGridViewTextBoxColumn.Visible = False
        '
        'MaxTargetTempDataGridViewTextBoxColumn
        '
        Me.MaxTargetTempDataGridViewTextBoxColumn.DataPropertyName = "MaxTargetTemp"
        Me.MaxTargetTempDataGridViewTextBoxColumn.HeaderText = "MaxTargetTemp"
        Me.MaxTargetTempDataGridViewTextBoxColumn.Name = "MaxTargetTempDataGridViewTextBoxColumn"
        Me.MaxTargetTempDataGridViewTextBoxColumn.ReadOnly = True
        Me.MaxTargetTempDataGridViewTextBoxColumn.Visible = False
        '
        'NbrMinutesDataGridViewTextBoxColumn
        '
        Me.NbrMinutesDataGridViewTextBoxColumn.DataPropertyName = "NbrMinutes"
        Me.NbrMinutesDataGridViewTextBoxColumn.HeaderText = "NbrMinutes"
        Me.NbrMinutesDataGridViewTextBoxColumn.Name = "NbrMinutesDataGridViewTextBoxColumn"
        Me.NbrMinutesDataGridViewTextBoxColumn.ReadOnly = True
        Me.NbrMinutesDataGridViewTextBoxColumn.Visible = False
        '
        'DescriptionDataGridViewTextBoxColumn
        '
        Me.DescriptionDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DescriptionDataGridViewTextBoxColumn.DataPropertyName = "Description"
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(1)
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DescriptionDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.DescriptionDataGridViewTextBoxColumn.HeaderText = "Description"
        Me.DescriptionDataGridViewTextBoxColumn.Name = "DescriptionDataGridViewTextBoxColumn"
        Me.DescriptionDataGridViewTextBoxColumn.ReadOnly = True
        Me.DescriptionDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DescriptionDataGridViewTextBoxColumn.Width = 490
        '
        'TimeStampDataGridViewTextBoxColumn
        '
        Me.TimeStampDataGridViewTextBoxColumn.DataPropertyName = "TimeStamp"
        Me.TimeStampDataGridViewTextBoxColumn.HeaderText = "TimeStamp"
        Me.TimeStampDataGridViewTextBoxColumn.Name = "TimeStampDataGridViewTextBoxColumn"
        Me.TimeStampDataGridViewTextBoxColumn.ReadOnly = True
        Me.TimeStampDataGridViewTextBoxColumn.Visible = False
        '
        'ProfileDetailBindingSource
        '
        Me.ProfileDetailBindingSource.DataMember = "ProfileDetail"
        Me.ProfileDetailBindingSource.DataSource = Me.DsSolvenexEnvironmentTestBindingSource
        '
        'DsSolvenexEnvironmentTestBindingSource
        '
        Me.DsSolvenexEnvironmentTestBindingSource.DataSource = Me.DsSolvenexEnvironmentTest
        Me.DsSolvenexEnvironmentTestBindingSource.Position = 0
        '
        'DsSolvenexEnvironmentTest
        '
        Me.DsSolvenexEnvironmentTest.DataSetName = "dsSolvenexEnvironmentTest"
        Me.DsSolvenexEnvironmentTest.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblStep
        '
        Me.lblStep.AutoSize = True
        Me.lblStep.Location = New System.Drawing.Point(18, 237)
        Me.lblStep.Name = "lblStep"
        Me.lblStep.Size = New System.Drawing.Size(29, 13)
        Me.lblStep.TabIndex = 2
        Me.lblStep.Text = "Step"
        '
        'nudStep
        '
        Me.nudStep.Location = New System.Drawing.Point(53, 235)
        Me.nudStep.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudStep.Name = "nudStep"
        Me.nudStep.Size = New System.Drawing.Size(51, 20)
        Me.nudStep.TabIndex = 1
        Me.nudStep.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudStep.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblAction
        '
        Me.lblAction.AutoSize = True
        Me.lblAction.Location = New System.Drawing.Point(35, 24)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Size = New System.Drawing.Size(37, 13)
        Me.lblAction.TabIndex = 4
        Me.lblAction.Text = "Action"
        '
        'cboAction
        '
        Me.cboAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction.FormattingEnabled = True
        Me.cboAction.Items.AddRange(New Object() {"None", "Turn On", "Turn Off", "Adjust", "Maintain"})
        Me.cboAction.Location = New System.Drawing.Point(28, 39)
        Me.cboAction.Name = "cboAction"
        Me.cboAction.Size = New System.Drawing.Size(99, 21)
        Me.cboAction.TabIndex = 3
        '
        'lblSource
        '
        Me.lblSource.AutoSize = True
        Me.lblSource.Location = New System.Drawing.Point(140, 23)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(41, 13)
        Me.lblSource.TabIndex = 6
        Me.lblSource.Text = "Source"
        '
        'cboSource
        '
        Me.cboSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSource.FormattingEnabled = True
        Me.cboSource.Location = New System.Drawing.Point(133, 39)
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(101, 21)
        Me.cboSource.TabIndex = 4
        '
        'lblInstruction
        '
        Me.lblInstruction.AutoSize = True
        Me.lblInstruction.Location = New System.Drawing.Point(250, 23)
        Me.lblInstruction.Name = "lblInstruction"
        Me.lblInstruction.Size = New System.Drawing.Size(56, 13)
        Me.lblInstruction.TabIndex = 8
        Me.lblInstruction.Text = "Instruction"
        '
        'lblInstruction1
        '
        Me.lblInstruction1.AutoSize = True
        Me.lblInstruction1.Location = New System.Drawing.Point(250, 42)
        Me.lblInstruction1.Name = "lblInstruction1"
        Me.lblInstruction1.Size = New System.Drawing.Size(22, 13)
        Me.lblInstruction1.TabIndex = 9
        Me.lblInstruction1.Text = "For"
        '
        'lblInstruction2
        '
        Me.lblInstruction2.AutoSize = True
        Me.lblInstruction2.Location = New System.Drawing.Point(332, 56)
        Me.lblInstruction2.Name = "lblInstruction2"
        Me.lblInstruction2.Size = New System.Drawing.Size(44, 13)
        Me.lblInstruction2.TabIndex = 12
        Me.lblInstruction2.Text = "Minutes"
        '
        'lblInstruction3
        '
        Me.lblInstruction3.AutoSize = True
        Me.lblInstruction3.Location = New System.Drawing.Point(452, 22)
        Me.lblInstruction3.Name = "lblInstruction3"
        Me.lblInstruction3.Size = New System.Drawing.Size(47, 13)
        Me.lblInstruction3.TabIndex = 13
        Me.lblInstruction3.Text = "Degrees"
        '
        'lblInstruction4
        '
        Me.lblInstruction4.AutoSize = True
        Me.lblInstruction4.Location = New System.Drawing.Point(531, 22)
        Me.lblInstruction4.Name = "lblInstruction4"
        Me.lblInstruction4.Size = New System.Drawing.Size(49, 13)
        Me.lblInstruction4.TabIndex = 14
        Me.lblInstruction4.Text = "Between"
        '
        'btnAddInstruction
        '
        Me.btnAddInstruction.Location = New System.Drawing.Point(12, 199)
        Me.btnAddInstruction.Name = "btnAddInstruction"
        Me.btnAddInstruction.Size = New System.Drawing.Size(92, 23)
        Me.btnAddInstruction.TabIndex = 0
        Me.btnAddInstruction.Text = "Add Instruction"
        Me.btnAddInstruction.UseVisualStyleBackColor = True
        '
        'btnDeleteInstruction
        '
        Me.btnDeleteInstruction.Location = New System.Drawing.Point(117, 199)
        Me.btnDeleteInstruction.Name = "btnDeleteInstruction"
        Me.btnDeleteInstruction.Size = New System.Drawing.Size(101, 23)
        Me.btnDeleteInstruction.TabIndex = 17
        Me.btnDeleteInstruction.Text = "Delete Instruction"
        Me.btnDeleteInstruction.UseVisualStyleBackColor = True
        '
        'btnSaveList
        '
        Me.btnSaveList.Location = New System.Drawing.Point(336, 199)
        Me.btnSaveList.Name = "btnSaveList"
        Me.btnSaveList.Size = New System.Drawing.Size(92, 23)
        Me.btnSaveList.TabIndex = 15
        Me.btnSaveList.Text = "Save List"
        Me.btnSaveList.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(441, 199)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(82, 23)
        Me.btnExit.TabIndex = 16
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'nudMinutes
        '
        Me.nudMinutes.Location = New System.Drawing.Point(275, 38)
        Me.nudMinutes.Maximum = New Decimal(New Integer() {43200, 0, 0, 0})
        Me.nudMinutes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMinutes.Name = "nudMinutes"
        Me.nudMinutes.Size = New System.Drawing.Size(51, 20)
        Me.nudMinutes.TabIndex = 5
        Me.nudMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudMinutes.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudMinDegree
        '
        Me.nudMinDegree.DecimalPlaces = 1
        Me.nudMinDegree.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudMinDegree.Location = New System.Drawing.Point(458, 38)
        Me.nudMinDegree.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.nudMinDegree.Minimum = New Decimal(New Integer() {250, 0, 0, -2147483648})
        Me.nudMinDegree.Name = "nudMinDegree"
        Me.nudMinDegree.Size = New System.Drawing.Size(51, 20)
        Me.nudMinDegree.TabIndex = 6
        Me.nudMinDegree.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudMinDegree.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudMaxDegree
        '
        Me.nudMaxDegree.DecimalPlaces = 1
        Me.nudMaxDegree.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudMaxDegree.Location = New System.Drawing.Point(515, 38)
        Me.nudMaxDegree.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.nudMaxDegree.Minimum = New Decimal(New Integer() {250, 0, 0, -2147483648})
        Me.nudMaxDegree.Name = "nudMaxDegree"
        Me.nudMaxDegree.Size = New System.Drawing.Size(51, 20)
        Me.nudMaxDegree.TabIndex = 7
        Me.nudMaxDegree.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudMaxDegree.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnUpdateList
        '
        Me.btnUpdateList.Location = New System.Drawing.Point(231, 199)
        Me.btnUpdateList.Name = "btnUpdateList"
        Me.btnUpdateList.Size = New System.Drawing.Size(92, 23)
        Me.btnUpdateList.TabIndex = 14
        Me.btnUpdateList.Text = "Update List"
        Me.btnUpdateList.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssRecCount, Me.tsslblStepCnt, Me.tssFiller, Me.tssMsg})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 437)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(652, 22)
        Me.StatusStrip1.TabIndex = 24
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tssRecCount
        '
        Me.tssRecCount.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.tssRecCount.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.tssRecCount.Name = "tssRecCount"
        Me.tssRecCount.Size = New System.Drawing.Size(23, 19)
        Me.tssRecCount.Text = " 0 "
        '
        'tsslblStepCnt
        '
        Me.tsslblStepCnt.Name = "tsslblStepCnt"
        Me.tsslblStepCnt.Size = New System.Drawing.Size(66, 19)
        Me.tsslblStepCnt.Text = "Step Count"
        '
        'tssFiller
        '
        Me.tssFiller.AutoSize = False
        Me.tssFiller.Name = "tssFiller"
        Me.tssFiller.Size = New System.Drawing.Size(20, 19)
        '
        'tssMsg
        '
        Me.tssMsg.Name = "tssMsg"
        Me.tssMsg.Size = New System.Drawing.Size(528, 19)
        Me.tssMsg.Spring = True
        Me.tssMsg.Text = "< Status Msg> "
        '
        'gbxTemperatureControl
        '
        Me.gbxTemperatureControl.Controls.Add(Me.cboTimeInterval)
        Me.gbxTemperatureControl.Controls.Add(Me.cboSource)
        Me.gbxTemperatureControl.Controls.Add(Me.lblAction)
        Me.gbxTemperatureControl.Controls.Add(Me.cboAction)
        Me.gbxTemperatureControl.Controls.Add(Me.nudMaxDegree)
        Me.gbxTemperatureControl.Controls.Add(Me.lblSource)
        Me.gbxTemperatureControl.Controls.Add(Me.nudMinDegree)
        Me.gbxTemperatureControl.Controls.Add(Me.lblInstruction)
        Me.gbxTemperatureControl.Controls.Add(Me.nudMinutes)
        Me.gbxTemperatureControl.Controls.Add(Me.lblInstruction1)
        Me.gbxTemperatureControl.Controls.Add(Me.lblInstruction2)
        Me.gbxTemperatureControl.Controls.Add(Me.lblInstruction3)
        Me.gbxTemperatureControl.Controls.Add(Me.lblInstruction4)
        Me.gbxTemperatureControl.Location = New System.Drawing.Point(21, 261)
        Me.gbxTemperatureControl.Name = "gbxTemperatureControl"
        Me.gbxTemperatureControl.Size = New System.Drawing.Size(619, 72)
        Me.gbxTemperatureControl.TabIndex = 2
        Me.gbxTemperatureControl.TabStop = False
        Me.gbxTemperatureControl.Text = "Temperature Control"
        '
        'cboTimeInterval
        '
        Me.cboTimeInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeInterval.FormattingEnabled = True
        Me.cboTimeInterval.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboTimeInterval.Location = New System.Drawing.Point(335, 37)
        Me.cboTimeInterval.Name = "cboTimeInterval"
        Me.cboTimeInterval.Size = New System.Drawing.Size(89, 21)
        Me.cboTimeInterval.TabIndex = 15
        '
        'gbxHumidityControl
        '
        Me.gbxHumidityControl.Controls.Add(Me.cboTimeIntervalHumid)
        Me.gbxHumidityControl.Controls.Add(Me.nudMaxPercentHumid)
        Me.gbxHumidityControl.Controls.Add(Me.nudMinPercentHumid)
        Me.gbxHumidityControl.Controls.Add(Me.lblInstruction3Humid)
        Me.gbxHumidityControl.Controls.Add(Me.lblInstruction4Humid)
        Me.gbxHumidityControl.Controls.Add(Me.lblInstruction2Humid)
        Me.gbxHumidityControl.Controls.Add(Me.nudMinutesHumid)
        Me.gbxHumidityControl.Controls.Add(Me.lblInstructionHumid)
        Me.gbxHumidityControl.Controls.Add(Me.lblInstruction1Humid)
        Me.gbxHumidityControl.Controls.Add(Me.cboSourceHumid)
        Me.gbxHumidityControl.Controls.Add(Me.lblSourceHumid)
        Me.gbxHumidityControl.Controls.Add(Me.cboActionHumid)
        Me.gbxHumidityControl.Controls.Add(Me.lblActionHumid)
        Me.gbxHumidityControl.Location = New System.Drawing.Point(21, 339)
        Me.gbxHumidityControl.Name = "gbxHumidityControl"
        Me.gbxHumidityControl.Size = New System.Drawing.Size(619, 84)
        Me.gbxHumidityControl.TabIndex = 8
        Me.gbxHumidityControl.TabStop = False
        Me.gbxHumidityControl.Text = "Humidity Control"
        '
        'cboTimeIntervalHumid
        '
        Me.cboTimeIntervalHumid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeIntervalHumid.FormattingEnabled = True
        Me.cboTimeIntervalHumid.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboTimeIntervalHumid.Location = New System.Drawing.Point(335, 41)
        Me.cboTimeIntervalHumid.Name = "cboTimeIntervalHumid"
        Me.cboTimeIntervalHumid.Size = New System.Drawing.Size(89, 21)
        Me.cboTimeIntervalHumid.TabIndex = 25
        '
        'nudMaxPercentHumid
        '
        Me.nudMaxPercentHumid.DecimalPlaces = 1
        Me.nudMaxPercentHumid.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudMaxPercentHumid.Location = New System.Drawing.Point(515, 42)
        Me.nudMaxPercentHumid.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.nudMaxPercentHumid.Minimum = New Decimal(New Integer() {250, 0, 0, -2147483648})
        Me.nudMaxPercentHumid.Name = "nudMaxPercentHumid"
        Me.nudMaxPercentHumid.Size = New System.Drawing.Size(51, 20)
        Me.nudMaxPercentHumid.TabIndex = 13
        Me.nudMaxPercentHumid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudMaxPercentHumid.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudMinPercentHumid
        '
        Me.nudMinPercentHumid.DecimalPlaces = 1
        Me.nudMinPercentHumid.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudMinPercentHumid.Location = New System.Drawing.Point(458, 42)
        Me.nudMinPercentHumid.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.nudMinPercentHumid.Minimum = New Decimal(New Integer() {250, 0, 0, -2147483648})
        Me.nudMinPercentHumid.Name = "nudMinPercentHumid"
        Me.nudMinPercentHumid.Size = New System.Drawing.Size(51, 20)
        Me.nudMinPercentHumid.TabIndex = 12
        Me.nudMinPercentHumid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudMinPercentHumid.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblInstruction3Humid
        '
        Me.lblInstruction3Humid.AutoSize = True
        Me.lblInstruction3Humid.Location = New System.Drawing.Point(452, 26)
        Me.lblInstruction3Humid.Name = "lblInstruction3Humid"
        Me.lblInstruction3Humid.Size = New System.Drawing.Size(47, 13)
        Me.lblInstruction3Humid.TabIndex = 23
        Me.lblInstruction3Humid.Text = "Degrees"
        '
        'lblInstruction4Humid
        '
        Me.lblInstruction4Humid.AutoSize = True
        Me.lblInstruction4Humid.Location = New System.Drawing.Point(531, 26)
        Me.lblInstruction4Humid.Name = "lblInstruction4Humid"
        Me.lblInstruction4Humid.Size = New System.Drawing.Size(49, 13)
        Me.lblInstruction4Humid.TabIndex = 24
        Me.lblInstruction4Humid.Text = "Between"
        '
        'lblInstruction2Humid
        '
        Me.lblInstruction2Humid.AutoSize = True
        Me.lblInstruction2Humid.Location = New System.Drawing.Point(332, 68)
        Me.lblInstruction2Humid.Name = "lblInstruction2Humid"
        Me.lblInstruction2Humid.Size = New System.Drawing.Size(44, 13)
        Me.lblInstruction2Humid.TabIndex = 22
        Me.lblInstruction2Humid.Text = "Minutes"
        '
        'nudMinutesHumid
        '
        Me.nudMinutesHumid.Location = New System.Drawing.Point(275, 42)
        Me.nudMinutesHumid.Maximum = New Decimal(New Integer() {43200, 0, 0, 0})
        Me.nudMinutesHumid.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMinutesHumid.Name = "nudMinutesHumid"
        Me.nudMinutesHumid.Size = New System.Drawing.Size(51, 20)
        Me.nudMinutesHumid.TabIndex = 11
        Me.nudMinutesHumid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudMinutesHumid.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblInstructionHumid
        '
        Me.lblInstructionHumid.AutoSize = True
        Me.lblInstructionHumid.Location = New System.Drawing.Point(250, 25)
        Me.lblInstructionHumid.Name = "lblInstructionHumid"
        Me.lblInstructionHumid.Size = New System.Drawing.Size(56, 13)
        Me.lblInstructionHumid.TabIndex = 10
        Me.lblInstructionHumid.Text = "Instruction"
        '
        'lblInstruction1Humid
        '
        Me.lblInstruction1Humid.AutoSize = True
        Me.lblInstruction1Humid.Location = New System.Drawing.Point(250, 44)
        Me.lblInstruction1Humid.Name = "lblInstruction1Humid"
        Me.lblInstruction1Humid.Size = New System.Drawing.Size(22, 13)
        Me.lblInstruction1Humid.TabIndex = 11
        Me.lblInstruction1Humid.Text = "For"
        '
        'cboSourceHumid
        '
        Me.cboSourceHumid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSourceHumid.FormattingEnabled = True
        Me.cboSourceHumid.Location = New System.Drawing.Point(133, 41)
        Me.cboSourceHumid.Name = "cboSourceHumid"
        Me.cboSourceHumid.Size = New System.Drawing.Size(101, 21)
        Me.cboSourceHumid.TabIndex = 10
        '
        'lblSourceHumid
        '
        Me.lblSourceHumid.AutoSize = True
        Me.lblSourceHumid.Location = New System.Drawing.Point(140, 25)
        Me.lblSourceHumid.Name = "lblSourceHumid"
        Me.lblSourceHumid.Size = New System.Drawing.Size(41, 13)
        Me.lblSourceHumid.TabIndex = 7
        Me.lblSourceHumid.Text = "Source"
        '
        'cboActionHumid
        '
        Me.cboActionHumid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboActionHumid.FormattingEnabled = True
        Me.cboActionHumid.Items.AddRange(New Object() {"None", "Turn On", "Turn Off", "Adjust", "Maintain"})
        Me.cboActionHumid.Location = New System.Drawing.Point(28, 41)
        Me.cboActionHumid.Name = "cboActionHumid"
        Me.cboActionHumid.Size = New System.Drawing.Size(99, 21)
        Me.cboActionHumid.TabIndex = 9
        '
        'lblActionHumid
        '
        Me.lblActionHumid.AutoSize = True
        Me.lblActionHumid.Location = New System.Drawing.Point(35, 25)
        Me.lblActionHumid.Name = "lblActionHumid"
        Me.lblActionHumid.Size = New System.Drawing.Size(37, 13)
        Me.lblActionHumid.TabIndex = 5
        Me.lblActionHumid.Text = "Action"
        '
        'ProfileDetailTableAdapter
        '
        Me.ProfileDetailTableAdapter.ClearBeforeFill = True
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(536, 199)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(82, 23)
        Me.btnHelp.TabIndex = 25
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'frmProfileDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(652, 459)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.gbxHumidityControl)
        Me.Controls.Add(Me.gbxTemperatureControl)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnUpdateList)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSaveList)
        Me.Controls.Add(Me.btnDeleteInstruction)
        Me.Controls.Add(Me.btnAddInstruction)
        Me.Controls.Add(Me.nudStep)
        Me.Controls.Add(Me.lblStep)
        Me.Controls.Add(Me.dgvProfileDtls)
        Me.Controls.Add(Me.lblProfileName)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmProfileDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Profile Details"
        CType(Me.dgvProfileDtls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProfileDetailBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSolvenexEnvironmentTestBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSolvenexEnvironmentTest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMinDegree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMaxDegree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxTemperatureControl.ResumeLayout(False)
        Me.gbxTemperatureControl.PerformLayout()
        Me.gbxHumidityControl.ResumeLayout(False)
        Me.gbxHumidityControl.PerformLayout()
        CType(Me.nudMaxPercentHumid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMinPercentHumid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMinutesHumid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblProfileName As System.Windows.Forms.Label
    Friend WithEvents dgvProfileDtls As System.Windows.Forms.DataGridView
    Friend WithEvents DsSolvenexEnvironmentTestBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsSolvenexEnvironmentTest As VelleDex.dsSolvenexEnvironmentTest
    Friend WithEvents ProfileDetailBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ProfileDetailTableAdapter As VelleDex.dsSolvenexEnvironmentTestTableAdapters.ProfileDetailTableAdapter
    Friend WithEvents lblStep As System.Windows.Forms.Label
    Friend WithEvents nudStep As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAction As System.Windows.Forms.Label
    Friend WithEvents cboAction As System.Windows.Forms.ComboBox
    Friend WithEvents lblSource As System.Windows.Forms.Label
    Friend WithEvents cboSource As System.Windows.Forms.ComboBox
    Friend WithEvents lblInstruction As System.Windows.Forms.Label
    Friend WithEvents lblInstruction1 As System.Windows.Forms.Label
    Friend WithEvents lblInstruction2 As System.Windows.Forms.Label
    Friend WithEvents lblInstruction3 As System.Windows.Forms.Label
    Friend WithEvents lblInstruction4 As System.Windows.Forms.Label
    Friend WithEvents btnAddInstruction As System.Windows.Forms.Button
    Friend WithEvents btnDeleteInstruction As System.Windows.Forms.Button
    Friend WithEvents btnSaveList As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents nudMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMinDegree As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMaxDegree As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnUpdateList As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tssRecCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslblStepCnt As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssFiller As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents gbxTemperatureControl As System.Windows.Forms.GroupBox
    Friend WithEvents gbxHumidityControl As System.Windows.Forms.GroupBox
    Friend WithEvents nudMaxPercentHumid As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMinPercentHumid As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInstruction3Humid As System.Windows.Forms.Label
    Friend WithEvents lblInstruction4Humid As System.Windows.Forms.Label
    Friend WithEvents lblInstruction2Humid As System.Windows.Forms.Label
    Friend WithEvents nudMinutesHumid As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInstructionHumid As System.Windows.Forms.Label
    Friend WithEvents lblInstruction1Humid As System.Windows.Forms.Label
    Friend WithEvents cboSourceHumid As System.Windows.Forms.ComboBox
    Friend WithEvents lblSourceHumid As System.Windows.Forms.Label
    Friend WithEvents cboActionHumid As System.Windows.Forms.ComboBox
    Friend WithEvents lblActionHumid As System.Windows.Forms.Label
    Friend WithEvents ProfileDtlKeyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProfileKeyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StepDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ActionDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SourceDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MinTargetTempDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxTargetTempDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NbrMinutesDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TimeStampDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents cboTimeInterval As System.Windows.Forms.ComboBox
    Friend WithEvents cboTimeIntervalHumid As System.Windows.Forms.ComboBox
End Class
