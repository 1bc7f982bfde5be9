<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewResults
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewResults))
        Me.lblViewResults = New System.Windows.Forms.Label()
        Me.dgvResultsMstr = New System.Windows.Forms.DataGridView()
        Me.ResultMstrKeyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResultNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProfileKeyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProfileNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StartTimeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EndTimeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimeStampDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescriptionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResultMasterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsSolvenexEnvironmentTest = New VelleDex.dsSolvenexEnvironmentTest()
        Me.ssViewResult = New System.Windows.Forms.StatusStrip()
        Me.ssResultMstrCnt = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sslblTestResultCnt = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssMsg = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sspbSummaryLoad = New System.Windows.Forms.ToolStripProgressBar()
        Me.lvwResultSmmry = New System.Windows.Forms.ListView()
        Me.colValveNbr = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colValveID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTestCount = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colPassed = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colFailed = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.bnResultMstr = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnResultDtl = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEditDescription = New System.Windows.Forms.Button()
        Me.ResultMasterTableAdapter = New VelleDex.dsSolvenexEnvironmentTestTableAdapters.ResultMasterTableAdapter()
        CType(Me.dgvResultsMstr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultMasterBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSolvenexEnvironmentTest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ssViewResult.SuspendLayout()
        CType(Me.bnResultMstr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnResultMstr.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblViewResults
        '
        Me.lblViewResults.AutoSize = True
        Me.lblViewResults.Font = New System.Drawing.Font("Broadway", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViewResults.Location = New System.Drawing.Point(275, 9)
        Me.lblViewResults.Name = "lblViewResults"
        Me.lblViewResults.Size = New System.Drawing.Size(200, 21)
        Me.lblViewResults.TabIndex = 1
        Me.lblViewResults.Text = "View Test Results"
        '
        'dgvResultsMstr
        '
        Me.dgvResultsMstr.AllowUserToAddRows = False
        Me.dgvResultsMstr.AllowUserToDeleteRows = False
        Me.dgvResultsMstr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvResultsMstr.AutoGenerateColumns = False
        Me.dgvResultsMstr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvResultsMstr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ResultMstrKeyDataGridViewTextBoxColumn, Me.ResultNameDataGridViewTextBoxColumn, Me.ProfileKeyDataGridViewTextBoxColumn, Me.ProfileNameDataGridViewTextBoxColumn, Me.StartTimeDataGridViewTextBoxColumn, Me.EndTimeDataGridViewTextBoxColumn, Me.TimeStampDataGridViewTextBoxColumn, Me.DescriptionDataGridViewTextBoxColumn})
        Me.dgvResultsMstr.DataSource = Me.ResultMasterBindingSource
        Me.dgvResultsMstr.Location = New System.Drawing.Point(12, 69)
        Me.dgvResultsMstr.MultiSelect = False
        Me.dgvResultsMstr.Name = "dgvResultsMstr"
        Me.dgvResultsMstr.ReadOnly = True
        Me.dgvResultsMstr.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvResultsMstr.Size = New System.Drawing.Size(720, 190)
        Me.dgvResultsMstr.TabIndex = 2
        Me.dgvResultsMstr.TabStop = False
        '
        'ResultMstrKeyDataGridViewTextBoxColumn
        '
        Me.ResultMstrKeyDataGridViewTextBoxColumn.DataPropertyName = "ResultMstrKey"
        Me.ResultMstrKeyDataGridViewTextBoxColumn.HeaderText = "ResultMstrKey"
        Me.ResultMstrKeyDataGridViewTextBoxColumn.Name = "ResultMstrKeyDataGridViewTextBoxColumn"
        Me.ResultMstrKeyDataGridViewTextBoxColumn.ReadOnly = True
        Me.ResultMstrKeyDataGridViewTextBoxColumn.Visible = False
        '
        'ResultNameDataGridViewTextBoxColumn
        '
        Me.ResultNameDataGridViewTextBoxColumn.DataPropertyName = "ResultName"
        Me.ResultNameDataGridViewTextBoxColumn.HeaderText = "Test Result Name"
        Me.ResultNameDataGridViewTextBoxColumn.Name = "ResultNameDataGridViewTextBoxColumn"
        Me.ResultNameDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ProfileKeyDataGridViewTextBoxColumn
        '
        Me.ProfileKeyDataGridViewTextBoxColumn.DataPropertyName = "ProfileKey"
        Me.ProfileKeyDataGridViewTextBoxColumn.HeaderText = "ProfileKey"
        Me.ProfileKeyDataGridViewTextBoxColumn.Name = "ProfileKeyDataGridViewTextBoxColumn"
        Me.ProfileKeyDataGridViewTextBoxColumn.ReadOnly = True
        Me.ProfileKeyDataGridViewTextBoxColumn.Visible = False
        '
        'ProfileNameDataGridViewTextBoxColumn
        '
        Me.ProfileNameDataGridViewTextBoxColumn.DataPropertyName = "ProfileName"
        Me.ProfileNameDataGridViewTextBoxColumn.HeaderText = "Profile Name"
        Me.ProfileNameDataGridViewTextBoxColumn.Name = "ProfileNameDataGridViewTextBoxColumn"
        Me.ProfileNameDataGridViewTextBoxColumn.ReadOnly = True
        '
        'StartTimeDataGridViewTextBoxColumn
        '
        Me.StartTimeDataGridViewTextBoxColumn.DataPropertyName = "StartTime"
        DataGridViewCellStyle1.Format = "g"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.StartTimeDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.StartTimeDataGridViewTextBoxColumn.HeaderText = "Start Time"
        Me.StartTimeDataGridViewTextBoxColumn.Name = "StartTimeDataGridViewTextBoxColumn"
        Me.StartTimeDataGridViewTextBoxColumn.ReadOnly = True
        '
        'EndTimeDataGridViewTextBoxColumn
        '
        Me.EndTimeDataGridViewTextBoxColumn.DataPropertyName = "EndTime"
        DataGridViewCellStyle2.Format = "g"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.EndTimeDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.EndTimeDataGridViewTextBoxColumn.HeaderText = "End Time"
        Me.EndTimeDataGridViewTextBoxColumn.Name = "EndTimeDataGridViewTextBoxColumn"
        Me.EndTimeDataGridViewTextBoxColumn.ReadOnly = True
        '
        'TimeStampDataGridViewTextBoxColumn
        '
        Me.TimeStampDataGridViewTextBoxColumn.DataPropertyName = "TimeStamp"
        Me.TimeStampDataGridViewTextBoxColumn.HeaderText = "TimeStamp"
        Me.TimeStampDataGridViewTextBoxColumn.Name = "TimeStampDataGridViewTextBoxColumn"
        Me.TimeStampDataGridViewTextBoxColumn.ReadOnly = True
        Me.TimeStampDataGridViewTextBoxColumn.Visible = False
        '
        'DescriptionDataGridViewTextBoxColumn
        '
        Me.DescriptionDataGridViewTextBoxColumn.DataPropertyName = "Description"
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DescriptionDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.DescriptionDataGridViewTextBoxColumn.HeaderText = "Description"
        Me.DescriptionDataGridViewTextBoxColumn.Name = "DescriptionDataGridViewTextBoxColumn"
        Me.DescriptionDataGridViewTextBoxColumn.ReadOnly = True
        Me.DescriptionDataGridViewTextBoxColumn.Width = 250
        '
        'ResultMasterBindingSource
        '
        Me.ResultMasterBindingSource.DataMember = "ResultMaster"
        Me.ResultMasterBindingSource.DataSource = Me.DsSolvenexEnvironmentTest
        '
        'DsSolvenexEnvironmentTest
        '
        Me.DsSolvenexEnvironmentTest.DataSetName = "dsSolvenexEnvironmentTest"
        Me.DsSolvenexEnvironmentTest.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ssViewResult
        '
        Me.ssViewResult.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssResultMstrCnt, Me.sslblTestResultCnt, Me.ssMsg, Me.sspbSummaryLoad})
        Me.ssViewResult.Location = New System.Drawing.Point(0, 450)
        Me.ssViewResult.Name = "ssViewResult"
        Me.ssViewResult.Size = New System.Drawing.Size(744, 24)
        Me.ssViewResult.TabIndex = 3
        Me.ssViewResult.Text = "StatusStrip1"
        '
        'ssResultMstrCnt
        '
        Me.ssResultMstrCnt.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ssResultMstrCnt.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.ssResultMstrCnt.Name = "ssResultMstrCnt"
        Me.ssResultMstrCnt.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ssResultMstrCnt.Size = New System.Drawing.Size(21, 19)
        Me.ssResultMstrCnt.Text = "0"
        '
        'sslblTestResultCnt
        '
        Me.sslblTestResultCnt.Name = "sslblTestResultCnt"
        Me.sslblTestResultCnt.Size = New System.Drawing.Size(115, 19)
        Me.sslblTestResultCnt.Text = "Test Result Count     "
        Me.sslblTestResultCnt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ssMsg
        '
        Me.ssMsg.Name = "ssMsg"
        Me.ssMsg.Size = New System.Drawing.Size(19, 19)
        Me.ssMsg.Text = "    "
        '
        'sspbSummaryLoad
        '
        Me.sspbSummaryLoad.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.sspbSummaryLoad.Name = "sspbSummaryLoad"
        Me.sspbSummaryLoad.Size = New System.Drawing.Size(100, 18)
        '
        'lvwResultSmmry
        '
        Me.lvwResultSmmry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwResultSmmry.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colValveNbr, Me.colValveID, Me.colTestCount, Me.colPassed, Me.colFailed})
        Me.lvwResultSmmry.Location = New System.Drawing.Point(12, 276)
        Me.lvwResultSmmry.Name = "lvwResultSmmry"
        Me.lvwResultSmmry.Size = New System.Drawing.Size(374, 156)
        Me.lvwResultSmmry.TabIndex = 4
        Me.lvwResultSmmry.TabStop = False
        Me.lvwResultSmmry.UseCompatibleStateImageBehavior = False
        Me.lvwResultSmmry.View = System.Windows.Forms.View.Details
        '
        'colValveNbr
        '
        Me.colValveNbr.Text = "Valve Nbr"
        Me.colValveNbr.Width = 75
        '
        'colValveID
        '
        Me.colValveID.Text = "Valve ID"
        Me.colValveID.Width = 82
        '
        'colTestCount
        '
        Me.colTestCount.Text = "Test Count"
        Me.colTestCount.Width = 68
        '
        'colPassed
        '
        Me.colPassed.Text = "Passed"
        '
        'colFailed
        '
        Me.colFailed.Text = "Failed"
        '
        'bnResultMstr
        '
        Me.bnResultMstr.AddNewItem = Nothing
        Me.bnResultMstr.BindingSource = Me.ResultMasterBindingSource
        Me.bnResultMstr.CountItem = Me.BindingNavigatorCountItem
        Me.bnResultMstr.DeleteItem = Nothing
        Me.bnResultMstr.Dock = System.Windows.Forms.DockStyle.None
        Me.bnResultMstr.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.bnResultMstr.Location = New System.Drawing.Point(12, 41)
        Me.bnResultMstr.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.bnResultMstr.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.bnResultMstr.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.bnResultMstr.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.bnResultMstr.Name = "bnResultMstr"
        Me.bnResultMstr.PositionItem = Me.BindingNavigatorPositionItem
        Me.bnResultMstr.Size = New System.Drawing.Size(209, 25)
        Me.bnResultMstr.TabIndex = 5
        Me.bnResultMstr.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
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
        'btnResultDtl
        '
        Me.btnResultDtl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResultDtl.Location = New System.Drawing.Point(414, 303)
        Me.btnResultDtl.Name = "btnResultDtl"
        Me.btnResultDtl.Size = New System.Drawing.Size(96, 43)
        Me.btnResultDtl.TabIndex = 6
        Me.btnResultDtl.Text = "Result Details"
        Me.btnResultDtl.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(414, 367)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(96, 43)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(584, 367)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(96, 43)
        Me.btnDelete.TabIndex = 8
        Me.btnDelete.TabStop = False
        Me.btnDelete.Text = "Delete Selected Row"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnEditDescription
        '
        Me.btnEditDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditDescription.Location = New System.Drawing.Point(584, 303)
        Me.btnEditDescription.Name = "btnEditDescription"
        Me.btnEditDescription.Size = New System.Drawing.Size(96, 43)
        Me.btnEditDescription.TabIndex = 9
        Me.btnEditDescription.Text = "Edit Description"
        Me.btnEditDescription.UseVisualStyleBackColor = True
        '
        'ResultMasterTableAdapter
        '
        Me.ResultMasterTableAdapter.ClearBeforeFill = True
        '
        'frmViewResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(744, 474)
        Me.Controls.Add(Me.btnEditDescription)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnResultDtl)
        Me.Controls.Add(Me.bnResultMstr)
        Me.Controls.Add(Me.lvwResultSmmry)
        Me.Controls.Add(Me.ssViewResult)
        Me.Controls.Add(Me.dgvResultsMstr)
        Me.Controls.Add(Me.lblViewResults)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmViewResults"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Test Results"
        CType(Me.dgvResultsMstr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultMasterBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSolvenexEnvironmentTest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ssViewResult.ResumeLayout(False)
        Me.ssViewResult.PerformLayout()
        CType(Me.bnResultMstr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnResultMstr.ResumeLayout(False)
        Me.bnResultMstr.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblViewResults As System.Windows.Forms.Label
    Friend WithEvents dgvResultsMstr As System.Windows.Forms.DataGridView
    Friend WithEvents ResultMstrKeyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResultNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProfileKeyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProfileNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StartTimeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EndTimeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TimeStampDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResultMasterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsSolvenexEnvironmentTest As VelleDex.dsSolvenexEnvironmentTest
    Friend WithEvents ResultMasterTableAdapter As VelleDex.dsSolvenexEnvironmentTestTableAdapters.ResultMasterTableAdapter
    Friend WithEvents ssViewResult As System.Windows.Forms.StatusStrip
    Friend WithEvents ssResultMstrCnt As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslblTestResultCnt As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lvwResultSmmry As System.Windows.Forms.ListView
    Friend WithEvents colValveNbr As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValveID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTestCount As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPassed As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFailed As System.Windows.Forms.ColumnHeader
    Friend WithEvents bnResultMstr As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnResultDtl As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEditDescription As System.Windows.Forms.Button
    Friend WithEvents ssMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sspbSummaryLoad As System.Windows.Forms.ToolStripProgressBar
End Class
