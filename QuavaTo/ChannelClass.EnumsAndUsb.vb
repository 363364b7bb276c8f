' Defines the channel's enumerations for close reasons, connection settings, exit types and send
' results, an event-args type that carries a close reason, a wait that reports progress, and the
' USB HID receive path. OnReport keeps each successful report whose third byte equals
' _messageIndex - 1, appending it to _inputUsbBuffer under _lockThis and sending an ACK when its
' second byte is 1. OnReport then starts the next read while the device stays connected.
' ReceiveByte takes bytes off the front of that buffer under the same lock. The attach and removal
' handlers update the attachment flags and raise the USB events.
Imports System.Threading
Imports log4net
Imports Common
Imports HidLibrary
Imports System.Threading.Tasks
Imports ModbusProtocol
Imports Xceed.Wpf.Toolkit

Partial Public Class ChannelClass

#Region "VARIABLES"

#End Region

#Region "ENUMERATORS"


    Public Enum CONNECTION_CLOSED_REASON As Byte
        CLOSED_BY_USER_OR_ON_ERROR = 0
        CLOSED_AFTER_DEVICE_REBOOT
        CLOSED_AFTER_SWITCH_FROM_TO_COMMANDS_WINDOW
        CLOSED_AFTER_DEVICE_CHECK_CONNECTION
    End Enum

    Public Enum CX01_CONNECTION_SETTING As Byte
        DEFAULT_CONNECTION = 0
        DEFAULT_CONNECTION_WITH_RESET = 1
        CONNECTION_WITH_HIGH_DELAYS = 2
    End Enum

    Public Enum EXIT_TYPE As Byte
        NOT_EXIT = 0
        [EXIT]
        EXIT_AND_CLOSE
    End Enum

    Private Enum MESSAGE_SENT_RESULT As Byte
        SENT = 0
        PAUSE
        NOT_SENT
        [ERROR]
    End Enum
#End Region

#Region "CUSTOM EVENT ARGS"

    Public Class ConnectionClosedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal ccReason As CONNECTION_CLOSED_REASON)
            _ccReason = ccReason
        End Sub

        Private _ccReason As CONNECTION_CLOSED_REASON
        Public Property CloseReason As CONNECTION_CLOSED_REASON
            Get
                Return _ccReason
            End Get
            Private Set(ByVal value As CONNECTION_CLOSED_REASON)
                _ccReason = value
            End Set
        End Property

    End Class

#End Region

#Region "WAIT"

    ''' <summary>
    ''' Blocks the calling thread for up to secToSleep seconds while a 25 ms timer posts progress to
    ''' the answer queue. The wait also ends early once the checker has counted all its ticks.
    ''' </summary>
    Private Sub DoingAThreadSleep(ByVal secToSleep As Decimal)
        Dim autoEvent As AutoResetEvent
        Dim stateTimer As Timer
        Dim checker As StatusChecker
        Dim timerDelegate As TimerCallback
        Try
            autoEvent = New AutoResetEvent(False)
            ' Convert.ToInt32 rounds a Decimal to the nearest even integer, so 2.5 seconds gives a
            ' tick target of 2 * 40 = 80 while the timeout below stays 2500 ms.
            checker = New StatusChecker(Convert.ToInt32(secToSleep), _answerQueue)
            timerDelegate = New TimerCallback(AddressOf checker.CheckStatus)
            _log.Info(String.Format("{0} Waiting {1} seconds for CX01 connection", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod()), secToSleep))
            ' The checker expects 40 ticks per second, and 40 ticks of 25 ms each take 1000 ms. For
            ' 5 seconds it sets the event after 200 ticks, about 5 s, matching the 5000 ms timeout.
            stateTimer = New Timer(timerDelegate, autoEvent, 25, 25)
            ' WaitOne's result is ignored, so the wait ends the same way whether the checker sets
            ' the event or the timeout runs out.
            autoEvent.WaitOne(Convert.ToInt32(secToSleep * 1000), False)
            ' Disposing the timer stops new ticks, so no more progress items are queued after the
            ' wait ends.
            stateTimer.Dispose()
            checker = Nothing
        Catch ex As Exception
            _log.Error(Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod()) & "[" & _channel.IdCanale.ToString() & "] " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Timer callback target: it counts ticks, turns the count into a completion percentage queued
    ''' as a DUMMY message item, and sets the wait event when the target count is reached.
    ''' </summary>
    Private Class StatusChecker
        Private invokeCount As Decimal
        Private maxCount As Decimal
        Private aq As ObservableQueue

        Public Sub New(ByVal count As Integer, ByRef answq As ObservableQueue)
            invokeCount = 0
            ' The target is 40 ticks for each second, which matches the 25 ms timer period used by
            ' DoingAThreadSleep.
            maxCount = Math.Floor(CDec(40 * count))
            aq = answq
        End Sub

        Public Sub CheckStatus(ByVal stateInfo As Object)
            Dim autoEvent As AutoResetEvent = DirectCast(stateInfo, AutoResetEvent)
            invokeCount += 1
            Dim percentage As Integer
            Dim item As New QueueItem(QueueItem.ITEM_TYPE.MESSAGE_RECEIVED)
            item.ActionType = QueueItem.ACTION_TYPE.DUMMY
            ' Example with a target of 200: tick 3 gives 3 / 200 * 100 = 1.5, which Ceiling raises
            ' to 2 percent, so the first tick already reports a nonzero value.
            Dim value As Double = Convert.ToDouble(Math.Ceiling((invokeCount / maxCount) * 100))
            percentage = Integer.Parse(CStr(value))
            item.TaskPercentage = percentage
            aq.enqueue(item)
            ' The test is for equality, and the counter is reset after it passes, so any ticks
            ' that arrive before the timer is disposed start again from 1 percent.
            If invokeCount = maxCount Then
                invokeCount = 0
                autoEvent.Set()
            End If
        End Sub
    End Class

#End Region

#Region "USB"

    Private Sub OnReport(ByVal report As HidReport)
        If _hidDevice IsNot Nothing AndAlso _hidDevice.IsConnected Then
            ' A report is used only if the read succeeded and its third byte matches the previous
            ' message index; other reports are dropped, but reading still continues.
            If report.ReadStatus = HidDeviceData.ReadStatus.Success AndAlso report.Data(2) = _messageIndex - 1 Then
                SyncLock _lockThis
                    _inputUsbBuffer.AddRange(report.Data)
                    If report.Data(1) = 1 Then
                        SendAckMultiPacket()
                    End If
                End SyncLock
            End If
            ' The next read is started whether or not this report was kept, so one callback is
            ' always waiting; once the device is disconnected, no new read is started.
            Try
                If _hidDevice IsNot Nothing Then
                    _hidDevice.ReadReport(AddressOf OnReport)
                End If
            Catch ex As Exception
                _log.Error(Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod()) & "[" & _channel.IdCanale.ToString() & "] " & ex.Message & vbCrLf & ex.StackTrace)
            End Try
        End If
    End Sub

    Private Sub DeviceAttachedHandler()
        If _hidDevice IsNot Nothing Then
            RaiseEvent UsbInserted()
            _usbAttached2PC = True
        End If
    End Sub

    ''' <summary>
    ''' Removal also sets _neverConnectedToDevice, so the connection state is treated as fresh after
    ''' reinsertion.
    ''' </summary>
    Private Sub DeviceRemovedHandler()
        _usbAttached2PC = False
        _neverConnectedToDevice = True
        RaiseEvent UsbRemoved()
    End Sub

    ''' <summary>
    ''' Returns the next buffered byte, or -1 if none arrives. For a single-packet message it checks
    ''' only once. For a multi-packet message it checks every 7 ms until 35 ms have passed, which is
    ''' about five tries.
    ''' </summary>
    Private Function ReceiveByte() As Integer
        Dim result As Integer = -1
        Dim sw As Stopwatch
        Try
            sw = New Stopwatch()
            If _isMultiPacketMessage Then
                sw.Start()
            End If
            Do
                SyncLock _lockThis
                    If _inputUsbBuffer.Count > 0 Then
                        result = _inputUsbBuffer(0)
                        _inputUsbBuffer.RemoveAt(0)
                    End If
                End SyncLock
                If _isMultiPacketMessage Then
                    Task.Delay(7).Wait()
                End If
            Loop While _isMultiPacketMessage AndAlso (result < 0 AndAlso sw.ElapsedMilliseconds < 35)
            If _isMultiPacketMessage Then
                sw.Stop()
                sw = Nothing
            End If
        Catch ex As Exception
            _log.Error(Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod()) & "[" & _channel.IdCanale.ToString() & "] " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Called from OnReport while _lockThis is held; a write failure is logged and not rethrown, so
    ''' the report handler keeps running.
    ''' </summary>
    Private Sub SendAckMultiPacket()
        Dim ack As Byte() = Nothing
        Try
            ack = UtilityCX01.build_Ack(getNextMessageIndex())
            _log.Info(Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod()) & "[" & _channel.IdCanale.ToString() & "] ACK " & UtilityCX01.fromByteToString(ack))
            _hidDevice.Write(ack, Constants.SerialPortWriteTimeout)
        Catch ex As Exception
            _log.Error(Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod()) & "[" & _channel.IdCanale.ToString() & "] " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

#End Region

End Class
