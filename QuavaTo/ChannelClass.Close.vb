' Shuts down the channel's transport according to its channel type, then tells the answer queue
' that the operation was cancelled. Serial, Ethernet client/server and HID transports are closed
' and their fields are cleared. A modem is first hung up with AT commands, reopening its port if
' needed. Whatever happens, the Finally block raises ConnectionClosed and then resets the
' connection flags and the interaction layer's references to the transport.
Imports System.IO.Ports
Imports System.Net.Sockets
Imports Common
Imports Common.Constants
Imports HidLibrary
Imports ModbusProtocol
Imports System.Threading
Imports System.Reflection

Partial Public Class ChannelClass


#Region "Events"

#End Region

#Region "Fields"

#End Region

#Region "Sub"

    Public Sub closeConnection(Optional isPendingCancelByManualOrCommError As Boolean = False)
        Try
            _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} Close connection")

            ' Stored before any closing so that the queue step below can read it when it builds
            ' the CANCEL item.
            _isPendingCancelByManualOrCommError = isPendingCancelByManualOrCommError

            ' With no channel configured, no transport is touched, but the queue and Finally steps
            ' still run.
            If _channel IsNot Nothing Then
                If _channel.Type = Channel.CHANNEL_TYPE.SERIAL Then
                    Try
                        _serialPort.Close()
                    Catch ex As Exception
                        _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
                    Finally
                        If _serialPort IsNot Nothing Then
                            _serialPort.Dispose()
                            _serialPort = Nothing
                        End If
                    End Try

                    _serialPort = Nothing
                ElseIf _channel.Type = Channel.CHANNEL_TYPE.ETHERNET_CLIENT Or _channel.Type = Channel.CHANNEL_TYPE.CX02 Then
                    Try
                        If _socket IsNot Nothing Then
                            Try
                                ' Shutdown sits in a Try/Finally so Close runs even when Shutdown
                                ' throws, for example on a socket that never connected; that
                                ' exception then reaches the outer Catch and is only logged.
                                _socket.Shutdown(SocketShutdown.Both)
                            Finally
                                _socket.Close()
                            End Try
                        End If
                    Catch ex As Exception
                        _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
                    End Try

                    _socket = Nothing
                ElseIf _channel.Type = Channel.CHANNEL_TYPE.ETHERNET_SERVER Then
                    ' For a server, the accepted client socket is closed first and the listener is
                    ' stopped afterwards, each in its own Try, so a failure on one still lets the
                    ' other be released.
                    Try
                        If _socket IsNot Nothing Then
                            Try
                                _socket.Shutdown(SocketShutdown.Both)
                            Finally
                                _socket.Close()
                            End Try
                        End If
                    Catch ex As Exception
                        _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
                    End Try

                    _socket = Nothing

                    Try
                        If _serverSocket IsNot Nothing Then
                            _serverSocket.Stop()
                        End If
                    Catch ex As Exception
                        _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
                    End Try

                    _serverSocket = Nothing
                ElseIf _channel.Type = Channel.CHANNEL_TYPE.CX01 Then
                    Try
                        If _hidDevice IsNot Nothing Then
                            ' The connected flag is cleared before disposal starts, so code that
                            ' checks it stops using the device while Dispose runs.
                            _hidDevice.IsHIDConnected = False

                            ' Dispose runs on a worker task so a device that hangs cannot block
                            ' this method for longer than the 1500 ms wait; on timeout the task is
                            ' left running and the field is still cleared below.
                            Dim disposeTask = Task.Run(AddressOf _hidDevice.Dispose)

                            If Not disposeTask.Wait(TimeSpan.FromMilliseconds(1500)) Then
                                _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString}] Timeout while disposing USB.")
                            End If
                        End If

                        ' A pending CX01 read request is cleared only when its data was read
                        ' correctly; otherwise the request flag survives the close.
                        If _cx01ReadRequest AndAlso _cx01ReadDataCorrectly Then
                            _cx01ReadRequest = False
                        End If
                    Catch ex As Exception
                        _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
                    End Try

                    ' The USB connection type returns to OVERLAPPED whether or not disposal
                    ' succeeded.
                    _channel.UsbConnectionType = Channel.USB_CONNECTION_TYPE.OVERLAPPED

                    _hidDevice = Nothing
                ElseIf _channel.Type = Channel.CHANNEL_TYPE.MODEM Then
                    Try
                        If _serialPort Is Nothing Then
                            ' A modem is hung up by sending commands over its serial line, so a
                            ' closed or missing port is recreated and opened here just for that
                            ' purpose.
                            _serialPort = New IO.Ports.SerialPort(_channel.Seriale, _channel.Velocita, _channel.Parita, _channel.Formato, _channel.StopBit)
                            _serialPort.ReadTimeout = 60000
                            _serialPort.WriteTimeout = 60000

                            _serialPort.Encoding = System.Text.Encoding.Default
                        End If

                        If Not _serialPort.IsOpen Then
                            _serialPort.Open()
                        End If

                        If (_serialPort IsNot Nothing) AndAlso _serialPort.IsOpen Then
                            Dim start_time As Date = Now
                            Dim aBuffer(1024 - 1) As Byte

                            With _serialPort
                                .DiscardInBuffer()
                                .DiscardOutBuffer()

                                ' "+++" is the Hayes escape into command mode; the 2-second
                                ' silence after it is the guard time the modem needs before it
                                ' accepts ATH0, which hangs up the line.
                                .Write("+++")

                                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString}][MODEM] +++")

                                Thread.Sleep(2000)

                                .Write("ATH0" & vbCrLf)

                                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString}][MODEM] ATH0")

                                Dim fineLettura As Boolean = False
                                Dim quantiDatiLetti As Integer = 0

                                ' Reads the reply until it ends in CR LF; start_time was taken
                                ' before the 2-second pause, so ATH0 has roughly 3 more seconds
                                ' before the TimeoutException.
                                While Not fineLettura
                                    Dim numDatiDisponibili As Integer

                                    ' Polls every 500 ms for waiting bytes; numDatiDisponibili is
                                    ' reset to 0 after each chunk so this loop waits again on the
                                    ' next pass.
                                    While numDatiDisponibili <= 0
                                        numDatiDisponibili = _serialPort.BytesToRead

                                        If numDatiDisponibili = 0 Then
                                            Thread.Sleep(500)

                                            If DateDiff(DateInterval.Second, start_time, Now) > 5 Then
                                                Throw (New TimeoutException())
                                            End If
                                        End If
                                    End While

                                    For x As Integer = 0 To numDatiDisponibili - 1
                                        ' Bytes are appended one at a time after the ones already
                                        ' read; a reply longer than the 1024-byte buffer makes
                                        ' Read throw, and the general Catch then closes the port.
                                        _serialPort.Read(aBuffer, quantiDatiLetti + x, 1)
                                    Next

                                    quantiDatiLetti += numDatiDisponibili
                                    numDatiDisponibili = 0

                                    ' Example: the reply "OK" CR LF is 4 bytes, with bytes 13 and
                                    ' 10 at indexes 2 and 3, so reading stops; a lone 2-byte CR LF
                                    ' does not end the loop because the count must exceed 2.
                                    If (quantiDatiLetti > 2) AndAlso (aBuffer(quantiDatiLetti - 2) = 13) AndAlso (aBuffer(quantiDatiLetti - 1) = 10) Then
                                        fineLettura = True
                                    End If
                                End While

                                ' Resizes to quantiDatiLetti + 1 elements: the bytes received plus
                                ' one trailing zero byte.
                                ReDim Preserve aBuffer(quantiDatiLetti)
                            End With

                            Dim msg As String = Common.Utility.getString(aBuffer)

                            ' Success is judged only by "OK" appearing anywhere in the reply; both
                            ' outcomes are logged, and the port is closed either way.
                            If msg.Contains("OK") Then
                                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) + "[" + _channel.IdCanale.ToString + "][MODEM] Received: " + msg}")
                            Else
                                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) + "[" + _channel.IdCanale.ToString + "][MODEM] KO - Received: " + msg}")
                            End If

                            _serialPort.Close()

                            _serialPort = Nothing
                        End If
                    Catch exTimeout As TimeoutException
                        If _serialPort IsNot Nothing Then
                            _serialPort.Close()
                        End If

                        _serialPort = Nothing

                        _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString}][Timeout] {exTimeout.Message}")
                    Catch ex As Exception
                        If _serialPort IsNot Nothing Then
                            _serialPort.Close()
                        End If

                        _serialPort = Nothing

                        _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString}] {ex.Message}{vbCrLf}{ex.StackTrace}")
                    End Try
                End If
            End If

            If _answerQueue IsNot Nothing Then
                ' A CANCEL item is queued so that whatever waits on the answer queue learns the
                ' channel was closed; when the close was flagged as manual or a communication
                ' error, the item reports MACHINE_LIVE.
                _answerQueueItem = New QueueItem(QueueItem.ITEM_TYPE.CANCEL)

                If _isPendingCancelByManualOrCommError AndAlso _answerQueueItem IsNot Nothing Then
                    _answerQueueItem.CommunicationStatus = COMMUNICATION_STATUS.MACHINE_LIVE
                End If

                _answerQueue.enqueue(_answerQueueItem)
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        Finally
            ' Raised first in Finally and carrying the current _connectionClosedReason, which this
            ' method does not set, so handlers still see the connection flags as they were before
            ' the close.
            RaiseEvent ConnectionClosed(Me, New ConnectionClosedEventArgs(_connectionClosedReason))

            _isConnected = False
            _requestConnection = False

            _messages = Nothing

            Application.InteractionLayer.SerialPort = Nothing
            Application.InteractionLayer.Socket = Nothing

            ' The device shown by the interaction layer is marked live with its channel closed;
            ' IsChannelOpen receives _isConnected, which is False by this point.
            If Application.InteractionLayer.Device IsNot Nothing Then
                Application.InteractionLayer.Device.EsitoUltimaLettura = COMMUNICATION_STATUS.MACHINE_LIVE
                Application.InteractionLayer.Device.IsChannelOpen = _isConnected
            End If

            Application.InteractionLayer.HIDDevice = Nothing
        End Try
    End Sub

#End Region

End Class
