<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCANBus01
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
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCANBus01))
        Me.tmrCurrentTime = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblVelleDex = New System.Windows.Forms.Label()
        Me.btnSearchValves = New System.Windows.Forms.Button()
        Me.lvCANBusValves = New System.Windows.Forms.ListView()
        Me.chValveAddress = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chValveSerialNbr = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chCyclesCmplt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chResult = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblValveList = New System.Windows.Forms.Label()
        Me.lblCANBusStatusValu = New System.Windows.Forms.Label()
        Me.btnStartTest = New System.Windows.Forms.Button()
        Me.lblTestName = New System.Windows.Forms.Label()
        Me.lblStarted = New System.Windows.Forms.Label()
        Me.lblStopOn = New System.Windows.Forms.Label()
        Me.btnSetNewAddress = New System.Windows.Forms.Button()
        Me.nudNewAddr = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.tmrGetValveListTimeout = New System.Windows.Forms.Timer(Me.components)
        Me.dgvCanBusValves = New System.Windows.Forms.DataGridView()
        Me.dgbtn = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.dgcolValveAddr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolSerialNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolCyclesCompleted = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolLastResult = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNewAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCanBusValves, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrCurrentTime
        '
        Me.tmrCurrentTime.Enabled = True
        Me.tmrCurrentTime.Interval = 1000
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.API_Logo
        Me.PictureBox1.Location = New System.Drawing.Point(655, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(201, 96)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'lblVelleDex
        '
        Me.lblVelleDex.AutoSize = True
        Me.lblVelleDex.Font = New System.Drawing.Font("Broadway", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVelleDex.Location = New System.Drawing.Point(297, 9)
        Me.lblVelleDex.Name = "lblVelleDex"
        Me.lblVelleDex.Size = New System.Drawing.Size(223, 21)
        Me.lblVelleDex.TabIndex = 19
        Me.lblVelleDex.Text = "Solvenex CANBus Test "
        '
        'btnSearchValves
        '
        Me.btnSearchValves.BackColor = System.Drawing.Color.PowderBlue
        Me.btnSearchValves.Enabled = False
        Me.btnSearchValves.Font = New System.Drawing.Font("Broadway", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearchValves.Location = New System.Drawing.Point(33, 154)
        Me.btnSearchValves.Name = "btnSearchValves"
        Me.btnSearchValves.Size = New System.Drawing.Size(181, 56)
        Me.btnSearchValves.TabIndex = 21
        Me.btnSearchValves.Text = "Start Valve Search"
        Me.btnSearchValves.UseVisualStyleBackColor = False
        '
        'lvCANBusValves
        '
        Me.lvCANBusValves.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chValveAddress, Me.chValveSerialNbr, Me.chCyclesCmplt, Me.chResult})
        Me.lvCANBusValves.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvCANBusValves.FullRowSelect = True
        Me.lvCANBusValves.Location = New System.Drawing.Point(12, 402)
        Me.lvCANBusValves.MultiSelect = False
        Me.lvCANBusValves.Name = "lvCANBusValves"
        Me.lvCANBusValves.Size = New System.Drawing.Size(830, 243)
        Me.lvCANBusValves.TabIndex = 22
        Me.lvCANBusValves.UseCompatibleStateImageBehavior = False
        Me.lvCANBusValves.View = System.Windows.Forms.View.Details
        '
        'chValveAddress
        '
        Me.chValveAddress.Text = "Valve Address"
        Me.chValveAddress.Width = 110
        '
        'chValveSerialNbr
        '
        Me.chValveSerialNbr.Text = "Serial Number"
        Me.chValveSerialNbr.Width = 145
        '
        'chCyclesCmplt
        '
        Me.chCyclesCmplt.Text = "Completed Cycles"
        Me.chCyclesCmplt.Width = 125
        '
        'chResult
        '
        Me.chResult.Text = "Last Result"
        Me.chResult.Width = 420
        '
        'lblValveList
        '
        Me.lblValveList.AutoSize = True
        Me.lblValveList.Font = New System.Drawing.Font("Rockwell", 16.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveList.Location = New System.Drawing.Point(305, 359)
        Me.lblValveList.Name = "lblValveList"
        Me.lblValveList.Size = New System.Drawing.Size(215, 26)
        Me.lblValveList.TabIndex = 23
        Me.lblValveList.Text = "CAN Bus Value List"
        '
        'lblCANBusStatusValu
        '
        Me.lblCANBusStatusValu.BackColor = System.Drawing.Color.LightPink
        Me.lblCANBusStatusValu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCANBusStatusValu.Font = New System.Drawing.Font("Rockwell", 16.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCANBusStatusValu.Location = New System.Drawing.Point(33, 87)
        Me.lblCANBusStatusValu.Name = "lblCANBusStatusValu"
        Me.lblCANBusStatusValu.Size = New System.Drawing.Size(181, 49)
        Me.lblCANBusStatusValu.TabIndex = 24
        Me.lblCANBusStatusValu.Text = "< Status >"
        Me.lblCANBusStatusValu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnStartTest
        '
        Me.btnStartTest.BackColor = System.Drawing.Color.PowderBlue
        Me.btnStartTest.Font = New System.Drawing.Font("Broadway", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartTest.Location = New System.Drawing.Point(33, 235)
        Me.btnStartTest.Name = "btnStartTest"
        Me.btnStartTest.Size = New System.Drawing.Size(181, 56)
        Me.btnStartTest.TabIndex = 30
        Me.btnStartTest.Text = "Start Test"
        Me.btnStartTest.UseVisualStyleBackColor = False
        '
        'lblTestName
        '
        Me.lblTestName.AutoSize = True
        Me.lblTestName.Font = New System.Drawing.Font("Rockwell", 16.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestName.Location = New System.Drawing.Point(333, 41)
        Me.lblTestName.Name = "lblTestName"
        Me.lblTestName.Size = New System.Drawing.Size(166, 26)
        Me.lblTestName.TabIndex = 31
        Me.lblTestName.Text = "< Test Name >"
        '
        'lblStarted
        '
        Me.lblStarted.AutoSize = True
        Me.lblStarted.Font = New System.Drawing.Font("Rockwell", 16.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStarted.Location = New System.Drawing.Point(285, 248)
        Me.lblStarted.Name = "lblStarted"
        Me.lblStarted.Size = New System.Drawing.Size(87, 26)
        Me.lblStarted.TabIndex = 32
        Me.lblStarted.Tag = "Started: {0}"
        Me.lblStarted.Text = "Started"
        '
        'lblStopOn
        '
        Me.lblStopOn.AutoSize = True
        Me.lblStopOn.Font = New System.Drawing.Font("Rockwell", 16.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopOn.Location = New System.Drawing.Point(285, 291)
        Me.lblStopOn.Name = "lblStopOn"
        Me.lblStopOn.Size = New System.Drawing.Size(95, 26)
        Me.lblStopOn.TabIndex = 33
        Me.lblStopOn.Tag = "Stop On: {0}"
        Me.lblStopOn.Text = "Stop On"
        '
        'btnSetNewAddress
        '
        Me.btnSetNewAddress.BackColor = System.Drawing.Color.PowderBlue
        Me.btnSetNewAddress.Enabled = False
        Me.btnSetNewAddress.Font = New System.Drawing.Font("Broadway", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetNewAddress.Location = New System.Drawing.Point(655, 208)
        Me.btnSetNewAddress.Name = "btnSetNewAddress"
        Me.btnSetNewAddress.Size = New System.Drawing.Size(175, 56)
        Me.btnSetNewAddress.TabIndex = 34
        Me.btnSetNewAddress.Text = "Set Valve Address"
        Me.btnSetNewAddress.UseVisualStyleBackColor = False
        '
        'nudNewAddr
        '
        Me.nudNewAddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudNewAddr.Location = New System.Drawing.Point(677, 170)
        Me.nudNewAddr.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudNewAddr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudNewAddr.Name = "nudNewAddr"
        Me.nudNewAddr.Size = New System.Drawing.Size(120, 33)
        Me.nudNewAddr.TabIndex = 35
        Me.nudNewAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudNewAddr.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Rockwell", 16.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(644, 132)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(186, 26)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "New Valve Addr"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.PowderBlue
        Me.btnExit.Font = New System.Drawing.Font("Broadway", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(661, 701)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(181, 56)
        Me.btnExit.TabIndex = 37
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'tmrGetValveListTimeout
        '
        Me.tmrGetValveListTimeout.Interval = 60000
        '
        'dgvCanBusValves
        '
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCanBusValves.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.dgvCanBusValves.ColumnHeadersHeight = 25
        Me.dgvCanBusValves.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgbtn, Me.dgcolValveAddr, Me.dgcolSerialNumber, Me.dgcolCyclesCompleted, Me.dgcolLastResult})
        Me.dgvCanBusValves.Location = New System.Drawing.Point(12, 669)
        Me.dgvCanBusValves.MultiSelect = False
        Me.dgvCanBusValves.Name = "dgvCanBusValves"
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvCanBusValves.RowsDefaultCellStyle = DataGridViewCellStyle30
        Me.dgvCanBusValves.Size = New System.Drawing.Size(629, 88)
        Me.dgvCanBusValves.TabIndex = 38
        Me.dgvCanBusValves.Visible = True
        '
        'dgbtn
        '
        Me.dgbtn.HeaderText = "Manual Ops"
        Me.dgbtn.Name = "dgbtn"
        '
        'dgcolValveAddr
        '
        Me.dgcolValveAddr.HeaderText = "Valve Addr"
        Me.dgcolValveAddr.Name = "dgcolValveAddr"
        Me.dgcolValveAddr.Width = 110
        '
        'dgcolSerialNumber
        '
        Me.dgcolSerialNumber.HeaderText = "Serial Number"
        Me.dgcolSerialNumber.Name = "dgcolSerialNumber"
        Me.dgcolSerialNumber.Width = 145
        '
        'dgcolCyclesCompleted
        '
        Me.dgcolCyclesCompleted.HeaderText = "Cycles Completed"
        Me.dgcolCyclesCompleted.Name = "dgcolCyclesCompleted"
        Me.dgcolCyclesCompleted.ReadOnly = True
        Me.dgcolCyclesCompleted.Width = 125
        '
        'dgcolLastResult
        '
        Me.dgcolLastResult.HeaderText = "Last Result"
        Me.dgcolLastResult.Name = "dgcolLastResult"
        Me.dgcolLastResult.ReadOnly = True
        Me.dgcolLastResult.Width = 320
        '
        'frmCANBus01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(854, 769)
        Me.Controls.Add(Me.dgvCanBusValves)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.nudNewAddr)
        Me.Controls.Add(Me.btnSetNewAddress)
        Me.Controls.Add(Me.lblStopOn)
        Me.Controls.Add(Me.lblStarted)
        Me.Controls.Add(Me.lblTestName)
        Me.Controls.Add(Me.btnStartTest)
        Me.Controls.Add(Me.lblCANBusStatusValu)
        Me.Controls.Add(Me.lblValveList)
        Me.Controls.Add(Me.lvCANBusValves)
        Me.Controls.Add(Me.btnSearchValves)
        Me.Controls.Add(Me.lblVelleDex)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCANBus01"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CANBus Test"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNewAddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCanBusValves, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tmrCurrentTime As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblVelleDex As System.Windows.Forms.Label
    Friend WithEvents btnSearchValves As System.Windows.Forms.Button
    Friend WithEvents lvCANBusValves As System.Windows.Forms.ListView
    Friend WithEvents lblValveList As System.Windows.Forms.Label
    Friend WithEvents lblCANBusStatusValu As System.Windows.Forms.Label
    Friend WithEvents chValveAddress As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnStartTest As System.Windows.Forms.Button
    Friend WithEvents lblTestName As System.Windows.Forms.Label
    Friend WithEvents lblStarted As System.Windows.Forms.Label
    Friend WithEvents lblStopOn As System.Windows.Forms.Label
    Friend WithEvents chValveSerialNbr As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSetNewAddress As System.Windows.Forms.Button
    Friend WithEvents nudNewAddr As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chCyclesCmplt As System.Windows.Forms.ColumnHeader
    Friend WithEvents chResult As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents tmrGetValveListTimeout As System.Windows.Forms.Timer
    Friend WithEvents dgvCanBusValves As System.Windows.Forms.DataGridView
    Friend WithEvents dgbtn As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents dgcolValveAddr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolSerialNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolCyclesCompleted As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolLastResult As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
