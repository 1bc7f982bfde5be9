''' <summary>
''' Field-less message whose XML ThreadMain sends as channel 1 "MSG" payload whenever its wait times
''' out on a live connection.
''' </summary>
Public Class StatusPing
    Inherits HostMessage

    Public Overrides Function XmlSerialize() As String
        Return XmlHelper.XmlSerialize(Of StatusPing)(Me)
    End Function
    Public Shared Function Deserialize(ByVal XmlText As String) As StatusPing
        Return XmlHelper.XmlDeserialize(Of StatusPing)(XmlText)
    End Function
    Public Overrides Function ToString() As String
        Return "PING!"
    End Function
End Class
