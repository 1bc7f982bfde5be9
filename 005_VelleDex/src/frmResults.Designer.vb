<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResults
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResults))
        Me.lblResultName = New System.Windows.Forms.Label()
        Me.txtResultName = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.btnValveID = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.lblRecentResults = New System.Windows.Forms.Label()
        Me.lbxRecentResults = New System.Windows.Forms.ListBox()
        Me.btnTCId = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblResultName
        '
        Me.lblResultName.AutoSize = True
        Me.lblResultName.Location = New System.Drawing.Point(181, 15)
        Me.lblResultName.Name = "lblResultName"
        Me.lblResultName.Size = New System.Drawing.Size(68, 13)
        Me.lblResultName.TabIndex = 0
        Me.lblResultName.Text = "Result Name"
        '
        'txtResultName
        '
        Me.txtResultName.Location = New System.Drawing.Point(255, 12)
        Me.txtResultName.Name = "txtResultName"
        Me.txtResultName.Size = New System.Drawing.Size(245, 20)
        Me.txtResultName.TabIndex = 1
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(191, 40)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 2
        Me.lblDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(194, 56)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(292, 156)
        Me.txtDescription.TabIndex = 3
        '
        'btnValveID
        '
        Me.btnValveID.Location = New System.Drawing.Point(15, 243)
        Me.btnValveID.Name = "btnValveID"
        Me.btnValveID.Size = New System.Drawing.Size(75, 42)
        Me.btnValveID.TabIndex = 4
        Me.btnValveID.Text = "Add Valve IDs"
        Me.btnValveID.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(219, 243)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 42)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnContinue
        '
        Me.btnContinue.Location = New System.Drawing.Point(318, 243)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(75, 42)
        Me.btnContinue.TabIndex = 6
        Me.btnContinue.Text = "Continue"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(423, 243)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 42)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "Delete and Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'lblRecentResults
        '
        Me.lblRecentResults.AutoSize = True
        Me.lblRecentResults.Location = New System.Drawing.Point(12, 15)
        Me.lblRecentResults.Name = "lblRecentResults"
        Me.lblRecentResults.Size = New System.Drawing.Size(111, 13)
        Me.lblRecentResults.TabIndex = 8
        Me.lblRecentResults.Text = "Recent Result Names"
        '
        'lbxRecentResults
        '
        Me.lbxRecentResults.FormattingEnabled = True
        Me.lbxRecentResults.Location = New System.Drawing.Point(15, 40)
        Me.lbxRecentResults.Name = "lbxRecentResults"
        Me.lbxRecentResults.Size = New System.Drawing.Size(153, 147)
        Me.lbxRecentResults.TabIndex = 9
        '
        'btnTCId
        '
        Me.btnTCId.Location = New System.Drawing.Point(113, 243)
        Me.btnTCId.Name = "btnTCId"
        Me.btnTCId.Size = New System.Drawing.Size(75, 42)
        Me.btnTCId.TabIndex = 10
        Me.btnTCId.Text = "Add Thermal Couple IDs"
        Me.btnTCId.UseVisualStyleBackColor = True
        '
        'frmResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(512, 327)
        Me.Controls.Add(Me.btnTCId)
        Me.Controls.Add(Me.lbxRecentResults)
        Me.Controls.Add(Me.lblRecentResults)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnValveID)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtResultName)
        Me.Controls.Add(Me.lblResultName)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmResults"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Results"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblResultName As System.Windows.Forms.Label
    Friend WithEvents txtResultName As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnValveID As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblRecentResults As System.Windows.Forms.Label
    Friend WithEvents lbxRecentResults As System.Windows.Forms.ListBox
    Friend WithEvents btnTCId As System.Windows.Forms.Button
End Class
