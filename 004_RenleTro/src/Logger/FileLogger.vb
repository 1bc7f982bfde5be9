Imports System.IO

Namespace Logger
    ''' <summary>
    ''' Appends one line per message to &lt;base directory&gt;/Logs/&lt;program name&gt;.log, where the base
    ''' directory is AppDomain.CurrentDomain.BaseDirectory and the program name is the entry
    ''' assembly's name (RenleTro when there is none). Level None writes only unconditional messages.
    ''' </summary>
    Public Class FileLogger
        Private Shared ReadOnly mFileLock As New Object
        Private mLevel As LogLevel
        Private mPath As String

        Public Sub New(ByVal Level As LogLevel)
            mLevel = Level
            Dim Entry As System.Reflection.Assembly = System.Reflection.Assembly.GetEntryAssembly()
            Dim Name As String = If(Entry Is Nothing, "RenleTro", Entry.GetName().Name)
            mPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Logs", Name & ".log")
        End Sub

        Friend Sub Write(ByVal Level As LogLevel, ByVal Text As String, ByVal Unconditional As Boolean)
            If (Not Unconditional) AndAlso mLevel = LogLevel.None Then Return
            Dim Line As String = String.Format("{0:yyyy-MM-dd HH:mm:ss.fff} [{1}] [{2}] {3}{4}",
                                               Date.Now, Level, System.Threading.Thread.CurrentThread.ManagedThreadId,
                                               Text, Environment.NewLine)
            SyncLock mFileLock
                Directory.CreateDirectory(Path.GetDirectoryName(mPath))
                File.AppendAllText(mPath, Line)
            End SyncLock
        End Sub
    End Class
End Namespace
