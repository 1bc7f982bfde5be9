Imports System.IO
Imports System.Threading
Imports RenleTro.Logger
Imports RenleTro.Threading
Imports RenleTro.Utility
Imports Xunit

Public Class CoreTests

    <Fact>
    Public Sub BlockingQueueKeepsOrderAndSignalsWhileItemsWait()
        ' Holds at most three items, as the overflow step below shows: a fourth enqueue drops the
        ' oldest.
        Dim Queue As New BlockingQueue(Of Integer)(3)
        ' Taken before any item exists. The test then checks that the same handle comes back and
        ' that it follows the queue's state.
        Dim Handle As WaitHandle = Queue.WaitDequeue
        Assert.False(Handle.WaitOne(0))

        Queue.Enqueue(1) : Queue.Enqueue(2) : Queue.Enqueue(3)
        Assert.Same(Handle, Queue.WaitDequeue)
        Assert.True(Handle.WaitOne(0))
        Assert.Equal(1, Queue.Dequeue())
        Assert.Equal(2, Queue.Dequeue())
        Assert.True(Handle.WaitOne(0))
        Assert.Equal(3, Queue.Dequeue())
        Assert.True(Queue.IsEmpty)
        Assert.False(Handle.WaitOne(0))

        ' Full: the oldest item makes room.
        Queue.Enqueue(4) : Queue.Enqueue(5) : Queue.Enqueue(6) : Queue.Enqueue(7)
        Dim Item As Integer
        ' Enqueueing 7 evicted 4, so 5 is now the oldest.
        Assert.True(Queue.TryDequeue(Item, 0)) : Assert.Equal(5, Item)
        Queue.Clear()
        Assert.False(Handle.WaitOne(0))

        ' TryDequeue waits for a late item, and times out when none comes.
        ThreadPool.QueueUserWorkItem(Sub(s)
                                         ' The delay lets TryDequeue start waiting before the item
                                         ' arrives.
                                         Thread.Sleep(100)
                                         Queue.Enqueue(8)
                                     End Sub)
        Assert.True(Queue.TryDequeue(Item, 2000)) : Assert.Equal(8, Item)
        Assert.False(Queue.TryDequeue(Item, 50))
    End Sub

    ''' <summary>
    ''' ThreadMain calls ShutdownWithWait on the worker's own thread. With a 5000 ms wait, a call
    ''' that tried to join itself would take about five seconds, and the elapsed time would show it.
    ''' </summary>
    Private Class SelfStoppingWorker
        Inherits ThreadManager
        ''' <summary>
        ''' Stays at MaxValue unless ThreadMain got that far, so a worker that never ran fails the
        ''' time check.
        ''' </summary>
        Public ShutdownCallTime As TimeSpan = TimeSpan.MaxValue
        Public EventSetInside As Boolean
        Public Overrides ReadOnly Property Name As String = "SelfStopping"
        Protected Overrides Sub ThreadMain()
            Dim Watch As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
            ShutdownWithWait(5000)
            ShutdownCallTime = Watch.Elapsed
            EventSetInside = ShutdownEvent.WaitOne(0)
        End Sub
        Public ReadOnly Property EventIsSet As Boolean
            Get
                Return ShutdownEvent.WaitOne(0)
            End Get
        End Property
    End Class

    <Fact>
    Public Sub ThreadManagerShutsDownFromItsOwnThread()
        Dim Worker As New SelfStoppingWorker()
        Assert.True(Worker.ShutdownWithWait(100)) ' never started: nothing to wait for
        Worker.Start()
        ' ThreadMain returns right after its shutdown call, so the worker should stop well within
        ' this limit.
        Assert.True(SpinWait.SpinUntil(Function() Not Worker.IsRunning, 3000))
        Assert.True(Worker.ShutdownCallTime < TimeSpan.FromSeconds(1), "ShutdownWithWait joined its own thread")
        Assert.True(Worker.EventSetInside)
        Assert.True(Worker.EventIsSet)
        Assert.True(Worker.ShutdownWithWait(100))
    End Sub

    <Fact>
    Public Sub LogTextWithBracesIsWrittenWithoutThrowing()
        ' Log files are appended to and kept between runs, so a fresh marker ties the text found
        ' to this run.
        Dim Marker As String = Guid.NewGuid().ToString("N")
        AppLogger.Clear()
        AppLogger.Add(New FileLogger(LogLevel.Information))

        ' No arguments are given, so the text never goes through String.Format and its braces
        ' survive.
        AppLogger.LogMsgUncond(LogLevel._Error, "A " & Marker & " Exception: at {lambda} {0")
        ' The two arguments would fill {0} and {1}, but {oops} makes the format invalid. The raw
        ' text is then logged with the arguments joined by " | ".
        AppLogger.LogMsg(LogLevel.ERR, "B " & Marker & " Error in {0}.{1}. {oops}", "frm", "Sub")
        AppLogger.LogMsg(LogLevel.Error, "C " & Marker & " value {0}", "{x}")

        ' All .log files are read because the file name comes from the entry assembly, which
        ' differs between test runners.
        Dim Text As String = String.Join("", Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Logs"), "*.log").Select(Function(f) File.ReadAllText(f)))
        Assert.Contains("A " & Marker & " Exception: at {lambda} {0", Text)
        Assert.Contains("B " & Marker & " Error in {0}.{1}. {oops} | frm | Sub", Text)
        Assert.Contains("C " & Marker & " value {x}", Text)
    End Sub

End Class
