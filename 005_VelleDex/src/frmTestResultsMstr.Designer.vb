<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTestResultsMstr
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTestResultsMstr))
        Me.lblBanjoenvironmentalTests = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ResultMstrKeyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResultNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProfileKeyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProfileNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StartTimeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EndTimeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimeStampDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResultMasterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsSolvenexEnvironmentTest = New VelleDex.dsSolvenexEnvironmentTest()
        Me.ResultMasterTableAdapter = New VelleDex.dsSolvenexEnvironmentTestTableAdapters.ResultMasterTableAdapter()
        Me.btnSummaryInfo = New System.Windows.Forms.Button()
        Me.btnViewDetail = New System.Windows.Forms.Button()
        Me.btnExportData = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultMasterBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSolvenexEnvironmentTest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBanjoenvironmentalTests
        '
        Me.lblBanjoenvironmentalTests.AutoSize = True
        Me.lblBanjoenvironmentalTests.Font = New System.Drawing.Font("Broadway", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBanjoenvironmentalTests.Location = New System.Drawing.Point(165, 9)
        Me.lblBanjoenvironmentalTests.Name = "lblBanjoenvironmentalTests"
        Me.lblBanjoenvironmentalTests.Size = New System.Drawing.Size(311, 21)
        Me.lblBanjoenvironmentalTests.TabIndex = 1
        Me.lblBanjoenvironmentalTests.Text = "Solvenex Environmental Tests"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ResultMstrKeyDataGridViewTextBoxColumn, Me.ResultNameDataGridViewTextBoxColumn, Me.ProfileKeyDataGridViewTextBoxColumn, Me.ProfileNameDataGridViewTextBoxColumn, Me.StartTimeDataGridViewTextBoxColumn, Me.EndTimeDataGridViewTextBoxColumn, Me.TimeStampDataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.ResultMasterBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(12, 33)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(615, 194)
        Me.DataGridView1.TabIndex = 2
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
        Me.ResultNameDataGridViewTextBoxColumn.HeaderText = "Test Name"
        Me.ResultNameDataGridViewTextBoxColumn.Name = "ResultNameDataGridViewTextBoxColumn"
        Me.ResultNameDataGridViewTextBoxColumn.ReadOnly = True
        Me.ResultNameDataGridViewTextBoxColumn.Width = 150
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
        Me.ProfileNameDataGridViewTextBoxColumn.Width = 150
        '
        'StartTimeDataGridViewTextBoxColumn
        '
        Me.StartTimeDataGridViewTextBoxColumn.DataPropertyName = "StartTime"
        DataGridViewCellStyle1.Format = "G"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.StartTimeDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.StartTimeDataGridViewTextBoxColumn.HeaderText = "Start Time"
        Me.StartTimeDataGridViewTextBoxColumn.Name = "StartTimeDataGridViewTextBoxColumn"
        Me.StartTimeDataGridViewTextBoxColumn.ReadOnly = True
        Me.StartTimeDataGridViewTextBoxColumn.Width = 125
        '
        'EndTimeDataGridViewTextBoxColumn
        '
        Me.EndTimeDataGridViewTextBoxColumn.DataPropertyName = "EndTime"
        DataGridViewCellStyle2.Format = "G"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.EndTimeDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.EndTimeDataGridViewTextBoxColumn.HeaderText = "End Time"
        Me.EndTimeDataGridViewTextBoxColumn.Name = "EndTimeDataGridViewTextBoxColumn"
        Me.EndTimeDataGridViewTextBoxColumn.ReadOnly = True
        Me.EndTimeDataGridViewTextBoxColumn.Width = 125
        '
        'TimeStampDataGridViewTextBoxColumn
        '
        Me.TimeStampDataGridViewTextBoxColumn.DataPropertyName = "TimeStamp"
        Me.TimeStampDataGridViewTextBoxColumn.HeaderText = "TimeStamp"
        Me.TimeStampDataGridViewTextBoxColumn.Name = "TimeStampDataGridViewTextBoxColumn"
        Me.TimeStampDataGridViewTextBoxColumn.ReadOnly = True
        Me.TimeStampDataGridViewTextBoxColumn.Visible = False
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
        'ResultMasterTableAdapter
        '
        Me.ResultMasterTableAdapter.ClearBeforeFill = True
        '
        'btnSummaryInfo
        '
        Me.btnSummaryInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSummaryInfo.Location = New System.Drawing.Point(12, 265)
        Me.btnSummaryInfo.Name = "btnSummaryInfo"
        Me.btnSummaryInfo.Size = New System.Drawing.Size(114, 31)
        Me.btnSummaryInfo.TabIndex = 3
        Me.btnSummaryInfo.Text = "View Test Summary"
        Me.btnSummaryInfo.UseVisualStyleBackColor = True
        '
        'btnViewDetail
        '
        Me.btnViewDetail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnViewDetail.Location = New System.Drawing.Point(179, 265)
        Me.btnViewDetail.Name = "btnViewDetail"
        Me.btnViewDetail.Size = New System.Drawing.Size(114, 31)
        Me.btnViewDetail.TabIndex = 4
        Me.btnViewDetail.Text = "View Test Detail"
        Me.btnViewDetail.UseVisualStyleBackColor = True
        '
        'btnExportData
        '
        Me.btnExportData.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExportData.Location = New System.Drawing.Point(346, 265)
        Me.btnExportData.Name = "btnExportData"
        Me.btnExportData.Size = New System.Drawing.Size(114, 31)
        Me.btnExportData.TabIndex = 5
        Me.btnExportData.Text = "Export Test Data"
        Me.btnExportData.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(513, 265)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(114, 31)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'frmTestResultsMstr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(646, 308)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnExportData)
        Me.Controls.Add(Me.btnViewDetail)
        Me.Controls.Add(Me.btnSummaryInfo)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.lblBanjoenvironmentalTests)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTestResultsMstr"
        Me.Text = "Tests"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultMasterBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSolvenexEnvironmentTest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblBanjoenvironmentalTests As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ResultMasterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsSolvenexEnvironmentTest As VelleDex.dsSolvenexEnvironmentTest
    Friend WithEvents ResultMasterTableAdapter As VelleDex.dsSolvenexEnvironmentTestTableAdapters.ResultMasterTableAdapter
    Friend WithEvents ResultMstrKeyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResultNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProfileKeyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProfileNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StartTimeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EndTimeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TimeStampDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnSummaryInfo As System.Windows.Forms.Button
    Friend WithEvents btnViewDetail As System.Windows.Forms.Button
    Friend WithEvents btnExportData As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
