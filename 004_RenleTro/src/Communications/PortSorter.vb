Imports System.Text.RegularExpressions

Namespace Communications
    ''' <summary>
    ''' Orders port names by their text prefix, then by their trailing number, so COM2 comes before
    ''' COM10 and /dev/ttyS1 before /dev/ttyUSB0. A name without a number sorts before numbered ones
    ''' of the same prefix.
    ''' </summary>
    Public Class PortSorter
        Implements IComparer, IComparer(Of String)

        Private Shared ReadOnly mNameRegex As New Regex("^(.*?)(\d*)$")

        Public Function Compare(ByVal x As String, ByVal y As String) As Integer Implements IComparer(Of String).Compare
            If x Is Nothing OrElse y Is Nothing Then Return If(x Is Nothing, If(y Is Nothing, 0, -1), 1)
            Dim mx As Match = mNameRegex.Match(x)
            Dim my As Match = mNameRegex.Match(y)
            Dim Result As Integer = String.Compare(mx.Groups(1).Value, my.Groups(1).Value, StringComparison.OrdinalIgnoreCase)
            If Result <> 0 Then Return Result
            Dim nx As Decimal = If(mx.Groups(2).Length = 0, -1D, Decimal.Parse(mx.Groups(2).Value))
            Dim ny As Decimal = If(my.Groups(2).Length = 0, -1D, Decimal.Parse(my.Groups(2).Value))
            Result = nx.CompareTo(ny)
            If Result <> 0 Then Return Result
            Return String.CompareOrdinal(x, y)
        End Function

        Private Function CompareObjects(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Return Compare(TryCast(x, String), TryCast(y, String))
        End Function
    End Class
End Namespace
