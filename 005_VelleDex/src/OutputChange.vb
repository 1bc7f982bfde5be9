''' <summary>
''' Message requesting an output change: Index selects the output, and State holds either 0 or 1
''' from the Boolean constructor or one of the LEDStates codes 2 to 5. Only the LEDStates
''' constructor sets OnTime, OffTime and Count. XmlHelper serializes the public fields, and
''' ProcessMessage deserializes one when the root is OutputChange. ToString's bracketed five-field
''' list is the text OnOutputChanged sends.
''' </summary>
Public Class OutputChange
    Inherits HostMessage
    Public OnTime As Integer
    Public OffTime As Integer
    Public Count As Integer
    Public Index As Byte
    Public State As Byte
    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal Index As Byte, ByVal State As Boolean)
        Me.Index = Index
        Me.State = CByte(If(State, 1, 0))
    End Sub
    Public Sub New(ByVal Index As Byte, ByVal State As Byte)
        Me.Index = Index
        Me.State = State
    End Sub
    Public Enum LEDStates As Byte
        FLASH_OFF = 2
        FLASH_ON = 3
        BLINK = 4
        FLASHINVERT = 5
    End Enum
    Public Sub New(ByVal Index As Byte, ByVal State As LEDStates, ByVal OnTime As Integer, ByVal OFFTime As Integer, ByVal Count As Integer)
        Me.Index = Index
        Me.State = State
        Me.OnTime = OnTime
        Me.OffTime = OFFTime
        Me.Count = Count
    End Sub
    Public Overrides Function XmlSerialize() As String
        Return XmlHelper.XmlSerialize(Of OutputChange)(Me)
    End Function
    Public Shared Function Deserialize(ByVal XmlText As String) As OutputChange
        Return XmlHelper.XmlDeserialize(Of OutputChange)(XmlText)
    End Function
    Public Overrides Function ToString() As String
        Return String.Format("[{0}, {1}, {2}, {3}, {4}]", Me.Index, Me.State, Me.OnTime, Me.OffTime, Me.Count)
    End Function
End Class
