<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewResultsDtl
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewResultsDtl))
        Me.lblResultDetails = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ResultDtlKeyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResultMstrKeyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProfileStepDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValveNbrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValveIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValveTestResultDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RecordTypeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TemperatureDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HumidityDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PressureDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValveResponseTimeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescriptionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimeStampDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResultDetailBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsSolvenexEnvironmentTest = New VelleDex.dsSolvenexEnvironmentTest()
        Me.ResultDetailTableAdapter = New VelleDex.dsSolvenexEnvironmentTestTableAdapters.ResultDetailTableAdapter()
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.tsbExport = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.gbxSelectResults = New System.Windows.Forms.GroupBox()
        Me.btnNextDay = New System.Windows.Forms.Button()
        Me.dtpParmDate = New System.Windows.Forms.DateTimePicker()
        Me.chkEnvironment = New System.Windows.Forms.CheckBox()
        Me.chkValveCycleTest = New System.Windows.Forms.CheckBox()
        Me.chkValveTest = New System.Windows.Forms.CheckBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.cbCanBus = New System.Windows.Forms.CheckBox()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultDetailBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSolvenexEnvironmentTest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.gbxSelectResults.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblResultDetails
        '
        Me.lblResultDetails.AutoSize = True
        Me.lblResultDetails.Font = New System.Drawing.Font("Broadway", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultDetails.Location = New System.Drawing.Point(307, 25)
        Me.lblResultDetails.Name = "lblResultDetails"
        Me.lblResultDetails.Size = New System.Drawing.Size(213, 21)
        Me.lblResultDetails.TabIndex = 2
        Me.lblResultDetails.Text = "Test Result Details"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ResultDtlKeyDataGridViewTextBoxColumn, Me.ResultMstrKeyDataGridViewTextBoxColumn, Me.ProfileStepDataGridViewTextBoxColumn, Me.ValveNbrDataGridViewTextBoxColumn, Me.ValveIDDataGridViewTextBoxColumn, Me.ValveTestResultDataGridViewTextBoxColumn, Me.RecordTypeDataGridViewTextBoxColumn, Me.TemperatureDataGridViewTextBoxColumn, Me.HumidityDataGridViewTextBoxColumn, Me.PressureDataGridViewTextBoxColumn, Me.ValveResponseTimeDataGridViewTextBoxColumn, Me.DescriptionDataGridViewTextBoxColumn, Me.TimeStampDataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.ResultDetailBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(12, 155)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersWidth = 25
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(855, 390)
        Me.DataGridView1.TabIndex = 3
        Me.DataGridView1.TabStop = False
        '
        'ResultDtlKeyDataGridViewTextBoxColumn
        '
        Me.ResultDtlKeyDataGridViewTextBoxColumn.DataPropertyName = "ResultDtlKey"
        Me.ResultDtlKeyDataGridViewTextBoxColumn.HeaderText = "ResultDtlKey"
        Me.ResultDtlKeyDataGridViewTextBoxColumn.Name = "ResultDtlKeyDataGridViewTextBoxColumn"
        Me.ResultDtlKeyDataGridViewTextBoxColumn.ReadOnly = True
        Me.ResultDtlKeyDataGridViewTextBoxColumn.Visible = False
        '
        'ResultMstrKeyDataGridViewTextBoxColumn
        '
        Me.ResultMstrKeyDataGridViewTextBoxColumn.DataPropertyName = "ResultMstrKey"
        Me.ResultMstrKeyDataGridViewTextBoxColumn.HeaderText = "ResultMstrKey"
        Me.ResultMstrKeyDataGridViewTextBoxColumn.Name = "ResultMstrKeyDataGridViewTextBoxColumn"
        Me.ResultMstrKeyDataGridViewTextBoxColumn.ReadOnly = True
        Me.ResultMstrKeyDataGridViewTextBoxColumn.Visible = False
        '
        'ProfileStepDataGridViewTextBoxColumn
        '
        Me.ProfileStepDataGridViewTextBoxColumn.DataPropertyName = "ProfileStep"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "N0"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.ProfileStepDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle11
        Me.ProfileStepDataGridViewTextBoxColumn.HeaderText = "Profile Step"
        Me.ProfileStepDataGridViewTextBoxColumn.Name = "ProfileStepDataGridViewTextBoxColumn"
        Me.ProfileStepDataGridViewTextBoxColumn.ReadOnly = True
        Me.ProfileStepDataGridViewTextBoxColumn.Width = 60
        '
        'ValveNbrDataGridViewTextBoxColumn
        '
        Me.ValveNbrDataGridViewTextBoxColumn.DataPropertyName = "ValveNbr"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ValveNbrDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle12
        Me.ValveNbrDataGridViewTextBoxColumn.HeaderText = "Valve Nbr"
        Me.ValveNbrDataGridViewTextBoxColumn.Name = "ValveNbrDataGridViewTextBoxColumn"
        Me.ValveNbrDataGridViewTextBoxColumn.ReadOnly = True
        Me.ValveNbrDataGridViewTextBoxColumn.Width = 60
        '
        'ValveIDDataGridViewTextBoxColumn
        '
        Me.ValveIDDataGridViewTextBoxColumn.DataPropertyName = "ValveID"
        Me.ValveIDDataGridViewTextBoxColumn.HeaderText = "Valve ID"
        Me.ValveIDDataGridViewTextBoxColumn.Name = "ValveIDDataGridViewTextBoxColumn"
        Me.ValveIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.ValveIDDataGridViewTextBoxColumn.Width = 80
        '
        'ValveTestResultDataGridViewTextBoxColumn
        '
        Me.ValveTestResultDataGridViewTextBoxColumn.DataPropertyName = "ValveTestResult"
        Me.ValveTestResultDataGridViewTextBoxColumn.HeaderText = "Test Result"
        Me.ValveTestResultDataGridViewTextBoxColumn.Name = "ValveTestResultDataGridViewTextBoxColumn"
        Me.ValveTestResultDataGridViewTextBoxColumn.ReadOnly = True
        Me.ValveTestResultDataGridViewTextBoxColumn.Width = 60
        '
        'RecordTypeDataGridViewTextBoxColumn
        '
        Me.RecordTypeDataGridViewTextBoxColumn.DataPropertyName = "RecordType"
        Me.RecordTypeDataGridViewTextBoxColumn.HeaderText = "Record Type"
        Me.RecordTypeDataGridViewTextBoxColumn.Name = "RecordTypeDataGridViewTextBoxColumn"
        Me.RecordTypeDataGridViewTextBoxColumn.ReadOnly = True
        Me.RecordTypeDataGridViewTextBoxColumn.Width = 150
        '
        'TemperatureDataGridViewTextBoxColumn
        '
        Me.TemperatureDataGridViewTextBoxColumn.DataPropertyName = "Temperature"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Format = "N1"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.TemperatureDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.TemperatureDataGridViewTextBoxColumn.HeaderText = "Temperature"
        Me.TemperatureDataGridViewTextBoxColumn.Name = "TemperatureDataGridViewTextBoxColumn"
        Me.TemperatureDataGridViewTextBoxColumn.ReadOnly = True
        Me.TemperatureDataGridViewTextBoxColumn.Width = 70
        '
        'HumidityDataGridViewTextBoxColumn
        '
        Me.HumidityDataGridViewTextBoxColumn.DataPropertyName = "Humidity"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "N1"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.HumidityDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.HumidityDataGridViewTextBoxColumn.HeaderText = "Humidity"
        Me.HumidityDataGridViewTextBoxColumn.Name = "HumidityDataGridViewTextBoxColumn"
        Me.HumidityDataGridViewTextBoxColumn.ReadOnly = True
        Me.HumidityDataGridViewTextBoxColumn.Width = 65
        '
        'PressureDataGridViewTextBoxColumn
        '
        Me.PressureDataGridViewTextBoxColumn.DataPropertyName = "Pressure"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "N1"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.PressureDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.PressureDataGridViewTextBoxColumn.HeaderText = "Pressure"
        Me.PressureDataGridViewTextBoxColumn.Name = "PressureDataGridViewTextBoxColumn"
        Me.PressureDataGridViewTextBoxColumn.ReadOnly = True
        Me.PressureDataGridViewTextBoxColumn.Width = 60
        '
        'ValveResponseTimeDataGridViewTextBoxColumn
        '
        Me.ValveResponseTimeDataGridViewTextBoxColumn.DataPropertyName = "ValveResponseTime"
        Me.ValveResponseTimeDataGridViewTextBoxColumn.HeaderText = "ValveResponseTime"
        Me.ValveResponseTimeDataGridViewTextBoxColumn.Name = "ValveResponseTimeDataGridViewTextBoxColumn"
        Me.ValveResponseTimeDataGridViewTextBoxColumn.ReadOnly = True
        Me.ValveResponseTimeDataGridViewTextBoxColumn.Visible = False
        '
        'DescriptionDataGridViewTextBoxColumn
        '
        Me.DescriptionDataGridViewTextBoxColumn.DataPropertyName = "Description"
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DescriptionDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.DescriptionDataGridViewTextBoxColumn.HeaderText = "Description"
        Me.DescriptionDataGridViewTextBoxColumn.Name = "DescriptionDataGridViewTextBoxColumn"
        Me.DescriptionDataGridViewTextBoxColumn.ReadOnly = True
        Me.DescriptionDataGridViewTextBoxColumn.Width = 225
        '
        'TimeStampDataGridViewTextBoxColumn
        '
        Me.TimeStampDataGridViewTextBoxColumn.DataPropertyName = "TimeStamp"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "G"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.TimeStampDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.TimeStampDataGridViewTextBoxColumn.HeaderText = "Time Stamp"
        Me.TimeStampDataGridViewTextBoxColumn.Name = "TimeStampDataGridViewTextBoxColumn"
        Me.TimeStampDataGridViewTextBoxColumn.ReadOnly = True
        Me.TimeStampDataGridViewTextBoxColumn.Width = 130
        '
        'ResultDetailBindingSource
        '
        Me.ResultDetailBindingSource.DataMember = "ResultDetail"
        Me.ResultDetailBindingSource.DataSource = Me.DsSolvenexEnvironmentTest
        '
        'DsSolvenexEnvironmentTest
        '
        Me.DsSolvenexEnvironmentTest.DataSetName = "dsSolvenexEnvironmentTest"
        Me.DsSolvenexEnvironmentTest.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ResultDetailTableAdapter
        '
        Me.ResultDetailTableAdapter.ClearBeforeFill = True
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.BindingNavigator1.BindingSource = Me.ResultDetailBindingSource
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator1.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbExport, Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BindingNavigator1.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BindingNavigator1.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BindingNavigator1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Me.BindingNavigatorPositionItem
        Me.BindingNavigator1.Size = New System.Drawing.Size(884, 25)
        Me.BindingNavigator1.TabIndex = 5
        Me.BindingNavigator1.TabStop = True
        Me.BindingNavigator1.Text = "BindingNavigator1"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.Text = "Add new"
        Me.BindingNavigatorAddNewItem.Visible = False
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Delete"
        Me.BindingNavigatorDeleteItem.Visible = False
        '
        'tsbExport
        '
        Me.tsbExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbExport.Image = CType(resources.GetObject("tsbExport.Image"), System.Drawing.Image)
        Me.tsbExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExport.Name = "tsbExport"
        Me.tsbExport.Size = New System.Drawing.Size(87, 22)
        Me.tsbExport.Text = "Export to Excel"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'gbxSelectResults
        '
        Me.gbxSelectResults.Controls.Add(Me.cbCanBus)
        Me.gbxSelectResults.Controls.Add(Me.btnNextDay)
        Me.gbxSelectResults.Controls.Add(Me.dtpParmDate)
        Me.gbxSelectResults.Controls.Add(Me.chkEnvironment)
        Me.gbxSelectResults.Controls.Add(Me.chkValveCycleTest)
        Me.gbxSelectResults.Controls.Add(Me.chkValveTest)
        Me.gbxSelectResults.Controls.Add(Me.btnRefresh)
        Me.gbxSelectResults.Location = New System.Drawing.Point(12, 63)
        Me.gbxSelectResults.Name = "gbxSelectResults"
        Me.gbxSelectResults.Size = New System.Drawing.Size(774, 86)
        Me.gbxSelectResults.TabIndex = 7
        Me.gbxSelectResults.TabStop = False
        Me.gbxSelectResults.Text = "Results To Display"
        '
        'btnNextDay
        '
        Me.btnNextDay.Location = New System.Drawing.Point(596, 15)
        Me.btnNextDay.Name = "btnNextDay"
        Me.btnNextDay.Size = New System.Drawing.Size(59, 38)
        Me.btnNextDay.TabIndex = 6
        Me.btnNextDay.Text = "Prev Day"
        Me.btnNextDay.UseVisualStyleBackColor = True
        '
        'dtpParmDate
        '
        Me.dtpParmDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpParmDate.Location = New System.Drawing.Point(481, 22)
        Me.dtpParmDate.Name = "dtpParmDate"
        Me.dtpParmDate.Size = New System.Drawing.Size(109, 20)
        Me.dtpParmDate.TabIndex = 5
        '
        'chkEnvironment
        '
        Me.chkEnvironment.AutoSize = True
        Me.chkEnvironment.Location = New System.Drawing.Point(19, 52)
        Me.chkEnvironment.Name = "chkEnvironment"
        Me.chkEnvironment.Size = New System.Drawing.Size(136, 17)
        Me.chkEnvironment.TabIndex = 3
        Me.chkEnvironment.Text = "Environmental Records"
        Me.chkEnvironment.UseVisualStyleBackColor = True
        '
        'chkValveCycleTest
        '
        Me.chkValveCycleTest.AutoSize = True
        Me.chkValveCycleTest.Checked = True
        Me.chkValveCycleTest.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkValveCycleTest.Location = New System.Drawing.Point(19, 25)
        Me.chkValveCycleTest.Name = "chkValveCycleTest"
        Me.chkValveCycleTest.Size = New System.Drawing.Size(149, 17)
        Me.chkValveCycleTest.TabIndex = 1
        Me.chkValveCycleTest.Text = "Valve Cycle Test Records"
        Me.chkValveCycleTest.UseVisualStyleBackColor = True
        '
        'chkValveTest
        '
        Me.chkValveTest.AutoSize = True
        Me.chkValveTest.Location = New System.Drawing.Point(189, 25)
        Me.chkValveTest.Name = "chkValveTest"
        Me.chkValveTest.Size = New System.Drawing.Size(120, 17)
        Me.chkValveTest.TabIndex = 2
        Me.chkValveTest.Text = "Valve Test Records"
        Me.chkValveTest.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(684, 14)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 38)
        Me.btnRefresh.TabIndex = 4
        Me.btnRefresh.Text = "Refresh Data"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(792, 105)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 35)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'cbCanBus
        '
        Me.cbCanBus.AutoSize = True
        Me.cbCanBus.Location = New System.Drawing.Point(189, 52)
        Me.cbCanBus.Name = "cbCanBus"
        Me.cbCanBus.Size = New System.Drawing.Size(112, 17)
        Me.cbCanBus.TabIndex = 7
        Me.cbCanBus.Text = "CAN Bus Records"
        Me.cbCanBus.UseVisualStyleBackColor = True
        '
        'frmViewResultsDtl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 557)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbxSelectResults)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.lblResultDetails)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmViewResultsDtl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Test Result Details"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultDetailBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSolvenexEnvironmentTest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.gbxSelectResults.ResumeLayout(False)
        Me.gbxSelectResults.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblResultDetails As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ResultDetailBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsSolvenexEnvironmentTest As VelleDex.dsSolvenexEnvironmentTest
    Friend WithEvents ResultDetailTableAdapter As VelleDex.dsSolvenexEnvironmentTestTableAdapters.ResultDetailTableAdapter
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents ResultDtlKeyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResultMstrKeyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProfileStepDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValveNbrDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValveIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValveTestResultDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RecordTypeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TemperatureDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HumidityDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PressureDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValveResponseTimeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TimeStampDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gbxSelectResults As System.Windows.Forms.GroupBox
    Friend WithEvents chkEnvironment As System.Windows.Forms.CheckBox
    Friend WithEvents chkValveCycleTest As System.Windows.Forms.CheckBox
    Friend WithEvents chkValveTest As System.Windows.Forms.CheckBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnNextDay As System.Windows.Forms.Button
    Friend WithEvents dtpParmDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbCanBus As System.Windows.Forms.CheckBox
End Class
