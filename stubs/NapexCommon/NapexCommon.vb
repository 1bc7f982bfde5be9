' Stand-in for the NapexCommon data-access library (NapexCommon.DataAccess, NapexCommon.Utilities)
' that DBManager uses: only the members it calls, doing the work through System.Data.SqlClient.
Imports System.Data.SqlClient

Namespace NapexCommon

    Public Class DataAccess

        Public Enum enumDBType
            SQLServer
        End Enum

        Private ReadOnly mConnectionString As String

        ' The third argument is passed as False by every caller; it changes nothing here.
        Public Sub New(ByVal dbType As enumDBType, ByVal connectionString As String, ByVal flag As Boolean)
            mConnectionString = connectionString
        End Sub

        ''' <summary>First column of the first row, or Nothing when there is no row.</summary>
        Public Function executeScalar(ByVal sql As String) As Object
            Using cn As New SqlConnection(mConnectionString)
                cn.Open()
                Using cmd As New SqlCommand(sql, cn)
                    Return cmd.ExecuteScalar()
                End Using
            End Using
        End Function

        ''' <summary>Number of rows affected.</summary>
        Public Function ExecuteNonQuery(ByVal sql As String) As Integer
            Using cn As New SqlConnection(mConnectionString)
                cn.Open()
                Using cmd As New SqlCommand(sql, cn)
                    Return cmd.ExecuteNonQuery()
                End Using
            End Using
        End Function

    End Class

    Public Class Utilities

        ''' <summary>The messages of ex and of each inner exception, outermost first.</summary>
        Public Shared Function getFullErrorMessage(ByVal ex As Exception) As String
            Dim msg As String = ""
            Do While ex IsNot Nothing
                If msg <> "" Then msg &= " --> "
                msg &= ex.Message
                ex = ex.InnerException
            Loop
            Return msg
        End Function

    End Class

End Namespace
