Imports RenleTro.Logger

Namespace Utility
    ''' <summary>
    ''' Thread-safe FIFO queue. WaitDequeue is one handle for the queue's whole life: set while items
    ''' wait, reset when the queue is empty. A full queue drops its oldest item to take a new one.
    ''' </summary>
    Public Class BlockingQueue(Of T)
        Private ReadOnly mQueue As Queue(Of T)
        Private ReadOnly mCapacity As Integer
        Private ReadOnly mWaitDequeue As New System.Threading.ManualResetEvent(False)

        Public Sub New(ByVal Capacity As Integer)
            mCapacity = Math.Max(1, Capacity)
            mQueue = New Queue(Of T)(mCapacity)
        End Sub

        Public ReadOnly Property WaitDequeue As System.Threading.WaitHandle
            Get
                Return mWaitDequeue
            End Get
        End Property

        Public ReadOnly Property IsEmpty As Boolean
            Get
                SyncLock mQueue
                    Return mQueue.Count = 0
                End SyncLock
            End Get
        End Property

        Public Sub Enqueue(ByVal Item As T)
            SyncLock mQueue
                If mQueue.Count >= mCapacity Then
                    mQueue.Dequeue()
                    AppLogger.LogMsg(LogLevel.Warning, "BlockingQueue: full ({0} items), oldest item dropped", mCapacity)
                End If
                mQueue.Enqueue(Item)
                mWaitDequeue.Set()
                System.Threading.Monitor.PulseAll(mQueue)
            End SyncLock
        End Sub

        ''' <summary>
        ''' Waits until an item is there.
        ''' </summary>
        Public Function Dequeue() As T
            Dim Item As T = Nothing
            TryDequeue(Item, System.Threading.Timeout.Infinite)
            Return Item
        End Function

        ''' <summary>
        ''' Waits up to Timeout_ms (-1 = no limit) for an item; False when none came.
        ''' </summary>
        Public Function TryDequeue(ByRef Item As T, ByVal Timeout_ms As Integer) As Boolean
            Dim Deadline As Date = Date.UtcNow.AddMilliseconds(Math.Max(0, Timeout_ms))
            SyncLock mQueue
                While mQueue.Count = 0
                    Dim Remaining As Integer = System.Threading.Timeout.Infinite
                    If Timeout_ms >= 0 Then
                        Remaining = CInt(Math.Max(0, (Deadline - Date.UtcNow).TotalMilliseconds))
                        If Remaining = 0 Then Return False
                    End If
                    System.Threading.Monitor.Wait(mQueue, Remaining)
                End While
                Item = mQueue.Dequeue()
                If mQueue.Count = 0 Then mWaitDequeue.Reset()
                Return True
            End SyncLock
        End Function

        Public Sub Clear()
            SyncLock mQueue
                mQueue.Clear()
                mWaitDequeue.Reset()
            End SyncLock
        End Sub
    End Class
End Namespace
