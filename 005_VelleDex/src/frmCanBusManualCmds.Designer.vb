<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCanBusManualCmds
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCanBusManualCmds))
        Me.lblVelleDex = New System.Windows.Forms.Label()
        Me.lblTestName = New System.Windows.Forms.Label()
        Me.nudJogSteps = New System.Windows.Forms.NumericUpDown()
        Me.cboDirection = New System.Windows.Forms.ComboBox()
        Me.nudDegrees = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboCommand = New System.Windows.Forms.ComboBox()
        Me.lblCANBusStatusValu = New System.Windows.Forms.Label()
        Me.txtResult = New System.Windows.Forms.TextBox()
        Me.btnSendCommand = New System.Windows.Forms.Button()
        CType(Me.nudJogSteps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDegrees, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblVelleDex
        '
        Me.lblVelleDex.AutoSize = True
        Me.lblVelleDex.Font = New System.Drawing.Font("Broadway", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVelleDex.Location = New System.Drawing.Point(211, 22)
        Me.lblVelleDex.Name = "lblVelleDex"
        Me.lblVelleDex.Size = New System.Drawing.Size(383, 21)
        Me.lblVelleDex.TabIndex = 20
        Me.lblVelleDex.Text = "Solvenex CANBus Manual Valve Test "
        '
        'lblTestName
        '
        Me.lblTestName.AutoSize = True
        Me.lblTestName.Font = New System.Drawing.Font("Rockwell", 16.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestName.Location = New System.Drawing.Point(293, 73)
        Me.lblTestName.Name = "lblTestName"
        Me.lblTestName.Size = New System.Drawing.Size(209, 26)
        Me.lblTestName.TabIndex = 32
        Me.lblTestName.Text = "< Valve Address >"
        '
        'nudJogSteps
        '
        Me.nudJogSteps.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudJogSteps.Location = New System.Drawing.Point(589, 369)
        Me.nudJogSteps.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.nudJogSteps.Name = "nudJogSteps"
        Me.nudJogSteps.Size = New System.Drawing.Size(74, 26)
        Me.nudJogSteps.TabIndex = 51
        Me.nudJogSteps.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboDirection
        '
        Me.cboDirection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDirection.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDirection.FormattingEnabled = True
        Me.cboDirection.Items.AddRange(New Object() {"Clockwise", "Counter Clockwise"})
        Me.cboDirection.Location = New System.Drawing.Point(308, 368)
        Me.cboDirection.Name = "cboDirection"
        Me.cboDirection.Size = New System.Drawing.Size(154, 28)
        Me.cboDirection.TabIndex = 50
        '
        'nudDegrees
        '
        Me.nudDegrees.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudDegrees.Location = New System.Drawing.Point(482, 369)
        Me.nudDegrees.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.nudDegrees.Name = "nudDegrees"
        Me.nudDegrees.Size = New System.Drawing.Size(74, 26)
        Me.nudDegrees.TabIndex = 49
        Me.nudDegrees.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(569, 344)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 20)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Steps to Jog"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(478, 344)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 20)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "Degrees"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(338, 344)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 20)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Direction"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(76, 344)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 20)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Command"
        '
        'cboCommand
        '
        Me.cboCommand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCommand.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCommand.FormattingEnabled = True
        Me.cboCommand.Location = New System.Drawing.Point(19, 367)
        Me.cboCommand.Name = "cboCommand"
        Me.cboCommand.Size = New System.Drawing.Size(283, 28)
        Me.cboCommand.TabIndex = 44
        '
        'lblCANBusStatusValu
        '
        Me.lblCANBusStatusValu.BackColor = System.Drawing.Color.LightPink
        Me.lblCANBusStatusValu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCANBusStatusValu.Font = New System.Drawing.Font("Rockwell", 16.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCANBusStatusValu.Location = New System.Drawing.Point(42, 137)
        Me.lblCANBusStatusValu.Name = "lblCANBusStatusValu"
        Me.lblCANBusStatusValu.Size = New System.Drawing.Size(181, 49)
        Me.lblCANBusStatusValu.TabIndex = 52
        Me.lblCANBusStatusValu.Text = "< Status >"
        Me.lblCANBusStatusValu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtResult
        '
        Me.txtResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResult.Location = New System.Drawing.Point(166, 502)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.Size = New System.Drawing.Size(373, 26)
        Me.txtResult.TabIndex = 53
        '
        'btnSendCommand
        '
        Me.btnSendCommand.BackColor = System.Drawing.Color.PowderBlue
        Me.btnSendCommand.Font = New System.Drawing.Font("Broadway", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendCommand.Location = New System.Drawing.Point(257, 417)
        Me.btnSendCommand.Name = "btnSendCommand"
        Me.btnSendCommand.Size = New System.Drawing.Size(181, 56)
        Me.btnSendCommand.TabIndex = 54
        Me.btnSendCommand.Text = "Issue Command"
        Me.btnSendCommand.UseVisualStyleBackColor = False
        '
        'frmCanBusManualCmds
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(761, 706)
        Me.Controls.Add(Me.btnSendCommand)
        Me.Controls.Add(Me.txtResult)
        Me.Controls.Add(Me.lblCANBusStatusValu)
        Me.Controls.Add(Me.nudJogSteps)
        Me.Controls.Add(Me.cboDirection)
        Me.Controls.Add(Me.nudDegrees)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboCommand)
        Me.Controls.Add(Me.lblTestName)
        Me.Controls.Add(Me.lblVelleDex)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCanBusManualCmds"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmCanBusManualCmds"
        CType(Me.nudJogSteps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDegrees, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVelleDex As System.Windows.Forms.Label
    Friend WithEvents lblTestName As System.Windows.Forms.Label
    Friend WithEvents nudJogSteps As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboDirection As System.Windows.Forms.ComboBox
    Friend WithEvents nudDegrees As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboCommand As System.Windows.Forms.ComboBox
    Friend WithEvents lblCANBusStatusValu As System.Windows.Forms.Label
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    Friend WithEvents btnSendCommand As System.Windows.Forms.Button
End Class
