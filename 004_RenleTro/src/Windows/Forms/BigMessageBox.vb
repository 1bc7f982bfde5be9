Namespace Windows.Forms
    ''' <summary>
    ''' A MessageBox in a larger font: a small modal form built in code, returning the DialogResult
    ''' of the button pressed.
    ''' </summary>
    Public Class BigMessageBox
        Private Const FONT_SIZE As Single = 14.0F

        Public Shared Function Show(ByVal Text As String, ByVal Caption As String, ByVal Buttons As MessageBoxButtons, ByVal Icon As MessageBoxIcon) As DialogResult
            Return Show(Text, Caption, Buttons, Icon, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
        End Function

        Public Shared Function Show(ByVal Text As String, ByVal Caption As String, ByVal Buttons As MessageBoxButtons, ByVal Icon As MessageBoxIcon, ByVal DefaultButton As MessageBoxDefaultButton) As DialogResult
            Return Show(Text, Caption, Buttons, Icon, DefaultButton, CType(0, MessageBoxOptions))
        End Function

        Public Shared Function Show(ByVal Text As String, ByVal Caption As String, ByVal Buttons As MessageBoxButtons, ByVal Icon As MessageBoxIcon, ByVal DefaultButton As MessageBoxDefaultButton, ByVal Options As MessageBoxOptions) As DialogResult
            Using Dialog As New Form()
                Dialog.Text = Caption
                Dialog.Font = New Font(SystemFonts.MessageBoxFont.FontFamily, FONT_SIZE)
                Dialog.FormBorderStyle = FormBorderStyle.FixedDialog
                Dialog.StartPosition = FormStartPosition.CenterScreen
                Dialog.MinimizeBox = False
                Dialog.MaximizeBox = False
                Dialog.ShowInTaskbar = False
                Dialog.TopMost = (Options And (MessageBoxOptions.DefaultDesktopOnly Or MessageBoxOptions.ServiceNotification)) <> 0
                If (Options And MessageBoxOptions.RtlReading) <> 0 Then Dialog.RightToLeft = RightToLeft.Yes

                Dim Layout As New TableLayoutPanel With {.AutoSize = True, .ColumnCount = 2, .RowCount = 2, .Location = New Point(12, 12)}
                Dim SysIcon As Icon = IconFor(Icon)
                If SysIcon IsNot Nothing Then
                    Layout.Controls.Add(New PictureBox With {.Image = SysIcon.ToBitmap(), .SizeMode = PictureBoxSizeMode.AutoSize, .Margin = New Padding(6)}, 0, 0)
                End If
                Dim Message As New Label With {.Text = Text, .AutoSize = True, .MaximumSize = New Size(700, 0), .Margin = New Padding(6)}
                If (Options And MessageBoxOptions.RightAlign) <> 0 Then Message.TextAlign = ContentAlignment.TopRight
                Layout.Controls.Add(Message, 1, 0)

                Dim ButtonRow As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False, .Anchor = AnchorStyles.Right}
                Dim Results() As DialogResult = ResultsFor(Buttons)
                Dim Created As New List(Of Button)
                For Each Result As DialogResult In Results
                    Created.Add(New Button With {.Text = Result.ToString(), .DialogResult = Result, .AutoSize = True, .MinimumSize = New Size(100, 0)})
                    ButtonRow.Controls.Add(Created(Created.Count - 1))
                Next
                Layout.Controls.Add(ButtonRow, 0, 1)
                Layout.SetColumnSpan(ButtonRow, 2)
                Dialog.Controls.Add(Layout)
                Dialog.ClientSize = New Size(Layout.PreferredSize.Width + 24, Layout.PreferredSize.Height + 24)

                Dim DefaultIndex As Integer = Math.Min(Created.Count - 1, CInt(DefaultButton) \ &H100)
                Dialog.AcceptButton = Created(DefaultIndex)
                Dialog.ActiveControl = Created(DefaultIndex)
                If Results.Contains(DialogResult.Cancel) Then
                    Dialog.CancelButton = Created(Array.IndexOf(Results, DialogResult.Cancel))
                ElseIf Results.Length = 1 Then
                    Dialog.CancelButton = Created(0)
                End If

                Dim Answer As DialogResult = Dialog.ShowDialog()
                ' Closing the box with its close button counts as Cancel, or OK when it has only OK.
                If Answer = DialogResult.Cancel AndAlso Not Results.Contains(DialogResult.Cancel) AndAlso Results.Length = 1 Then Answer = Results(0)
                Return Answer
            End Using
        End Function

        Private Shared Function ResultsFor(ByVal Buttons As MessageBoxButtons) As DialogResult()
            Select Case Buttons
                Case MessageBoxButtons.OKCancel : Return {DialogResult.OK, DialogResult.Cancel}
                Case MessageBoxButtons.AbortRetryIgnore : Return {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
                Case MessageBoxButtons.YesNoCancel : Return {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
                Case MessageBoxButtons.YesNo : Return {DialogResult.Yes, DialogResult.No}
                Case MessageBoxButtons.RetryCancel : Return {DialogResult.Retry, DialogResult.Cancel}
                Case Else : Return {DialogResult.OK}
            End Select
        End Function

        Private Shared Function IconFor(ByVal Icon As MessageBoxIcon) As Icon
            Select Case Icon
                Case MessageBoxIcon.Error : Return SystemIcons.Error
                Case MessageBoxIcon.Question : Return SystemIcons.Question
                Case MessageBoxIcon.Exclamation : Return SystemIcons.Exclamation
                Case MessageBoxIcon.Information : Return SystemIcons.Information
                Case Else : Return Nothing
            End Select
        End Function
    End Class
End Namespace
