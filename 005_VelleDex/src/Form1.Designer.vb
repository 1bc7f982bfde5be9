<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.btnFindPressureSensor = New System.Windows.Forms.Button()
        Me.btnFindTempHumSensor = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCurrentHumidity = New System.Windows.Forms.Label()
        Me.lblCurrentTempF = New System.Windows.Forms.Label()
        Me.lblTempSensorPort = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCurrentPressure = New System.Windows.Forms.Label()
        Me.lblPressureSensorSN = New System.Windows.Forms.Label()
        Me.lblPressureSensorStatus = New System.Windows.Forms.Label()
        Me.lblTempHumSensorStatus = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnFindPressureSensor
        '
        Me.btnFindPressureSensor.Location = New System.Drawing.Point(6, 19)
        Me.btnFindPressureSensor.Name = "btnFindPressureSensor"
        Me.btnFindPressureSensor.Size = New System.Drawing.Size(107, 29)
        Me.btnFindPressureSensor.TabIndex = 0
        Me.btnFindPressureSensor.Text = "Find Sensor"
        Me.btnFindPressureSensor.UseVisualStyleBackColor = True
        '
        'btnFindTempHumSensor
        '
        Me.btnFindTempHumSensor.Location = New System.Drawing.Point(6, 19)
        Me.btnFindTempHumSensor.Name = "btnFindTempHumSensor"
        Me.btnFindTempHumSensor.Size = New System.Drawing.Size(107, 29)
        Me.btnFindTempHumSensor.TabIndex = 1
        Me.btnFindTempHumSensor.Text = "Find Sensor"
        Me.btnFindTempHumSensor.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblTempHumSensorStatus)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lblCurrentHumidity)
        Me.GroupBox1.Controls.Add(Me.lblCurrentTempF)
        Me.GroupBox1.Controls.Add(Me.lblTempSensorPort)
        Me.GroupBox1.Controls.Add(Me.btnFindTempHumSensor)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(260, 364)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Temperature / Humidity"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Humidity:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Temp F:"
        '
        'lblCurrentHumidity
        '
        Me.lblCurrentHumidity.AutoSize = True
        Me.lblCurrentHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentHumidity.Location = New System.Drawing.Point(62, 117)
        Me.lblCurrentHumidity.Name = "lblCurrentHumidity"
        Me.lblCurrentHumidity.Size = New System.Drawing.Size(124, 31)
        Me.lblCurrentHumidity.TabIndex = 4
        Me.lblCurrentHumidity.Text = "< HU% >"
        '
        'lblCurrentTempF
        '
        Me.lblCurrentTempF.AutoSize = True
        Me.lblCurrentTempF.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTempF.Location = New System.Drawing.Point(62, 75)
        Me.lblCurrentTempF.Name = "lblCurrentTempF"
        Me.lblCurrentTempF.Size = New System.Drawing.Size(77, 31)
        Me.lblCurrentTempF.TabIndex = 3
        Me.lblCurrentTempF.Text = "< T >"
        '
        'lblTempSensorPort
        '
        Me.lblTempSensorPort.AutoSize = True
        Me.lblTempSensorPort.Location = New System.Drawing.Point(6, 51)
        Me.lblTempSensorPort.Name = "lblTempSensorPort"
        Me.lblTempSensorPort.Size = New System.Drawing.Size(80, 13)
        Me.lblTempSensorPort.TabIndex = 2
        Me.lblTempSensorPort.Text = "< Sensor Port >"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblPressureSensorStatus)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.lblCurrentPressure)
        Me.GroupBox2.Controls.Add(Me.lblPressureSensorSN)
        Me.GroupBox2.Controls.Add(Me.btnFindPressureSensor)
        Me.GroupBox2.Location = New System.Drawing.Point(278, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(260, 364)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Pressure Sensor"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Pressure (PSIG):"
        '
        'lblCurrentPressure
        '
        Me.lblCurrentPressure.AutoSize = True
        Me.lblCurrentPressure.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentPressure.Location = New System.Drawing.Point(97, 75)
        Me.lblCurrentPressure.Name = "lblCurrentPressure"
        Me.lblCurrentPressure.Size = New System.Drawing.Size(78, 31)
        Me.lblCurrentPressure.TabIndex = 3
        Me.lblCurrentPressure.Text = "< P >"
        '
        'lblPressureSensorSN
        '
        Me.lblPressureSensorSN.AutoSize = True
        Me.lblPressureSensorSN.Location = New System.Drawing.Point(6, 51)
        Me.lblPressureSensorSN.Name = "lblPressureSensorSN"
        Me.lblPressureSensorSN.Size = New System.Drawing.Size(76, 13)
        Me.lblPressureSensorSN.TabIndex = 1
        Me.lblPressureSensorSN.Text = "< Sensor SN >"
        '
        'lblPressureSensorStatus
        '
        Me.lblPressureSensorStatus.BackColor = System.Drawing.Color.LightPink
        Me.lblPressureSensorStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPressureSensorStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPressureSensorStatus.Location = New System.Drawing.Point(8, 334)
        Me.lblPressureSensorStatus.Name = "lblPressureSensorStatus"
        Me.lblPressureSensorStatus.Size = New System.Drawing.Size(245, 27)
        Me.lblPressureSensorStatus.TabIndex = 8
        Me.lblPressureSensorStatus.Text = "< Status >"
        Me.lblPressureSensorStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTempHumSensorStatus
        '
        Me.lblTempHumSensorStatus.BackColor = System.Drawing.Color.LightPink
        Me.lblTempHumSensorStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTempHumSensorStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempHumSensorStatus.Location = New System.Drawing.Point(8, 334)
        Me.lblTempHumSensorStatus.Name = "lblTempHumSensorStatus"
        Me.lblTempHumSensorStatus.Size = New System.Drawing.Size(245, 27)
        Me.lblTempHumSensorStatus.TabIndex = 9
        Me.lblTempHumSensorStatus.Text = "< Status >"
        Me.lblTempHumSensorStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(558, 388)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnFindPressureSensor As System.Windows.Forms.Button
    Friend WithEvents btnFindTempHumSensor As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPressureSensorSN As System.Windows.Forms.Label
    Friend WithEvents lblTempSensorPort As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblCurrentHumidity As System.Windows.Forms.Label
    Friend WithEvents lblCurrentTempF As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCurrentPressure As System.Windows.Forms.Label
    Friend WithEvents lblTempHumSensorStatus As System.Windows.Forms.Label
    Friend WithEvents lblPressureSensorStatus As System.Windows.Forms.Label

End Class
