Namespace Logger
    ''' <summary>
    ''' Process-wide log front end. Any thread may log; logging never throws.
    ''' </summary>
    Public Class AppLogger
        Private Shared ReadOnly mLock As New Object
        Private Shared mLoggers As New List(Of FileLogger)

        Public Shared Sub Clear()
            SyncLock mLock
                mLoggers = New List(Of FileLogger)
            End SyncLock
        End Sub

        Public Shared Sub Add(ByVal Logger As FileLogger)
            If Logger Is Nothing Then Return
            SyncLock mLock
                mLoggers.Add(Logger)
            End SyncLock
        End Sub

        ''' <summary>
        ''' Written by every logger whose level is not None.
        ''' </summary>
        Public Shared Sub LogMsg(ByVal Level As LogLevel, ByVal Fmt As String, ByVal ParamArray Args() As Object)
            Log(Level, Fmt, Args, False)
        End Sub

        ''' <summary>
        ''' Written by every logger, whatever its level.
        ''' </summary>
        Public Shared Sub LogMsgUncond(ByVal Level As LogLevel, ByVal Fmt As String, ByVal ParamArray Args() As Object)
            Log(Level, Fmt, Args, True)
        End Sub

        ''' <summary>
        ''' The text is formatted only when arguments are given; text that is no valid format (for
        ''' example an exception text holding braces) is logged as it is, followed by the arguments.
        ''' </summary>
        Private Shared Sub Log(ByVal Level As LogLevel, ByVal Fmt As String, ByVal Args() As Object, ByVal Unconditional As Boolean)
            Try
                Dim Text As String = If(Fmt, "")
                If Args IsNot Nothing AndAlso Args.Length > 0 Then
                    Try
                        Text = String.Format(Text, Args)
                    Catch ex As FormatException
                        Text = Text & " | " & String.Join(" | ", Args)
                    End Try
                End If
                SyncLock mLock
                    For Each Logger As FileLogger In mLoggers
                        Logger.Write(Level, Text, Unconditional)
                    Next
                End SyncLock
            Catch ex As Exception
            End Try
        End Sub
    End Class
End Namespace
