' Converts objects to and from XML text with XmlSerializer. Serialization writes through a
' StringWriter subclass that reports UTF-8 by default, so the XML declaration names UTF-8 instead
' of UTF-16, and the empty namespace mapping keeps xsi/xsd declarations off the root element. The
' string-based deserialization overloads wrap the text in a StringReader and delegate to the
' TextReader overloads.
Imports System.Xml.Serialization
Imports System.IO
Imports System.Text

Public Module XmlHelper

    Public Class StringWriterWithEncoding
        Inherits StringWriter
        Public Sub New()
            Me.New(New StringBuilder(), Encoding.UTF8)
        End Sub

        Public Sub New(ByVal sb As StringBuilder)
            Me.New(sb, Encoding.UTF8)
        End Sub

        Public Sub New(ByVal Encoding As Encoding)
            Me.New(New StringBuilder(), Encoding)
        End Sub

        Public Sub New(ByVal StringBuilder As StringBuilder, ByVal Encoding As Encoding)
            MyBase.New(StringBuilder)
            ' Keeps the same builder the base writer appends to, so StringBuilder and Text show
            ' everything written so far.
            mStringBuilder = StringBuilder
            mEncoding = Encoding
        End Sub
        Protected mStringBuilder As StringBuilder
        Protected mEncoding As Encoding
        Public ReadOnly Property StringBuilder As StringBuilder
            Get
                Return mStringBuilder
            End Get
        End Property

        Public ReadOnly Property Text As String
            Get
                Return mStringBuilder.ToString
            End Get
        End Property

        ''' <summary>
        ''' A plain StringWriter reports UTF-16, and the XML writer copies this property into the
        ''' declaration; only that label changes, since the output is still a .NET string.
        ''' </summary>
        Public Overrides ReadOnly Property Encoding As Encoding

            Get
                Return mEncoding
            End Get
        End Property

    End Class

    Public Function GetClassName(ByVal Obj As Object) As String
        Dim ClassName As String = Obj.GetType.ToString
        Dim tmp As String = ClassName
        ' Keeps the last dot-separated segment: "A.B.C" yields "C", and a nested "A.Outer+Inner"
        ' yields "Outer+Inner".
        Dim Splits() As String = tmp.Split(New Char() {"."c})
        Return Splits(Splits.Length - 1)
    End Function

    Public Function GetClassName(ByVal T As Type) As String
        Dim ClassName As String = T.ToString
        Dim tmp As String = ClassName
        Dim Splits() As String = tmp.Split(New Char() {"."c})
        Return Splits(Splits.Length - 1)
    End Function

    Public Sub XmlSerialize(Of TObj)(ByVal TextWriter As TextWriter, ByVal Obj As TObj)

        ' Uses Obj's runtime type rather than TObj, so a derived instance serializes with its own
        ' members; an Obj of Nothing throws here.
        Dim Ser As New XmlSerializer(Obj.GetType)
        Dim XmlSerializerNamespaces As New XmlSerializerNamespaces
        ' Mapping the empty prefix to the empty namespace stops the default xmlns:xsi and
        ' xmlns:xsd attributes.
        XmlSerializerNamespaces.Add("", "")
        Ser.Serialize(TextWriter, Obj, XmlSerializerNamespaces)

    End Sub

    Public Function XmlSerialize(Of TObj)(ByVal Obj As TObj) As String

        Dim TextWriter As New StringWriterWithEncoding()
        XmlSerialize(Of TObj)(TextWriter, Obj)

        Return TextWriter.ToString

    End Function

    Public Function XmlDeserialize(ByVal TextReader As TextReader, ByVal Type As Type) As Object

        Dim Ser As New XmlSerializer(Type)
        ' Throws InvalidOperationException when the XML is malformed or its root element does not
        ' match Type.
        Dim Obj As Object = Ser.Deserialize(TextReader)
        Return Obj

    End Function

    Public Function XmlDeserialize(ByVal XmlString As String, ByVal Type As Type) As Object

        Return XmlDeserialize(New StringReader(XmlString), Type)

    End Function

    Public Function XmlDeserialize(Of TObj As New)(ByVal TextReader As TextReader) As TObj

        Dim Ser As New XmlSerializer(GetType(TObj))
        Dim Obj As TObj = CType(Ser.Deserialize(TextReader), TObj)
        Return Obj

    End Function

    Public Function XmlDeserialize(Of TObj As New)(ByVal XmlString As String) As TObj

        Return XmlDeserialize(Of TObj)(New StringReader(XmlString))

    End Function

End Module
