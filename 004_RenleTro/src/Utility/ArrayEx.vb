Namespace Utility
    Public Class ArrayEx
        ''' <summary>
        ''' Copies Count items starting at Offset into a new array.
        ''' </summary>
        Public Shared Function GetSubset(Of T)(ByVal a() As T, ByVal Offset As Integer, ByVal Count As Integer) As T()
            Dim Result(Count - 1) As T
            Array.Copy(a, Offset, Result, 0, Count)
            Return Result
        End Function
    End Class
End Namespace
