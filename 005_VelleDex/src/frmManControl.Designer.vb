<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManControl))
        Me.gbTempHumid = New System.Windows.Forms.GroupBox()
        Me.lblTempHumSensorStatus = New System.Windows.Forms.Label()
        Me.lblCurrentTemperature = New System.Windows.Forms.Label()
        Me.lblCurrentTemperatureValue = New System.Windows.Forms.Label()
        Me.lblCurrentHumidityValue = New System.Windows.Forms.Label()
        Me.lblCurrentHumidity = New System.Windows.Forms.Label()
        Me.gbPressure = New System.Windows.Forms.GroupBox()
        Me.lblPressureSensorStatus = New System.Windows.Forms.Label()
        Me.lblCurrentPressure = New System.Windows.Forms.Label()
        Me.lblCurrentPressureValue = New System.Windows.Forms.Label()
        Me.gbControls = New System.Windows.Forms.GroupBox()
        Me.btnValveOn9 = New System.Windows.Forms.Button()
        Me.btnValveOn8 = New System.Windows.Forms.Button()
        Me.btnValveOn7 = New System.Windows.Forms.Button()
        Me.btnValveOn6 = New System.Windows.Forms.Button()
        Me.lblValve9 = New System.Windows.Forms.Label()
        Me.lblValve8 = New System.Windows.Forms.Label()
        Me.lblValve7 = New System.Windows.Forms.Label()
        Me.lblValve6 = New System.Windows.Forms.Label()
        Me.btnValveOn5 = New System.Windows.Forms.Button()
        Me.lblValve5 = New System.Windows.Forms.Label()
        Me.lblValveStatus9 = New System.Windows.Forms.Label()
        Me.lblValveStatus8 = New System.Windows.Forms.Label()
        Me.lblValveStatus7 = New System.Windows.Forms.Label()
        Me.lblValveStatus6 = New System.Windows.Forms.Label()
        Me.lblValveStatus5 = New System.Windows.Forms.Label()
        Me.lblValveTest9 = New System.Windows.Forms.Label()
        Me.lblValveTest8 = New System.Windows.Forms.Label()
        Me.lblValveTest7 = New System.Windows.Forms.Label()
        Me.lblValveTest6 = New System.Windows.Forms.Label()
        Me.lblValveTest5 = New System.Windows.Forms.Label()
        Me.btnValveOn4 = New System.Windows.Forms.Button()
        Me.btnValveOn3 = New System.Windows.Forms.Button()
        Me.btnValveOn2 = New System.Windows.Forms.Button()
        Me.btnValveOn1 = New System.Windows.Forms.Button()
        Me.btnValveOn0 = New System.Windows.Forms.Button()
        Me.lblValveTest4 = New System.Windows.Forms.Label()
        Me.lblValveTest3 = New System.Windows.Forms.Label()
        Me.lblValveTest2 = New System.Windows.Forms.Label()
        Me.lblValveTest1 = New System.Windows.Forms.Label()
        Me.lblValveTest0 = New System.Windows.Forms.Label()
        Me.lblValveStatus4 = New System.Windows.Forms.Label()
        Me.lblValveStatus3 = New System.Windows.Forms.Label()
        Me.lblValveStatus2 = New System.Windows.Forms.Label()
        Me.lblValveStatus1 = New System.Windows.Forms.Label()
        Me.lblValveStatus0 = New System.Windows.Forms.Label()
        Me.lbl_ValveTestResult = New System.Windows.Forms.Label()
        Me.lbl_ValveStatus = New System.Windows.Forms.Label()
        Me.lblValve4 = New System.Windows.Forms.Label()
        Me.lblValve3 = New System.Windows.Forms.Label()
        Me.lblValve2 = New System.Windows.Forms.Label()
        Me.lblValve1 = New System.Windows.Forms.Label()
        Me.lblValve0 = New System.Windows.Forms.Label()
        Me.lblCoolingValue = New System.Windows.Forms.Label()
        Me.lblDigiOutStatus = New System.Windows.Forms.Label()
        Me.gbxEnvControls = New System.Windows.Forms.GroupBox()
        Me.btnCoolSwitch = New System.Windows.Forms.Button()
        Me.btnMistSwitch = New System.Windows.Forms.Button()
        Me.btnHeatSwitch = New System.Windows.Forms.Button()
        Me.lblCool = New System.Windows.Forms.Label()
        Me.lblMist = New System.Windows.Forms.Label()
        Me.lblHeat = New System.Windows.Forms.Label()
        Me.tmrManualCtrl = New System.Windows.Forms.Timer(Me.components)
        Me.btnExit = New System.Windows.Forms.Button()
        Me.cboVerTest = New System.Windows.Forms.ComboBox()
        Me.lblVerTest = New System.Windows.Forms.Label()
        Me.gbxTCResults = New System.Windows.Forms.GroupBox()
        Me.lblTCConStat = New System.Windows.Forms.Label()
        Me.lblTCValue8 = New System.Windows.Forms.Label()
        Me.lblTCValue7 = New System.Windows.Forms.Label()
        Me.lblTCValue6 = New System.Windows.Forms.Label()
        Me.lblTCValue5 = New System.Windows.Forms.Label()
        Me.lblTCValue4 = New System.Windows.Forms.Label()
        Me.lblTCValue3 = New System.Windows.Forms.Label()
        Me.lblTCValue2 = New System.Windows.Forms.Label()
        Me.lblTCValue1 = New System.Windows.Forms.Label()
        Me.lblTC8 = New System.Windows.Forms.Label()
        Me.lblTC7 = New System.Windows.Forms.Label()
        Me.lblTC6 = New System.Windows.Forms.Label()
        Me.lblTC5 = New System.Windows.Forms.Label()
        Me.lblTC4 = New System.Windows.Forms.Label()
        Me.lblTC3 = New System.Windows.Forms.Label()
        Me.lblTC2 = New System.Windows.Forms.Label()
        Me.lblTC1 = New System.Windows.Forms.Label()
        Me.gbTempHumid.SuspendLayout()
        Me.gbPressure.SuspendLayout()
        Me.gbControls.SuspendLayout()
        Me.gbxEnvControls.SuspendLayout()
        Me.gbxTCResults.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbTempHumid
        '
        Me.gbTempHumid.Controls.Add(Me.lblTempHumSensorStatus)
        Me.gbTempHumid.Controls.Add(Me.lblCurrentTemperature)
        Me.gbTempHumid.Controls.Add(Me.lblCurrentTemperatureValue)
        Me.gbTempHumid.Controls.Add(Me.lblCurrentHumidityValue)
        Me.gbTempHumid.Controls.Add(Me.lblCurrentHumidity)
        Me.gbTempHumid.Location = New System.Drawing.Point(12, 12)
        Me.gbTempHumid.Name = "gbTempHumid"
        Me.gbTempHumid.Size = New System.Drawing.Size(223, 105)
        Me.gbTempHumid.TabIndex = 14
        Me.gbTempHumid.TabStop = False
        Me.gbTempHumid.Text = "Temperature / Humidity"
        '
        'lblTempHumSensorStatus
        '
        Me.lblTempHumSensorStatus.BackColor = System.Drawing.Color.LightPink
        Me.lblTempHumSensorStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTempHumSensorStatus.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempHumSensorStatus.Location = New System.Drawing.Point(46, 16)
        Me.lblTempHumSensorStatus.Name = "lblTempHumSensorStatus"
        Me.lblTempHumSensorStatus.Size = New System.Drawing.Size(115, 21)
        Me.lblTempHumSensorStatus.TabIndex = 10
        Me.lblTempHumSensorStatus.Text = "< Status >"
        Me.lblTempHumSensorStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCurrentTemperature
        '
        Me.lblCurrentTemperature.AutoSize = True
        Me.lblCurrentTemperature.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTemperature.Location = New System.Drawing.Point(6, 52)
        Me.lblCurrentTemperature.Name = "lblCurrentTemperature"
        Me.lblCurrentTemperature.Size = New System.Drawing.Size(141, 16)
        Me.lblCurrentTemperature.TabIndex = 2
        Me.lblCurrentTemperature.Text = "Current Temperature:  "
        '
        'lblCurrentTemperatureValue
        '
        Me.lblCurrentTemperatureValue.AutoSize = True
        Me.lblCurrentTemperatureValue.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTemperatureValue.Location = New System.Drawing.Point(144, 52)
        Me.lblCurrentTemperatureValue.Name = "lblCurrentTemperatureValue"
        Me.lblCurrentTemperatureValue.Size = New System.Drawing.Size(67, 16)
        Me.lblCurrentTemperatureValue.TabIndex = 3
        Me.lblCurrentTemperatureValue.Text = "< xx.x > F"
        '
        'lblCurrentHumidityValue
        '
        Me.lblCurrentHumidityValue.AutoSize = True
        Me.lblCurrentHumidityValue.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentHumidityValue.Location = New System.Drawing.Point(144, 82)
        Me.lblCurrentHumidityValue.Name = "lblCurrentHumidityValue"
        Me.lblCurrentHumidityValue.Size = New System.Drawing.Size(55, 16)
        Me.lblCurrentHumidityValue.TabIndex = 5
        Me.lblCurrentHumidityValue.Text = "< 1 % >"
        '
        'lblCurrentHumidity
        '
        Me.lblCurrentHumidity.AutoSize = True
        Me.lblCurrentHumidity.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentHumidity.Location = New System.Drawing.Point(29, 82)
        Me.lblCurrentHumidity.Name = "lblCurrentHumidity"
        Me.lblCurrentHumidity.Size = New System.Drawing.Size(118, 16)
        Me.lblCurrentHumidity.TabIndex = 4
        Me.lblCurrentHumidity.Text = "Current Humidity:  "
        '
        'gbPressure
        '
        Me.gbPressure.Controls.Add(Me.lblPressureSensorStatus)
        Me.gbPressure.Controls.Add(Me.lblCurrentPressure)
        Me.gbPressure.Controls.Add(Me.lblCurrentPressureValue)
        Me.gbPressure.Location = New System.Drawing.Point(254, 12)
        Me.gbPressure.Name = "gbPressure"
        Me.gbPressure.Size = New System.Drawing.Size(223, 105)
        Me.gbPressure.TabIndex = 15
        Me.gbPressure.TabStop = False
        Me.gbPressure.Text = "Pressure Sensor"
        '
        'lblPressureSensorStatus
        '
        Me.lblPressureSensorStatus.BackColor = System.Drawing.Color.LightPink
        Me.lblPressureSensorStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPressureSensorStatus.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPressureSensorStatus.Location = New System.Drawing.Point(40, 16)
        Me.lblPressureSensorStatus.Name = "lblPressureSensorStatus"
        Me.lblPressureSensorStatus.Size = New System.Drawing.Size(121, 20)
        Me.lblPressureSensorStatus.TabIndex = 9
        Me.lblPressureSensorStatus.Text = "< Status >"
        Me.lblPressureSensorStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCurrentPressure
        '
        Me.lblCurrentPressure.AutoSize = True
        Me.lblCurrentPressure.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentPressure.Location = New System.Drawing.Point(6, 46)
        Me.lblCurrentPressure.Name = "lblCurrentPressure"
        Me.lblCurrentPressure.Size = New System.Drawing.Size(116, 16)
        Me.lblCurrentPressure.TabIndex = 6
        Me.lblCurrentPressure.Text = "Current Pressure:  "
        '
        'lblCurrentPressureValue
        '
        Me.lblCurrentPressureValue.AutoSize = True
        Me.lblCurrentPressureValue.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentPressureValue.Location = New System.Drawing.Point(128, 46)
        Me.lblCurrentPressureValue.Name = "lblCurrentPressureValue"
        Me.lblCurrentPressureValue.Size = New System.Drawing.Size(60, 16)
        Me.lblCurrentPressureValue.TabIndex = 7
        Me.lblCurrentPressureValue.Text = "< PSIG >"
        '
        'gbControls
        '
        Me.gbControls.Controls.Add(Me.btnValveOn9)
        Me.gbControls.Controls.Add(Me.btnValveOn8)
        Me.gbControls.Controls.Add(Me.btnValveOn7)
        Me.gbControls.Controls.Add(Me.btnValveOn6)
        Me.gbControls.Controls.Add(Me.lblValve9)
        Me.gbControls.Controls.Add(Me.lblValve8)
        Me.gbControls.Controls.Add(Me.lblValve7)
        Me.gbControls.Controls.Add(Me.lblValve6)
        Me.gbControls.Controls.Add(Me.btnValveOn5)
        Me.gbControls.Controls.Add(Me.lblValve5)
        Me.gbControls.Controls.Add(Me.lblValveStatus9)
        Me.gbControls.Controls.Add(Me.lblValveStatus8)
        Me.gbControls.Controls.Add(Me.lblValveStatus7)
        Me.gbControls.Controls.Add(Me.lblValveStatus6)
        Me.gbControls.Controls.Add(Me.lblValveStatus5)
        Me.gbControls.Controls.Add(Me.lblValveTest9)
        Me.gbControls.Controls.Add(Me.lblValveTest8)
        Me.gbControls.Controls.Add(Me.lblValveTest7)
        Me.gbControls.Controls.Add(Me.lblValveTest6)
        Me.gbControls.Controls.Add(Me.lblValveTest5)
        Me.gbControls.Controls.Add(Me.btnValveOn4)
        Me.gbControls.Controls.Add(Me.btnValveOn3)
        Me.gbControls.Controls.Add(Me.btnValveOn2)
        Me.gbControls.Controls.Add(Me.btnValveOn1)
        Me.gbControls.Controls.Add(Me.btnValveOn0)
        Me.gbControls.Controls.Add(Me.lblValveTest4)
        Me.gbControls.Controls.Add(Me.lblValveTest3)
        Me.gbControls.Controls.Add(Me.lblValveTest2)
        Me.gbControls.Controls.Add(Me.lblValveTest1)
        Me.gbControls.Controls.Add(Me.lblValveTest0)
        Me.gbControls.Controls.Add(Me.lblValveStatus4)
        Me.gbControls.Controls.Add(Me.lblValveStatus3)
        Me.gbControls.Controls.Add(Me.lblValveStatus2)
        Me.gbControls.Controls.Add(Me.lblValveStatus1)
        Me.gbControls.Controls.Add(Me.lblValveStatus0)
        Me.gbControls.Controls.Add(Me.lbl_ValveTestResult)
        Me.gbControls.Controls.Add(Me.lbl_ValveStatus)
        Me.gbControls.Controls.Add(Me.lblValve4)
        Me.gbControls.Controls.Add(Me.lblValve3)
        Me.gbControls.Controls.Add(Me.lblValve2)
        Me.gbControls.Controls.Add(Me.lblValve1)
        Me.gbControls.Controls.Add(Me.lblValve0)
        Me.gbControls.Controls.Add(Me.lblCoolingValue)
        Me.gbControls.Controls.Add(Me.lblDigiOutStatus)
        Me.gbControls.Location = New System.Drawing.Point(322, 123)
        Me.gbControls.Name = "gbControls"
        Me.gbControls.Size = New System.Drawing.Size(275, 282)
        Me.gbControls.TabIndex = 16
        Me.gbControls.TabStop = False
        Me.gbControls.Text = "Valve Controls"
        '
        'btnValveOn9
        '
        Me.btnValveOn9.Font = New System.Drawing.Font("Courier New", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValveOn9.Location = New System.Drawing.Point(13, 306)
        Me.btnValveOn9.Name = "btnValveOn9"
        Me.btnValveOn9.Size = New System.Drawing.Size(52, 24)
        Me.btnValveOn9.TabIndex = 11
        Me.btnValveOn9.Text = "Open"
        Me.btnValveOn9.UseVisualStyleBackColor = True
        Me.btnValveOn9.Visible = False
        '
        'btnValveOn8
        '
        Me.btnValveOn8.Font = New System.Drawing.Font("Courier New", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValveOn8.Location = New System.Drawing.Point(13, 278)
        Me.btnValveOn8.Name = "btnValveOn8"
        Me.btnValveOn8.Size = New System.Drawing.Size(52, 24)
        Me.btnValveOn8.TabIndex = 10
        Me.btnValveOn8.Text = "Open"
        Me.btnValveOn8.UseVisualStyleBackColor = True
        Me.btnValveOn8.Visible = False
        '
        'btnValveOn7
        '
        Me.btnValveOn7.Font = New System.Drawing.Font("Courier New", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValveOn7.Location = New System.Drawing.Point(13, 250)
        Me.btnValveOn7.Name = "btnValveOn7"
        Me.btnValveOn7.Size = New System.Drawing.Size(52, 24)
        Me.btnValveOn7.TabIndex = 9
        Me.btnValveOn7.Text = "Open"
        Me.btnValveOn7.UseVisualStyleBackColor = True
        '
        'btnValveOn6
        '
        Me.btnValveOn6.Font = New System.Drawing.Font("Courier New", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValveOn6.Location = New System.Drawing.Point(12, 222)
        Me.btnValveOn6.Name = "btnValveOn6"
        Me.btnValveOn6.Size = New System.Drawing.Size(52, 24)
        Me.btnValveOn6.TabIndex = 8
        Me.btnValveOn6.Text = "Open"
        Me.btnValveOn6.UseVisualStyleBackColor = True
        '
        'lblValve9
        '
        Me.lblValve9.AutoSize = True
        Me.lblValve9.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValve9.Location = New System.Drawing.Point(71, 313)
        Me.lblValve9.Name = "lblValve9"
        Me.lblValve9.Size = New System.Drawing.Size(55, 16)
        Me.lblValve9.TabIndex = 57
        Me.lblValve9.Text = "Valve 9:"
        Me.lblValve9.Visible = False
        '
        'lblValve8
        '
        Me.lblValve8.AutoSize = True
        Me.lblValve8.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValve8.Location = New System.Drawing.Point(71, 285)
        Me.lblValve8.Name = "lblValve8"
        Me.lblValve8.Size = New System.Drawing.Size(55, 16)
        Me.lblValve8.TabIndex = 56
        Me.lblValve8.Text = "Valve 8:"
        Me.lblValve8.Visible = False
        '
        'lblValve7
        '
        Me.lblValve7.AutoSize = True
        Me.lblValve7.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValve7.Location = New System.Drawing.Point(71, 257)
        Me.lblValve7.Name = "lblValve7"
        Me.lblValve7.Size = New System.Drawing.Size(55, 16)
        Me.lblValve7.TabIndex = 55
        Me.lblValve7.Text = "Valve 7:"
        '
        'lblValve6
        '
        Me.lblValve6.AutoSize = True
        Me.lblValve6.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValve6.Location = New System.Drawing.Point(70, 229)
        Me.lblValve6.Name = "lblValve6"
        Me.lblValve6.Size = New System.Drawing.Size(55, 16)
        Me.lblValve6.TabIndex = 54
        Me.lblValve6.Text = "Valve 6:"
        '
        'btnValveOn5
        '
        Me.btnValveOn5.Font = New System.Drawing.Font("Courier New", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValveOn5.Location = New System.Drawing.Point(12, 194)
        Me.btnValveOn5.Name = "btnValveOn5"
        Me.btnValveOn5.Size = New System.Drawing.Size(52, 24)
        Me.btnValveOn5.TabIndex = 7
        Me.btnValveOn5.Text = "Open"
        Me.btnValveOn5.UseVisualStyleBackColor = True
        '
        'lblValve5
        '
        Me.lblValve5.AutoSize = True
        Me.lblValve5.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValve5.Location = New System.Drawing.Point(70, 201)
        Me.lblValve5.Name = "lblValve5"
        Me.lblValve5.Size = New System.Drawing.Size(55, 16)
        Me.lblValve5.TabIndex = 52
        Me.lblValve5.Text = "Valve 5:"
        '
        'lblValveStatus9
        '
        Me.lblValveStatus9.AutoSize = True
        Me.lblValveStatus9.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveStatus9.Location = New System.Drawing.Point(132, 314)
        Me.lblValveStatus9.Name = "lblValveStatus9"
        Me.lblValveStatus9.Size = New System.Drawing.Size(61, 16)
        Me.lblValveStatus9.TabIndex = 51
        Me.lblValveStatus9.Text = "<Status>"
        Me.lblValveStatus9.Visible = False
        '
        'lblValveStatus8
        '
        Me.lblValveStatus8.AutoSize = True
        Me.lblValveStatus8.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveStatus8.Location = New System.Drawing.Point(132, 286)
        Me.lblValveStatus8.Name = "lblValveStatus8"
        Me.lblValveStatus8.Size = New System.Drawing.Size(61, 16)
        Me.lblValveStatus8.TabIndex = 50
        Me.lblValveStatus8.Text = "<Status>"
        Me.lblValveStatus8.Visible = False
        '
        'lblValveStatus7
        '
        Me.lblValveStatus7.AutoSize = True
        Me.lblValveStatus7.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveStatus7.Location = New System.Drawing.Point(132, 258)
        Me.lblValveStatus7.Name = "lblValveStatus7"
        Me.lblValveStatus7.Size = New System.Drawing.Size(61, 16)
        Me.lblValveStatus7.TabIndex = 49
        Me.lblValveStatus7.Text = "<Status>"
        '
        'lblValveStatus6
        '
        Me.lblValveStatus6.AutoSize = True
        Me.lblValveStatus6.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveStatus6.Location = New System.Drawing.Point(131, 230)
        Me.lblValveStatus6.Name = "lblValveStatus6"
        Me.lblValveStatus6.Size = New System.Drawing.Size(61, 16)
        Me.lblValveStatus6.TabIndex = 48
        Me.lblValveStatus6.Text = "<Status>"
        '
        'lblValveStatus5
        '
        Me.lblValveStatus5.AutoSize = True
        Me.lblValveStatus5.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveStatus5.Location = New System.Drawing.Point(131, 202)
        Me.lblValveStatus5.Name = "lblValveStatus5"
        Me.lblValveStatus5.Size = New System.Drawing.Size(61, 16)
        Me.lblValveStatus5.TabIndex = 47
        Me.lblValveStatus5.Text = "<Status>"
        '
        'lblValveTest9
        '
        Me.lblValveTest9.AutoSize = True
        Me.lblValveTest9.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveTest9.Location = New System.Drawing.Point(207, 313)
        Me.lblValveTest9.Name = "lblValveTest9"
        Me.lblValveTest9.Size = New System.Drawing.Size(44, 16)
        Me.lblValveTest9.TabIndex = 44
        Me.lblValveTest9.Text = "<  ?  >"
        Me.lblValveTest9.Visible = False
        '
        'lblValveTest8
        '
        Me.lblValveTest8.AutoSize = True
        Me.lblValveTest8.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveTest8.Location = New System.Drawing.Point(207, 285)
        Me.lblValveTest8.Name = "lblValveTest8"
        Me.lblValveTest8.Size = New System.Drawing.Size(44, 16)
        Me.lblValveTest8.TabIndex = 43
        Me.lblValveTest8.Text = "<  ?  >"
        Me.lblValveTest8.Visible = False
        '
        'lblValveTest7
        '
        Me.lblValveTest7.AutoSize = True
        Me.lblValveTest7.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveTest7.Location = New System.Drawing.Point(207, 257)
        Me.lblValveTest7.Name = "lblValveTest7"
        Me.lblValveTest7.Size = New System.Drawing.Size(44, 16)
        Me.lblValveTest7.TabIndex = 42
        Me.lblValveTest7.Text = "<  ?  >"
        '
        'lblValveTest6
        '
        Me.lblValveTest6.AutoSize = True
        Me.lblValveTest6.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveTest6.Location = New System.Drawing.Point(207, 230)
        Me.lblValveTest6.Name = "lblValveTest6"
        Me.lblValveTest6.Size = New System.Drawing.Size(44, 16)
        Me.lblValveTest6.TabIndex = 41
        Me.lblValveTest6.Text = "<  ?  >"
        '
        'lblValveTest5
        '
        Me.lblValveTest5.AutoSize = True
        Me.lblValveTest5.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveTest5.Location = New System.Drawing.Point(207, 202)
        Me.lblValveTest5.Name = "lblValveTest5"
        Me.lblValveTest5.Size = New System.Drawing.Size(44, 16)
        Me.lblValveTest5.TabIndex = 40
        Me.lblValveTest5.Text = "<  ?  >"
        '
        'btnValveOn4
        '
        Me.btnValveOn4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValveOn4.Location = New System.Drawing.Point(11, 167)
        Me.btnValveOn4.Name = "btnValveOn4"
        Me.btnValveOn4.Size = New System.Drawing.Size(52, 23)
        Me.btnValveOn4.TabIndex = 6
        Me.btnValveOn4.Text = "Open"
        Me.btnValveOn4.UseVisualStyleBackColor = True
        '
        'btnValveOn3
        '
        Me.btnValveOn3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValveOn3.Location = New System.Drawing.Point(11, 140)
        Me.btnValveOn3.Name = "btnValveOn3"
        Me.btnValveOn3.Size = New System.Drawing.Size(52, 23)
        Me.btnValveOn3.TabIndex = 5
        Me.btnValveOn3.Text = "Open"
        Me.btnValveOn3.UseVisualStyleBackColor = True
        '
        'btnValveOn2
        '
        Me.btnValveOn2.Font = New System.Drawing.Font("Courier New", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValveOn2.Location = New System.Drawing.Point(11, 113)
        Me.btnValveOn2.Name = "btnValveOn2"
        Me.btnValveOn2.Size = New System.Drawing.Size(52, 23)
        Me.btnValveOn2.TabIndex = 4
        Me.btnValveOn2.Text = "Open"
        Me.btnValveOn2.UseVisualStyleBackColor = True
        '
        'btnValveOn1
        '
        Me.btnValveOn1.Font = New System.Drawing.Font("Courier New", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValveOn1.Location = New System.Drawing.Point(11, 86)
        Me.btnValveOn1.Name = "btnValveOn1"
        Me.btnValveOn1.Size = New System.Drawing.Size(52, 23)
        Me.btnValveOn1.TabIndex = 3
        Me.btnValveOn1.Text = "Open"
        Me.btnValveOn1.UseVisualStyleBackColor = True
        '
        'btnValveOn0
        '
        Me.btnValveOn0.Font = New System.Drawing.Font("Courier New", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValveOn0.Location = New System.Drawing.Point(11, 58)
        Me.btnValveOn0.Name = "btnValveOn0"
        Me.btnValveOn0.Size = New System.Drawing.Size(52, 24)
        Me.btnValveOn0.TabIndex = 2
        Me.btnValveOn0.Text = "Open"
        Me.btnValveOn0.UseVisualStyleBackColor = True
        '
        'lblValveTest4
        '
        Me.lblValveTest4.AutoSize = True
        Me.lblValveTest4.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveTest4.Location = New System.Drawing.Point(207, 174)
        Me.lblValveTest4.Name = "lblValveTest4"
        Me.lblValveTest4.Size = New System.Drawing.Size(44, 16)
        Me.lblValveTest4.TabIndex = 32
        Me.lblValveTest4.Text = "<  ?  >"
        '
        'lblValveTest3
        '
        Me.lblValveTest3.AutoSize = True
        Me.lblValveTest3.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveTest3.Location = New System.Drawing.Point(207, 145)
        Me.lblValveTest3.Name = "lblValveTest3"
        Me.lblValveTest3.Size = New System.Drawing.Size(44, 16)
        Me.lblValveTest3.TabIndex = 31
        Me.lblValveTest3.Text = "<  ?  >"
        '
        'lblValveTest2
        '
        Me.lblValveTest2.AutoSize = True
        Me.lblValveTest2.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveTest2.Location = New System.Drawing.Point(207, 118)
        Me.lblValveTest2.Name = "lblValveTest2"
        Me.lblValveTest2.Size = New System.Drawing.Size(44, 16)
        Me.lblValveTest2.TabIndex = 30
        Me.lblValveTest2.Text = "<  ?  >"
        '
        'lblValveTest1
        '
        Me.lblValveTest1.AutoSize = True
        Me.lblValveTest1.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveTest1.Location = New System.Drawing.Point(207, 93)
        Me.lblValveTest1.Name = "lblValveTest1"
        Me.lblValveTest1.Size = New System.Drawing.Size(44, 16)
        Me.lblValveTest1.TabIndex = 29
        Me.lblValveTest1.Text = "<  ?  >"
        '
        'lblValveTest0
        '
        Me.lblValveTest0.AutoSize = True
        Me.lblValveTest0.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveTest0.Location = New System.Drawing.Point(207, 62)
        Me.lblValveTest0.Name = "lblValveTest0"
        Me.lblValveTest0.Size = New System.Drawing.Size(44, 16)
        Me.lblValveTest0.TabIndex = 28
        Me.lblValveTest0.Text = "<  ?  >"
        '
        'lblValveStatus4
        '
        Me.lblValveStatus4.AutoSize = True
        Me.lblValveStatus4.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveStatus4.Location = New System.Drawing.Point(127, 174)
        Me.lblValveStatus4.Name = "lblValveStatus4"
        Me.lblValveStatus4.Size = New System.Drawing.Size(61, 16)
        Me.lblValveStatus4.TabIndex = 27
        Me.lblValveStatus4.Text = "<Status>"
        '
        'lblValveStatus3
        '
        Me.lblValveStatus3.AutoSize = True
        Me.lblValveStatus3.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveStatus3.Location = New System.Drawing.Point(127, 146)
        Me.lblValveStatus3.Name = "lblValveStatus3"
        Me.lblValveStatus3.Size = New System.Drawing.Size(61, 16)
        Me.lblValveStatus3.TabIndex = 26
        Me.lblValveStatus3.Text = "<Status>"
        '
        'lblValveStatus2
        '
        Me.lblValveStatus2.AutoSize = True
        Me.lblValveStatus2.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveStatus2.Location = New System.Drawing.Point(127, 118)
        Me.lblValveStatus2.Name = "lblValveStatus2"
        Me.lblValveStatus2.Size = New System.Drawing.Size(61, 16)
        Me.lblValveStatus2.TabIndex = 25
        Me.lblValveStatus2.Text = "<Status>"
        '
        'lblValveStatus1
        '
        Me.lblValveStatus1.AutoSize = True
        Me.lblValveStatus1.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveStatus1.Location = New System.Drawing.Point(127, 90)
        Me.lblValveStatus1.Name = "lblValveStatus1"
        Me.lblValveStatus1.Size = New System.Drawing.Size(61, 16)
        Me.lblValveStatus1.TabIndex = 24
        Me.lblValveStatus1.Text = "<Status>"
        '
        'lblValveStatus0
        '
        Me.lblValveStatus0.AutoSize = True
        Me.lblValveStatus0.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValveStatus0.Location = New System.Drawing.Point(127, 62)
        Me.lblValveStatus0.Name = "lblValveStatus0"
        Me.lblValveStatus0.Size = New System.Drawing.Size(61, 16)
        Me.lblValveStatus0.TabIndex = 23
        Me.lblValveStatus0.Text = "<Status>"
        '
        'lbl_ValveTestResult
        '
        Me.lbl_ValveTestResult.AutoSize = True
        Me.lbl_ValveTestResult.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ValveTestResult.Location = New System.Drawing.Point(207, 42)
        Me.lbl_ValveTestResult.Name = "lbl_ValveTestResult"
        Me.lbl_ValveTestResult.Size = New System.Drawing.Size(43, 16)
        Me.lbl_ValveTestResult.TabIndex = 22
        Me.lbl_ValveTestResult.Text = "Result"
        '
        'lbl_ValveStatus
        '
        Me.lbl_ValveStatus.AutoSize = True
        Me.lbl_ValveStatus.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ValveStatus.Location = New System.Drawing.Point(131, 42)
        Me.lbl_ValveStatus.Name = "lbl_ValveStatus"
        Me.lbl_ValveStatus.Size = New System.Drawing.Size(43, 16)
        Me.lbl_ValveStatus.TabIndex = 21
        Me.lbl_ValveStatus.Text = "Status"
        '
        'lblValve4
        '
        Me.lblValve4.AutoSize = True
        Me.lblValve4.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValve4.Location = New System.Drawing.Point(69, 173)
        Me.lblValve4.Name = "lblValve4"
        Me.lblValve4.Size = New System.Drawing.Size(55, 16)
        Me.lblValve4.TabIndex = 20
        Me.lblValve4.Text = "Valve 4:"
        '
        'lblValve3
        '
        Me.lblValve3.AutoSize = True
        Me.lblValve3.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValve3.Location = New System.Drawing.Point(71, 145)
        Me.lblValve3.Name = "lblValve3"
        Me.lblValve3.Size = New System.Drawing.Size(55, 16)
        Me.lblValve3.TabIndex = 19
        Me.lblValve3.Text = "Valve 3:"
        '
        'lblValve2
        '
        Me.lblValve2.AutoSize = True
        Me.lblValve2.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValve2.Location = New System.Drawing.Point(69, 117)
        Me.lblValve2.Name = "lblValve2"
        Me.lblValve2.Size = New System.Drawing.Size(55, 16)
        Me.lblValve2.TabIndex = 18
        Me.lblValve2.Text = "Valve 2:"
        '
        'lblValve1
        '
        Me.lblValve1.AutoSize = True
        Me.lblValve1.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValve1.Location = New System.Drawing.Point(69, 89)
        Me.lblValve1.Name = "lblValve1"
        Me.lblValve1.Size = New System.Drawing.Size(55, 16)
        Me.lblValve1.TabIndex = 17
        Me.lblValve1.Text = "Valve 1:"
        '
        'lblValve0
        '
        Me.lblValve0.AutoSize = True
        Me.lblValve0.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValve0.Location = New System.Drawing.Point(69, 61)
        Me.lblValve0.Name = "lblValve0"
        Me.lblValve0.Size = New System.Drawing.Size(55, 16)
        Me.lblValve0.TabIndex = 16
        Me.lblValve0.Text = "Valve 0:"
        '
        'lblCoolingValue
        '
        Me.lblCoolingValue.AutoSize = True
        Me.lblCoolingValue.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCoolingValue.Location = New System.Drawing.Point(463, 17)
        Me.lblCoolingValue.Name = "lblCoolingValue"
        Me.lblCoolingValue.Size = New System.Drawing.Size(26, 16)
        Me.lblCoolingValue.TabIndex = 15
        Me.lblCoolingValue.Text = "Off"
        '
        'lblDigiOutStatus
        '
        Me.lblDigiOutStatus.BackColor = System.Drawing.Color.LightPink
        Me.lblDigiOutStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDigiOutStatus.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDigiOutStatus.Location = New System.Drawing.Point(9, 16)
        Me.lblDigiOutStatus.Name = "lblDigiOutStatus"
        Me.lblDigiOutStatus.Size = New System.Drawing.Size(115, 21)
        Me.lblDigiOutStatus.TabIndex = 11
        Me.lblDigiOutStatus.Text = "< Status >"
        Me.lblDigiOutStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'gbxEnvControls
        '
        Me.gbxEnvControls.Controls.Add(Me.btnCoolSwitch)
        Me.gbxEnvControls.Controls.Add(Me.btnMistSwitch)
        Me.gbxEnvControls.Controls.Add(Me.btnHeatSwitch)
        Me.gbxEnvControls.Controls.Add(Me.lblCool)
        Me.gbxEnvControls.Controls.Add(Me.lblMist)
        Me.gbxEnvControls.Controls.Add(Me.lblHeat)
        Me.gbxEnvControls.Location = New System.Drawing.Point(12, 123)
        Me.gbxEnvControls.Name = "gbxEnvControls"
        Me.gbxEnvControls.Size = New System.Drawing.Size(161, 100)
        Me.gbxEnvControls.TabIndex = 17
        Me.gbxEnvControls.TabStop = False
        Me.gbxEnvControls.Text = "Environment Controls"
        '
        'btnCoolSwitch
        '
        Me.btnCoolSwitch.Location = New System.Drawing.Point(88, 69)
        Me.btnCoolSwitch.Name = "btnCoolSwitch"
        Me.btnCoolSwitch.Size = New System.Drawing.Size(49, 23)
        Me.btnCoolSwitch.TabIndex = 43
        Me.btnCoolSwitch.Text = "Off"
        Me.btnCoolSwitch.UseVisualStyleBackColor = True
        '
        'btnMistSwitch
        '
        Me.btnMistSwitch.Location = New System.Drawing.Point(88, 43)
        Me.btnMistSwitch.Name = "btnMistSwitch"
        Me.btnMistSwitch.Size = New System.Drawing.Size(49, 23)
        Me.btnMistSwitch.TabIndex = 42
        Me.btnMistSwitch.Text = "Off"
        Me.btnMistSwitch.UseVisualStyleBackColor = True
        '
        'btnHeatSwitch
        '
        Me.btnHeatSwitch.Location = New System.Drawing.Point(88, 18)
        Me.btnHeatSwitch.Name = "btnHeatSwitch"
        Me.btnHeatSwitch.Size = New System.Drawing.Size(49, 23)
        Me.btnHeatSwitch.TabIndex = 41
        Me.btnHeatSwitch.Text = "Off"
        Me.btnHeatSwitch.UseVisualStyleBackColor = True
        '
        'lblCool
        '
        Me.lblCool.AutoSize = True
        Me.lblCool.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCool.Location = New System.Drawing.Point(25, 72)
        Me.lblCool.Name = "lblCool"
        Me.lblCool.Size = New System.Drawing.Size(57, 16)
        Me.lblCool.TabIndex = 40
        Me.lblCool.Text = "Cooling:"
        '
        'lblMist
        '
        Me.lblMist.AutoSize = True
        Me.lblMist.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMist.Location = New System.Drawing.Point(25, 46)
        Me.lblMist.Name = "lblMist"
        Me.lblMist.Size = New System.Drawing.Size(60, 16)
        Me.lblMist.TabIndex = 39
        Me.lblMist.Text = "Misting:  "
        '
        'lblHeat
        '
        Me.lblHeat.AutoSize = True
        Me.lblHeat.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeat.Location = New System.Drawing.Point(25, 21)
        Me.lblHeat.Name = "lblHeat"
        Me.lblHeat.Size = New System.Drawing.Size(57, 16)
        Me.lblHeat.TabIndex = 13
        Me.lblHeat.Text = "Heating:"
        '
        'tmrManualCtrl
        '
        Me.tmrManualCtrl.Enabled = True
        Me.tmrManualCtrl.Interval = 500
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.PowderBlue
        Me.btnExit.Font = New System.Drawing.Font("Broadway", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(21, 309)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(128, 38)
        Me.btnExit.TabIndex = 47
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'cboVerTest
        '
        Me.cboVerTest.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVerTest.FormattingEnabled = True
        Me.cboVerTest.Items.AddRange(New Object() {"Open", "Close", "None"})
        Me.cboVerTest.Location = New System.Drawing.Point(21, 263)
        Me.cboVerTest.Name = "cboVerTest"
        Me.cboVerTest.Size = New System.Drawing.Size(94, 21)
        Me.cboVerTest.TabIndex = 46
        Me.cboVerTest.Tag = "Verification Type"
        '
        'lblVerTest
        '
        Me.lblVerTest.AutoSize = True
        Me.lblVerTest.Location = New System.Drawing.Point(32, 242)
        Me.lblVerTest.Name = "lblVerTest"
        Me.lblVerTest.Size = New System.Drawing.Size(83, 13)
        Me.lblVerTest.TabIndex = 48
        Me.lblVerTest.Text = "Verification Test"
        '
        'gbxTCResults
        '
        Me.gbxTCResults.Controls.Add(Me.lblTCConStat)
        Me.gbxTCResults.Controls.Add(Me.lblTCValue8)
        Me.gbxTCResults.Controls.Add(Me.lblTCValue7)
        Me.gbxTCResults.Controls.Add(Me.lblTCValue6)
        Me.gbxTCResults.Controls.Add(Me.lblTCValue5)
        Me.gbxTCResults.Controls.Add(Me.lblTCValue4)
        Me.gbxTCResults.Controls.Add(Me.lblTCValue3)
        Me.gbxTCResults.Controls.Add(Me.lblTCValue2)
        Me.gbxTCResults.Controls.Add(Me.lblTCValue1)
        Me.gbxTCResults.Controls.Add(Me.lblTC8)
        Me.gbxTCResults.Controls.Add(Me.lblTC7)
        Me.gbxTCResults.Controls.Add(Me.lblTC6)
        Me.gbxTCResults.Controls.Add(Me.lblTC5)
        Me.gbxTCResults.Controls.Add(Me.lblTC4)
        Me.gbxTCResults.Controls.Add(Me.lblTC3)
        Me.gbxTCResults.Controls.Add(Me.lblTC2)
        Me.gbxTCResults.Controls.Add(Me.lblTC1)
        Me.gbxTCResults.Location = New System.Drawing.Point(179, 123)
        Me.gbxTCResults.Name = "gbxTCResults"
        Me.gbxTCResults.Size = New System.Drawing.Size(137, 282)
        Me.gbxTCResults.TabIndex = 49
        Me.gbxTCResults.TabStop = False
        Me.gbxTCResults.Text = "Thermal Couple Results"
        '
        'lblTCConStat
        '
        Me.lblTCConStat.BackColor = System.Drawing.Color.LightPink
        Me.lblTCConStat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTCConStat.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCConStat.Location = New System.Drawing.Point(8, 17)
        Me.lblTCConStat.Name = "lblTCConStat"
        Me.lblTCConStat.Size = New System.Drawing.Size(121, 20)
        Me.lblTCConStat.TabIndex = 72
        Me.lblTCConStat.Text = "< Status >"
        Me.lblTCConStat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTCValue8
        '
        Me.lblTCValue8.AutoSize = True
        Me.lblTCValue8.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCValue8.Location = New System.Drawing.Point(81, 257)
        Me.lblTCValue8.Name = "lblTCValue8"
        Me.lblTCValue8.Size = New System.Drawing.Size(44, 16)
        Me.lblTCValue8.TabIndex = 71
        Me.lblTCValue8.Text = "<  ?  >"
        '
        'lblTCValue7
        '
        Me.lblTCValue7.AutoSize = True
        Me.lblTCValue7.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCValue7.Location = New System.Drawing.Point(81, 230)
        Me.lblTCValue7.Name = "lblTCValue7"
        Me.lblTCValue7.Size = New System.Drawing.Size(44, 16)
        Me.lblTCValue7.TabIndex = 70
        Me.lblTCValue7.Text = "<  ?  >"
        '
        'lblTCValue6
        '
        Me.lblTCValue6.AutoSize = True
        Me.lblTCValue6.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCValue6.Location = New System.Drawing.Point(81, 202)
        Me.lblTCValue6.Name = "lblTCValue6"
        Me.lblTCValue6.Size = New System.Drawing.Size(44, 16)
        Me.lblTCValue6.TabIndex = 69
        Me.lblTCValue6.Text = "<  ?  >"
        '
        'lblTCValue5
        '
        Me.lblTCValue5.AutoSize = True
        Me.lblTCValue5.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCValue5.Location = New System.Drawing.Point(81, 174)
        Me.lblTCValue5.Name = "lblTCValue5"
        Me.lblTCValue5.Size = New System.Drawing.Size(44, 16)
        Me.lblTCValue5.TabIndex = 68
        Me.lblTCValue5.Text = "<  ?  >"
        '
        'lblTCValue4
        '
        Me.lblTCValue4.AutoSize = True
        Me.lblTCValue4.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCValue4.Location = New System.Drawing.Point(81, 145)
        Me.lblTCValue4.Name = "lblTCValue4"
        Me.lblTCValue4.Size = New System.Drawing.Size(44, 16)
        Me.lblTCValue4.TabIndex = 67
        Me.lblTCValue4.Text = "<  ?  >"
        '
        'lblTCValue3
        '
        Me.lblTCValue3.AutoSize = True
        Me.lblTCValue3.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCValue3.Location = New System.Drawing.Point(81, 118)
        Me.lblTCValue3.Name = "lblTCValue3"
        Me.lblTCValue3.Size = New System.Drawing.Size(44, 16)
        Me.lblTCValue3.TabIndex = 66
        Me.lblTCValue3.Text = "<  ?  >"
        '
        'lblTCValue2
        '
        Me.lblTCValue2.AutoSize = True
        Me.lblTCValue2.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCValue2.Location = New System.Drawing.Point(81, 90)
        Me.lblTCValue2.Name = "lblTCValue2"
        Me.lblTCValue2.Size = New System.Drawing.Size(44, 16)
        Me.lblTCValue2.TabIndex = 65
        Me.lblTCValue2.Text = "<  ?  >"
        '
        'lblTCValue1
        '
        Me.lblTCValue1.AutoSize = True
        Me.lblTCValue1.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCValue1.Location = New System.Drawing.Point(81, 62)
        Me.lblTCValue1.Name = "lblTCValue1"
        Me.lblTCValue1.Size = New System.Drawing.Size(44, 16)
        Me.lblTCValue1.TabIndex = 64
        Me.lblTCValue1.Text = "<  ?  >"
        '
        'lblTC8
        '
        Me.lblTC8.AutoSize = True
        Me.lblTC8.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTC8.Location = New System.Drawing.Point(8, 257)
        Me.lblTC8.Name = "lblTC8"
        Me.lblTC8.Size = New System.Drawing.Size(70, 16)
        Me.lblTC8.TabIndex = 63
        Me.lblTC8.Text = "Channel 8:"
        '
        'lblTC7
        '
        Me.lblTC7.AutoSize = True
        Me.lblTC7.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTC7.Location = New System.Drawing.Point(6, 230)
        Me.lblTC7.Name = "lblTC7"
        Me.lblTC7.Size = New System.Drawing.Size(70, 16)
        Me.lblTC7.TabIndex = 62
        Me.lblTC7.Text = "Channel 7:"
        '
        'lblTC6
        '
        Me.lblTC6.AutoSize = True
        Me.lblTC6.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTC6.Location = New System.Drawing.Point(8, 202)
        Me.lblTC6.Name = "lblTC6"
        Me.lblTC6.Size = New System.Drawing.Size(70, 16)
        Me.lblTC6.TabIndex = 61
        Me.lblTC6.Text = "Channel 6:"
        '
        'lblTC5
        '
        Me.lblTC5.AutoSize = True
        Me.lblTC5.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTC5.Location = New System.Drawing.Point(7, 174)
        Me.lblTC5.Name = "lblTC5"
        Me.lblTC5.Size = New System.Drawing.Size(70, 16)
        Me.lblTC5.TabIndex = 60
        Me.lblTC5.Text = "Channel 5:"
        '
        'lblTC4
        '
        Me.lblTC4.AutoSize = True
        Me.lblTC4.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTC4.Location = New System.Drawing.Point(5, 145)
        Me.lblTC4.Name = "lblTC4"
        Me.lblTC4.Size = New System.Drawing.Size(70, 16)
        Me.lblTC4.TabIndex = 59
        Me.lblTC4.Text = "Channel 4:"
        '
        'lblTC3
        '
        Me.lblTC3.AutoSize = True
        Me.lblTC3.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTC3.Location = New System.Drawing.Point(6, 118)
        Me.lblTC3.Name = "lblTC3"
        Me.lblTC3.Size = New System.Drawing.Size(70, 16)
        Me.lblTC3.TabIndex = 58
        Me.lblTC3.Text = "Channel 3:"
        '
        'lblTC2
        '
        Me.lblTC2.AutoSize = True
        Me.lblTC2.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTC2.Location = New System.Drawing.Point(8, 90)
        Me.lblTC2.Name = "lblTC2"
        Me.lblTC2.Size = New System.Drawing.Size(70, 16)
        Me.lblTC2.TabIndex = 57
        Me.lblTC2.Text = "Channel 2:"
        '
        'lblTC1
        '
        Me.lblTC1.AutoSize = True
        Me.lblTC1.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTC1.Location = New System.Drawing.Point(8, 62)
        Me.lblTC1.Name = "lblTC1"
        Me.lblTC1.Size = New System.Drawing.Size(70, 16)
        Me.lblTC1.TabIndex = 56
        Me.lblTC1.Text = "Channel 1:"
        '
        'frmManControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ClientSize = New System.Drawing.Size(609, 429)
        Me.Controls.Add(Me.gbxTCResults)
        Me.Controls.Add(Me.lblVerTest)
        Me.Controls.Add(Me.cboVerTest)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbxEnvControls)
        Me.Controls.Add(Me.gbControls)
        Me.Controls.Add(Me.gbPressure)
        Me.Controls.Add(Me.gbTempHumid)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmManControl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manual Valve Control"
        Me.gbTempHumid.ResumeLayout(False)
        Me.gbTempHumid.PerformLayout()
        Me.gbPressure.ResumeLayout(False)
        Me.gbPressure.PerformLayout()
        Me.gbControls.ResumeLayout(False)
        Me.gbControls.PerformLayout()
        Me.gbxEnvControls.ResumeLayout(False)
        Me.gbxEnvControls.PerformLayout()
        Me.gbxTCResults.ResumeLayout(False)
        Me.gbxTCResults.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbTempHumid As System.Windows.Forms.GroupBox
    Friend WithEvents lblTempHumSensorStatus As System.Windows.Forms.Label
    Friend WithEvents lblCurrentTemperature As System.Windows.Forms.Label
    Friend WithEvents lblCurrentTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lblCurrentHumidityValue As System.Windows.Forms.Label
    Friend WithEvents lblCurrentHumidity As System.Windows.Forms.Label
    Friend WithEvents gbPressure As System.Windows.Forms.GroupBox
    Friend WithEvents lblPressureSensorStatus As System.Windows.Forms.Label
    Friend WithEvents lblCurrentPressure As System.Windows.Forms.Label
    Friend WithEvents lblCurrentPressureValue As System.Windows.Forms.Label
    Friend WithEvents gbControls As System.Windows.Forms.GroupBox
    Friend WithEvents btnValveOn9 As System.Windows.Forms.Button
    Friend WithEvents btnValveOn8 As System.Windows.Forms.Button
    Friend WithEvents btnValveOn7 As System.Windows.Forms.Button
    Friend WithEvents btnValveOn6 As System.Windows.Forms.Button
    Friend WithEvents lblValve9 As System.Windows.Forms.Label
    Friend WithEvents lblValve8 As System.Windows.Forms.Label
    Friend WithEvents lblValve7 As System.Windows.Forms.Label
    Friend WithEvents lblValve6 As System.Windows.Forms.Label
    Friend WithEvents btnValveOn5 As System.Windows.Forms.Button
    Friend WithEvents lblValve5 As System.Windows.Forms.Label
    Friend WithEvents lblValveStatus9 As System.Windows.Forms.Label
    Friend WithEvents lblValveStatus8 As System.Windows.Forms.Label
    Friend WithEvents lblValveStatus7 As System.Windows.Forms.Label
    Friend WithEvents lblValveStatus6 As System.Windows.Forms.Label
    Friend WithEvents lblValveStatus5 As System.Windows.Forms.Label
    Friend WithEvents lblValveTest9 As System.Windows.Forms.Label
    Friend WithEvents lblValveTest8 As System.Windows.Forms.Label
    Friend WithEvents lblValveTest7 As System.Windows.Forms.Label
    Friend WithEvents lblValveTest6 As System.Windows.Forms.Label
    Friend WithEvents lblValveTest5 As System.Windows.Forms.Label
    Friend WithEvents btnValveOn4 As System.Windows.Forms.Button
    Friend WithEvents btnValveOn3 As System.Windows.Forms.Button
    Friend WithEvents btnValveOn2 As System.Windows.Forms.Button
    Friend WithEvents btnValveOn1 As System.Windows.Forms.Button
    Friend WithEvents btnValveOn0 As System.Windows.Forms.Button
    Friend WithEvents lblValveTest4 As System.Windows.Forms.Label
    Friend WithEvents lblValveTest3 As System.Windows.Forms.Label
    Friend WithEvents lblValveTest2 As System.Windows.Forms.Label
    Friend WithEvents lblValveTest1 As System.Windows.Forms.Label
    Friend WithEvents lblValveTest0 As System.Windows.Forms.Label
    Friend WithEvents lblValveStatus4 As System.Windows.Forms.Label
    Friend WithEvents lblValveStatus3 As System.Windows.Forms.Label
    Friend WithEvents lblValveStatus2 As System.Windows.Forms.Label
    Friend WithEvents lblValveStatus1 As System.Windows.Forms.Label
    Friend WithEvents lblValveStatus0 As System.Windows.Forms.Label
    Friend WithEvents lbl_ValveTestResult As System.Windows.Forms.Label
    Friend WithEvents lbl_ValveStatus As System.Windows.Forms.Label
    Friend WithEvents lblValve4 As System.Windows.Forms.Label
    Friend WithEvents lblValve3 As System.Windows.Forms.Label
    Friend WithEvents lblValve2 As System.Windows.Forms.Label
    Friend WithEvents lblValve1 As System.Windows.Forms.Label
    Friend WithEvents lblValve0 As System.Windows.Forms.Label
    Friend WithEvents lblCoolingValue As System.Windows.Forms.Label
    Friend WithEvents lblDigiOutStatus As System.Windows.Forms.Label
    Friend WithEvents gbxEnvControls As System.Windows.Forms.GroupBox
    Friend WithEvents btnCoolSwitch As System.Windows.Forms.Button
    Friend WithEvents btnMistSwitch As System.Windows.Forms.Button
    Friend WithEvents btnHeatSwitch As System.Windows.Forms.Button
    Friend WithEvents lblCool As System.Windows.Forms.Label
    Friend WithEvents lblMist As System.Windows.Forms.Label
    Friend WithEvents lblHeat As System.Windows.Forms.Label
    Friend WithEvents tmrManualCtrl As System.Windows.Forms.Timer
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents cboVerTest As System.Windows.Forms.ComboBox
    Friend WithEvents lblVerTest As System.Windows.Forms.Label
    Friend WithEvents gbxTCResults As System.Windows.Forms.GroupBox
    Friend WithEvents lblTCValue5 As System.Windows.Forms.Label
    Friend WithEvents lblTCValue4 As System.Windows.Forms.Label
    Friend WithEvents lblTCValue3 As System.Windows.Forms.Label
    Friend WithEvents lblTCValue2 As System.Windows.Forms.Label
    Friend WithEvents lblTCValue1 As System.Windows.Forms.Label
    Friend WithEvents lblTC8 As System.Windows.Forms.Label
    Friend WithEvents lblTC7 As System.Windows.Forms.Label
    Friend WithEvents lblTC6 As System.Windows.Forms.Label
    Friend WithEvents lblTC5 As System.Windows.Forms.Label
    Friend WithEvents lblTC4 As System.Windows.Forms.Label
    Friend WithEvents lblTC3 As System.Windows.Forms.Label
    Friend WithEvents lblTC2 As System.Windows.Forms.Label
    Friend WithEvents lblTC1 As System.Windows.Forms.Label
    Friend WithEvents lblTCValue8 As System.Windows.Forms.Label
    Friend WithEvents lblTCValue7 As System.Windows.Forms.Label
    Friend WithEvents lblTCValue6 As System.Windows.Forms.Label
    Friend WithEvents lblTCConStat As System.Windows.Forms.Label
End Class
