<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmValveID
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmValveID))
        Me.lblValveID = New System.Windows.Forms.Label
        Me.dgvValveID = New System.Windows.Forms.DataGridView
        Me.ResultValveKeyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResultMstrKeyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValveNbrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValveIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValveDescriptionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TimeStampDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResultValveIDBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsSolvenexEnvironmentTest = New VelleDex.dsSolvenexEnvironmentTest
        Me.ResultValveIDTableAdapter = New VelleDex.dsSolvenexEnvironmentTestTableAdapters.ResultValveIDTableAdapter
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        CType(Me.dgvValveID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultValveIDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSolvenexEnvironmentTest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblValveID
        '
        Me.lblValveID.AutoSize = True
        Me.lblValveID.Font = New System.Drawing.Font("Broadway", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveID.Location = New System.Drawing.Point(94, 9)
        Me.lblValveID.Name = "lblValveID"
        Me.lblValveID.Size = New System.Drawing.Size(310, 21)
        Me.lblValveID.TabIndex = 1
        Me.lblValveID.Text = "Assign Valve Identification"
        '
        'dgvValveID
        '
        Me.dgvValveID.AllowUserToAddRows = False
        Me.dgvValveID.AllowUserToDeleteRows = False
        Me.dgvValveID.AutoGenerateColumns = False
        Me.dgvValveID.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvValveID.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ResultValveKeyDataGridViewTextBoxColumn, Me.ResultMstrKeyDataGridViewTextBoxColumn, Me.ValveNbrDataGridViewTextBoxColumn, Me.ValveIDDataGridViewTextBoxColumn, Me.ValveDescriptionDataGridViewTextBoxColumn, Me.TimeStampDataGridViewTextBoxColumn})
        Me.dgvValveID.DataSource = Me.ResultValveIDBindingSource
        Me.dgvValveID.Location = New System.Drawing.Point(12, 47)
        Me.dgvValveID.Name = "dgvValveID"
        Me.dgvValveID.Size = New System.Drawing.Size(505, 284)
        Me.dgvValveID.TabIndex = 2
        '
        'ResultValveKeyDataGridViewTextBoxColumn
        '
        Me.ResultValveKeyDataGridViewTextBoxColumn.DataPropertyName = "ResultValveKey"
        Me.ResultValveKeyDataGridViewTextBoxColumn.HeaderText = "ResultValveKey"
        Me.ResultValveKeyDataGridViewTextBoxColumn.Name = "ResultValveKeyDataGridViewTextBoxColumn"
        Me.ResultValveKeyDataGridViewTextBoxColumn.ReadOnly = True
        Me.ResultValveKeyDataGridViewTextBoxColumn.Visible = False
        '
        'ResultMstrKeyDataGridViewTextBoxColumn
        '
        Me.ResultMstrKeyDataGridViewTextBoxColumn.DataPropertyName = "ResultMstrKey"
        Me.ResultMstrKeyDataGridViewTextBoxColumn.HeaderText = "ResultMstrKey"
        Me.ResultMstrKeyDataGridViewTextBoxColumn.Name = "ResultMstrKeyDataGridViewTextBoxColumn"
        Me.ResultMstrKeyDataGridViewTextBoxColumn.Visible = False
        '
        'ValveNbrDataGridViewTextBoxColumn
        '
        Me.ValveNbrDataGridViewTextBoxColumn.DataPropertyName = "ValveNbr"
        Me.ValveNbrDataGridViewTextBoxColumn.HeaderText = "Valve Nbr"
        Me.ValveNbrDataGridViewTextBoxColumn.Name = "ValveNbrDataGridViewTextBoxColumn"
        Me.ValveNbrDataGridViewTextBoxColumn.Width = 60
        '
        'ValveIDDataGridViewTextBoxColumn
        '
        Me.ValveIDDataGridViewTextBoxColumn.DataPropertyName = "ValveID"
        Me.ValveIDDataGridViewTextBoxColumn.HeaderText = "Valve ID"
        Me.ValveIDDataGridViewTextBoxColumn.Name = "ValveIDDataGridViewTextBoxColumn"
        Me.ValveIDDataGridViewTextBoxColumn.Width = 60
        '
        'ValveDescriptionDataGridViewTextBoxColumn
        '
        Me.ValveDescriptionDataGridViewTextBoxColumn.DataPropertyName = "ValveDescription"
        Me.ValveDescriptionDataGridViewTextBoxColumn.HeaderText = "Valve Description"
        Me.ValveDescriptionDataGridViewTextBoxColumn.Name = "ValveDescriptionDataGridViewTextBoxColumn"
        Me.ValveDescriptionDataGridViewTextBoxColumn.Width = 320
        '
        'TimeStampDataGridViewTextBoxColumn
        '
        Me.TimeStampDataGridViewTextBoxColumn.DataPropertyName = "TimeStamp"
        Me.TimeStampDataGridViewTextBoxColumn.HeaderText = "TimeStamp"
        Me.TimeStampDataGridViewTextBoxColumn.Name = "TimeStampDataGridViewTextBoxColumn"
        Me.TimeStampDataGridViewTextBoxColumn.Visible = False
        '
        'ResultValveIDBindingSource
        '
        Me.ResultValveIDBindingSource.DataMember = "ResultValveID"
        Me.ResultValveIDBindingSource.DataSource = Me.DsSolvenexEnvironmentTest
        '
        'DsSolvenexEnvironmentTest
        '
        Me.DsSolvenexEnvironmentTest.DataSetName = "dsSolvenexEnvironmentTest"
        Me.DsSolvenexEnvironmentTest.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ResultValveIDTableAdapter
        '
        Me.ResultValveIDTableAdapter.ClearBeforeFill = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(12, 347)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 23)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(114, 347)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 23)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'frmValveID
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(529, 382)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.dgvValveID)
        Me.Controls.Add(Me.lblValveID)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmValveID"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Assign Valve IDs"
        CType(Me.dgvValveID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultValveIDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSolvenexEnvironmentTest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblValveID As System.Windows.Forms.Label
    Friend WithEvents dgvValveID As System.Windows.Forms.DataGridView
    Friend WithEvents ResultValveIDBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsSolvenexEnvironmentTest As VelleDex.dsSolvenexEnvironmentTest
    Friend WithEvents ResultValveIDTableAdapter As VelleDex.dsSolvenexEnvironmentTestTableAdapters.ResultValveIDTableAdapter
    Friend WithEvents ResultValveKeyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResultMstrKeyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValveNbrDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValveIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValveDescriptionDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TimeStampDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button

End Class
