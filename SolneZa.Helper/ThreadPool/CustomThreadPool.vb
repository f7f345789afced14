Namespace ThreadPool

    ''' <summary>
    ''' A small work queue: at most <see cref="MaxThreads"/> callbacks run at once on background
    ''' threads, the rest wait in order. QueueWork never waits for the work.
    ''' </summary>
    Public Class CustomThreadPool

        Private ReadOnly _queue As New Queue(Of KeyValuePair(Of WaitCallback, Object))
        Private _running As Integer

        ''' <summary>The most callbacks that run at the same time (at least one).</summary>
        Public Property MaxThreads As Integer = 10

        Public Sub QueueWork(state As Object, callback As WaitCallback)
            SyncLock _queue
                _queue.Enqueue(New KeyValuePair(Of WaitCallback, Object)(callback, state))
                If _running < Math.Max(1, MaxThreads) Then
                    _running += 1
                    Dim worker As New Thread(AddressOf RunQueue) With {.IsBackground = True}
                    worker.Start()
                End If
            End SyncLock
        End Sub

        Private Sub RunQueue()
            Do
                Dim work As KeyValuePair(Of WaitCallback, Object)
                SyncLock _queue
                    If _queue.Count = 0 Then
                        _running -= 1
                        Return
                    End If
                    work = _queue.Dequeue()
                End SyncLock

                Try
                    work.Key.Invoke(work.Value)
                Catch
                    ' A failing callback must not stop the queue; callers log their own errors.
                End Try
            Loop
        End Sub

    End Class

End Namespace
