<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCanBusTestDtl
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCanBusTestDtl))
        Me.lblProfileName = New System.Windows.Forms.Label()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDeleteInstruction = New System.Windows.Forms.Button()
        Me.btnAddInstruction = New System.Windows.Forms.Button()
        Me.nudStep = New System.Windows.Forms.NumericUpDown()
        Me.lblStep = New System.Windows.Forms.Label()
        Me.dgvCanProfileDtl = New System.Windows.Forms.DataGridView()
        Me.cboCommand = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nudDegrees = New System.Windows.Forms.NumericUpDown()
        Me.cboDirection = New System.Windows.Forms.ComboBox()
        Me.nudJogSteps = New System.Windows.Forms.NumericUpDown()
        Me.cboReturnResult = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nudNextCmnd = New System.Windows.Forms.NumericUpDown()
        Me.cboLogEntry = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.nudCommandTimeOut = New System.Windows.Forms.NumericUpDown()
        CType(Me.nudStep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCanProfileDtl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDegrees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudJogSteps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNextCmnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCommandTimeOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblProfileName
        '
        Me.lblProfileName.AutoSize = True
        Me.lblProfileName.Font = New System.Drawing.Font("Rockwell", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileName.Location = New System.Drawing.Point(385, 9)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Size = New System.Drawing.Size(144, 19)
        Me.lblProfileName.TabIndex = 1
        Me.lblProfileName.Text = "< Profile Name >"
        Me.lblProfileName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(864, 523)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(82, 23)
        Me.btnHelp.TabIndex = 33
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        Me.btnHelp.Visible = False
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(826, 337)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(108, 60)
        Me.btnExit.TabIndex = 31
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(624, 337)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(121, 60)
        Me.btnSave.TabIndex = 30
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDeleteInstruction
        '
        Me.btnDeleteInstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteInstruction.Location = New System.Drawing.Point(210, 337)
        Me.btnDeleteInstruction.Name = "btnDeleteInstruction"
        Me.btnDeleteInstruction.Size = New System.Drawing.Size(123, 60)
        Me.btnDeleteInstruction.TabIndex = 32
        Me.btnDeleteInstruction.Text = "Delete Command"
        Me.btnDeleteInstruction.UseVisualStyleBackColor = True
        '
        'btnAddInstruction
        '
        Me.btnAddInstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddInstruction.Location = New System.Drawing.Point(12, 337)
        Me.btnAddInstruction.Name = "btnAddInstruction"
        Me.btnAddInstruction.Size = New System.Drawing.Size(117, 60)
        Me.btnAddInstruction.TabIndex = 26
        Me.btnAddInstruction.Text = "Add Command"
        Me.btnAddInstruction.UseVisualStyleBackColor = True
        '
        'nudStep
        '
        Me.nudStep.DecimalPlaces = 2
        Me.nudStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudStep.Location = New System.Drawing.Point(69, 441)
        Me.nudStep.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudStep.Name = "nudStep"
        Me.nudStep.Size = New System.Drawing.Size(74, 26)
        Me.nudStep.TabIndex = 27
        Me.nudStep.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudStep.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblStep
        '
        Me.lblStep.AutoSize = True
        Me.lblStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep.Location = New System.Drawing.Point(20, 443)
        Me.lblStep.Name = "lblStep"
        Me.lblStep.Size = New System.Drawing.Size(43, 20)
        Me.lblStep.TabIndex = 28
        Me.lblStep.Text = "Step"
        '
        'dgvCanProfileDtl
        '
        Me.dgvCanProfileDtl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvCanProfileDtl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCanProfileDtl.Location = New System.Drawing.Point(12, 51)
        Me.dgvCanProfileDtl.MultiSelect = False
        Me.dgvCanProfileDtl.Name = "dgvCanProfileDtl"
        Me.dgvCanProfileDtl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCanProfileDtl.Size = New System.Drawing.Size(925, 266)
        Me.dgvCanProfileDtl.TabIndex = 34
        '
        'cboCommand
        '
        Me.cboCommand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCommand.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCommand.FormattingEnabled = True
        Me.cboCommand.Location = New System.Drawing.Point(149, 439)
        Me.cboCommand.Name = "cboCommand"
        Me.cboCommand.Size = New System.Drawing.Size(283, 28)
        Me.cboCommand.TabIndex = 35
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(206, 416)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 20)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Command"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(468, 416)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 20)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Direction"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(608, 416)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 20)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Degrees"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(663, 483)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 20)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Log Entry"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(699, 416)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 20)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Steps to Jog"
        '
        'nudDegrees
        '
        Me.nudDegrees.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudDegrees.Location = New System.Drawing.Point(612, 441)
        Me.nudDegrees.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.nudDegrees.Name = "nudDegrees"
        Me.nudDegrees.Size = New System.Drawing.Size(74, 26)
        Me.nudDegrees.TabIndex = 41
        Me.nudDegrees.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboDirection
        '
        Me.cboDirection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDirection.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDirection.FormattingEnabled = True
        Me.cboDirection.Items.AddRange(New Object() {"Clockwise", "Counter Clockwise"})
        Me.cboDirection.Location = New System.Drawing.Point(438, 440)
        Me.cboDirection.Name = "cboDirection"
        Me.cboDirection.Size = New System.Drawing.Size(154, 28)
        Me.cboDirection.TabIndex = 42
        '
        'nudJogSteps
        '
        Me.nudJogSteps.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudJogSteps.Location = New System.Drawing.Point(719, 441)
        Me.nudJogSteps.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.nudJogSteps.Name = "nudJogSteps"
        Me.nudJogSteps.Size = New System.Drawing.Size(74, 26)
        Me.nudJogSteps.TabIndex = 43
        Me.nudJogSteps.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboReturnResult
        '
        Me.cboReturnResult.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReturnResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReturnResult.FormattingEnabled = True
        Me.cboReturnResult.Items.AddRange(New Object() {"False", "True"})
        Me.cboReturnResult.Location = New System.Drawing.Point(825, 439)
        Me.cboReturnResult.Name = "cboReturnResult"
        Me.cboReturnResult.Size = New System.Drawing.Size(121, 28)
        Me.cboReturnResult.TabIndex = 44
        Me.cboReturnResult.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(150, 484)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(173, 20)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "Run Next Cmnd (Sec)"
        '
        'nudNextCmnd
        '
        Me.nudNextCmnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudNextCmnd.Location = New System.Drawing.Point(188, 507)
        Me.nudNextCmnd.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.nudNextCmnd.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudNextCmnd.Name = "nudNextCmnd"
        Me.nudNextCmnd.Size = New System.Drawing.Size(74, 26)
        Me.nudNextCmnd.TabIndex = 46
        Me.nudNextCmnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudNextCmnd.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboLogEntry
        '
        Me.cboLogEntry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLogEntry.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLogEntry.FormattingEnabled = True
        Me.cboLogEntry.Items.AddRange(New Object() {"False", "True"})
        Me.cboLogEntry.Location = New System.Drawing.Point(646, 506)
        Me.cboLogEntry.Name = "cboLogEntry"
        Me.cboLogEntry.Size = New System.Drawing.Size(121, 28)
        Me.cboLogEntry.TabIndex = 47
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(825, 416)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(121, 20)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Returns Result"
        Me.Label7.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(364, 484)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(203, 20)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "Command Time Out (sec)"
        '
        'nudCommandTimeOut
        '
        Me.nudCommandTimeOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudCommandTimeOut.Location = New System.Drawing.Point(427, 507)
        Me.nudCommandTimeOut.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.nudCommandTimeOut.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCommandTimeOut.Name = "nudCommandTimeOut"
        Me.nudCommandTimeOut.Size = New System.Drawing.Size(74, 26)
        Me.nudCommandTimeOut.TabIndex = 50
        Me.nudCommandTimeOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudCommandTimeOut.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'frmCanBusTestDtl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(958, 567)
        Me.Controls.Add(Me.nudCommandTimeOut)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cboLogEntry)
        Me.Controls.Add(Me.nudNextCmnd)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboReturnResult)
        Me.Controls.Add(Me.nudJogSteps)
        Me.Controls.Add(Me.cboDirection)
        Me.Controls.Add(Me.nudDegrees)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboCommand)
        Me.Controls.Add(Me.dgvCanProfileDtl)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDeleteInstruction)
        Me.Controls.Add(Me.btnAddInstruction)
        Me.Controls.Add(Me.nudStep)
        Me.Controls.Add(Me.lblStep)
        Me.Controls.Add(Me.lblProfileName)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCanBusTestDtl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CanBus Test Profile Comands"
        CType(Me.nudStep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCanProfileDtl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDegrees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudJogSteps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNextCmnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCommandTimeOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblProfileName As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDeleteInstruction As System.Windows.Forms.Button
    Friend WithEvents btnAddInstruction As System.Windows.Forms.Button
    Friend WithEvents nudStep As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblStep As System.Windows.Forms.Label
    Friend WithEvents dgvCanProfileDtl As System.Windows.Forms.DataGridView
    Friend WithEvents cboCommand As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudDegrees As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboDirection As System.Windows.Forms.ComboBox
    Friend WithEvents nudJogSteps As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboReturnResult As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nudNextCmnd As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboLogEntry As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents nudCommandTimeOut As System.Windows.Forms.NumericUpDown
End Class
