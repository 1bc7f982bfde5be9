Namespace Windows.Forms
    ''' <summary>
    ''' A MessageBox in a larger font: a small modal form built in code, returning the DialogResult
    ''' of the button pressed.
    ''' </summary>
    Public Class BigMessageBox
        ''' <summary>
        ''' Every control added below inherits this font from the form, so the message text and the
        ''' button height (Font.Height + 16) both grow with it.
        ''' </summary>
        Private Const FONT_SIZE As Single = 14.0F

        Public Shared Function Show(ByVal Text As String, ByVal Caption As String, ByVal Buttons As MessageBoxButtons, ByVal Icon As MessageBoxIcon) As DialogResult
            ' A zero MessageBoxOptions sets no flag, so the box is not topmost, reads left to
            ' right and aligns its text to the left.
            Return Show(Text, Caption, Buttons, Icon, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
        End Function

        Public Shared Function Show(ByVal Text As String, ByVal Caption As String, ByVal Buttons As MessageBoxButtons, ByVal Icon As MessageBoxIcon, ByVal DefaultButton As MessageBoxDefaultButton) As DialogResult
            Return Show(Text, Caption, Buttons, Icon, DefaultButton, CType(0, MessageBoxOptions))
        End Function

        ''' <summary>
        ''' The layout is built top-down: the icon at (12,12), the message to its right, then one
        ''' row of buttons right-aligned under the lower of the two. The client size is then fitted
        ''' around them.
        ''' </summary>
        Public Shared Function Show(ByVal Text As String, ByVal Caption As String, ByVal Buttons As MessageBoxButtons, ByVal Icon As MessageBoxIcon, ByVal DefaultButton As MessageBoxDefaultButton, ByVal Options As MessageBoxOptions) As DialogResult
            Using Dialog As New Form()
                Dialog.Text = Caption
                Dialog.Font = New Font(SystemFonts.MessageBoxFont.FontFamily, FONT_SIZE)
                Dialog.FormBorderStyle = FormBorderStyle.FixedDialog
                Dialog.StartPosition = FormStartPosition.CenterScreen
                Dialog.MinimizeBox = False
                Dialog.MaximizeBox = False
                Dialog.ShowInTaskbar = False
                ' Only the DefaultDesktopOnly and ServiceNotification flags make the dialog
                ' topmost; any other flag leaves TopMost False.
                Dialog.TopMost = (Options And (MessageBoxOptions.DefaultDesktopOnly Or MessageBoxOptions.ServiceNotification)) <> 0
                If (Options And MessageBoxOptions.RtlReading) <> 0 Then Dialog.RightToLeft = RightToLeft.Yes

                ' Left and Bottom start at a 12-pixel margin. With an icon, Left moves 12 pixels
                ' past its right edge and Bottom starts at its lower edge, so the buttons clear
                ' whichever of icon or text reaches lower.
                Dim Left As Integer = 12
                Dim Bottom As Integer = 12
                Dim SysIcon As Icon = IconFor(Icon)
                If SysIcon IsNot Nothing Then
                    Dim Picture As New PictureBox With {.Image = SysIcon.ToBitmap(), .SizeMode = PictureBoxSizeMode.AutoSize, .Location = New Point(12, 12)}
                    Dialog.Controls.Add(Picture)
                    Left = Picture.Right + 12
                    Bottom = Picture.Bottom
                End If
                ' A MaximumSize of 700 wide and 0 high lets AutoSize wrap long text at 700 pixels
                ' while the height grows freely.
                Dim Message As New Label With {.Text = Text, .AutoSize = True, .MaximumSize = New Size(700, 0), .Location = New Point(Left, 12)}
                If (Options And MessageBoxOptions.RightAlign) <> 0 Then Message.TextAlign = ContentAlignment.TopRight
                Dialog.Controls.Add(Message)
                ' The label is sized only after it joins the dialog, so PreferredSize is measured
                ' with the inherited 14-point font.
                Message.Size = Message.PreferredSize
                Bottom = Math.Max(Bottom, Message.Bottom) + 16

                Dim Results() As DialogResult = ResultsFor(Buttons)
                Dim Created As New List(Of Button)
                Dim ButtonSize As New Size(120, Dialog.Font.Height + 16)
                ' Each button takes 120 pixels plus an 8-pixel gap, and the last gap is dropped.
                ' For example, three buttons give 3 * 128 - 8 = 376.
                Dim RowWidth As Integer = Results.Length * (ButtonSize.Width + 8) - 8
                ' Worked example: with a message whose right edge is at 300 and one OK button,
                ' RowWidth = 120, Width = Max(300, 132) + 12 = 312, and X = 312 - 12 - 120 = 180,
                ' so the button ends 12 pixels from the right edge.
                Dim Width As Integer = Math.Max(Message.Right, 12 + RowWidth) + 12
                Dim X As Integer = Width - 12 - RowWidth
                For Each Result As DialogResult In Results
                    ' The caption is the enum name ("OK", "Yes", "Retry"...), and DialogResult
                    ' makes a click close the modal form with that value.
                    Dim Btn As New Button With {.Text = Result.ToString(), .DialogResult = Result, .Size = ButtonSize, .Location = New Point(X, Bottom)}
                    Dialog.Controls.Add(Btn)
                    Created.Add(Btn)
                    X += ButtonSize.Width + 8
                Next
                Dialog.ClientSize = New Size(Width, Bottom + ButtonSize.Height + 12)

                ' MessageBoxDefaultButton values are 0, &H100 and &H200, so dividing by &H100
                ' yields 0, 1 or 2. Min clamps to the last button: Button3 on a YesNo box picks No
                ' (index 1).
                Dim DefaultIndex As Integer = Math.Min(Created.Count - 1, CInt(DefaultButton) \ &H100)
                Dialog.AcceptButton = Created(DefaultIndex)
                Dialog.ActiveControl = Created(DefaultIndex)
                ' Esc presses CancelButton. A box with Cancel uses that button; a lone OK box lets
                ' Esc answer OK.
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

        ''' <summary>
        ''' Buttons are listed in display order. Case Else covers OK and any unknown value, so the
        ''' array is never empty, which Created(DefaultIndex) depends on.
        ''' </summary>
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

        ''' <summary>
        ''' Aliases in MessageBoxIcon share values (Hand and Stop with Error, Warning with
        ''' Exclamation, Asterisk with Information), so they match here too. None returns Nothing
        ''' and no picture is added.
        ''' </summary>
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
