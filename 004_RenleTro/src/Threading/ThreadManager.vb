Imports RenleTro.Logger

Namespace Threading
    ''' <summary>
    ''' Runs ThreadMain on its own background thread. ShutdownEvent is a manual-reset event: once
    ''' set it stays set until the next Start. Shutdown and ShutdownWithWait may be called from
    ''' ThreadMain itself (the wait is skipped there) and on a manager that never started.
    ''' </summary>
    Public MustInherit Class ThreadManager
        Private ReadOnly mShutdownEvent As New System.Threading.ManualResetEvent(False)
        Private mThread As System.Threading.Thread
        Private mIsRunning As Boolean = False

        Public MustOverride ReadOnly Property Name As String

        Protected MustOverride Sub ThreadMain()

        Protected ReadOnly Property ShutdownEvent As System.Threading.ManualResetEvent
            Get
                Return mShutdownEvent
            End Get
        End Property

        ''' <summary>
        ''' False again as soon as ThreadMain returns.
        ''' </summary>
        Public ReadOnly Property IsRunning As Boolean
            Get
                Return mIsRunning
            End Get
        End Property

        ''' <summary>
        ''' Does nothing while a run is still going.
        ''' </summary>
        Public Sub Start()
            SyncLock mShutdownEvent
                If mIsRunning Then Return
                mShutdownEvent.Reset()
                mIsRunning = True
                mThread = New System.Threading.Thread(AddressOf Run)
                mThread.IsBackground = True
                mThread.Name = Name
                mThread.Start()
            End SyncLock
        End Sub

        Private Sub Run()
            Try
                ThreadMain()
            Catch ex As System.Threading.ThreadAbortException
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "ThreadManager {0}: exception in ThreadMain: {1}", Name, ex.ToString())
            Finally
                mIsRunning = False
            End Try
        End Sub

        ''' <summary>
        ''' Only signals ShutdownEvent; never blocks.
        ''' </summary>
        Public Sub Shutdown()
            mShutdownEvent.Set()
        End Sub

        ''' <summary>
        ''' Signals ShutdownEvent, then waits up to Timeout_ms for the thread to end (not when called
        ''' from the thread itself). True when the thread is not running any more.
        ''' </summary>
        Public Function ShutdownWithWait(ByVal Timeout_ms As Integer) As Boolean
            Shutdown()
            Dim Worker As System.Threading.Thread = mThread
            If Worker Is Nothing OrElse Worker Is System.Threading.Thread.CurrentThread Then Return Not mIsRunning
            Worker.Join(Timeout_ms)
            Return Not mIsRunning
        End Function
    End Class
End Namespace
