Partial Class frmValveTestDef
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

    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tcValves = New System.Windows.Forms.TabControl()
        Me.tpValve00 = New System.Windows.Forms.TabPage()
        Me.Panel0 = New System.Windows.Forms.Panel()
        Me.cboVerTest01 = New System.Windows.Forms.ComboBox()
        Me.lblVerTest01 = New System.Windows.Forms.Label()
        Me.nudTimeOut01 = New System.Windows.Forms.NumericUpDown()
        Me.lblTimeOut01 = New System.Windows.Forms.Label()
        Me.nudOpenFor01 = New System.Windows.Forms.NumericUpDown()
        Me.cboOpenFor01 = New System.Windows.Forms.ComboBox()
        Me.lblOpenFor01 = New System.Windows.Forms.Label()
        Me.nudCloseFor01 = New System.Windows.Forms.NumericUpDown()
        Me.cboCloseFor01 = New System.Windows.Forms.ComboBox()
        Me.lblCloseFor01 = New System.Windows.Forms.Label()
        Me.nudRepeatFor01 = New System.Windows.Forms.NumericUpDown()
        Me.cboRepeatFor01 = New System.Windows.Forms.ComboBox()
        Me.lblRepeatFor01 = New System.Windows.Forms.Label()
        Me.nudControl01 = New System.Windows.Forms.NumericUpDown()
        Me.lblControl01 = New System.Windows.Forms.Label()
        Me.nudFeedBack01 = New System.Windows.Forms.NumericUpDown()
        Me.lblFeedBack01 = New System.Windows.Forms.Label()
        Me.nudValveGroup01 = New System.Windows.Forms.NumericUpDown()
        Me.lblValveGroup01 = New System.Windows.Forms.Label()
        Me.tpValve01 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboVerTest02 = New System.Windows.Forms.ComboBox()
        Me.lblVerTest02 = New System.Windows.Forms.Label()
        Me.nudTimeOut02 = New System.Windows.Forms.NumericUpDown()
        Me.lblTimeOut02 = New System.Windows.Forms.Label()
        Me.nudOpenFor02 = New System.Windows.Forms.NumericUpDown()
        Me.cboOpenFor02 = New System.Windows.Forms.ComboBox()
        Me.lblOpenFor02 = New System.Windows.Forms.Label()
        Me.nudCloseFor02 = New System.Windows.Forms.NumericUpDown()
        Me.cboCloseFor02 = New System.Windows.Forms.ComboBox()
        Me.lblCloseFor02 = New System.Windows.Forms.Label()
        Me.nudRepeatFor02 = New System.Windows.Forms.NumericUpDown()
        Me.cboRepeatFor02 = New System.Windows.Forms.ComboBox()
        Me.lblRepeatFor02 = New System.Windows.Forms.Label()
        Me.nudControl02 = New System.Windows.Forms.NumericUpDown()
        Me.lblControl02 = New System.Windows.Forms.Label()
        Me.nudFeedBack02 = New System.Windows.Forms.NumericUpDown()
        Me.lblFeedBack02 = New System.Windows.Forms.Label()
        Me.nudValveGroup02 = New System.Windows.Forms.NumericUpDown()
        Me.lblValveGroup02 = New System.Windows.Forms.Label()
        Me.tpValve02 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cboVerTest03 = New System.Windows.Forms.ComboBox()
        Me.lblVerTest03 = New System.Windows.Forms.Label()
        Me.nudTimeOut03 = New System.Windows.Forms.NumericUpDown()
        Me.lblTimeOut03 = New System.Windows.Forms.Label()
        Me.nudOpenFor03 = New System.Windows.Forms.NumericUpDown()
        Me.cboOpenFor03 = New System.Windows.Forms.ComboBox()
        Me.lblOpenFor03 = New System.Windows.Forms.Label()
        Me.nudCloseFor03 = New System.Windows.Forms.NumericUpDown()
        Me.cboCloseFor03 = New System.Windows.Forms.ComboBox()
        Me.lblCloseFor03 = New System.Windows.Forms.Label()
        Me.nudRepeatFor03 = New System.Windows.Forms.NumericUpDown()
        Me.cboRepeatFor03 = New System.Windows.Forms.ComboBox()
        Me.lblRepeatFor03 = New System.Windows.Forms.Label()
        Me.nudControl03 = New System.Windows.Forms.NumericUpDown()
        Me.lblControl03 = New System.Windows.Forms.Label()
        Me.nudFeedBack03 = New System.Windows.Forms.NumericUpDown()
        Me.lblFeedBack03 = New System.Windows.Forms.Label()
        Me.nudValveGroup03 = New System.Windows.Forms.NumericUpDown()
        Me.lblValveGroup03 = New System.Windows.Forms.Label()
        Me.tpValve03 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cboVerTest04 = New System.Windows.Forms.ComboBox()
        Me.lblVerTest04 = New System.Windows.Forms.Label()
        Me.nudTimeOut04 = New System.Windows.Forms.NumericUpDown()
        Me.lblTimeOut04 = New System.Windows.Forms.Label()
        Me.nudOpenFor04 = New System.Windows.Forms.NumericUpDown()
        Me.cboOpenFor04 = New System.Windows.Forms.ComboBox()
        Me.lblOpenFor04 = New System.Windows.Forms.Label()
        Me.nudCloseFor04 = New System.Windows.Forms.NumericUpDown()
        Me.cboCloseFor04 = New System.Windows.Forms.ComboBox()
        Me.lblCloseFor04 = New System.Windows.Forms.Label()
        Me.nudRepeatFor04 = New System.Windows.Forms.NumericUpDown()
        Me.cboRepeatFor04 = New System.Windows.Forms.ComboBox()
        Me.lblRepeatFor04 = New System.Windows.Forms.Label()
        Me.nudControl04 = New System.Windows.Forms.NumericUpDown()
        Me.lblControl04 = New System.Windows.Forms.Label()
        Me.nudFeedBack04 = New System.Windows.Forms.NumericUpDown()
        Me.lblFeedBack04 = New System.Windows.Forms.Label()
        Me.nudValveGroup04 = New System.Windows.Forms.NumericUpDown()
        Me.lblValveGroup04 = New System.Windows.Forms.Label()
        Me.tpValve04 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cboVerTest05 = New System.Windows.Forms.ComboBox()
        Me.lblVerTest05 = New System.Windows.Forms.Label()
        Me.nudTimeOut05 = New System.Windows.Forms.NumericUpDown()
        Me.lblTimeOut05 = New System.Windows.Forms.Label()
        Me.nudOpenFor05 = New System.Windows.Forms.NumericUpDown()
        Me.cboOpenFor05 = New System.Windows.Forms.ComboBox()
        Me.lblOpenFor05 = New System.Windows.Forms.Label()
        Me.nudCloseFor05 = New System.Windows.Forms.NumericUpDown()
        Me.cboCloseFor05 = New System.Windows.Forms.ComboBox()
        Me.lblCloseFor05 = New System.Windows.Forms.Label()
        Me.nudRepeatFor05 = New System.Windows.Forms.NumericUpDown()
        Me.cboRepeatFor05 = New System.Windows.Forms.ComboBox()
        Me.lblRepeatFor05 = New System.Windows.Forms.Label()
        Me.nudControl05 = New System.Windows.Forms.NumericUpDown()
        Me.lblControl05 = New System.Windows.Forms.Label()
        Me.nudFeedBack05 = New System.Windows.Forms.NumericUpDown()
        Me.lblFeedBack05 = New System.Windows.Forms.Label()
        Me.nudValveGroup05 = New System.Windows.Forms.NumericUpDown()
        Me.lblValveGroup05 = New System.Windows.Forms.Label()
        Me.tpValve05 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.cboVerTest06 = New System.Windows.Forms.ComboBox()
        Me.lblVerTest06 = New System.Windows.Forms.Label()
        Me.nudTimeOut06 = New System.Windows.Forms.NumericUpDown()
        Me.lblTimeOut06 = New System.Windows.Forms.Label()
        Me.nudOpenFor06 = New System.Windows.Forms.NumericUpDown()
        Me.cboOpenFor06 = New System.Windows.Forms.ComboBox()
        Me.lblOpenFor06 = New System.Windows.Forms.Label()
        Me.nudCloseFor06 = New System.Windows.Forms.NumericUpDown()
        Me.cboCloseFor06 = New System.Windows.Forms.ComboBox()
        Me.lblCloseFor06 = New System.Windows.Forms.Label()
        Me.nudRepeatFor06 = New System.Windows.Forms.NumericUpDown()
        Me.cboRepeatFor06 = New System.Windows.Forms.ComboBox()
        Me.lblRepeatFor06 = New System.Windows.Forms.Label()
        Me.nudControl06 = New System.Windows.Forms.NumericUpDown()
        Me.lblControl06 = New System.Windows.Forms.Label()
        Me.nudFeedBack06 = New System.Windows.Forms.NumericUpDown()
        Me.lblFeedBack06 = New System.Windows.Forms.Label()
        Me.nudValveGroup06 = New System.Windows.Forms.NumericUpDown()
        Me.lblValveGroup06 = New System.Windows.Forms.Label()
        Me.tpValve06 = New System.Windows.Forms.TabPage()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.cboVerTest07 = New System.Windows.Forms.ComboBox()
        Me.lblVerTest07 = New System.Windows.Forms.Label()
        Me.nudTimeOut07 = New System.Windows.Forms.NumericUpDown()
        Me.lblTimeOut07 = New System.Windows.Forms.Label()
        Me.nudOpenFor07 = New System.Windows.Forms.NumericUpDown()
        Me.cboOpenFor07 = New System.Windows.Forms.ComboBox()
        Me.lblOpenFor07 = New System.Windows.Forms.Label()
        Me.nudCloseFor07 = New System.Windows.Forms.NumericUpDown()
        Me.cboCloseFor07 = New System.Windows.Forms.ComboBox()
        Me.lblCloseFor07 = New System.Windows.Forms.Label()
        Me.nudRepeatFor07 = New System.Windows.Forms.NumericUpDown()
        Me.cboRepeatFor07 = New System.Windows.Forms.ComboBox()
        Me.lblRepeatFor07 = New System.Windows.Forms.Label()
        Me.nudControl07 = New System.Windows.Forms.NumericUpDown()
        Me.lblControl07 = New System.Windows.Forms.Label()
        Me.nudFeedBack07 = New System.Windows.Forms.NumericUpDown()
        Me.lblFeedBack07 = New System.Windows.Forms.Label()
        Me.nudValveGroup07 = New System.Windows.Forms.NumericUpDown()
        Me.lblValveGroup07 = New System.Windows.Forms.Label()
        Me.tpValve07 = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.cboVerTest08 = New System.Windows.Forms.ComboBox()
        Me.lblVerTest08 = New System.Windows.Forms.Label()
        Me.nudTimeOut08 = New System.Windows.Forms.NumericUpDown()
        Me.lblTimeOut08 = New System.Windows.Forms.Label()
        Me.nudOpenFor08 = New System.Windows.Forms.NumericUpDown()
        Me.cboOpenFor08 = New System.Windows.Forms.ComboBox()
        Me.lblOpenFor08 = New System.Windows.Forms.Label()
        Me.nudCloseFor08 = New System.Windows.Forms.NumericUpDown()
        Me.cboCloseFor08 = New System.Windows.Forms.ComboBox()
        Me.lblCloseFor08 = New System.Windows.Forms.Label()
        Me.nudRepeatFor08 = New System.Windows.Forms.NumericUpDown()
        Me.cboRepeatFor08 = New System.Windows.Forms.ComboBox()
        Me.lblRepeatFor08 = New System.Windows.Forms.Label()
        Me.nudControl08 = New System.Windows.Forms.NumericUpDown()
        Me.lblControl08 = New System.Windows.Forms.Label()
        Me.nudFeedBack08 = New System.Windows.Forms.NumericUpDown()
        Me.lblFeedBack08 = New System.Windows.Forms.Label()
        Me.nudValveGroup08 = New System.Windows.Forms.NumericUpDown()
        Me.lblValveGroup08 = New System.Windows.Forms.Label()
        Me.tpValve08 = New System.Windows.Forms.TabPage()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.cboVerTest09 = New System.Windows.Forms.ComboBox()
        Me.lblVerTest09 = New System.Windows.Forms.Label()
        Me.nudTimeOut09 = New System.Windows.Forms.NumericUpDown()
        Me.lblTimeOut09 = New System.Windows.Forms.Label()
        Me.nudOpenFor09 = New System.Windows.Forms.NumericUpDown()
        Me.cboOpenFor09 = New System.Windows.Forms.ComboBox()
        Me.lblOpenFor09 = New System.Windows.Forms.Label()
        Me.nudCloseFor09 = New System.Windows.Forms.NumericUpDown()
        Me.cboCloseFor09 = New System.Windows.Forms.ComboBox()
        Me.lblCloseFor09 = New System.Windows.Forms.Label()
        Me.nudRepeatFor09 = New System.Windows.Forms.NumericUpDown()
        Me.cboRepeatFor09 = New System.Windows.Forms.ComboBox()
        Me.lblRepeatFor09 = New System.Windows.Forms.Label()
        Me.nudControl09 = New System.Windows.Forms.NumericUpDown()
        Me.lblControl09 = New System.Windows.Forms.Label()
        Me.nudFeedBack09 = New System.Windows.Forms.NumericUpDown()
        Me.lblFeedBack09 = New System.Windows.Forms.Label()
        Me.nudValveGroup09 = New System.Windows.Forms.NumericUpDown()
        Me.lblValveGroup09 = New System.Windows.Forms.Label()
        Me.tpValve09 = New System.Windows.Forms.TabPage()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.cboVerTest10 = New System.Windows.Forms.ComboBox()
        Me.lblVerTest10 = New System.Windows.Forms.Label()
        Me.nudTimeOut10 = New System.Windows.Forms.NumericUpDown()
        Me.lblTimeOut10 = New System.Windows.Forms.Label()
        Me.nudOpenFor10 = New System.Windows.Forms.NumericUpDown()
        Me.cboOpenFor10 = New System.Windows.Forms.ComboBox()
        Me.lblOpenFor10 = New System.Windows.Forms.Label()
        Me.nudCloseFor10 = New System.Windows.Forms.NumericUpDown()
        Me.cboCloseFor10 = New System.Windows.Forms.ComboBox()
        Me.lblCloseFor10 = New System.Windows.Forms.Label()
        Me.nudRepeatFor10 = New System.Windows.Forms.NumericUpDown()
        Me.cboRepeatFor10 = New System.Windows.Forms.ComboBox()
        Me.lblRepeatFor10 = New System.Windows.Forms.Label()
        Me.nudControl10 = New System.Windows.Forms.NumericUpDown()
        Me.lblControl10 = New System.Windows.Forms.Label()
        Me.nudFeedBack10 = New System.Windows.Forms.NumericUpDown()
        Me.lblFeedBack10 = New System.Windows.Forms.Label()
        Me.nudValveGroup10 = New System.Windows.Forms.NumericUpDown()
        Me.lblValveGroup10 = New System.Windows.Forms.Label()
        Me.Save = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssRecCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslblRecords = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLblFiller = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssMessage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tcValves.SuspendLayout()
        Me.tpValve00.SuspendLayout()
        Me.Panel0.SuspendLayout()
        Me.tpValve01.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tpValve02.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tpValve03.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.tpValve04.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.tpValve05.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.tpValve06.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.tpValve07.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.tpValve08.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.tpValve09.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcValves
        '
        Me.tcValves.Controls.Add(Me.tpValve00)
        Me.tcValves.Controls.Add(Me.tpValve01)
        Me.tcValves.Controls.Add(Me.tpValve02)
        Me.tcValves.Controls.Add(Me.tpValve03)
        Me.tcValves.Controls.Add(Me.tpValve04)
        Me.tcValves.Controls.Add(Me.tpValve05)
        Me.tcValves.Controls.Add(Me.tpValve06)
        Me.tcValves.Controls.Add(Me.tpValve07)
        Me.tcValves.Controls.Add(Me.tpValve08)
        Me.tcValves.Controls.Add(Me.tpValve09)
        Me.tcValves.Location = New System.Drawing.Point(12, 12)
        Me.tcValves.Name = "tcValves"
        Me.tcValves.SelectedIndex = 0
        Me.tcValves.Size = New System.Drawing.Size(306, 300)
        Me.tcValves.TabIndex = 0
        '
        'tpValve00
        '
        Me.tpValve00.Controls.Add(Me.Panel0)
        Me.tpValve00.Location = New System.Drawing.Point(4, 22)
        Me.tpValve00.Name = "tpValve00"
        Me.tpValve00.Size = New System.Drawing.Size(298, 274)
        Me.tpValve00.TabIndex = 0
        Me.tpValve00.Text = "Valve 1"
        Me.tpValve00.UseVisualStyleBackColor = True
        '
        'Panel0
        '
        Me.Panel0.Controls.Add(Me.lblVerTest01)
        Me.Panel0.Controls.Add(Me.cboVerTest01)
        Me.Panel0.Controls.Add(Me.lblTimeOut01)
        Me.Panel0.Controls.Add(Me.nudTimeOut01)
        Me.Panel0.Controls.Add(Me.lblOpenFor01)
        Me.Panel0.Controls.Add(Me.nudOpenFor01)
        Me.Panel0.Controls.Add(Me.cboOpenFor01)
        Me.Panel0.Controls.Add(Me.lblCloseFor01)
        Me.Panel0.Controls.Add(Me.nudCloseFor01)
        Me.Panel0.Controls.Add(Me.cboCloseFor01)
        Me.Panel0.Controls.Add(Me.lblRepeatFor01)
        Me.Panel0.Controls.Add(Me.nudRepeatFor01)
        Me.Panel0.Controls.Add(Me.cboRepeatFor01)
        Me.Panel0.Controls.Add(Me.lblControl01)
        Me.Panel0.Controls.Add(Me.nudControl01)
        Me.Panel0.Controls.Add(Me.lblFeedBack01)
        Me.Panel0.Controls.Add(Me.nudFeedBack01)
        Me.Panel0.Controls.Add(Me.lblValveGroup01)
        Me.Panel0.Controls.Add(Me.nudValveGroup01)
        Me.Panel0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel0.Location = New System.Drawing.Point(0, 0)
        Me.Panel0.Name = "Panel0"
        Me.Panel0.Size = New System.Drawing.Size(298, 274)
        Me.Panel0.TabIndex = 0
        '
        'lblVerTest01
        '
        Me.lblVerTest01.AutoSize = True
        Me.lblVerTest01.Location = New System.Drawing.Point(10, 15)
        Me.lblVerTest01.Name = "lblVerTest01"
        Me.lblVerTest01.Size = New System.Drawing.Size(92, 13)
        Me.lblVerTest01.TabIndex = 0
        Me.lblVerTest01.Text = "Verification Test"
        '
        'cboVerTest01
        '
        Me.cboVerTest01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVerTest01.Items.AddRange(New Object() {"Open", "Close", "None"})
        Me.cboVerTest01.Location = New System.Drawing.Point(110, 12)
        Me.cboVerTest01.Name = "cboVerTest01"
        Me.cboVerTest01.Size = New System.Drawing.Size(100, 21)
        Me.cboVerTest01.TabIndex = 1
        Me.cboVerTest01.Tag = "Verification Type"
        '
        'lblTimeOut01
        '
        Me.lblTimeOut01.AutoSize = True
        Me.lblTimeOut01.Location = New System.Drawing.Point(10, 45)
        Me.lblTimeOut01.Name = "lblTimeOut01"
        Me.lblTimeOut01.Size = New System.Drawing.Size(76, 13)
        Me.lblTimeOut01.TabIndex = 2
        Me.lblTimeOut01.Text = "Time Out (sec)"
        '
        'nudTimeOut01
        '
        Me.nudTimeOut01.Location = New System.Drawing.Point(110, 42)
        Me.nudTimeOut01.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.nudTimeOut01.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTimeOut01.Name = "nudTimeOut01"
        Me.nudTimeOut01.Size = New System.Drawing.Size(70, 20)
        Me.nudTimeOut01.TabIndex = 3
        Me.nudTimeOut01.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblOpenFor01
        '
        Me.lblOpenFor01.AutoSize = True
        Me.lblOpenFor01.Location = New System.Drawing.Point(10, 75)
        Me.lblOpenFor01.Name = "lblOpenFor01"
        Me.lblOpenFor01.Size = New System.Drawing.Size(44, 13)
        Me.lblOpenFor01.TabIndex = 4
        Me.lblOpenFor01.Text = "Open For"
        '
        'nudOpenFor01
        '
        Me.nudOpenFor01.Location = New System.Drawing.Point(110, 72)
        Me.nudOpenFor01.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudOpenFor01.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudOpenFor01.Name = "nudOpenFor01"
        Me.nudOpenFor01.Size = New System.Drawing.Size(70, 20)
        Me.nudOpenFor01.TabIndex = 5
        Me.nudOpenFor01.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboOpenFor01
        '
        Me.cboOpenFor01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOpenFor01.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboOpenFor01.Location = New System.Drawing.Point(186, 72)
        Me.cboOpenFor01.Name = "cboOpenFor01"
        Me.cboOpenFor01.Size = New System.Drawing.Size(90, 21)
        Me.cboOpenFor01.TabIndex = 6
        Me.cboOpenFor01.Tag = "Open For Units"
        '
        'lblCloseFor01
        '
        Me.lblCloseFor01.AutoSize = True
        Me.lblCloseFor01.Location = New System.Drawing.Point(10, 105)
        Me.lblCloseFor01.Name = "lblCloseFor01"
        Me.lblCloseFor01.Size = New System.Drawing.Size(50, 13)
        Me.lblCloseFor01.TabIndex = 7
        Me.lblCloseFor01.Text = "Close For"
        '
        'nudCloseFor01
        '
        Me.nudCloseFor01.Location = New System.Drawing.Point(110, 102)
        Me.nudCloseFor01.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudCloseFor01.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCloseFor01.Name = "nudCloseFor01"
        Me.nudCloseFor01.Size = New System.Drawing.Size(70, 20)
        Me.nudCloseFor01.TabIndex = 8
        Me.nudCloseFor01.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboCloseFor01
        '
        Me.cboCloseFor01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCloseFor01.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboCloseFor01.Location = New System.Drawing.Point(186, 102)
        Me.cboCloseFor01.Name = "cboCloseFor01"
        Me.cboCloseFor01.Size = New System.Drawing.Size(90, 21)
        Me.cboCloseFor01.TabIndex = 9
        Me.cboCloseFor01.Tag = "Close For Units"
        '
        'lblRepeatFor01
        '
        Me.lblRepeatFor01.AutoSize = True
        Me.lblRepeatFor01.Location = New System.Drawing.Point(10, 135)
        Me.lblRepeatFor01.Name = "lblRepeatFor01"
        Me.lblRepeatFor01.Size = New System.Drawing.Size(66, 13)
        Me.lblRepeatFor01.TabIndex = 10
        Me.lblRepeatFor01.Text = "Repeat Every"
        '
        'nudRepeatFor01
        '
        Me.nudRepeatFor01.Location = New System.Drawing.Point(110, 132)
        Me.nudRepeatFor01.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudRepeatFor01.Name = "nudRepeatFor01"
        Me.nudRepeatFor01.Size = New System.Drawing.Size(70, 20)
        Me.nudRepeatFor01.TabIndex = 11
        '
        'cboRepeatFor01
        '
        Me.cboRepeatFor01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRepeatFor01.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours", "Degrees", "Times"})
        Me.cboRepeatFor01.Location = New System.Drawing.Point(186, 132)
        Me.cboRepeatFor01.Name = "cboRepeatFor01"
        Me.cboRepeatFor01.Size = New System.Drawing.Size(90, 21)
        Me.cboRepeatFor01.TabIndex = 12
        Me.cboRepeatFor01.Tag = "Repeat Units"
        '
        'lblControl01
        '
        Me.lblControl01.AutoSize = True
        Me.lblControl01.Location = New System.Drawing.Point(10, 165)
        Me.lblControl01.Name = "lblControl01"
        Me.lblControl01.Size = New System.Drawing.Size(60, 13)
        Me.lblControl01.TabIndex = 13
        Me.lblControl01.Text = "Control Pin"
        '
        'nudControl01
        '
        Me.nudControl01.Location = New System.Drawing.Point(110, 162)
        Me.nudControl01.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudControl01.Name = "nudControl01"
        Me.nudControl01.Size = New System.Drawing.Size(70, 20)
        Me.nudControl01.TabIndex = 14
        '
        'lblFeedBack01
        '
        Me.lblFeedBack01.AutoSize = True
        Me.lblFeedBack01.Location = New System.Drawing.Point(10, 195)
        Me.lblFeedBack01.Name = "lblFeedBack01"
        Me.lblFeedBack01.Size = New System.Drawing.Size(66, 13)
        Me.lblFeedBack01.TabIndex = 15
        Me.lblFeedBack01.Text = "Feedback Pin"
        '
        'nudFeedBack01
        '
        Me.nudFeedBack01.Location = New System.Drawing.Point(110, 192)
        Me.nudFeedBack01.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudFeedBack01.Name = "nudFeedBack01"
        Me.nudFeedBack01.Size = New System.Drawing.Size(70, 20)
        Me.nudFeedBack01.TabIndex = 16
        '
        'lblValveGroup01
        '
        Me.lblValveGroup01.AutoSize = True
        Me.lblValveGroup01.Location = New System.Drawing.Point(10, 225)
        Me.lblValveGroup01.Name = "lblValveGroup01"
        Me.lblValveGroup01.Size = New System.Drawing.Size(60, 13)
        Me.lblValveGroup01.TabIndex = 17
        Me.lblValveGroup01.Text = "Valve Group"
        '
        'nudValveGroup01
        '
        Me.nudValveGroup01.Location = New System.Drawing.Point(110, 222)
        Me.nudValveGroup01.Name = "nudValveGroup01"
        Me.nudValveGroup01.Size = New System.Drawing.Size(70, 20)
        Me.nudValveGroup01.TabIndex = 18
        '
        'tpValve01
        '
        Me.tpValve01.Controls.Add(Me.Panel1)
        Me.tpValve01.Location = New System.Drawing.Point(4, 22)
        Me.tpValve01.Name = "tpValve01"
        Me.tpValve01.Size = New System.Drawing.Size(298, 274)
        Me.tpValve01.TabIndex = 1
        Me.tpValve01.Text = "Valve 2"
        Me.tpValve01.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblVerTest02)
        Me.Panel1.Controls.Add(Me.cboVerTest02)
        Me.Panel1.Controls.Add(Me.lblTimeOut02)
        Me.Panel1.Controls.Add(Me.nudTimeOut02)
        Me.Panel1.Controls.Add(Me.lblOpenFor02)
        Me.Panel1.Controls.Add(Me.nudOpenFor02)
        Me.Panel1.Controls.Add(Me.cboOpenFor02)
        Me.Panel1.Controls.Add(Me.lblCloseFor02)
        Me.Panel1.Controls.Add(Me.nudCloseFor02)
        Me.Panel1.Controls.Add(Me.cboCloseFor02)
        Me.Panel1.Controls.Add(Me.lblRepeatFor02)
        Me.Panel1.Controls.Add(Me.nudRepeatFor02)
        Me.Panel1.Controls.Add(Me.cboRepeatFor02)
        Me.Panel1.Controls.Add(Me.lblControl02)
        Me.Panel1.Controls.Add(Me.nudControl02)
        Me.Panel1.Controls.Add(Me.lblFeedBack02)
        Me.Panel1.Controls.Add(Me.nudFeedBack02)
        Me.Panel1.Controls.Add(Me.lblValveGroup02)
        Me.Panel1.Controls.Add(Me.nudValveGroup02)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(298, 274)
        Me.Panel1.TabIndex = 0
        '
        'lblVerTest02
        '
        Me.lblVerTest02.AutoSize = True
        Me.lblVerTest02.Location = New System.Drawing.Point(10, 15)
        Me.lblVerTest02.Name = "lblVerTest02"
        Me.lblVerTest02.Size = New System.Drawing.Size(92, 13)
        Me.lblVerTest02.TabIndex = 0
        Me.lblVerTest02.Text = "Verification Test"
        '
        'cboVerTest02
        '
        Me.cboVerTest02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVerTest02.Items.AddRange(New Object() {"Open", "Close", "None"})
        Me.cboVerTest02.Location = New System.Drawing.Point(110, 12)
        Me.cboVerTest02.Name = "cboVerTest02"
        Me.cboVerTest02.Size = New System.Drawing.Size(100, 21)
        Me.cboVerTest02.TabIndex = 1
        Me.cboVerTest02.Tag = "Verification Type"
        '
        'lblTimeOut02
        '
        Me.lblTimeOut02.AutoSize = True
        Me.lblTimeOut02.Location = New System.Drawing.Point(10, 45)
        Me.lblTimeOut02.Name = "lblTimeOut02"
        Me.lblTimeOut02.Size = New System.Drawing.Size(76, 13)
        Me.lblTimeOut02.TabIndex = 2
        Me.lblTimeOut02.Text = "Time Out (sec)"
        '
        'nudTimeOut02
        '
        Me.nudTimeOut02.Location = New System.Drawing.Point(110, 42)
        Me.nudTimeOut02.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.nudTimeOut02.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTimeOut02.Name = "nudTimeOut02"
        Me.nudTimeOut02.Size = New System.Drawing.Size(70, 20)
        Me.nudTimeOut02.TabIndex = 3
        Me.nudTimeOut02.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblOpenFor02
        '
        Me.lblOpenFor02.AutoSize = True
        Me.lblOpenFor02.Location = New System.Drawing.Point(10, 75)
        Me.lblOpenFor02.Name = "lblOpenFor02"
        Me.lblOpenFor02.Size = New System.Drawing.Size(44, 13)
        Me.lblOpenFor02.TabIndex = 4
        Me.lblOpenFor02.Text = "Open For"
        '
        'nudOpenFor02
        '
        Me.nudOpenFor02.Location = New System.Drawing.Point(110, 72)
        Me.nudOpenFor02.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudOpenFor02.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudOpenFor02.Name = "nudOpenFor02"
        Me.nudOpenFor02.Size = New System.Drawing.Size(70, 20)
        Me.nudOpenFor02.TabIndex = 5
        Me.nudOpenFor02.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboOpenFor02
        '
        Me.cboOpenFor02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOpenFor02.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboOpenFor02.Location = New System.Drawing.Point(186, 72)
        Me.cboOpenFor02.Name = "cboOpenFor02"
        Me.cboOpenFor02.Size = New System.Drawing.Size(90, 21)
        Me.cboOpenFor02.TabIndex = 6
        Me.cboOpenFor02.Tag = "Open For Units"
        '
        'lblCloseFor02
        '
        Me.lblCloseFor02.AutoSize = True
        Me.lblCloseFor02.Location = New System.Drawing.Point(10, 105)
        Me.lblCloseFor02.Name = "lblCloseFor02"
        Me.lblCloseFor02.Size = New System.Drawing.Size(50, 13)
        Me.lblCloseFor02.TabIndex = 7
        Me.lblCloseFor02.Text = "Close For"
        '
        'nudCloseFor02
        '
        Me.nudCloseFor02.Location = New System.Drawing.Point(110, 102)
        Me.nudCloseFor02.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudCloseFor02.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCloseFor02.Name = "nudCloseFor02"
        Me.nudCloseFor02.Size = New System.Drawing.Size(70, 20)
        Me.nudCloseFor02.TabIndex = 8
        Me.nudCloseFor02.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboCloseFor02
        '
        Me.cboCloseFor02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCloseFor02.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboCloseFor02.Location = New System.Drawing.Point(186, 102)
        Me.cboCloseFor02.Name = "cboCloseFor02"
        Me.cboCloseFor02.Size = New System.Drawing.Size(90, 21)
        Me.cboCloseFor02.TabIndex = 9
        Me.cboCloseFor02.Tag = "Close For Units"
        '
        'lblRepeatFor02
        '
        Me.lblRepeatFor02.AutoSize = True
        Me.lblRepeatFor02.Location = New System.Drawing.Point(10, 135)
        Me.lblRepeatFor02.Name = "lblRepeatFor02"
        Me.lblRepeatFor02.Size = New System.Drawing.Size(66, 13)
        Me.lblRepeatFor02.TabIndex = 10
        Me.lblRepeatFor02.Text = "Repeat Every"
        '
        'nudRepeatFor02
        '
        Me.nudRepeatFor02.Location = New System.Drawing.Point(110, 132)
        Me.nudRepeatFor02.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudRepeatFor02.Name = "nudRepeatFor02"
        Me.nudRepeatFor02.Size = New System.Drawing.Size(70, 20)
        Me.nudRepeatFor02.TabIndex = 11
        '
        'cboRepeatFor02
        '
        Me.cboRepeatFor02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRepeatFor02.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours", "Degrees", "Times"})
        Me.cboRepeatFor02.Location = New System.Drawing.Point(186, 132)
        Me.cboRepeatFor02.Name = "cboRepeatFor02"
        Me.cboRepeatFor02.Size = New System.Drawing.Size(90, 21)
        Me.cboRepeatFor02.TabIndex = 12
        Me.cboRepeatFor02.Tag = "Repeat Units"
        '
        'lblControl02
        '
        Me.lblControl02.AutoSize = True
        Me.lblControl02.Location = New System.Drawing.Point(10, 165)
        Me.lblControl02.Name = "lblControl02"
        Me.lblControl02.Size = New System.Drawing.Size(60, 13)
        Me.lblControl02.TabIndex = 13
        Me.lblControl02.Text = "Control Pin"
        '
        'nudControl02
        '
        Me.nudControl02.Location = New System.Drawing.Point(110, 162)
        Me.nudControl02.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudControl02.Name = "nudControl02"
        Me.nudControl02.Size = New System.Drawing.Size(70, 20)
        Me.nudControl02.TabIndex = 14
        '
        'lblFeedBack02
        '
        Me.lblFeedBack02.AutoSize = True
        Me.lblFeedBack02.Location = New System.Drawing.Point(10, 195)
        Me.lblFeedBack02.Name = "lblFeedBack02"
        Me.lblFeedBack02.Size = New System.Drawing.Size(66, 13)
        Me.lblFeedBack02.TabIndex = 15
        Me.lblFeedBack02.Text = "Feedback Pin"
        '
        'nudFeedBack02
        '
        Me.nudFeedBack02.Location = New System.Drawing.Point(110, 192)
        Me.nudFeedBack02.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudFeedBack02.Name = "nudFeedBack02"
        Me.nudFeedBack02.Size = New System.Drawing.Size(70, 20)
        Me.nudFeedBack02.TabIndex = 16
        '
        'lblValveGroup02
        '
        Me.lblValveGroup02.AutoSize = True
        Me.lblValveGroup02.Location = New System.Drawing.Point(10, 225)
        Me.lblValveGroup02.Name = "lblValveGroup02"
        Me.lblValveGroup02.Size = New System.Drawing.Size(60, 13)
        Me.lblValveGroup02.TabIndex = 17
        Me.lblValveGroup02.Text = "Valve Group"
        '
        'nudValveGroup02
        '
        Me.nudValveGroup02.Location = New System.Drawing.Point(110, 222)
        Me.nudValveGroup02.Name = "nudValveGroup02"
        Me.nudValveGroup02.Size = New System.Drawing.Size(70, 20)
        Me.nudValveGroup02.TabIndex = 18
        '
        'tpValve02
        '
        Me.tpValve02.Controls.Add(Me.Panel2)
        Me.tpValve02.Location = New System.Drawing.Point(4, 22)
        Me.tpValve02.Name = "tpValve02"
        Me.tpValve02.Size = New System.Drawing.Size(298, 274)
        Me.tpValve02.TabIndex = 2
        Me.tpValve02.Text = "Valve 3"
        Me.tpValve02.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblVerTest03)
        Me.Panel2.Controls.Add(Me.cboVerTest03)
        Me.Panel2.Controls.Add(Me.lblTimeOut03)
        Me.Panel2.Controls.Add(Me.nudTimeOut03)
        Me.Panel2.Controls.Add(Me.lblOpenFor03)
        Me.Panel2.Controls.Add(Me.nudOpenFor03)
        Me.Panel2.Controls.Add(Me.cboOpenFor03)
        Me.Panel2.Controls.Add(Me.lblCloseFor03)
        Me.Panel2.Controls.Add(Me.nudCloseFor03)
        Me.Panel2.Controls.Add(Me.cboCloseFor03)
        Me.Panel2.Controls.Add(Me.lblRepeatFor03)
        Me.Panel2.Controls.Add(Me.nudRepeatFor03)
        Me.Panel2.Controls.Add(Me.cboRepeatFor03)
        Me.Panel2.Controls.Add(Me.lblControl03)
        Me.Panel2.Controls.Add(Me.nudControl03)
        Me.Panel2.Controls.Add(Me.lblFeedBack03)
        Me.Panel2.Controls.Add(Me.nudFeedBack03)
        Me.Panel2.Controls.Add(Me.lblValveGroup03)
        Me.Panel2.Controls.Add(Me.nudValveGroup03)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(298, 274)
        Me.Panel2.TabIndex = 0
        '
        'lblVerTest03
        '
        Me.lblVerTest03.AutoSize = True
        Me.lblVerTest03.Location = New System.Drawing.Point(10, 15)
        Me.lblVerTest03.Name = "lblVerTest03"
        Me.lblVerTest03.Size = New System.Drawing.Size(92, 13)
        Me.lblVerTest03.TabIndex = 0
        Me.lblVerTest03.Text = "Verification Test"
        '
        'cboVerTest03
        '
        Me.cboVerTest03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVerTest03.Items.AddRange(New Object() {"Open", "Close", "None"})
        Me.cboVerTest03.Location = New System.Drawing.Point(110, 12)
        Me.cboVerTest03.Name = "cboVerTest03"
        Me.cboVerTest03.Size = New System.Drawing.Size(100, 21)
        Me.cboVerTest03.TabIndex = 1
        Me.cboVerTest03.Tag = "Verification Type"
        '
        'lblTimeOut03
        '
        Me.lblTimeOut03.AutoSize = True
        Me.lblTimeOut03.Location = New System.Drawing.Point(10, 45)
        Me.lblTimeOut03.Name = "lblTimeOut03"
        Me.lblTimeOut03.Size = New System.Drawing.Size(76, 13)
        Me.lblTimeOut03.TabIndex = 2
        Me.lblTimeOut03.Text = "Time Out (sec)"
        '
        'nudTimeOut03
        '
        Me.nudTimeOut03.Location = New System.Drawing.Point(110, 42)
        Me.nudTimeOut03.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.nudTimeOut03.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTimeOut03.Name = "nudTimeOut03"
        Me.nudTimeOut03.Size = New System.Drawing.Size(70, 20)
        Me.nudTimeOut03.TabIndex = 3
        Me.nudTimeOut03.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblOpenFor03
        '
        Me.lblOpenFor03.AutoSize = True
        Me.lblOpenFor03.Location = New System.Drawing.Point(10, 75)
        Me.lblOpenFor03.Name = "lblOpenFor03"
        Me.lblOpenFor03.Size = New System.Drawing.Size(44, 13)
        Me.lblOpenFor03.TabIndex = 4
        Me.lblOpenFor03.Text = "Open For"
        '
        'nudOpenFor03
        '
        Me.nudOpenFor03.Location = New System.Drawing.Point(110, 72)
        Me.nudOpenFor03.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudOpenFor03.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudOpenFor03.Name = "nudOpenFor03"
        Me.nudOpenFor03.Size = New System.Drawing.Size(70, 20)
        Me.nudOpenFor03.TabIndex = 5
        Me.nudOpenFor03.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboOpenFor03
        '
        Me.cboOpenFor03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOpenFor03.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboOpenFor03.Location = New System.Drawing.Point(186, 72)
        Me.cboOpenFor03.Name = "cboOpenFor03"
        Me.cboOpenFor03.Size = New System.Drawing.Size(90, 21)
        Me.cboOpenFor03.TabIndex = 6
        Me.cboOpenFor03.Tag = "Open For Units"
        '
        'lblCloseFor03
        '
        Me.lblCloseFor03.AutoSize = True
        Me.lblCloseFor03.Location = New System.Drawing.Point(10, 105)
        Me.lblCloseFor03.Name = "lblCloseFor03"
        Me.lblCloseFor03.Size = New System.Drawing.Size(50, 13)
        Me.lblCloseFor03.TabIndex = 7
        Me.lblCloseFor03.Text = "Close For"
        '
        'nudCloseFor03
        '
        Me.nudCloseFor03.Location = New System.Drawing.Point(110, 102)
        Me.nudCloseFor03.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudCloseFor03.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCloseFor03.Name = "nudCloseFor03"
        Me.nudCloseFor03.Size = New System.Drawing.Size(70, 20)
        Me.nudCloseFor03.TabIndex = 8
        Me.nudCloseFor03.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboCloseFor03
        '
        Me.cboCloseFor03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCloseFor03.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboCloseFor03.Location = New System.Drawing.Point(186, 102)
        Me.cboCloseFor03.Name = "cboCloseFor03"
        Me.cboCloseFor03.Size = New System.Drawing.Size(90, 21)
        Me.cboCloseFor03.TabIndex = 9
        Me.cboCloseFor03.Tag = "Close For Units"
        '
        'lblRepeatFor03
        '
        Me.lblRepeatFor03.AutoSize = True
        Me.lblRepeatFor03.Location = New System.Drawing.Point(10, 135)
        Me.lblRepeatFor03.Name = "lblRepeatFor03"
        Me.lblRepeatFor03.Size = New System.Drawing.Size(66, 13)
        Me.lblRepeatFor03.TabIndex = 10
        Me.lblRepeatFor03.Text = "Repeat Every"
        '
        'nudRepeatFor03
        '
        Me.nudRepeatFor03.Location = New System.Drawing.Point(110, 132)
        Me.nudRepeatFor03.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudRepeatFor03.Name = "nudRepeatFor03"
        Me.nudRepeatFor03.Size = New System.Drawing.Size(70, 20)
        Me.nudRepeatFor03.TabIndex = 11
        '
        'cboRepeatFor03
        '
        Me.cboRepeatFor03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRepeatFor03.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours", "Degrees", "Times"})
        Me.cboRepeatFor03.Location = New System.Drawing.Point(186, 132)
        Me.cboRepeatFor03.Name = "cboRepeatFor03"
        Me.cboRepeatFor03.Size = New System.Drawing.Size(90, 21)
        Me.cboRepeatFor03.TabIndex = 12
        Me.cboRepeatFor03.Tag = "Repeat Units"
        '
        'lblControl03
        '
        Me.lblControl03.AutoSize = True
        Me.lblControl03.Location = New System.Drawing.Point(10, 165)
        Me.lblControl03.Name = "lblControl03"
        Me.lblControl03.Size = New System.Drawing.Size(60, 13)
        Me.lblControl03.TabIndex = 13
        Me.lblControl03.Text = "Control Pin"
        '
        'nudControl03
        '
        Me.nudControl03.Location = New System.Drawing.Point(110, 162)
        Me.nudControl03.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudControl03.Name = "nudControl03"
        Me.nudControl03.Size = New System.Drawing.Size(70, 20)
        Me.nudControl03.TabIndex = 14
        '
        'lblFeedBack03
        '
        Me.lblFeedBack03.AutoSize = True
        Me.lblFeedBack03.Location = New System.Drawing.Point(10, 195)
        Me.lblFeedBack03.Name = "lblFeedBack03"
        Me.lblFeedBack03.Size = New System.Drawing.Size(66, 13)
        Me.lblFeedBack03.TabIndex = 15
        Me.lblFeedBack03.Text = "Feedback Pin"
        '
        'nudFeedBack03
        '
        Me.nudFeedBack03.Location = New System.Drawing.Point(110, 192)
        Me.nudFeedBack03.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudFeedBack03.Name = "nudFeedBack03"
        Me.nudFeedBack03.Size = New System.Drawing.Size(70, 20)
        Me.nudFeedBack03.TabIndex = 16
        '
        'lblValveGroup03
        '
        Me.lblValveGroup03.AutoSize = True
        Me.lblValveGroup03.Location = New System.Drawing.Point(10, 225)
        Me.lblValveGroup03.Name = "lblValveGroup03"
        Me.lblValveGroup03.Size = New System.Drawing.Size(60, 13)
        Me.lblValveGroup03.TabIndex = 17
        Me.lblValveGroup03.Text = "Valve Group"
        '
        'nudValveGroup03
        '
        Me.nudValveGroup03.Location = New System.Drawing.Point(110, 222)
        Me.nudValveGroup03.Name = "nudValveGroup03"
        Me.nudValveGroup03.Size = New System.Drawing.Size(70, 20)
        Me.nudValveGroup03.TabIndex = 18
        '
        'tpValve03
        '
        Me.tpValve03.Controls.Add(Me.Panel3)
        Me.tpValve03.Location = New System.Drawing.Point(4, 22)
        Me.tpValve03.Name = "tpValve03"
        Me.tpValve03.Size = New System.Drawing.Size(298, 274)
        Me.tpValve03.TabIndex = 3
        Me.tpValve03.Text = "Valve 4"
        Me.tpValve03.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblVerTest04)
        Me.Panel3.Controls.Add(Me.cboVerTest04)
        Me.Panel3.Controls.Add(Me.lblTimeOut04)
        Me.Panel3.Controls.Add(Me.nudTimeOut04)
        Me.Panel3.Controls.Add(Me.lblOpenFor04)
        Me.Panel3.Controls.Add(Me.nudOpenFor04)
        Me.Panel3.Controls.Add(Me.cboOpenFor04)
        Me.Panel3.Controls.Add(Me.lblCloseFor04)
        Me.Panel3.Controls.Add(Me.nudCloseFor04)
        Me.Panel3.Controls.Add(Me.cboCloseFor04)
        Me.Panel3.Controls.Add(Me.lblRepeatFor04)
        Me.Panel3.Controls.Add(Me.nudRepeatFor04)
        Me.Panel3.Controls.Add(Me.cboRepeatFor04)
        Me.Panel3.Controls.Add(Me.lblControl04)
        Me.Panel3.Controls.Add(Me.nudControl04)
        Me.Panel3.Controls.Add(Me.lblFeedBack04)
        Me.Panel3.Controls.Add(Me.nudFeedBack04)
        Me.Panel3.Controls.Add(Me.lblValveGroup04)
        Me.Panel3.Controls.Add(Me.nudValveGroup04)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(298, 274)
        Me.Panel3.TabIndex = 0
        '
        'lblVerTest04
        '
        Me.lblVerTest04.AutoSize = True
        Me.lblVerTest04.Location = New System.Drawing.Point(10, 15)
        Me.lblVerTest04.Name = "lblVerTest04"
        Me.lblVerTest04.Size = New System.Drawing.Size(92, 13)
        Me.lblVerTest04.TabIndex = 0
        Me.lblVerTest04.Text = "Verification Test"
        '
        'cboVerTest04
        '
        Me.cboVerTest04.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVerTest04.Items.AddRange(New Object() {"Open", "Close", "None"})
        Me.cboVerTest04.Location = New System.Drawing.Point(110, 12)
        Me.cboVerTest04.Name = "cboVerTest04"
        Me.cboVerTest04.Size = New System.Drawing.Size(100, 21)
        Me.cboVerTest04.TabIndex = 1
        Me.cboVerTest04.Tag = "Verification Type"
        '
        'lblTimeOut04
        '
        Me.lblTimeOut04.AutoSize = True
        Me.lblTimeOut04.Location = New System.Drawing.Point(10, 45)
        Me.lblTimeOut04.Name = "lblTimeOut04"
        Me.lblTimeOut04.Size = New System.Drawing.Size(76, 13)
        Me.lblTimeOut04.TabIndex = 2
        Me.lblTimeOut04.Text = "Time Out (sec)"
        '
        'nudTimeOut04
        '
        Me.nudTimeOut04.Location = New System.Drawing.Point(110, 42)
        Me.nudTimeOut04.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.nudTimeOut04.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTimeOut04.Name = "nudTimeOut04"
        Me.nudTimeOut04.Size = New System.Drawing.Size(70, 20)
        Me.nudTimeOut04.TabIndex = 3
        Me.nudTimeOut04.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblOpenFor04
        '
        Me.lblOpenFor04.AutoSize = True
        Me.lblOpenFor04.Location = New System.Drawing.Point(10, 75)
        Me.lblOpenFor04.Name = "lblOpenFor04"
        Me.lblOpenFor04.Size = New System.Drawing.Size(44, 13)
        Me.lblOpenFor04.TabIndex = 4
        Me.lblOpenFor04.Text = "Open For"
        '
        'nudOpenFor04
        '
        Me.nudOpenFor04.Location = New System.Drawing.Point(110, 72)
        Me.nudOpenFor04.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudOpenFor04.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudOpenFor04.Name = "nudOpenFor04"
        Me.nudOpenFor04.Size = New System.Drawing.Size(70, 20)
        Me.nudOpenFor04.TabIndex = 5
        Me.nudOpenFor04.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboOpenFor04
        '
        Me.cboOpenFor04.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOpenFor04.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboOpenFor04.Location = New System.Drawing.Point(186, 72)
        Me.cboOpenFor04.Name = "cboOpenFor04"
        Me.cboOpenFor04.Size = New System.Drawing.Size(90, 21)
        Me.cboOpenFor04.TabIndex = 6
        Me.cboOpenFor04.Tag = "Open For Units"
        '
        'lblCloseFor04
        '
        Me.lblCloseFor04.AutoSize = True
        Me.lblCloseFor04.Location = New System.Drawing.Point(10, 105)
        Me.lblCloseFor04.Name = "lblCloseFor04"
        Me.lblCloseFor04.Size = New System.Drawing.Size(50, 13)
        Me.lblCloseFor04.TabIndex = 7
        Me.lblCloseFor04.Text = "Close For"
        '
        'nudCloseFor04
        '
        Me.nudCloseFor04.Location = New System.Drawing.Point(110, 102)
        Me.nudCloseFor04.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudCloseFor04.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCloseFor04.Name = "nudCloseFor04"
        Me.nudCloseFor04.Size = New System.Drawing.Size(70, 20)
        Me.nudCloseFor04.TabIndex = 8
        Me.nudCloseFor04.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboCloseFor04
        '
        Me.cboCloseFor04.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCloseFor04.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboCloseFor04.Location = New System.Drawing.Point(186, 102)
        Me.cboCloseFor04.Name = "cboCloseFor04"
        Me.cboCloseFor04.Size = New System.Drawing.Size(90, 21)
        Me.cboCloseFor04.TabIndex = 9
        Me.cboCloseFor04.Tag = "Close For Units"
        '
        'lblRepeatFor04
        '
        Me.lblRepeatFor04.AutoSize = True
        Me.lblRepeatFor04.Location = New System.Drawing.Point(10, 135)
        Me.lblRepeatFor04.Name = "lblRepeatFor04"
        Me.lblRepeatFor04.Size = New System.Drawing.Size(66, 13)
        Me.lblRepeatFor04.TabIndex = 10
        Me.lblRepeatFor04.Text = "Repeat Every"
        '
        'nudRepeatFor04
        '
        Me.nudRepeatFor04.Location = New System.Drawing.Point(110, 132)
        Me.nudRepeatFor04.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudRepeatFor04.Name = "nudRepeatFor04"
        Me.nudRepeatFor04.Size = New System.Drawing.Size(70, 20)
        Me.nudRepeatFor04.TabIndex = 11
        '
        'cboRepeatFor04
        '
        Me.cboRepeatFor04.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRepeatFor04.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours", "Degrees", "Times"})
        Me.cboRepeatFor04.Location = New System.Drawing.Point(186, 132)
        Me.cboRepeatFor04.Name = "cboRepeatFor04"
        Me.cboRepeatFor04.Size = New System.Drawing.Size(90, 21)
        Me.cboRepeatFor04.TabIndex = 12
        Me.cboRepeatFor04.Tag = "Repeat Units"
        '
        'lblControl04
        '
        Me.lblControl04.AutoSize = True
        Me.lblControl04.Location = New System.Drawing.Point(10, 165)
        Me.lblControl04.Name = "lblControl04"
        Me.lblControl04.Size = New System.Drawing.Size(60, 13)
        Me.lblControl04.TabIndex = 13
        Me.lblControl04.Text = "Control Pin"
        '
        'nudControl04
        '
        Me.nudControl04.Location = New System.Drawing.Point(110, 162)
        Me.nudControl04.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudControl04.Name = "nudControl04"
        Me.nudControl04.Size = New System.Drawing.Size(70, 20)
        Me.nudControl04.TabIndex = 14
        '
        'lblFeedBack04
        '
        Me.lblFeedBack04.AutoSize = True
        Me.lblFeedBack04.Location = New System.Drawing.Point(10, 195)
        Me.lblFeedBack04.Name = "lblFeedBack04"
        Me.lblFeedBack04.Size = New System.Drawing.Size(66, 13)
        Me.lblFeedBack04.TabIndex = 15
        Me.lblFeedBack04.Text = "Feedback Pin"
        '
        'nudFeedBack04
        '
        Me.nudFeedBack04.Location = New System.Drawing.Point(110, 192)
        Me.nudFeedBack04.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudFeedBack04.Name = "nudFeedBack04"
        Me.nudFeedBack04.Size = New System.Drawing.Size(70, 20)
        Me.nudFeedBack04.TabIndex = 16
        '
        'lblValveGroup04
        '
        Me.lblValveGroup04.AutoSize = True
        Me.lblValveGroup04.Location = New System.Drawing.Point(10, 225)
        Me.lblValveGroup04.Name = "lblValveGroup04"
        Me.lblValveGroup04.Size = New System.Drawing.Size(60, 13)
        Me.lblValveGroup04.TabIndex = 17
        Me.lblValveGroup04.Text = "Valve Group"
        '
        'nudValveGroup04
        '
        Me.nudValveGroup04.Location = New System.Drawing.Point(110, 222)
        Me.nudValveGroup04.Name = "nudValveGroup04"
        Me.nudValveGroup04.Size = New System.Drawing.Size(70, 20)
        Me.nudValveGroup04.TabIndex = 18
        '
        'tpValve04
        '
        Me.tpValve04.Controls.Add(Me.Panel4)
        Me.tpValve04.Location = New System.Drawing.Point(4, 22)
        Me.tpValve04.Name = "tpValve04"
        Me.tpValve04.Size = New System.Drawing.Size(298, 274)
        Me.tpValve04.TabIndex = 4
        Me.tpValve04.Text = "Valve 5"
        Me.tpValve04.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblVerTest05)
        Me.Panel4.Controls.Add(Me.cboVerTest05)
        Me.Panel4.Controls.Add(Me.lblTimeOut05)
        Me.Panel4.Controls.Add(Me.nudTimeOut05)
        Me.Panel4.Controls.Add(Me.lblOpenFor05)
        Me.Panel4.Controls.Add(Me.nudOpenFor05)
        Me.Panel4.Controls.Add(Me.cboOpenFor05)
        Me.Panel4.Controls.Add(Me.lblCloseFor05)
        Me.Panel4.Controls.Add(Me.nudCloseFor05)
        Me.Panel4.Controls.Add(Me.cboCloseFor05)
        Me.Panel4.Controls.Add(Me.lblRepeatFor05)
        Me.Panel4.Controls.Add(Me.nudRepeatFor05)
        Me.Panel4.Controls.Add(Me.cboRepeatFor05)
        Me.Panel4.Controls.Add(Me.lblControl05)
        Me.Panel4.Controls.Add(Me.nudControl05)
        Me.Panel4.Controls.Add(Me.lblFeedBack05)
        Me.Panel4.Controls.Add(Me.nudFeedBack05)
        Me.Panel4.Controls.Add(Me.lblValveGroup05)
        Me.Panel4.Controls.Add(Me.nudValveGroup05)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(298, 274)
        Me.Panel4.TabIndex = 0
        '
        'lblVerTest05
        '
        Me.lblVerTest05.AutoSize = True
        Me.lblVerTest05.Location = New System.Drawing.Point(10, 15)
        Me.lblVerTest05.Name = "lblVerTest05"
        Me.lblVerTest05.Size = New System.Drawing.Size(92, 13)
        Me.lblVerTest05.TabIndex = 0
        Me.lblVerTest05.Text = "Verification Test"
        '
        'cboVerTest05
        '
        Me.cboVerTest05.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVerTest05.Items.AddRange(New Object() {"Open", "Close", "None"})
        Me.cboVerTest05.Location = New System.Drawing.Point(110, 12)
        Me.cboVerTest05.Name = "cboVerTest05"
        Me.cboVerTest05.Size = New System.Drawing.Size(100, 21)
        Me.cboVerTest05.TabIndex = 1
        Me.cboVerTest05.Tag = "Verification Type"
        '
        'lblTimeOut05
        '
        Me.lblTimeOut05.AutoSize = True
        Me.lblTimeOut05.Location = New System.Drawing.Point(10, 45)
        Me.lblTimeOut05.Name = "lblTimeOut05"
        Me.lblTimeOut05.Size = New System.Drawing.Size(76, 13)
        Me.lblTimeOut05.TabIndex = 2
        Me.lblTimeOut05.Text = "Time Out (sec)"
        '
        'nudTimeOut05
        '
        Me.nudTimeOut05.Location = New System.Drawing.Point(110, 42)
        Me.nudTimeOut05.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.nudTimeOut05.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTimeOut05.Name = "nudTimeOut05"
        Me.nudTimeOut05.Size = New System.Drawing.Size(70, 20)
        Me.nudTimeOut05.TabIndex = 3
        Me.nudTimeOut05.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblOpenFor05
        '
        Me.lblOpenFor05.AutoSize = True
        Me.lblOpenFor05.Location = New System.Drawing.Point(10, 75)
        Me.lblOpenFor05.Name = "lblOpenFor05"
        Me.lblOpenFor05.Size = New System.Drawing.Size(44, 13)
        Me.lblOpenFor05.TabIndex = 4
        Me.lblOpenFor05.Text = "Open For"
        '
        'nudOpenFor05
        '
        Me.nudOpenFor05.Location = New System.Drawing.Point(110, 72)
        Me.nudOpenFor05.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudOpenFor05.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudOpenFor05.Name = "nudOpenFor05"
        Me.nudOpenFor05.Size = New System.Drawing.Size(70, 20)
        Me.nudOpenFor05.TabIndex = 5
        Me.nudOpenFor05.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboOpenFor05
        '
        Me.cboOpenFor05.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOpenFor05.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboOpenFor05.Location = New System.Drawing.Point(186, 72)
        Me.cboOpenFor05.Name = "cboOpenFor05"
        Me.cboOpenFor05.Size = New System.Drawing.Size(90, 21)
        Me.cboOpenFor05.TabIndex = 6
        Me.cboOpenFor05.Tag = "Open For Units"
        '
        'lblCloseFor05
        '
        Me.lblCloseFor05.AutoSize = True
        Me.lblCloseFor05.Location = New System.Drawing.Point(10, 105)
        Me.lblCloseFor05.Name = "lblCloseFor05"
        Me.lblCloseFor05.Size = New System.Drawing.Size(50, 13)
        Me.lblCloseFor05.TabIndex = 7
        Me.lblCloseFor05.Text = "Close For"
        '
        'nudCloseFor05
        '
        Me.nudCloseFor05.Location = New System.Drawing.Point(110, 102)
        Me.nudCloseFor05.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudCloseFor05.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCloseFor05.Name = "nudCloseFor05"
        Me.nudCloseFor05.Size = New System.Drawing.Size(70, 20)
        Me.nudCloseFor05.TabIndex = 8
        Me.nudCloseFor05.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboCloseFor05
        '
        Me.cboCloseFor05.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCloseFor05.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboCloseFor05.Location = New System.Drawing.Point(186, 102)
        Me.cboCloseFor05.Name = "cboCloseFor05"
        Me.cboCloseFor05.Size = New System.Drawing.Size(90, 21)
        Me.cboCloseFor05.TabIndex = 9
        Me.cboCloseFor05.Tag = "Close For Units"
        '
        'lblRepeatFor05
        '
        Me.lblRepeatFor05.AutoSize = True
        Me.lblRepeatFor05.Location = New System.Drawing.Point(10, 135)
        Me.lblRepeatFor05.Name = "lblRepeatFor05"
        Me.lblRepeatFor05.Size = New System.Drawing.Size(66, 13)
        Me.lblRepeatFor05.TabIndex = 10
        Me.lblRepeatFor05.Text = "Repeat Every"
        '
        'nudRepeatFor05
        '
        Me.nudRepeatFor05.Location = New System.Drawing.Point(110, 132)
        Me.nudRepeatFor05.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudRepeatFor05.Name = "nudRepeatFor05"
        Me.nudRepeatFor05.Size = New System.Drawing.Size(70, 20)
        Me.nudRepeatFor05.TabIndex = 11
        '
        'cboRepeatFor05
        '
        Me.cboRepeatFor05.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRepeatFor05.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours", "Degrees", "Times"})
        Me.cboRepeatFor05.Location = New System.Drawing.Point(186, 132)
        Me.cboRepeatFor05.Name = "cboRepeatFor05"
        Me.cboRepeatFor05.Size = New System.Drawing.Size(90, 21)
        Me.cboRepeatFor05.TabIndex = 12
        Me.cboRepeatFor05.Tag = "Repeat Units"
        '
        'lblControl05
        '
        Me.lblControl05.AutoSize = True
        Me.lblControl05.Location = New System.Drawing.Point(10, 165)
        Me.lblControl05.Name = "lblControl05"
        Me.lblControl05.Size = New System.Drawing.Size(60, 13)
        Me.lblControl05.TabIndex = 13
        Me.lblControl05.Text = "Control Pin"
        '
        'nudControl05
        '
        Me.nudControl05.Location = New System.Drawing.Point(110, 162)
        Me.nudControl05.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudControl05.Name = "nudControl05"
        Me.nudControl05.Size = New System.Drawing.Size(70, 20)
        Me.nudControl05.TabIndex = 14
        '
        'lblFeedBack05
        '
        Me.lblFeedBack05.AutoSize = True
        Me.lblFeedBack05.Location = New System.Drawing.Point(10, 195)
        Me.lblFeedBack05.Name = "lblFeedBack05"
        Me.lblFeedBack05.Size = New System.Drawing.Size(66, 13)
        Me.lblFeedBack05.TabIndex = 15
        Me.lblFeedBack05.Text = "Feedback Pin"
        '
        'nudFeedBack05
        '
        Me.nudFeedBack05.Location = New System.Drawing.Point(110, 192)
        Me.nudFeedBack05.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudFeedBack05.Name = "nudFeedBack05"
        Me.nudFeedBack05.Size = New System.Drawing.Size(70, 20)
        Me.nudFeedBack05.TabIndex = 16
        '
        'lblValveGroup05
        '
        Me.lblValveGroup05.AutoSize = True
        Me.lblValveGroup05.Location = New System.Drawing.Point(10, 225)
        Me.lblValveGroup05.Name = "lblValveGroup05"
        Me.lblValveGroup05.Size = New System.Drawing.Size(60, 13)
        Me.lblValveGroup05.TabIndex = 17
        Me.lblValveGroup05.Text = "Valve Group"
        '
        'nudValveGroup05
        '
        Me.nudValveGroup05.Location = New System.Drawing.Point(110, 222)
        Me.nudValveGroup05.Name = "nudValveGroup05"
        Me.nudValveGroup05.Size = New System.Drawing.Size(70, 20)
        Me.nudValveGroup05.TabIndex = 18
        '
        'tpValve05
        '
        Me.tpValve05.Controls.Add(Me.Panel5)
        Me.tpValve05.Location = New System.Drawing.Point(4, 22)
        Me.tpValve05.Name = "tpValve05"
        Me.tpValve05.Size = New System.Drawing.Size(298, 274)
        Me.tpValve05.TabIndex = 5
        Me.tpValve05.Text = "Valve 6"
        Me.tpValve05.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lblVerTest06)
        Me.Panel5.Controls.Add(Me.cboVerTest06)
        Me.Panel5.Controls.Add(Me.lblTimeOut06)
        Me.Panel5.Controls.Add(Me.nudTimeOut06)
        Me.Panel5.Controls.Add(Me.lblOpenFor06)
        Me.Panel5.Controls.Add(Me.nudOpenFor06)
        Me.Panel5.Controls.Add(Me.cboOpenFor06)
        Me.Panel5.Controls.Add(Me.lblCloseFor06)
        Me.Panel5.Controls.Add(Me.nudCloseFor06)
        Me.Panel5.Controls.Add(Me.cboCloseFor06)
        Me.Panel5.Controls.Add(Me.lblRepeatFor06)
        Me.Panel5.Controls.Add(Me.nudRepeatFor06)
        Me.Panel5.Controls.Add(Me.cboRepeatFor06)
        Me.Panel5.Controls.Add(Me.lblControl06)
        Me.Panel5.Controls.Add(Me.nudControl06)
        Me.Panel5.Controls.Add(Me.lblFeedBack06)
        Me.Panel5.Controls.Add(Me.nudFeedBack06)
        Me.Panel5.Controls.Add(Me.lblValveGroup06)
        Me.Panel5.Controls.Add(Me.nudValveGroup06)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(298, 274)
        Me.Panel5.TabIndex = 0
        '
        'lblVerTest06
        '
        Me.lblVerTest06.AutoSize = True
        Me.lblVerTest06.Location = New System.Drawing.Point(10, 15)
        Me.lblVerTest06.Name = "lblVerTest06"
        Me.lblVerTest06.Size = New System.Drawing.Size(92, 13)
        Me.lblVerTest06.TabIndex = 0
        Me.lblVerTest06.Text = "Verification Test"
        '
        'cboVerTest06
        '
        Me.cboVerTest06.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVerTest06.Items.AddRange(New Object() {"Open", "Close", "None"})
        Me.cboVerTest06.Location = New System.Drawing.Point(110, 12)
        Me.cboVerTest06.Name = "cboVerTest06"
        Me.cboVerTest06.Size = New System.Drawing.Size(100, 21)
        Me.cboVerTest06.TabIndex = 1
        Me.cboVerTest06.Tag = "Verification Type"
        '
        'lblTimeOut06
        '
        Me.lblTimeOut06.AutoSize = True
        Me.lblTimeOut06.Location = New System.Drawing.Point(10, 45)
        Me.lblTimeOut06.Name = "lblTimeOut06"
        Me.lblTimeOut06.Size = New System.Drawing.Size(76, 13)
        Me.lblTimeOut06.TabIndex = 2
        Me.lblTimeOut06.Text = "Time Out (sec)"
        '
        'nudTimeOut06
        '
        Me.nudTimeOut06.Location = New System.Drawing.Point(110, 42)
        Me.nudTimeOut06.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.nudTimeOut06.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTimeOut06.Name = "nudTimeOut06"
        Me.nudTimeOut06.Size = New System.Drawing.Size(70, 20)
        Me.nudTimeOut06.TabIndex = 3
        Me.nudTimeOut06.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblOpenFor06
        '
        Me.lblOpenFor06.AutoSize = True
        Me.lblOpenFor06.Location = New System.Drawing.Point(10, 75)
        Me.lblOpenFor06.Name = "lblOpenFor06"
        Me.lblOpenFor06.Size = New System.Drawing.Size(44, 13)
        Me.lblOpenFor06.TabIndex = 4
        Me.lblOpenFor06.Text = "Open For"
        '
        'nudOpenFor06
        '
        Me.nudOpenFor06.Location = New System.Drawing.Point(110, 72)
        Me.nudOpenFor06.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudOpenFor06.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudOpenFor06.Name = "nudOpenFor06"
        Me.nudOpenFor06.Size = New System.Drawing.Size(70, 20)
        Me.nudOpenFor06.TabIndex = 5
        Me.nudOpenFor06.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboOpenFor06
        '
        Me.cboOpenFor06.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOpenFor06.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboOpenFor06.Location = New System.Drawing.Point(186, 72)
        Me.cboOpenFor06.Name = "cboOpenFor06"
        Me.cboOpenFor06.Size = New System.Drawing.Size(90, 21)
        Me.cboOpenFor06.TabIndex = 6
        Me.cboOpenFor06.Tag = "Open For Units"
        '
        'lblCloseFor06
        '
        Me.lblCloseFor06.AutoSize = True
        Me.lblCloseFor06.Location = New System.Drawing.Point(10, 105)
        Me.lblCloseFor06.Name = "lblCloseFor06"
        Me.lblCloseFor06.Size = New System.Drawing.Size(50, 13)
        Me.lblCloseFor06.TabIndex = 7
        Me.lblCloseFor06.Text = "Close For"
        '
        'nudCloseFor06
        '
        Me.nudCloseFor06.Location = New System.Drawing.Point(110, 102)
        Me.nudCloseFor06.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudCloseFor06.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCloseFor06.Name = "nudCloseFor06"
        Me.nudCloseFor06.Size = New System.Drawing.Size(70, 20)
        Me.nudCloseFor06.TabIndex = 8
        Me.nudCloseFor06.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboCloseFor06
        '
        Me.cboCloseFor06.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCloseFor06.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboCloseFor06.Location = New System.Drawing.Point(186, 102)
        Me.cboCloseFor06.Name = "cboCloseFor06"
        Me.cboCloseFor06.Size = New System.Drawing.Size(90, 21)
        Me.cboCloseFor06.TabIndex = 9
        Me.cboCloseFor06.Tag = "Close For Units"
        '
        'lblRepeatFor06
        '
        Me.lblRepeatFor06.AutoSize = True
        Me.lblRepeatFor06.Location = New System.Drawing.Point(10, 135)
        Me.lblRepeatFor06.Name = "lblRepeatFor06"
        Me.lblRepeatFor06.Size = New System.Drawing.Size(66, 13)
        Me.lblRepeatFor06.TabIndex = 10
        Me.lblRepeatFor06.Text = "Repeat Every"
        '
        'nudRepeatFor06
        '
        Me.nudRepeatFor06.Location = New System.Drawing.Point(110, 132)
        Me.nudRepeatFor06.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudRepeatFor06.Name = "nudRepeatFor06"
        Me.nudRepeatFor06.Size = New System.Drawing.Size(70, 20)
        Me.nudRepeatFor06.TabIndex = 11
        '
        'cboRepeatFor06
        '
        Me.cboRepeatFor06.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRepeatFor06.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours", "Degrees", "Times"})
        Me.cboRepeatFor06.Location = New System.Drawing.Point(186, 132)
        Me.cboRepeatFor06.Name = "cboRepeatFor06"
        Me.cboRepeatFor06.Size = New System.Drawing.Size(90, 21)
        Me.cboRepeatFor06.TabIndex = 12
        Me.cboRepeatFor06.Tag = "Repeat Units"
        '
        'lblControl06
        '
        Me.lblControl06.AutoSize = True
        Me.lblControl06.Location = New System.Drawing.Point(10, 165)
        Me.lblControl06.Name = "lblControl06"
        Me.lblControl06.Size = New System.Drawing.Size(60, 13)
        Me.lblControl06.TabIndex = 13
        Me.lblControl06.Text = "Control Pin"
        '
        'nudControl06
        '
        Me.nudControl06.Location = New System.Drawing.Point(110, 162)
        Me.nudControl06.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudControl06.Name = "nudControl06"
        Me.nudControl06.Size = New System.Drawing.Size(70, 20)
        Me.nudControl06.TabIndex = 14
        '
        'lblFeedBack06
        '
        Me.lblFeedBack06.AutoSize = True
        Me.lblFeedBack06.Location = New System.Drawing.Point(10, 195)
        Me.lblFeedBack06.Name = "lblFeedBack06"
        Me.lblFeedBack06.Size = New System.Drawing.Size(66, 13)
        Me.lblFeedBack06.TabIndex = 15
        Me.lblFeedBack06.Text = "Feedback Pin"
        '
        'nudFeedBack06
        '
        Me.nudFeedBack06.Location = New System.Drawing.Point(110, 192)
        Me.nudFeedBack06.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudFeedBack06.Name = "nudFeedBack06"
        Me.nudFeedBack06.Size = New System.Drawing.Size(70, 20)
        Me.nudFeedBack06.TabIndex = 16
        '
        'lblValveGroup06
        '
        Me.lblValveGroup06.AutoSize = True
        Me.lblValveGroup06.Location = New System.Drawing.Point(10, 225)
        Me.lblValveGroup06.Name = "lblValveGroup06"
        Me.lblValveGroup06.Size = New System.Drawing.Size(60, 13)
        Me.lblValveGroup06.TabIndex = 17
        Me.lblValveGroup06.Text = "Valve Group"
        '
        'nudValveGroup06
        '
        Me.nudValveGroup06.Location = New System.Drawing.Point(110, 222)
        Me.nudValveGroup06.Name = "nudValveGroup06"
        Me.nudValveGroup06.Size = New System.Drawing.Size(70, 20)
        Me.nudValveGroup06.TabIndex = 18
        '
        'tpValve06
        '
        Me.tpValve06.Controls.Add(Me.Panel6)
        Me.tpValve06.Location = New System.Drawing.Point(4, 22)
        Me.tpValve06.Name = "tpValve06"
        Me.tpValve06.Size = New System.Drawing.Size(298, 274)
        Me.tpValve06.TabIndex = 6
        Me.tpValve06.Text = "Valve 7"
        Me.tpValve06.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lblVerTest07)
        Me.Panel6.Controls.Add(Me.cboVerTest07)
        Me.Panel6.Controls.Add(Me.lblTimeOut07)
        Me.Panel6.Controls.Add(Me.nudTimeOut07)
        Me.Panel6.Controls.Add(Me.lblOpenFor07)
        Me.Panel6.Controls.Add(Me.nudOpenFor07)
        Me.Panel6.Controls.Add(Me.cboOpenFor07)
        Me.Panel6.Controls.Add(Me.lblCloseFor07)
        Me.Panel6.Controls.Add(Me.nudCloseFor07)
        Me.Panel6.Controls.Add(Me.cboCloseFor07)
        Me.Panel6.Controls.Add(Me.lblRepeatFor07)
        Me.Panel6.Controls.Add(Me.nudRepeatFor07)
        Me.Panel6.Controls.Add(Me.cboRepeatFor07)
        Me.Panel6.Controls.Add(Me.lblControl07)
        Me.Panel6.Controls.Add(Me.nudControl07)
        Me.Panel6.Controls.Add(Me.lblFeedBack07)
        Me.Panel6.Controls.Add(Me.nudFeedBack07)
        Me.Panel6.Controls.Add(Me.lblValveGroup07)
        Me.Panel6.Controls.Add(Me.nudValveGroup07)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(298, 274)
        Me.Panel6.TabIndex = 0
        '
        'lblVerTest07
        '
        Me.lblVerTest07.AutoSize = True
        Me.lblVerTest07.Location = New System.Drawing.Point(10, 15)
        Me.lblVerTest07.Name = "lblVerTest07"
        Me.lblVerTest07.Size = New System.Drawing.Size(92, 13)
        Me.lblVerTest07.TabIndex = 0
        Me.lblVerTest07.Text = "Verification Test"
        '
        'cboVerTest07
        '
        Me.cboVerTest07.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVerTest07.Items.AddRange(New Object() {"Open", "Close", "None"})
        Me.cboVerTest07.Location = New System.Drawing.Point(110, 12)
        Me.cboVerTest07.Name = "cboVerTest07"
        Me.cboVerTest07.Size = New System.Drawing.Size(100, 21)
        Me.cboVerTest07.TabIndex = 1
        Me.cboVerTest07.Tag = "Verification Type"
        '
        'lblTimeOut07
        '
        Me.lblTimeOut07.AutoSize = True
        Me.lblTimeOut07.Location = New System.Drawing.Point(10, 45)
        Me.lblTimeOut07.Name = "lblTimeOut07"
        Me.lblTimeOut07.Size = New System.Drawing.Size(76, 13)
        Me.lblTimeOut07.TabIndex = 2
        Me.lblTimeOut07.Text = "Time Out (sec)"
        '
        'nudTimeOut07
        '
        Me.nudTimeOut07.Location = New System.Drawing.Point(110, 42)
        Me.nudTimeOut07.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.nudTimeOut07.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTimeOut07.Name = "nudTimeOut07"
        Me.nudTimeOut07.Size = New System.Drawing.Size(70, 20)
        Me.nudTimeOut07.TabIndex = 3
        Me.nudTimeOut07.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblOpenFor07
        '
        Me.lblOpenFor07.AutoSize = True
        Me.lblOpenFor07.Location = New System.Drawing.Point(10, 75)
        Me.lblOpenFor07.Name = "lblOpenFor07"
        Me.lblOpenFor07.Size = New System.Drawing.Size(44, 13)
        Me.lblOpenFor07.TabIndex = 4
        Me.lblOpenFor07.Text = "Open For"
        '
        'nudOpenFor07
        '
        Me.nudOpenFor07.Location = New System.Drawing.Point(110, 72)
        Me.nudOpenFor07.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudOpenFor07.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudOpenFor07.Name = "nudOpenFor07"
        Me.nudOpenFor07.Size = New System.Drawing.Size(70, 20)
        Me.nudOpenFor07.TabIndex = 5
        Me.nudOpenFor07.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboOpenFor07
        '
        Me.cboOpenFor07.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOpenFor07.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboOpenFor07.Location = New System.Drawing.Point(186, 72)
        Me.cboOpenFor07.Name = "cboOpenFor07"
        Me.cboOpenFor07.Size = New System.Drawing.Size(90, 21)
        Me.cboOpenFor07.TabIndex = 6
        Me.cboOpenFor07.Tag = "Open For Units"
        '
        'lblCloseFor07
        '
        Me.lblCloseFor07.AutoSize = True
        Me.lblCloseFor07.Location = New System.Drawing.Point(10, 105)
        Me.lblCloseFor07.Name = "lblCloseFor07"
        Me.lblCloseFor07.Size = New System.Drawing.Size(50, 13)
        Me.lblCloseFor07.TabIndex = 7
        Me.lblCloseFor07.Text = "Close For"
        '
        'nudCloseFor07
        '
        Me.nudCloseFor07.Location = New System.Drawing.Point(110, 102)
        Me.nudCloseFor07.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudCloseFor07.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCloseFor07.Name = "nudCloseFor07"
        Me.nudCloseFor07.Size = New System.Drawing.Size(70, 20)
        Me.nudCloseFor07.TabIndex = 8
        Me.nudCloseFor07.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboCloseFor07
        '
        Me.cboCloseFor07.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCloseFor07.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboCloseFor07.Location = New System.Drawing.Point(186, 102)
        Me.cboCloseFor07.Name = "cboCloseFor07"
        Me.cboCloseFor07.Size = New System.Drawing.Size(90, 21)
        Me.cboCloseFor07.TabIndex = 9
        Me.cboCloseFor07.Tag = "Close For Units"
        '
        'lblRepeatFor07
        '
        Me.lblRepeatFor07.AutoSize = True
        Me.lblRepeatFor07.Location = New System.Drawing.Point(10, 135)
        Me.lblRepeatFor07.Name = "lblRepeatFor07"
        Me.lblRepeatFor07.Size = New System.Drawing.Size(66, 13)
        Me.lblRepeatFor07.TabIndex = 10
        Me.lblRepeatFor07.Text = "Repeat Every"
        '
        'nudRepeatFor07
        '
        Me.nudRepeatFor07.Location = New System.Drawing.Point(110, 132)
        Me.nudRepeatFor07.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudRepeatFor07.Name = "nudRepeatFor07"
        Me.nudRepeatFor07.Size = New System.Drawing.Size(70, 20)
        Me.nudRepeatFor07.TabIndex = 11
        '
        'cboRepeatFor07
        '
        Me.cboRepeatFor07.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRepeatFor07.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours", "Degrees", "Times"})
        Me.cboRepeatFor07.Location = New System.Drawing.Point(186, 132)
        Me.cboRepeatFor07.Name = "cboRepeatFor07"
        Me.cboRepeatFor07.Size = New System.Drawing.Size(90, 21)
        Me.cboRepeatFor07.TabIndex = 12
        Me.cboRepeatFor07.Tag = "Repeat Units"
        '
        'lblControl07
        '
        Me.lblControl07.AutoSize = True
        Me.lblControl07.Location = New System.Drawing.Point(10, 165)
        Me.lblControl07.Name = "lblControl07"
        Me.lblControl07.Size = New System.Drawing.Size(60, 13)
        Me.lblControl07.TabIndex = 13
        Me.lblControl07.Text = "Control Pin"
        '
        'nudControl07
        '
        Me.nudControl07.Location = New System.Drawing.Point(110, 162)
        Me.nudControl07.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudControl07.Name = "nudControl07"
        Me.nudControl07.Size = New System.Drawing.Size(70, 20)
        Me.nudControl07.TabIndex = 14
        '
        'lblFeedBack07
        '
        Me.lblFeedBack07.AutoSize = True
        Me.lblFeedBack07.Location = New System.Drawing.Point(10, 195)
        Me.lblFeedBack07.Name = "lblFeedBack07"
        Me.lblFeedBack07.Size = New System.Drawing.Size(66, 13)
        Me.lblFeedBack07.TabIndex = 15
        Me.lblFeedBack07.Text = "Feedback Pin"
        '
        'nudFeedBack07
        '
        Me.nudFeedBack07.Location = New System.Drawing.Point(110, 192)
        Me.nudFeedBack07.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudFeedBack07.Name = "nudFeedBack07"
        Me.nudFeedBack07.Size = New System.Drawing.Size(70, 20)
        Me.nudFeedBack07.TabIndex = 16
        '
        'lblValveGroup07
        '
        Me.lblValveGroup07.AutoSize = True
        Me.lblValveGroup07.Location = New System.Drawing.Point(10, 225)
        Me.lblValveGroup07.Name = "lblValveGroup07"
        Me.lblValveGroup07.Size = New System.Drawing.Size(60, 13)
        Me.lblValveGroup07.TabIndex = 17
        Me.lblValveGroup07.Text = "Valve Group"
        '
        'nudValveGroup07
        '
        Me.nudValveGroup07.Location = New System.Drawing.Point(110, 222)
        Me.nudValveGroup07.Name = "nudValveGroup07"
        Me.nudValveGroup07.Size = New System.Drawing.Size(70, 20)
        Me.nudValveGroup07.TabIndex = 18
        '
        'tpValve07
        '
        Me.tpValve07.Controls.Add(Me.Panel7)
        Me.tpValve07.Location = New System.Drawing.Point(4, 22)
        Me.tpValve07.Name = "tpValve07"
        Me.tpValve07.Size = New System.Drawing.Size(298, 274)
        Me.tpValve07.TabIndex = 7
        Me.tpValve07.Text = "Valve 8"
        Me.tpValve07.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.lblVerTest08)
        Me.Panel7.Controls.Add(Me.cboVerTest08)
        Me.Panel7.Controls.Add(Me.lblTimeOut08)
        Me.Panel7.Controls.Add(Me.nudTimeOut08)
        Me.Panel7.Controls.Add(Me.lblOpenFor08)
        Me.Panel7.Controls.Add(Me.nudOpenFor08)
        Me.Panel7.Controls.Add(Me.cboOpenFor08)
        Me.Panel7.Controls.Add(Me.lblCloseFor08)
        Me.Panel7.Controls.Add(Me.nudCloseFor08)
        Me.Panel7.Controls.Add(Me.cboCloseFor08)
        Me.Panel7.Controls.Add(Me.lblRepeatFor08)
        Me.Panel7.Controls.Add(Me.nudRepeatFor08)
        Me.Panel7.Controls.Add(Me.cboRepeatFor08)
        Me.Panel7.Controls.Add(Me.lblControl08)
        Me.Panel7.Controls.Add(Me.nudControl08)
        Me.Panel7.Controls.Add(Me.lblFeedBack08)
        Me.Panel7.Controls.Add(Me.nudFeedBack08)
        Me.Panel7.Controls.Add(Me.lblValveGroup08)
        Me.Panel7.Controls.Add(Me.nudValveGroup08)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(298, 274)
        Me.Panel7.TabIndex = 0
        '
        'lblVerTest08
        '
        Me.lblVerTest08.AutoSize = True
        Me.lblVerTest08.Location = New System.Drawing.Point(10, 15)
        Me.lblVerTest08.Name = "lblVerTest08"
        Me.lblVerTest08.Size = New System.Drawing.Size(92, 13)
        Me.lblVerTest08.TabIndex = 0
        Me.lblVerTest08.Text = "Verification Test"
        '
        'cboVerTest08
        '
        Me.cboVerTest08.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVerTest08.Items.AddRange(New Object() {"Open", "Close", "None"})
        Me.cboVerTest08.Location = New System.Drawing.Point(110, 12)
        Me.cboVerTest08.Name = "cboVerTest08"
        Me.cboVerTest08.Size = New System.Drawing.Size(100, 21)
        Me.cboVerTest08.TabIndex = 1
        Me.cboVerTest08.Tag = "Verification Type"
        '
        'lblTimeOut08
        '
        Me.lblTimeOut08.AutoSize = True
        Me.lblTimeOut08.Location = New System.Drawing.Point(10, 45)
        Me.lblTimeOut08.Name = "lblTimeOut08"
        Me.lblTimeOut08.Size = New System.Drawing.Size(76, 13)
        Me.lblTimeOut08.TabIndex = 2
        Me.lblTimeOut08.Text = "Time Out (sec)"
        '
        'nudTimeOut08
        '
        Me.nudTimeOut08.Location = New System.Drawing.Point(110, 42)
        Me.nudTimeOut08.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.nudTimeOut08.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTimeOut08.Name = "nudTimeOut08"
        Me.nudTimeOut08.Size = New System.Drawing.Size(70, 20)
        Me.nudTimeOut08.TabIndex = 3
        Me.nudTimeOut08.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblOpenFor08
        '
        Me.lblOpenFor08.AutoSize = True
        Me.lblOpenFor08.Location = New System.Drawing.Point(10, 75)
        Me.lblOpenFor08.Name = "lblOpenFor08"
        Me.lblOpenFor08.Size = New System.Drawing.Size(44, 13)
        Me.lblOpenFor08.TabIndex = 4
        Me.lblOpenFor08.Text = "Open For"
        '
        'nudOpenFor08
        '
        Me.nudOpenFor08.Location = New System.Drawing.Point(110, 72)
        Me.nudOpenFor08.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudOpenFor08.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudOpenFor08.Name = "nudOpenFor08"
        Me.nudOpenFor08.Size = New System.Drawing.Size(70, 20)
        Me.nudOpenFor08.TabIndex = 5
        Me.nudOpenFor08.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboOpenFor08
        '
        Me.cboOpenFor08.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOpenFor08.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboOpenFor08.Location = New System.Drawing.Point(186, 72)
        Me.cboOpenFor08.Name = "cboOpenFor08"
        Me.cboOpenFor08.Size = New System.Drawing.Size(90, 21)
        Me.cboOpenFor08.TabIndex = 6
        Me.cboOpenFor08.Tag = "Open For Units"
        '
        'lblCloseFor08
        '
        Me.lblCloseFor08.AutoSize = True
        Me.lblCloseFor08.Location = New System.Drawing.Point(10, 105)
        Me.lblCloseFor08.Name = "lblCloseFor08"
        Me.lblCloseFor08.Size = New System.Drawing.Size(50, 13)
        Me.lblCloseFor08.TabIndex = 7
        Me.lblCloseFor08.Text = "Close For"
        '
        'nudCloseFor08
        '
        Me.nudCloseFor08.Location = New System.Drawing.Point(110, 102)
        Me.nudCloseFor08.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudCloseFor08.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCloseFor08.Name = "nudCloseFor08"
        Me.nudCloseFor08.Size = New System.Drawing.Size(70, 20)
        Me.nudCloseFor08.TabIndex = 8
        Me.nudCloseFor08.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboCloseFor08
        '
        Me.cboCloseFor08.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCloseFor08.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboCloseFor08.Location = New System.Drawing.Point(186, 102)
        Me.cboCloseFor08.Name = "cboCloseFor08"
        Me.cboCloseFor08.Size = New System.Drawing.Size(90, 21)
        Me.cboCloseFor08.TabIndex = 9
        Me.cboCloseFor08.Tag = "Close For Units"
        '
        'lblRepeatFor08
        '
        Me.lblRepeatFor08.AutoSize = True
        Me.lblRepeatFor08.Location = New System.Drawing.Point(10, 135)
        Me.lblRepeatFor08.Name = "lblRepeatFor08"
        Me.lblRepeatFor08.Size = New System.Drawing.Size(66, 13)
        Me.lblRepeatFor08.TabIndex = 10
        Me.lblRepeatFor08.Text = "Repeat Every"
        '
        'nudRepeatFor08
        '
        Me.nudRepeatFor08.Location = New System.Drawing.Point(110, 132)
        Me.nudRepeatFor08.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudRepeatFor08.Name = "nudRepeatFor08"
        Me.nudRepeatFor08.Size = New System.Drawing.Size(70, 20)
        Me.nudRepeatFor08.TabIndex = 11
        '
        'cboRepeatFor08
        '
        Me.cboRepeatFor08.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRepeatFor08.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours", "Degrees", "Times"})
        Me.cboRepeatFor08.Location = New System.Drawing.Point(186, 132)
        Me.cboRepeatFor08.Name = "cboRepeatFor08"
        Me.cboRepeatFor08.Size = New System.Drawing.Size(90, 21)
        Me.cboRepeatFor08.TabIndex = 12
        Me.cboRepeatFor08.Tag = "Repeat Units"
        '
        'lblControl08
        '
        Me.lblControl08.AutoSize = True
        Me.lblControl08.Location = New System.Drawing.Point(10, 165)
        Me.lblControl08.Name = "lblControl08"
        Me.lblControl08.Size = New System.Drawing.Size(60, 13)
        Me.lblControl08.TabIndex = 13
        Me.lblControl08.Text = "Control Pin"
        '
        'nudControl08
        '
        Me.nudControl08.Location = New System.Drawing.Point(110, 162)
        Me.nudControl08.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudControl08.Name = "nudControl08"
        Me.nudControl08.Size = New System.Drawing.Size(70, 20)
        Me.nudControl08.TabIndex = 14
        '
        'lblFeedBack08
        '
        Me.lblFeedBack08.AutoSize = True
        Me.lblFeedBack08.Location = New System.Drawing.Point(10, 195)
        Me.lblFeedBack08.Name = "lblFeedBack08"
        Me.lblFeedBack08.Size = New System.Drawing.Size(66, 13)
        Me.lblFeedBack08.TabIndex = 15
        Me.lblFeedBack08.Text = "Feedback Pin"
        '
        'nudFeedBack08
        '
        Me.nudFeedBack08.Location = New System.Drawing.Point(110, 192)
        Me.nudFeedBack08.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudFeedBack08.Name = "nudFeedBack08"
        Me.nudFeedBack08.Size = New System.Drawing.Size(70, 20)
        Me.nudFeedBack08.TabIndex = 16
        '
        'lblValveGroup08
        '
        Me.lblValveGroup08.AutoSize = True
        Me.lblValveGroup08.Location = New System.Drawing.Point(10, 225)
        Me.lblValveGroup08.Name = "lblValveGroup08"
        Me.lblValveGroup08.Size = New System.Drawing.Size(60, 13)
        Me.lblValveGroup08.TabIndex = 17
        Me.lblValveGroup08.Text = "Valve Group"
        '
        'nudValveGroup08
        '
        Me.nudValveGroup08.Location = New System.Drawing.Point(110, 222)
        Me.nudValveGroup08.Name = "nudValveGroup08"
        Me.nudValveGroup08.Size = New System.Drawing.Size(70, 20)
        Me.nudValveGroup08.TabIndex = 18
        '
        'tpValve08
        '
        Me.tpValve08.Controls.Add(Me.Panel8)
        Me.tpValve08.Location = New System.Drawing.Point(4, 22)
        Me.tpValve08.Name = "tpValve08"
        Me.tpValve08.Size = New System.Drawing.Size(298, 274)
        Me.tpValve08.TabIndex = 8
        Me.tpValve08.Text = "Valve 9"
        Me.tpValve08.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.lblVerTest09)
        Me.Panel8.Controls.Add(Me.cboVerTest09)
        Me.Panel8.Controls.Add(Me.lblTimeOut09)
        Me.Panel8.Controls.Add(Me.nudTimeOut09)
        Me.Panel8.Controls.Add(Me.lblOpenFor09)
        Me.Panel8.Controls.Add(Me.nudOpenFor09)
        Me.Panel8.Controls.Add(Me.cboOpenFor09)
        Me.Panel8.Controls.Add(Me.lblCloseFor09)
        Me.Panel8.Controls.Add(Me.nudCloseFor09)
        Me.Panel8.Controls.Add(Me.cboCloseFor09)
        Me.Panel8.Controls.Add(Me.lblRepeatFor09)
        Me.Panel8.Controls.Add(Me.nudRepeatFor09)
        Me.Panel8.Controls.Add(Me.cboRepeatFor09)
        Me.Panel8.Controls.Add(Me.lblControl09)
        Me.Panel8.Controls.Add(Me.nudControl09)
        Me.Panel8.Controls.Add(Me.lblFeedBack09)
        Me.Panel8.Controls.Add(Me.nudFeedBack09)
        Me.Panel8.Controls.Add(Me.lblValveGroup09)
        Me.Panel8.Controls.Add(Me.nudValveGroup09)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(298, 274)
        Me.Panel8.TabIndex = 0
        '
        'lblVerTest09
        '
        Me.lblVerTest09.AutoSize = True
        Me.lblVerTest09.Location = New System.Drawing.Point(10, 15)
        Me.lblVerTest09.Name = "lblVerTest09"
        Me.lblVerTest09.Size = New System.Drawing.Size(92, 13)
        Me.lblVerTest09.TabIndex = 0
        Me.lblVerTest09.Text = "Verification Test"
        '
        'cboVerTest09
        '
        Me.cboVerTest09.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVerTest09.Items.AddRange(New Object() {"Open", "Close", "None"})
        Me.cboVerTest09.Location = New System.Drawing.Point(110, 12)
        Me.cboVerTest09.Name = "cboVerTest09"
        Me.cboVerTest09.Size = New System.Drawing.Size(100, 21)
        Me.cboVerTest09.TabIndex = 1
        Me.cboVerTest09.Tag = "Verification Type"
        '
        'lblTimeOut09
        '
        Me.lblTimeOut09.AutoSize = True
        Me.lblTimeOut09.Location = New System.Drawing.Point(10, 45)
        Me.lblTimeOut09.Name = "lblTimeOut09"
        Me.lblTimeOut09.Size = New System.Drawing.Size(76, 13)
        Me.lblTimeOut09.TabIndex = 2
        Me.lblTimeOut09.Text = "Time Out (sec)"
        '
        'nudTimeOut09
        '
        Me.nudTimeOut09.Location = New System.Drawing.Point(110, 42)
        Me.nudTimeOut09.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.nudTimeOut09.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTimeOut09.Name = "nudTimeOut09"
        Me.nudTimeOut09.Size = New System.Drawing.Size(70, 20)
        Me.nudTimeOut09.TabIndex = 3
        Me.nudTimeOut09.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblOpenFor09
        '
        Me.lblOpenFor09.AutoSize = True
        Me.lblOpenFor09.Location = New System.Drawing.Point(10, 75)
        Me.lblOpenFor09.Name = "lblOpenFor09"
        Me.lblOpenFor09.Size = New System.Drawing.Size(44, 13)
        Me.lblOpenFor09.TabIndex = 4
        Me.lblOpenFor09.Text = "Open For"
        '
        'nudOpenFor09
        '
        Me.nudOpenFor09.Location = New System.Drawing.Point(110, 72)
        Me.nudOpenFor09.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudOpenFor09.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudOpenFor09.Name = "nudOpenFor09"
        Me.nudOpenFor09.Size = New System.Drawing.Size(70, 20)
        Me.nudOpenFor09.TabIndex = 5
        Me.nudOpenFor09.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboOpenFor09
        '
        Me.cboOpenFor09.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOpenFor09.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboOpenFor09.Location = New System.Drawing.Point(186, 72)
        Me.cboOpenFor09.Name = "cboOpenFor09"
        Me.cboOpenFor09.Size = New System.Drawing.Size(90, 21)
        Me.cboOpenFor09.TabIndex = 6
        Me.cboOpenFor09.Tag = "Open For Units"
        '
        'lblCloseFor09
        '
        Me.lblCloseFor09.AutoSize = True
        Me.lblCloseFor09.Location = New System.Drawing.Point(10, 105)
        Me.lblCloseFor09.Name = "lblCloseFor09"
        Me.lblCloseFor09.Size = New System.Drawing.Size(50, 13)
        Me.lblCloseFor09.TabIndex = 7
        Me.lblCloseFor09.Text = "Close For"
        '
        'nudCloseFor09
        '
        Me.nudCloseFor09.Location = New System.Drawing.Point(110, 102)
        Me.nudCloseFor09.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudCloseFor09.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCloseFor09.Name = "nudCloseFor09"
        Me.nudCloseFor09.Size = New System.Drawing.Size(70, 20)
        Me.nudCloseFor09.TabIndex = 8
        Me.nudCloseFor09.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboCloseFor09
        '
        Me.cboCloseFor09.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCloseFor09.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboCloseFor09.Location = New System.Drawing.Point(186, 102)
        Me.cboCloseFor09.Name = "cboCloseFor09"
        Me.cboCloseFor09.Size = New System.Drawing.Size(90, 21)
        Me.cboCloseFor09.TabIndex = 9
        Me.cboCloseFor09.Tag = "Close For Units"
        '
        'lblRepeatFor09
        '
        Me.lblRepeatFor09.AutoSize = True
        Me.lblRepeatFor09.Location = New System.Drawing.Point(10, 135)
        Me.lblRepeatFor09.Name = "lblRepeatFor09"
        Me.lblRepeatFor09.Size = New System.Drawing.Size(66, 13)
        Me.lblRepeatFor09.TabIndex = 10
        Me.lblRepeatFor09.Text = "Repeat Every"
        '
        'nudRepeatFor09
        '
        Me.nudRepeatFor09.Location = New System.Drawing.Point(110, 132)
        Me.nudRepeatFor09.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudRepeatFor09.Name = "nudRepeatFor09"
        Me.nudRepeatFor09.Size = New System.Drawing.Size(70, 20)
        Me.nudRepeatFor09.TabIndex = 11
        '
        'cboRepeatFor09
        '
        Me.cboRepeatFor09.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRepeatFor09.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours", "Degrees", "Times"})
        Me.cboRepeatFor09.Location = New System.Drawing.Point(186, 132)
        Me.cboRepeatFor09.Name = "cboRepeatFor09"
        Me.cboRepeatFor09.Size = New System.Drawing.Size(90, 21)
        Me.cboRepeatFor09.TabIndex = 12
        Me.cboRepeatFor09.Tag = "Repeat Units"
        '
        'lblControl09
        '
        Me.lblControl09.AutoSize = True
        Me.lblControl09.Location = New System.Drawing.Point(10, 165)
        Me.lblControl09.Name = "lblControl09"
        Me.lblControl09.Size = New System.Drawing.Size(60, 13)
        Me.lblControl09.TabIndex = 13
        Me.lblControl09.Text = "Control Pin"
        '
        'nudControl09
        '
        Me.nudControl09.Location = New System.Drawing.Point(110, 162)
        Me.nudControl09.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudControl09.Name = "nudControl09"
        Me.nudControl09.Size = New System.Drawing.Size(70, 20)
        Me.nudControl09.TabIndex = 14
        '
        'lblFeedBack09
        '
        Me.lblFeedBack09.AutoSize = True
        Me.lblFeedBack09.Location = New System.Drawing.Point(10, 195)
        Me.lblFeedBack09.Name = "lblFeedBack09"
        Me.lblFeedBack09.Size = New System.Drawing.Size(66, 13)
        Me.lblFeedBack09.TabIndex = 15
        Me.lblFeedBack09.Text = "Feedback Pin"
        '
        'nudFeedBack09
        '
        Me.nudFeedBack09.Location = New System.Drawing.Point(110, 192)
        Me.nudFeedBack09.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudFeedBack09.Name = "nudFeedBack09"
        Me.nudFeedBack09.Size = New System.Drawing.Size(70, 20)
        Me.nudFeedBack09.TabIndex = 16
        '
        'lblValveGroup09
        '
        Me.lblValveGroup09.AutoSize = True
        Me.lblValveGroup09.Location = New System.Drawing.Point(10, 225)
        Me.lblValveGroup09.Name = "lblValveGroup09"
        Me.lblValveGroup09.Size = New System.Drawing.Size(60, 13)
        Me.lblValveGroup09.TabIndex = 17
        Me.lblValveGroup09.Text = "Valve Group"
        '
        'nudValveGroup09
        '
        Me.nudValveGroup09.Location = New System.Drawing.Point(110, 222)
        Me.nudValveGroup09.Name = "nudValveGroup09"
        Me.nudValveGroup09.Size = New System.Drawing.Size(70, 20)
        Me.nudValveGroup09.TabIndex = 18
        '
        'tpValve09
        '
        Me.tpValve09.Controls.Add(Me.Panel9)
        Me.tpValve09.Location = New System.Drawing.Point(4, 22)
        Me.tpValve09.Name = "tpValve09"
        Me.tpValve09.Size = New System.Drawing.Size(298, 274)
        Me.tpValve09.TabIndex = 9
        Me.tpValve09.Text = "Valve 10"
        Me.tpValve09.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.lblVerTest10)
        Me.Panel9.Controls.Add(Me.cboVerTest10)
        Me.Panel9.Controls.Add(Me.lblTimeOut10)
        Me.Panel9.Controls.Add(Me.nudTimeOut10)
        Me.Panel9.Controls.Add(Me.lblOpenFor10)
        Me.Panel9.Controls.Add(Me.nudOpenFor10)
        Me.Panel9.Controls.Add(Me.cboOpenFor10)
        Me.Panel9.Controls.Add(Me.lblCloseFor10)
        Me.Panel9.Controls.Add(Me.nudCloseFor10)
        Me.Panel9.Controls.Add(Me.cboCloseFor10)
        Me.Panel9.Controls.Add(Me.lblRepeatFor10)
        Me.Panel9.Controls.Add(Me.nudRepeatFor10)
        Me.Panel9.Controls.Add(Me.cboRepeatFor10)
        Me.Panel9.Controls.Add(Me.lblControl10)
        Me.Panel9.Controls.Add(Me.nudControl10)
        Me.Panel9.Controls.Add(Me.lblFeedBack10)
        Me.Panel9.Controls.Add(Me.nudFeedBack10)
        Me.Panel9.Controls.Add(Me.lblValveGroup10)
        Me.Panel9.Controls.Add(Me.nudValveGroup10)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(298, 274)
        Me.Panel9.TabIndex = 0
        '
        'lblVerTest10
        '
        Me.lblVerTest10.AutoSize = True
        Me.lblVerTest10.Location = New System.Drawing.Point(10, 15)
        Me.lblVerTest10.Name = "lblVerTest10"
        Me.lblVerTest10.Size = New System.Drawing.Size(92, 13)
        Me.lblVerTest10.TabIndex = 0
        Me.lblVerTest10.Text = "Verification Test"
        '
        'cboVerTest10
        '
        Me.cboVerTest10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVerTest10.Items.AddRange(New Object() {"Open", "Close", "None"})
        Me.cboVerTest10.Location = New System.Drawing.Point(110, 12)
        Me.cboVerTest10.Name = "cboVerTest10"
        Me.cboVerTest10.Size = New System.Drawing.Size(100, 21)
        Me.cboVerTest10.TabIndex = 1
        Me.cboVerTest10.Tag = "Verification Type"
        '
        'lblTimeOut10
        '
        Me.lblTimeOut10.AutoSize = True
        Me.lblTimeOut10.Location = New System.Drawing.Point(10, 45)
        Me.lblTimeOut10.Name = "lblTimeOut10"
        Me.lblTimeOut10.Size = New System.Drawing.Size(76, 13)
        Me.lblTimeOut10.TabIndex = 2
        Me.lblTimeOut10.Text = "Time Out (sec)"
        '
        'nudTimeOut10
        '
        Me.nudTimeOut10.Location = New System.Drawing.Point(110, 42)
        Me.nudTimeOut10.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.nudTimeOut10.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTimeOut10.Name = "nudTimeOut10"
        Me.nudTimeOut10.Size = New System.Drawing.Size(70, 20)
        Me.nudTimeOut10.TabIndex = 3
        Me.nudTimeOut10.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblOpenFor10
        '
        Me.lblOpenFor10.AutoSize = True
        Me.lblOpenFor10.Location = New System.Drawing.Point(10, 75)
        Me.lblOpenFor10.Name = "lblOpenFor10"
        Me.lblOpenFor10.Size = New System.Drawing.Size(44, 13)
        Me.lblOpenFor10.TabIndex = 4
        Me.lblOpenFor10.Text = "Open For"
        '
        'nudOpenFor10
        '
        Me.nudOpenFor10.Location = New System.Drawing.Point(110, 72)
        Me.nudOpenFor10.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudOpenFor10.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudOpenFor10.Name = "nudOpenFor10"
        Me.nudOpenFor10.Size = New System.Drawing.Size(70, 20)
        Me.nudOpenFor10.TabIndex = 5
        Me.nudOpenFor10.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboOpenFor10
        '
        Me.cboOpenFor10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOpenFor10.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboOpenFor10.Location = New System.Drawing.Point(186, 72)
        Me.cboOpenFor10.Name = "cboOpenFor10"
        Me.cboOpenFor10.Size = New System.Drawing.Size(90, 21)
        Me.cboOpenFor10.TabIndex = 6
        Me.cboOpenFor10.Tag = "Open For Units"
        '
        'lblCloseFor10
        '
        Me.lblCloseFor10.AutoSize = True
        Me.lblCloseFor10.Location = New System.Drawing.Point(10, 105)
        Me.lblCloseFor10.Name = "lblCloseFor10"
        Me.lblCloseFor10.Size = New System.Drawing.Size(50, 13)
        Me.lblCloseFor10.TabIndex = 7
        Me.lblCloseFor10.Text = "Close For"
        '
        'nudCloseFor10
        '
        Me.nudCloseFor10.Location = New System.Drawing.Point(110, 102)
        Me.nudCloseFor10.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudCloseFor10.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCloseFor10.Name = "nudCloseFor10"
        Me.nudCloseFor10.Size = New System.Drawing.Size(70, 20)
        Me.nudCloseFor10.TabIndex = 8
        Me.nudCloseFor10.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboCloseFor10
        '
        Me.cboCloseFor10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCloseFor10.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours"})
        Me.cboCloseFor10.Location = New System.Drawing.Point(186, 102)
        Me.cboCloseFor10.Name = "cboCloseFor10"
        Me.cboCloseFor10.Size = New System.Drawing.Size(90, 21)
        Me.cboCloseFor10.TabIndex = 9
        Me.cboCloseFor10.Tag = "Close For Units"
        '
        'lblRepeatFor10
        '
        Me.lblRepeatFor10.AutoSize = True
        Me.lblRepeatFor10.Location = New System.Drawing.Point(10, 135)
        Me.lblRepeatFor10.Name = "lblRepeatFor10"
        Me.lblRepeatFor10.Size = New System.Drawing.Size(66, 13)
        Me.lblRepeatFor10.TabIndex = 10
        Me.lblRepeatFor10.Text = "Repeat Every"
        '
        'nudRepeatFor10
        '
        Me.nudRepeatFor10.Location = New System.Drawing.Point(110, 132)
        Me.nudRepeatFor10.Maximum = New Decimal(New Integer() {596, 0, 0, 0})
        Me.nudRepeatFor10.Name = "nudRepeatFor10"
        Me.nudRepeatFor10.Size = New System.Drawing.Size(70, 20)
        Me.nudRepeatFor10.TabIndex = 11
        '
        'cboRepeatFor10
        '
        Me.cboRepeatFor10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRepeatFor10.Items.AddRange(New Object() {"Seconds", "Minutes", "Hours", "Degrees", "Times"})
        Me.cboRepeatFor10.Location = New System.Drawing.Point(186, 132)
        Me.cboRepeatFor10.Name = "cboRepeatFor10"
        Me.cboRepeatFor10.Size = New System.Drawing.Size(90, 21)
        Me.cboRepeatFor10.TabIndex = 12
        Me.cboRepeatFor10.Tag = "Repeat Units"
        '
        'lblControl10
        '
        Me.lblControl10.AutoSize = True
        Me.lblControl10.Location = New System.Drawing.Point(10, 165)
        Me.lblControl10.Name = "lblControl10"
        Me.lblControl10.Size = New System.Drawing.Size(60, 13)
        Me.lblControl10.TabIndex = 13
        Me.lblControl10.Text = "Control Pin"
        '
        'nudControl10
        '
        Me.nudControl10.Location = New System.Drawing.Point(110, 162)
        Me.nudControl10.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudControl10.Name = "nudControl10"
        Me.nudControl10.Size = New System.Drawing.Size(70, 20)
        Me.nudControl10.TabIndex = 14
        '
        'lblFeedBack10
        '
        Me.lblFeedBack10.AutoSize = True
        Me.lblFeedBack10.Location = New System.Drawing.Point(10, 195)
        Me.lblFeedBack10.Name = "lblFeedBack10"
        Me.lblFeedBack10.Size = New System.Drawing.Size(66, 13)
        Me.lblFeedBack10.TabIndex = 15
        Me.lblFeedBack10.Text = "Feedback Pin"
        '
        'nudFeedBack10
        '
        Me.nudFeedBack10.Location = New System.Drawing.Point(110, 192)
        Me.nudFeedBack10.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudFeedBack10.Name = "nudFeedBack10"
        Me.nudFeedBack10.Size = New System.Drawing.Size(70, 20)
        Me.nudFeedBack10.TabIndex = 16
        '
        'lblValveGroup10
        '
        Me.lblValveGroup10.AutoSize = True
        Me.lblValveGroup10.Location = New System.Drawing.Point(10, 225)
        Me.lblValveGroup10.Name = "lblValveGroup10"
        Me.lblValveGroup10.Size = New System.Drawing.Size(60, 13)
        Me.lblValveGroup10.TabIndex = 17
        Me.lblValveGroup10.Text = "Valve Group"
        '
        'nudValveGroup10
        '
        Me.nudValveGroup10.Location = New System.Drawing.Point(110, 222)
        Me.nudValveGroup10.Name = "nudValveGroup10"
        Me.nudValveGroup10.Size = New System.Drawing.Size(70, 20)
        Me.nudValveGroup10.TabIndex = 18
        '
        'Save
        '
        Me.Save.Location = New System.Drawing.Point(12, 318)
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(75, 23)
        Me.Save.TabIndex = 1
        Me.Save.Text = "Save"
        Me.Save.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(243, 318)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssRecCount, Me.tsslblRecords, Me.tssLblFiller, Me.tssMessage})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 351)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(330, 24)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tssRecCount
        '
        Me.tssRecCount.Name = "tssRecCount"
        Me.tssRecCount.Size = New System.Drawing.Size(13, 19)
        Me.tssRecCount.Text = "0"
        '
        'tsslblRecords
        '
        Me.tsslblRecords.Name = "tsslblRecords"
        Me.tsslblRecords.Size = New System.Drawing.Size(89, 19)
        Me.tsslblRecords.Text = "Valve Records"
        '
        'tssLblFiller
        '
        Me.tssLblFiller.Name = "tssLblFiller"
        Me.tssLblFiller.Size = New System.Drawing.Size(19, 19)
        Me.tssLblFiller.Text = "    "
        '
        'tssMessage
        '
        Me.tssMessage.Name = "tssMessage"
        Me.tssMessage.Size = New System.Drawing.Size(194, 19)
        Me.tssMessage.Spring = True
        Me.tssMessage.Text = " "
        '
        'frmValveTestDef
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(330, 375)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Save)
        Me.Controls.Add(Me.tcValves)
        Me.Name = "frmValveTestDef"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Valve Test Definition"
        Me.tcValves.ResumeLayout(False)
        Me.tpValve00.ResumeLayout(False)
        Me.Panel0.ResumeLayout(False)
        Me.Panel0.PerformLayout()
        Me.tpValve01.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tpValve02.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.tpValve03.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.tpValve04.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.tpValve05.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.tpValve06.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.tpValve07.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.tpValve08.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.tpValve09.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tcValves As System.Windows.Forms.TabControl
    Friend WithEvents tpValve00 As System.Windows.Forms.TabPage
    Friend WithEvents Panel0 As System.Windows.Forms.Panel
    Friend WithEvents nudTimeOut01 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTimeOut01 As System.Windows.Forms.Label
    Friend WithEvents cboVerTest01 As System.Windows.Forms.ComboBox
    Friend WithEvents lblVerTest01 As System.Windows.Forms.Label
    Friend WithEvents cboRepeatFor01 As System.Windows.Forms.ComboBox
    Friend WithEvents nudRepeatFor01 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRepeatFor01 As System.Windows.Forms.Label
    Friend WithEvents cboCloseFor01 As System.Windows.Forms.ComboBox
    Friend WithEvents nudCloseFor01 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCloseFor01 As System.Windows.Forms.Label
    Friend WithEvents cboOpenFor01 As System.Windows.Forms.ComboBox
    Friend WithEvents nudOpenFor01 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOpenFor01 As System.Windows.Forms.Label
    Friend WithEvents tpValve01 As System.Windows.Forms.TabPage
    Friend WithEvents tpValve02 As System.Windows.Forms.TabPage
    Friend WithEvents tpValve03 As System.Windows.Forms.TabPage
    Friend WithEvents tpValve04 As System.Windows.Forms.TabPage
    Friend WithEvents tpValve05 As System.Windows.Forms.TabPage
    Friend WithEvents tpValve06 As System.Windows.Forms.TabPage
    Friend WithEvents tpValve07 As System.Windows.Forms.TabPage
    Friend WithEvents tpValve08 As System.Windows.Forms.TabPage
    Friend WithEvents tpValve09 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents nudTimeOut02 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTimeOut02 As System.Windows.Forms.Label
    Friend WithEvents cboVerTest02 As System.Windows.Forms.ComboBox
    Friend WithEvents lblVerTest02 As System.Windows.Forms.Label
    Friend WithEvents cboRepeatFor02 As System.Windows.Forms.ComboBox
    Friend WithEvents nudRepeatFor02 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRepeatFor02 As System.Windows.Forms.Label
    Friend WithEvents cboCloseFor02 As System.Windows.Forms.ComboBox
    Friend WithEvents nudCloseFor02 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCloseFor02 As System.Windows.Forms.Label
    Friend WithEvents cboOpenFor02 As System.Windows.Forms.ComboBox
    Friend WithEvents nudOpenFor02 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOpenFor02 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents nudTimeOut03 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTimeOut03 As System.Windows.Forms.Label
    Friend WithEvents cboVerTest03 As System.Windows.Forms.ComboBox
    Friend WithEvents lblVerTest03 As System.Windows.Forms.Label
    Friend WithEvents cboRepeatFor03 As System.Windows.Forms.ComboBox
    Friend WithEvents nudRepeatFor03 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRepeatFor03 As System.Windows.Forms.Label
    Friend WithEvents cboCloseFor03 As System.Windows.Forms.ComboBox
    Friend WithEvents nudCloseFor03 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCloseFor03 As System.Windows.Forms.Label
    Friend WithEvents cboOpenFor03 As System.Windows.Forms.ComboBox
    Friend WithEvents nudOpenFor03 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOpenFor03 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents nudTimeOut04 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTimeOut04 As System.Windows.Forms.Label
    Friend WithEvents cboVerTest04 As System.Windows.Forms.ComboBox
    Friend WithEvents lblVerTest04 As System.Windows.Forms.Label
    Friend WithEvents cboRepeatFor04 As System.Windows.Forms.ComboBox
    Friend WithEvents nudRepeatFor04 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRepeatFor04 As System.Windows.Forms.Label
    Friend WithEvents cboCloseFor04 As System.Windows.Forms.ComboBox
    Friend WithEvents nudCloseFor04 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCloseFor04 As System.Windows.Forms.Label
    Friend WithEvents cboOpenFor04 As System.Windows.Forms.ComboBox
    Friend WithEvents nudOpenFor04 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOpenFor04 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents nudTimeOut05 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTimeOut05 As System.Windows.Forms.Label
    Friend WithEvents cboVerTest05 As System.Windows.Forms.ComboBox
    Friend WithEvents lblVerTest05 As System.Windows.Forms.Label
    Friend WithEvents cboRepeatFor05 As System.Windows.Forms.ComboBox
    Friend WithEvents nudRepeatFor05 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRepeatFor05 As System.Windows.Forms.Label
    Friend WithEvents cboCloseFor05 As System.Windows.Forms.ComboBox
    Friend WithEvents nudCloseFor05 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCloseFor05 As System.Windows.Forms.Label
    Friend WithEvents cboOpenFor05 As System.Windows.Forms.ComboBox
    Friend WithEvents nudOpenFor05 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOpenFor05 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents nudTimeOut06 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTimeOut06 As System.Windows.Forms.Label
    Friend WithEvents cboVerTest06 As System.Windows.Forms.ComboBox
    Friend WithEvents lblVerTest06 As System.Windows.Forms.Label
    Friend WithEvents cboRepeatFor06 As System.Windows.Forms.ComboBox
    Friend WithEvents nudRepeatFor06 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRepeatFor06 As System.Windows.Forms.Label
    Friend WithEvents cboCloseFor06 As System.Windows.Forms.ComboBox
    Friend WithEvents nudCloseFor06 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCloseFor06 As System.Windows.Forms.Label
    Friend WithEvents cboOpenFor06 As System.Windows.Forms.ComboBox
    Friend WithEvents nudOpenFor06 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOpenFor06 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
End Class
