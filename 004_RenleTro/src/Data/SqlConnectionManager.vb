Namespace Data
    ''' <summary>
    ''' Base class of the program's data managers; they use none of its members.
    ''' </summary>
    Public Class SqlConnectionManager
        Public Sub New()
        End Sub
    End Class
End Namespace
