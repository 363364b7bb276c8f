''' <summary>
''' Wraps a synchronized Queue of QueueItem and raises QueueItemEnqueued after each successful
''' enqueue, so a listener can react by calling dequeue. The enqueue, dequeue and clear methods also
''' lock on the queue object, so each runs as one step across threads. dequeue and peek return
''' Nothing on an empty queue instead of throwing.
''' </summary>
Public Class ObservableQueue

#Region "PRIVATE MEMBERS"

    Private _queue As Queue = Queue.Synchronized(New Queue())

    Private Shared _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

#End Region

#Region "EVENTS"

    Public Event QueueItemEnqueued()

#End Region

#Region "LIFECYCLES"

    Public Sub New()
    End Sub

#End Region

#Region "PUBLIC METHODS"

    Public Sub enqueue(item As QueueItem)
        SyncLock _queue
            Try
                _queue.Enqueue(item)
                ' The event is raised inside the lock, so handlers run on the enqueuing thread
                ' while that thread holds the lock. A handler may call dequeue on the same thread,
                ' because SyncLock is reentrant. Other threads block until every handler returns.
                RaiseEvent QueueItemEnqueued()
            Catch ex As Exception
                _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
            End Try
        End SyncLock
    End Sub

    Public Function dequeue() As QueueItem
        Dim _cmd As QueueItem = Nothing
        Try
            SyncLock _queue
                If _queue.Count > 0 Then
                    _cmd = CType(_queue.Dequeue, QueueItem)
                End If
            End SyncLock
        Catch ex As Exception
            _cmd = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
        Return _cmd
    End Function

    Public Sub clear()
        Try
            SyncLock _queue
                _queue.Clear()
            End SyncLock
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function peek() As QueueItem
        Dim _cmd As QueueItem = Nothing
        Try
            ' Unlike the other methods, this one does not take the outer lock. If another thread
            ' empties the queue between the Count check and Peek, the exception is logged and
            ' Nothing is returned.
            If _queue.Count > 0 Then
                _cmd = CType(_queue.Peek, QueueItem)
            End If
        Catch ex As Exception
            _cmd = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
        Return _cmd
    End Function

#End Region


End Class
