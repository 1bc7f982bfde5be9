<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCanBusCmdMnt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCanBusCmdMnt))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvCanBusCommands = New System.Windows.Forms.DataGridView()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnDeleteInstruction = New System.Windows.Forms.Button()
        Me.btnAddInstruction = New System.Windows.Forms.Button()
        Me.lblStep = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.cboHasDirection = New System.Windows.Forms.ComboBox()
        Me.cboHasPosition = New System.Windows.Forms.ComboBox()
        Me.cboHasResult = New System.Windows.Forms.ComboBox()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        CType(Me.dgvCanBusCommands, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(260, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(309, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "CanBus Comand Maintenance"
        '
        'dgvCanBusCommands
        '
        Me.dgvCanBusCommands.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCanBusCommands.Location = New System.Drawing.Point(30, 64)
        Me.dgvCanBusCommands.Name = "dgvCanBusCommands"
        Me.dgvCanBusCommands.Size = New System.Drawing.Size(827, 192)
        Me.dgvCanBusCommands.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(581, 281)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(129, 60)
        Me.btnSave.TabIndex = 34
        Me.btnSave.Text = "Save Changes"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(749, 281)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(108, 60)
        Me.btnExit.TabIndex = 35
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnDeleteInstruction
        '
        Me.btnDeleteInstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteInstruction.Location = New System.Drawing.Point(183, 281)
        Me.btnDeleteInstruction.Name = "btnDeleteInstruction"
        Me.btnDeleteInstruction.Size = New System.Drawing.Size(123, 60)
        Me.btnDeleteInstruction.TabIndex = 36
        Me.btnDeleteInstruction.Text = "Delete Command"
        Me.btnDeleteInstruction.UseVisualStyleBackColor = True
        '
        'btnAddInstruction
        '
        Me.btnAddInstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddInstruction.Location = New System.Drawing.Point(30, 281)
        Me.btnAddInstruction.Name = "btnAddInstruction"
        Me.btnAddInstruction.Size = New System.Drawing.Size(117, 60)
        Me.btnAddInstruction.TabIndex = 33
        Me.btnAddInstruction.Text = "Add Command"
        Me.btnAddInstruction.UseVisualStyleBackColor = True
        '
        'lblStep
        '
        Me.lblStep.AutoSize = True
        Me.lblStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep.Location = New System.Drawing.Point(26, 364)
        Me.lblStep.Name = "lblStep"
        Me.lblStep.Size = New System.Drawing.Size(53, 20)
        Me.lblStep.TabIndex = 37
        Me.lblStep.Text = "Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(179, 364)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 20)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Code"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(26, 446)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 20)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Description"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(337, 364)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 20)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Has Direction"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(486, 364)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 20)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Has Position"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(628, 364)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(121, 20)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Returns Result"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(30, 387)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(138, 26)
        Me.txtName.TabIndex = 43
        '
        'txtCode
        '
        Me.txtCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode.Location = New System.Drawing.Point(183, 387)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(138, 26)
        Me.txtCode.TabIndex = 44
        '
        'cboHasDirection
        '
        Me.cboHasDirection.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHasDirection.FormattingEnabled = True
        Me.cboHasDirection.Items.AddRange(New Object() {"False", "True"})
        Me.cboHasDirection.Location = New System.Drawing.Point(341, 387)
        Me.cboHasDirection.Name = "cboHasDirection"
        Me.cboHasDirection.Size = New System.Drawing.Size(121, 28)
        Me.cboHasDirection.TabIndex = 45
        '
        'cboHasPosition
        '
        Me.cboHasPosition.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHasPosition.FormattingEnabled = True
        Me.cboHasPosition.Items.AddRange(New Object() {"False", "True"})
        Me.cboHasPosition.Location = New System.Drawing.Point(490, 387)
        Me.cboHasPosition.Name = "cboHasPosition"
        Me.cboHasPosition.Size = New System.Drawing.Size(121, 28)
        Me.cboHasPosition.TabIndex = 46
        '
        'cboHasResult
        '
        Me.cboHasResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHasResult.FormattingEnabled = True
        Me.cboHasResult.Items.AddRange(New Object() {"False", "True"})
        Me.cboHasResult.Location = New System.Drawing.Point(632, 387)
        Me.cboHasResult.Name = "cboHasResult"
        Me.cboHasResult.Size = New System.Drawing.Size(121, 28)
        Me.cboHasResult.TabIndex = 47
        '
        'txtDescription
        '
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(30, 478)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(441, 116)
        Me.txtDescription.TabIndex = 48
        '
        'frmCanBusCmdMnt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(891, 606)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.cboHasResult)
        Me.Controls.Add(Me.cboHasPosition)
        Me.Controls.Add(Me.cboHasDirection)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblStep)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnDeleteInstruction)
        Me.Controls.Add(Me.btnAddInstruction)
        Me.Controls.Add(Me.dgvCanBusCommands)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCanBusCmdMnt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage CanBus Commands"
        CType(Me.dgvCanBusCommands, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvCanBusCommands As System.Windows.Forms.DataGridView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnDeleteInstruction As System.Windows.Forms.Button
    Friend WithEvents btnAddInstruction As System.Windows.Forms.Button
    Friend WithEvents lblStep As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents cboHasDirection As System.Windows.Forms.ComboBox
    Friend WithEvents cboHasPosition As System.Windows.Forms.ComboBox
    Friend WithEvents cboHasResult As System.Windows.Forms.ComboBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
End Class
