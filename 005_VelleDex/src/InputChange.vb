''' <summary>
''' Message reporting that an input changed: Index and State name the input and its level, and two
''' 16-bit register values travel alongside. The Boolean constructor maps True to 1 and False to 0.
''' Serialization goes through XmlHelper, and ToString lists all four fields in brackets.
''' </summary>
Public Class InputChange
   Inherits HostMessage
   Public Index As Byte
   Public State As Byte
   Public InputRegister As UInt16
   Public OutputRegister As UInt16
   Public Sub New()
      MyBase.New()
   End Sub
   Public Sub New(ByVal Index As Byte, ByVal State As Boolean)
      Me.New(Index, CByte(If(State, 1, 0)))
   End Sub
   Public Sub New(ByVal Index As Byte, ByVal State As Byte)
      Me.Index = Index
      Me.State = State
   End Sub
   Public Overrides Function XmlSerialize() As String
      Return XmlHelper.XmlSerialize(Of InputChange)(Me)
   End Function
   Public Shared Function Deserialize(ByVal XmlText As String) As InputChange
      Return XmlHelper.XmlDeserialize(Of InputChange)(XmlText)
   End Function
   Public Overrides Function ToString() As String
      Return String.Format("[{0}, {1}, {2}, {3}]", Me.Index, Me.State, Me.InputRegister, Me.OutputRegister)
   End Function
End Class
