Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lblVelleDex = New System.Windows.Forms.Label()
        Me.btnCreateTestProfile = New System.Windows.Forms.Button()
        Me.cboSelectTest = New System.Windows.Forms.ComboBox()
        Me.ProfileMasterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsSolvenexEnvironmentTest = New VelleDex.dsSolvenexEnvironmentTest()
        Me.btnStartTest = New System.Windows.Forms.Button()
        Me.gbxTestDetails = New System.Windows.Forms.GroupBox()
        Me.lblTestCompleteConstraint = New System.Windows.Forms.Label()
        Me.gbxOmegaDAQ = New System.Windows.Forms.GroupBox()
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
        Me.lblTCConStat = New System.Windows.Forms.Label()
        Me.lblTimeLeft = New System.Windows.Forms.Label()
        Me.lblCurrentStepValue = New System.Windows.Forms.Label()
        Me.lblCurrentStep = New System.Windows.Forms.Label()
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
        Me.lblMistingValue = New System.Windows.Forms.Label()
        Me.lblMisting = New System.Windows.Forms.Label()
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
        Me.lblCooling = New System.Windows.Forms.Label()
        Me.lblHeatingValue = New System.Windows.Forms.Label()
        Me.lblHeat = New System.Windows.Forms.Label()
        Me.lblDigiOutStatus = New System.Windows.Forms.Label()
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
        Me.lblCurrentTimeValue = New System.Windows.Forms.Label()
        Me.lblCurrentTime = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnViewTestResults = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.tmrCurrentTime = New System.Windows.Forms.Timer(Me.components)
        Me.btnSetup = New System.Windows.Forms.Button()
        Me.ProfileMasterTableAdapter = New VelleDex.dsSolvenexEnvironmentTestTableAdapters.ProfileMasterTableAdapter()
        Me.btnManualControl = New System.Windows.Forms.Button()
        CType(Me.ProfileMasterBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSolvenexEnvironmentTest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxTestDetails.SuspendLayout()
        Me.gbxOmegaDAQ.SuspendLayout()
        Me.gbControls.SuspendLayout()
        Me.gbTempHumid.SuspendLayout()
        Me.gbPressure.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblVelleDex
        '
        Me.lblVelleDex.AutoSize = True
        Me.lblVelleDex.Font = New System.Drawing.Font("Broadway", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVelleDex.Location = New System.Drawing.Point(215, 9)
        Me.lblVelleDex.Name = "lblVelleDex"
        Me.lblVelleDex.Size = New System.Drawing.Size(411, 21)
        Me.lblVelleDex.TabIndex = 0
        Me.lblVelleDex.Text = "VelleDex"
        '
        'btnCreateTestProfile
        '
        Me.btnCreateTestProfile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCreateTestProfile.BackColor = System.Drawing.Color.PowderBlue
        Me.btnCreateTestProfile.Font = New System.Drawing.Font("Broadway", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateTestProfile.Location = New System.Drawing.Point(345, 586)
        Me.btnCreateTestProfile.Name = "btnCreateTestProfile"
        Me.btnCreateTestProfile.Size = New System.Drawing.Size(165, 38)
        Me.btnCreateTestProfile.TabIndex = 14
        Me.btnCreateTestProfile.Text = "Test Profiles"
        Me.btnCreateTestProfile.UseVisualStyleBackColor = False
        '
        'cboSelectTest
        '
        Me.cboSelectTest.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.ProfileMasterBindingSource, "ProfileKey", True))
        Me.cboSelectTest.DataSource = Me.ProfileMasterBindingSource
        Me.cboSelectTest.DisplayMember = "ProfileName"
        Me.cboSelectTest.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelectTest.Font = New System.Drawing.Font("Broadway", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSelectTest.FormattingEnabled = True
        Me.cboSelectTest.Location = New System.Drawing.Point(219, 54)
        Me.cboSelectTest.Name = "cboSelectTest"
        Me.cboSelectTest.Size = New System.Drawing.Size(175, 23)
        Me.cboSelectTest.TabIndex = 0
        Me.cboSelectTest.ValueMember = "ProfileKey"
        '
        'ProfileMasterBindingSource
        '
        Me.ProfileMasterBindingSource.DataMember = "ProfileMaster"
        Me.ProfileMasterBindingSource.DataSource = Me.DsSolvenexEnvironmentTest
        '
        'DsSolvenexEnvironmentTest
        '
        Me.DsSolvenexEnvironmentTest.DataSetName = "dsSolvenexEnvironmentTest"
        Me.DsSolvenexEnvironmentTest.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'btnStartTest
        '
        Me.btnStartTest.BackColor = System.Drawing.Color.PowderBlue
        Me.btnStartTest.Enabled = False
        Me.btnStartTest.Font = New System.Drawing.Font("Broadway", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartTest.Location = New System.Drawing.Point(451, 48)
        Me.btnStartTest.Name = "btnStartTest"
        Me.btnStartTest.Size = New System.Drawing.Size(175, 32)
        Me.btnStartTest.TabIndex = 1
        Me.btnStartTest.Text = "Start Test"
        Me.btnStartTest.UseVisualStyleBackColor = False
        '
        'gbxTestDetails
        '
        Me.gbxTestDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbxTestDetails.Controls.Add(Me.lblTestCompleteConstraint)
        Me.gbxTestDetails.Controls.Add(Me.gbxOmegaDAQ)
        Me.gbxTestDetails.Controls.Add(Me.lblTimeLeft)
        Me.gbxTestDetails.Controls.Add(Me.lblCurrentStepValue)
        Me.gbxTestDetails.Controls.Add(Me.lblCurrentStep)
        Me.gbxTestDetails.Controls.Add(Me.gbControls)
        Me.gbxTestDetails.Controls.Add(Me.gbTempHumid)
        Me.gbxTestDetails.Controls.Add(Me.gbPressure)
        Me.gbxTestDetails.Controls.Add(Me.lblCurrentTimeValue)
        Me.gbxTestDetails.Controls.Add(Me.lblCurrentTime)
        Me.gbxTestDetails.Font = New System.Drawing.Font("Broadway", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxTestDetails.Location = New System.Drawing.Point(12, 96)
        Me.gbxTestDetails.Name = "gbxTestDetails"
        Me.gbxTestDetails.Size = New System.Drawing.Size(830, 484)
        Me.gbxTestDetails.TabIndex = 5
        Me.gbxTestDetails.TabStop = False
        Me.gbxTestDetails.Text = "Environmental Conditions - Test Details"
        '
        'lblTestCompleteConstraint
        '
        Me.lblTestCompleteConstraint.AutoSize = True
        Me.lblTestCompleteConstraint.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestCompleteConstraint.Location = New System.Drawing.Point(348, 16)
        Me.lblTestCompleteConstraint.Name = "lblTestCompleteConstraint"
        Me.lblTestCompleteConstraint.Size = New System.Drawing.Size(102, 16)
        Me.lblTestCompleteConstraint.TabIndex = 23
        Me.lblTestCompleteConstraint.Text = "< Stop test On >"
        Me.lblTestCompleteConstraint.Visible = False
        '
        'gbxOmegaDAQ
        '
        Me.gbxOmegaDAQ.Controls.Add(Me.lblTCValue8)
        Me.gbxOmegaDAQ.Controls.Add(Me.lblTCValue7)
        Me.gbxOmegaDAQ.Controls.Add(Me.lblTCValue6)
        Me.gbxOmegaDAQ.Controls.Add(Me.lblTCValue5)
        Me.gbxOmegaDAQ.Controls.Add(Me.lblTCValue4)
        Me.gbxOmegaDAQ.Controls.Add(Me.lblTCValue3)
        Me.gbxOmegaDAQ.Controls.Add(Me.lblTCValue2)
        Me.gbxOmegaDAQ.Controls.Add(Me.lblTCValue1)
        Me.gbxOmegaDAQ.Controls.Add(Me.lblTC8)
        Me.gbxOmegaDAQ.Controls.Add(Me.lblTC7)
        Me.gbxOmegaDAQ.Controls.Add(Me.lblTC6)
        Me.gbxOmegaDAQ.Controls.Add(Me.lblTC5)
        Me.gbxOmegaDAQ.Controls.Add(Me.lblTC4)
        Me.gbxOmegaDAQ.Controls.Add(Me.lblTC3)
        Me.gbxOmegaDAQ.Controls.Add(Me.lblTC2)
        Me.gbxOmegaDAQ.Controls.Add(Me.lblTC1)
        Me.gbxOmegaDAQ.Controls.Add(Me.lblTCConStat)
        Me.gbxOmegaDAQ.Location = New System.Drawing.Point(19, 328)
        Me.gbxOmegaDAQ.Name = "gbxOmegaDAQ"
        Me.gbxOmegaDAQ.Size = New System.Drawing.Size(251, 153)
        Me.gbxOmegaDAQ.TabIndex = 22
        Me.gbxOmegaDAQ.TabStop = False
        Me.gbxOmegaDAQ.Text = "Thermal Couple DAQ"
        '
        'lblTCValue8
        '
        Me.lblTCValue8.AutoSize = True
        Me.lblTCValue8.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCValue8.Location = New System.Drawing.Point(203, 122)
        Me.lblTCValue8.Name = "lblTCValue8"
        Me.lblTCValue8.Size = New System.Drawing.Size(44, 16)
        Me.lblTCValue8.TabIndex = 87
        Me.lblTCValue8.Text = "<  ?  >"
        '
        'lblTCValue7
        '
        Me.lblTCValue7.AutoSize = True
        Me.lblTCValue7.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCValue7.Location = New System.Drawing.Point(203, 95)
        Me.lblTCValue7.Name = "lblTCValue7"
        Me.lblTCValue7.Size = New System.Drawing.Size(44, 16)
        Me.lblTCValue7.TabIndex = 86
        Me.lblTCValue7.Text = "<  ?  >"
        '
        'lblTCValue6
        '
        Me.lblTCValue6.AutoSize = True
        Me.lblTCValue6.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCValue6.Location = New System.Drawing.Point(203, 67)
        Me.lblTCValue6.Name = "lblTCValue6"
        Me.lblTCValue6.Size = New System.Drawing.Size(44, 16)
        Me.lblTCValue6.TabIndex = 85
        Me.lblTCValue6.Text = "<  ?  >"
        '
        'lblTCValue5
        '
        Me.lblTCValue5.AutoSize = True
        Me.lblTCValue5.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCValue5.Location = New System.Drawing.Point(203, 39)
        Me.lblTCValue5.Name = "lblTCValue5"
        Me.lblTCValue5.Size = New System.Drawing.Size(44, 16)
        Me.lblTCValue5.TabIndex = 84
        Me.lblTCValue5.Text = "<  ?  >"
        '
        'lblTCValue4
        '
        Me.lblTCValue4.AutoSize = True
        Me.lblTCValue4.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCValue4.Location = New System.Drawing.Point(78, 123)
        Me.lblTCValue4.Name = "lblTCValue4"
        Me.lblTCValue4.Size = New System.Drawing.Size(44, 16)
        Me.lblTCValue4.TabIndex = 83
        Me.lblTCValue4.Text = "<  ?  >"
        '
        'lblTCValue3
        '
        Me.lblTCValue3.AutoSize = True
        Me.lblTCValue3.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCValue3.Location = New System.Drawing.Point(78, 95)
        Me.lblTCValue3.Name = "lblTCValue3"
        Me.lblTCValue3.Size = New System.Drawing.Size(44, 16)
        Me.lblTCValue3.TabIndex = 82
        Me.lblTCValue3.Text = "<  ?  >"
        '
        'lblTCValue2
        '
        Me.lblTCValue2.AutoSize = True
        Me.lblTCValue2.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCValue2.Location = New System.Drawing.Point(78, 67)
        Me.lblTCValue2.Name = "lblTCValue2"
        Me.lblTCValue2.Size = New System.Drawing.Size(44, 16)
        Me.lblTCValue2.TabIndex = 81
        Me.lblTCValue2.Text = "<  ?  >"
        '
        'lblTCValue1
        '
        Me.lblTCValue1.AutoSize = True
        Me.lblTCValue1.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCValue1.Location = New System.Drawing.Point(78, 39)
        Me.lblTCValue1.Name = "lblTCValue1"
        Me.lblTCValue1.Size = New System.Drawing.Size(44, 16)
        Me.lblTCValue1.TabIndex = 80
        Me.lblTCValue1.Text = "<  ?  >"
        '
        'lblTC8
        '
        Me.lblTC8.AutoSize = True
        Me.lblTC8.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTC8.Location = New System.Drawing.Point(130, 122)
        Me.lblTC8.Name = "lblTC8"
        Me.lblTC8.Size = New System.Drawing.Size(70, 16)
        Me.lblTC8.TabIndex = 79
        Me.lblTC8.Text = "Channel 8:"
        '
        'lblTC7
        '
        Me.lblTC7.AutoSize = True
        Me.lblTC7.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTC7.Location = New System.Drawing.Point(128, 95)
        Me.lblTC7.Name = "lblTC7"
        Me.lblTC7.Size = New System.Drawing.Size(70, 16)
        Me.lblTC7.TabIndex = 78
        Me.lblTC7.Text = "Channel 7:"
        '
        'lblTC6
        '
        Me.lblTC6.AutoSize = True
        Me.lblTC6.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTC6.Location = New System.Drawing.Point(130, 67)
        Me.lblTC6.Name = "lblTC6"
        Me.lblTC6.Size = New System.Drawing.Size(70, 16)
        Me.lblTC6.TabIndex = 77
        Me.lblTC6.Text = "Channel 6:"
        '
        'lblTC5
        '
        Me.lblTC5.AutoSize = True
        Me.lblTC5.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTC5.Location = New System.Drawing.Point(129, 39)
        Me.lblTC5.Name = "lblTC5"
        Me.lblTC5.Size = New System.Drawing.Size(70, 16)
        Me.lblTC5.TabIndex = 76
        Me.lblTC5.Text = "Channel 5:"
        '
        'lblTC4
        '
        Me.lblTC4.AutoSize = True
        Me.lblTC4.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTC4.Location = New System.Drawing.Point(5, 122)
        Me.lblTC4.Name = "lblTC4"
        Me.lblTC4.Size = New System.Drawing.Size(70, 16)
        Me.lblTC4.TabIndex = 75
        Me.lblTC4.Text = "Channel 4:"
        '
        'lblTC3
        '
        Me.lblTC3.AutoSize = True
        Me.lblTC3.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTC3.Location = New System.Drawing.Point(6, 95)
        Me.lblTC3.Name = "lblTC3"
        Me.lblTC3.Size = New System.Drawing.Size(70, 16)
        Me.lblTC3.TabIndex = 74
        Me.lblTC3.Text = "Channel 3:"
        '
        'lblTC2
        '
        Me.lblTC2.AutoSize = True
        Me.lblTC2.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTC2.Location = New System.Drawing.Point(5, 67)
        Me.lblTC2.Name = "lblTC2"
        Me.lblTC2.Size = New System.Drawing.Size(70, 16)
        Me.lblTC2.TabIndex = 73
        Me.lblTC2.Text = "Channel 2:"
        '
        'lblTC1
        '
        Me.lblTC1.AutoSize = True
        Me.lblTC1.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTC1.Location = New System.Drawing.Point(5, 38)
        Me.lblTC1.Name = "lblTC1"
        Me.lblTC1.Size = New System.Drawing.Size(70, 16)
        Me.lblTC1.TabIndex = 72
        Me.lblTC1.Text = "Channel 1:"
        '
        'lblTCConStat
        '
        Me.lblTCConStat.BackColor = System.Drawing.Color.LightPink
        Me.lblTCConStat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTCConStat.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCConStat.Location = New System.Drawing.Point(53, 16)
        Me.lblTCConStat.Name = "lblTCConStat"
        Me.lblTCConStat.Size = New System.Drawing.Size(135, 20)
        Me.lblTCConStat.TabIndex = 21
        Me.lblTCConStat.Text = "< Status >"
        Me.lblTCConStat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTimeLeft
        '
        Me.lblTimeLeft.AutoSize = True
        Me.lblTimeLeft.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeLeft.Location = New System.Drawing.Point(16, 94)
        Me.lblTimeLeft.Name = "lblTimeLeft"
        Me.lblTimeLeft.Size = New System.Drawing.Size(78, 16)
        Me.lblTimeLeft.TabIndex = 18
        Me.lblTimeLeft.Text = "<time left>  "
        '
        'lblCurrentStepValue
        '
        Me.lblCurrentStepValue.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentStepValue.Location = New System.Drawing.Point(106, 42)
        Me.lblCurrentStepValue.Name = "lblCurrentStepValue"
        Me.lblCurrentStepValue.Size = New System.Drawing.Size(529, 41)
        Me.lblCurrentStepValue.TabIndex = 16
        Me.lblCurrentStepValue.Text = "< Step Description >"
        '
        'lblCurrentStep
        '
        Me.lblCurrentStep.AutoSize = True
        Me.lblCurrentStep.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentStep.Location = New System.Drawing.Point(16, 42)
        Me.lblCurrentStep.Name = "lblCurrentStep"
        Me.lblCurrentStep.Size = New System.Drawing.Size(92, 16)
        Me.lblCurrentStep.TabIndex = 15
        Me.lblCurrentStep.Text = "Current Step:  "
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
        Me.gbControls.Controls.Add(Me.lblMistingValue)
        Me.gbControls.Controls.Add(Me.lblMisting)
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
        Me.gbControls.Controls.Add(Me.lblCooling)
        Me.gbControls.Controls.Add(Me.lblHeatingValue)
        Me.gbControls.Controls.Add(Me.lblHeat)
        Me.gbControls.Controls.Add(Me.lblDigiOutStatus)
        Me.gbControls.Location = New System.Drawing.Point(276, 137)
        Me.gbControls.Name = "gbControls"
        Me.gbControls.Size = New System.Drawing.Size(548, 344)
        Me.gbControls.TabIndex = 14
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
        'lblMistingValue
        '
        Me.lblMistingValue.AutoSize = True
        Me.lblMistingValue.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMistingValue.Location = New System.Drawing.Point(346, 17)
        Me.lblMistingValue.Name = "lblMistingValue"
        Me.lblMistingValue.Size = New System.Drawing.Size(26, 16)
        Me.lblMistingValue.TabIndex = 39
        Me.lblMistingValue.Text = "Off"
        '
        'lblMisting
        '
        Me.lblMisting.AutoSize = True
        Me.lblMisting.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMisting.Location = New System.Drawing.Point(291, 17)
        Me.lblMisting.Name = "lblMisting"
        Me.lblMisting.Size = New System.Drawing.Size(60, 16)
        Me.lblMisting.TabIndex = 38
        Me.lblMisting.Text = "Misting:  "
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
        Me.lbl_ValveTestResult.Location = New System.Drawing.Point(194, 42)
        Me.lbl_ValveTestResult.Name = "lbl_ValveTestResult"
        Me.lbl_ValveTestResult.Size = New System.Drawing.Size(70, 16)
        Me.lbl_ValveTestResult.TabIndex = 22
        Me.lbl_ValveTestResult.Text = "Last Result"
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
        'lblCooling
        '
        Me.lblCooling.AutoSize = True
        Me.lblCooling.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCooling.Location = New System.Drawing.Point(398, 17)
        Me.lblCooling.Name = "lblCooling"
        Me.lblCooling.Size = New System.Drawing.Size(57, 16)
        Me.lblCooling.TabIndex = 14
        Me.lblCooling.Text = "Cooling:"
        '
        'lblHeatingValue
        '
        Me.lblHeatingValue.AutoSize = True
        Me.lblHeatingValue.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeatingValue.Location = New System.Drawing.Point(228, 17)
        Me.lblHeatingValue.Name = "lblHeatingValue"
        Me.lblHeatingValue.Size = New System.Drawing.Size(26, 16)
        Me.lblHeatingValue.TabIndex = 13
        Me.lblHeatingValue.Text = "Off"
        '
        'lblHeat
        '
        Me.lblHeat.AutoSize = True
        Me.lblHeat.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeat.Location = New System.Drawing.Point(165, 17)
        Me.lblHeat.Name = "lblHeat"
        Me.lblHeat.Size = New System.Drawing.Size(57, 16)
        Me.lblHeat.TabIndex = 12
        Me.lblHeat.Text = "Heating:"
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
        'gbTempHumid
        '
        Me.gbTempHumid.Controls.Add(Me.lblTempHumSensorStatus)
        Me.gbTempHumid.Controls.Add(Me.lblCurrentTemperature)
        Me.gbTempHumid.Controls.Add(Me.lblCurrentTemperatureValue)
        Me.gbTempHumid.Controls.Add(Me.lblCurrentHumidityValue)
        Me.gbTempHumid.Controls.Add(Me.lblCurrentHumidity)
        Me.gbTempHumid.Location = New System.Drawing.Point(19, 137)
        Me.gbTempHumid.Name = "gbTempHumid"
        Me.gbTempHumid.Size = New System.Drawing.Size(223, 105)
        Me.gbTempHumid.TabIndex = 13
        Me.gbTempHumid.TabStop = False
        Me.gbTempHumid.Text = "Temperature / Humidity"
        '
        'lblTempHumSensorStatus
        '
        Me.lblTempHumSensorStatus.BackColor = System.Drawing.Color.LightPink
        Me.lblTempHumSensorStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTempHumSensorStatus.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempHumSensorStatus.Location = New System.Drawing.Point(40, 16)
        Me.lblTempHumSensorStatus.Name = "lblTempHumSensorStatus"
        Me.lblTempHumSensorStatus.Size = New System.Drawing.Size(135, 21)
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
        Me.gbPressure.Location = New System.Drawing.Point(19, 247)
        Me.gbPressure.Name = "gbPressure"
        Me.gbPressure.Size = New System.Drawing.Size(223, 79)
        Me.gbPressure.TabIndex = 12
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
        Me.lblPressureSensorStatus.Size = New System.Drawing.Size(135, 20)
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
        'lblCurrentTimeValue
        '
        Me.lblCurrentTimeValue.AutoSize = True
        Me.lblCurrentTimeValue.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTimeValue.Location = New System.Drawing.Point(106, 16)
        Me.lblCurrentTimeValue.Name = "lblCurrentTimeValue"
        Me.lblCurrentTimeValue.Size = New System.Drawing.Size(108, 16)
        Me.lblCurrentTimeValue.TabIndex = 1
        Me.lblCurrentTimeValue.Text = "< Current Time >"
        '
        'lblCurrentTime
        '
        Me.lblCurrentTime.AutoSize = True
        Me.lblCurrentTime.Font = New System.Drawing.Font("Rockwell", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTime.Location = New System.Drawing.Point(16, 16)
        Me.lblCurrentTime.Name = "lblCurrentTime"
        Me.lblCurrentTime.Size = New System.Drawing.Size(94, 16)
        Me.lblCurrentTime.TabIndex = 0
        Me.lblCurrentTime.Text = "Current Time:  "
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.VelleDex.My.Resources.Resources.API_Logo
        Me.PictureBox1.Location = New System.Drawing.Point(658, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(201, 96)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'btnViewTestResults
        '
        Me.btnViewTestResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnViewTestResults.BackColor = System.Drawing.Color.PowderBlue
        Me.btnViewTestResults.Font = New System.Drawing.Font("Broadway", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewTestResults.Location = New System.Drawing.Point(174, 586)
        Me.btnViewTestResults.Name = "btnViewTestResults"
        Me.btnViewTestResults.Size = New System.Drawing.Size(165, 38)
        Me.btnViewTestResults.TabIndex = 13
        Me.btnViewTestResults.Text = "Test Results"
        Me.btnViewTestResults.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.PowderBlue
        Me.btnExit.Font = New System.Drawing.Font("Broadway", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(687, 586)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(165, 38)
        Me.btnExit.TabIndex = 45
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'tmrCurrentTime
        '
        Me.tmrCurrentTime.Enabled = True
        Me.tmrCurrentTime.Interval = 1000
        '
        'btnSetup
        '
        Me.btnSetup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSetup.BackColor = System.Drawing.Color.PowderBlue
        Me.btnSetup.Font = New System.Drawing.Font("Broadway", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetup.Location = New System.Drawing.Point(3, 586)
        Me.btnSetup.Name = "btnSetup"
        Me.btnSetup.Size = New System.Drawing.Size(165, 38)
        Me.btnSetup.TabIndex = 12
        Me.btnSetup.Text = "Application Setting"
        Me.btnSetup.UseVisualStyleBackColor = False
        '
        'ProfileMasterTableAdapter
        '
        Me.ProfileMasterTableAdapter.ClearBeforeFill = True
        '
        'btnManualControl
        '
        Me.btnManualControl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnManualControl.BackColor = System.Drawing.Color.PowderBlue
        Me.btnManualControl.Font = New System.Drawing.Font("Broadway", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManualControl.Location = New System.Drawing.Point(516, 587)
        Me.btnManualControl.Name = "btnManualControl"
        Me.btnManualControl.Size = New System.Drawing.Size(165, 38)
        Me.btnManualControl.TabIndex = 46
        Me.btnManualControl.Text = "Manual Control"
        Me.btnManualControl.UseVisualStyleBackColor = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ClientSize = New System.Drawing.Size(858, 625)
        Me.Controls.Add(Me.btnManualControl)
        Me.Controls.Add(Me.btnSetup)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnViewTestResults)
        Me.Controls.Add(Me.gbxTestDetails)
        Me.Controls.Add(Me.btnStartTest)
        Me.Controls.Add(Me.cboSelectTest)
        Me.Controls.Add(Me.btnCreateTestProfile)
        Me.Controls.Add(Me.lblVelleDex)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Main"
        CType(Me.ProfileMasterBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSolvenexEnvironmentTest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxTestDetails.ResumeLayout(False)
        Me.gbxTestDetails.PerformLayout()
        Me.gbxOmegaDAQ.ResumeLayout(False)
        Me.gbxOmegaDAQ.PerformLayout()
        Me.gbControls.ResumeLayout(False)
        Me.gbControls.PerformLayout()
        Me.gbTempHumid.ResumeLayout(False)
        Me.gbTempHumid.PerformLayout()
        Me.gbPressure.ResumeLayout(False)
        Me.gbPressure.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
