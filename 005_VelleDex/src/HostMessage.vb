' Base for XML messages exchanged with the host. Each concrete message serializes itself through
' XmlSerialize. The shared helpers turn XML text back into a message through XmlHelper, either for
' a known type or by trying each registered type in turn.
Imports System.IO
Imports System.Xml.Serialization

<DebuggerDisplay("{ToString(),nq}")>
Public MustInherit Class HostMessage
#Region "Message Name and ToString Method"
   Public ReadOnly Property MessageName As String
      Get
         ' A Static local in an instance member is kept per object, so each message computes its
         ' name once, on first use.
         Static sMessageName As String = Nothing
         If (sMessageName Is Nothing) Then
            sMessageName = XmlHelper.GetClassName(Me)
         End If
         Return sMessageName
      End Get
   End Property
   Public Overrides Function ToString() As String
      Return MessageName
   End Function
#End Region
#Region "Serialization / Deserialization of Concrete Messages"
   ''' <summary>
   ''' The untyped XmlDeserialize tries these types in this order and returns the first one
   ''' XmlHelper accepts. StatusPing is not listed, so that path cannot return one.
   ''' </summary>
   Protected Shared ReadOnly ConcreteMessageTypes As Type() = {GetType(OutputChange), GetType(InputChange)}

   Public Shared Function XmlDeserialize(Of TObj As {New, HostMessage})(ByVal XmlString As String) As TObj
      Return XmlHelper.XmlDeserialize(Of TObj)(New StringReader(XmlString))
   End Function
   Public Shared Function TryXmlDeserialize(Of TObj As {New, HostMessage})(ByVal XmlString As String) As TObj
      Try
         Return XmlDeserialize(Of TObj)(XmlString)
      Catch ex As Exception
         Return CType(Nothing, TObj)
      End Try
   End Function
   Public Shared Function XmlDeserialize(ByVal XmlText As String) As HostMessage
      For Each t As Type In ConcreteMessageTypes
         Try
            Dim msgObj As HostMessage = CType(XmlHelper.XmlDeserialize(XmlText, t), HostMessage)
            Return msgObj
         Catch ex As Exception
            ' No-op
         End Try
      Next

      Return Nothing
   End Function
   Public Shared Function TryXmlDeserialize(ByVal XmlText As String) As HostMessage
      Try
         Return XmlDeserialize(XmlText)
      Catch ex As Exception
         Return Nothing
      End Try
   End Function
   Public MustOverride Function XmlSerialize() As String
#End Region
End Class
