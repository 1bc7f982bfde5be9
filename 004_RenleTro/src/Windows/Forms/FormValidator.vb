Namespace Windows.Forms
    ''' <summary>
    ''' Holds validation rules for a form's controls. A control without a rule is always valid.
    ''' </summary>
    Public Class FormValidator
        Private ReadOnly mNotBlank As New Dictionary(Of Control, String)

        ''' <summary>
        ''' The control is valid only when its text holds more than white space. Message is the text
        ''' to tell the user; it is kept with the rule.
        ''' </summary>
        Public Sub AddNotBlank(ByVal Control As Control, ByVal Message As String)
            mNotBlank(Control) = Message
        End Sub

        Public Function IsControlValid(ByVal Control As Control) As Boolean
            If Not mNotBlank.ContainsKey(Control) Then Return True
            Return Not String.IsNullOrWhiteSpace(Control.Text)
        End Function
    End Class
End Namespace
