' Turns queued requests into batches of Modbus messages and sends them over the channel's
' transport. loadMessages takes the next item from the request queue, resets the message list and
' the transmit timestamp, and dispatches on the item type to a load routine that fills _messages.
' When the queue yields nothing and no batch exists, it falls back to a keep-alive if the channel
' enables one. sendMessage takes one such message: a pause entry just sleeps; otherwise it picks
' the RTU, ASCII or TCP encoding from the channel settings and writes it to a serial port, socket
' or HID device according to the channel type. Both methods set _lastTxDate, and a send failure
' closes the connection.
Imports System.Collections.ObjectModel
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Threading
Imports Common
Imports HidLibrary
Imports ModbusProtocol
Imports QuavaTo.ChannelClass

Partial Public Class ChannelClass

#Region "FIELDS"
    ''' <summary>
    ''' Read-only alias over _channel; every check below of protocol, channel type, keep-alive flag
    ''' and channel id goes through it.
    ''' </summary>
    Private ReadOnly Property _channelInfo As Channel
        Get
            Return _channel
        End Get
    End Property
#End Region

#Region "PROPERTIES"


#End Region

#Region "PUBLIC METHODS"

    ''' <summary>
    ''' Only raises the _requestConnection flag; no connection is opened here, and acting on the
    ''' flag is left to the code that reads it.
    ''' </summary>
    Public Sub RequestConnection()
        _requestConnection = True
    End Sub

#End Region

#Region "NOT CONNECTED"

    ''' <summary>
    ''' Returns True only when an item was actually taken from the queue and dispatched; a missing
    ''' queue, an empty queue, the keep-alive fallback and any exception all return False.
    ''' </summary>
    Private Function loadMessages() As Boolean
        Dim result As Boolean = False

        Try
            If (_requestQueue IsNot Nothing) Then
                ' Dequeue can return Nothing when nothing is pending; that overwrites the previous
                ' item, and the ElseIf branch below handles that case.
                _requestQueueItem = _requestQueue.dequeue()
                If (_requestQueueItem IsNot Nothing) Then
                    result = True
                    _tmpMessages = Nothing

                    ' Every dequeued item starts from a fresh, empty list, discarding any batch
                    ' left from the previous request; the load routine then appends to it.
                    _messages = New List(Of ModbusProtocol.Message)
                    ' Backdates the last transmit time by 86,400,000 ms, one day: if getMsFrom1970
                    ' returns 10,000,000,000, _lastTxDate becomes 9,913,600,000, so any
                    ' elapsed-time comparison against it sees a full day gone.
                    _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970() - 86400000)

                    ' Types with an empty case, and types not listed at all, call no load routine,
                    ' so the batch stays empty while result is still True.
                    Select Case _requestQueueItem.Type
                        Case QueueItem.ITEM_TYPE.KEEP_ALIVE
                            loadKeepAlive(False)
                        Case QueueItem.ITEM_TYPE.PAGE_LOAD_MENU
                            loadPageMenu(_requestQueueItem)
                        ' Both command types, and PARAMETER_SETUP_TO_DEFAULT further down, are
                        ' built by the same loadCommand routine from the item itself.
                        Case QueueItem.ITEM_TYPE.COMMAND,
                             QueueItem.ITEM_TYPE.COMMAND_EXTENDED
                            loadCommand(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.EVENT_CHECK
                            loadEventCheck()
                        Case QueueItem.ITEM_TYPE.EVENT_READ
                            loadEventRead(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.EVENT_READ_LAST_HUNDRED
                        Case QueueItem.ITEM_TYPE.EVENTS_CLEAR
                            loadEventsClear(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.ALARMS_READ
                            loadAlarmsRead(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_CONFIGURATION
                            loadLogOfflineReadConfiguration()
                        Case QueueItem.ITEM_TYPE.LOG_OFFLINE_SETTING_READING
                            loadLogOfflineSettingReading(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.LOG_OFFLINE_READING
                            loadLogOfflineReading(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_CLOCK
                            loadLogOfflineSetClock()
                        Case QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_TYPE
                            loadLogOfflineSetType(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_START_TYPE
                            loadLogOfflineSetStartType(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.LOG_OFFLINE_WRITE_CONFIGURATION
                            loadLogOfflineWriteConfiguration(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.PARAMETER_READ_ITEM,
                             QueueItem.ITEM_TYPE.PARAMETER_READ_POINTED_ADDRESS
                        Case QueueItem.ITEM_TYPE.PARAMETER_READ
                            loadParameterRead(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.PARAMETER_READ_ALL
                            loadParameterReadAll(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.PARAMETER_WRITE
                            loadParameterWrite(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.PARAMETER_WRITE_ALL
                            loadParameterWriteAll(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.PARAMETER_WRITE_POINTED_ADDRSS
                        Case QueueItem.ITEM_TYPE.MODEL_READ
                            loadModelRead(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.MODEL_WRITE
                        Case QueueItem.ITEM_TYPE.LOGO_READ
                            loadLogoRead()
                        Case QueueItem.ITEM_TYPE.SENS_READ
                            loadSensRead(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.THERM_PROT_READ
                            loadThermProtRead()
                        Case QueueItem.ITEM_TYPE.INFO_TEXT_READ
                            loadInfoTextRead()
                        Case QueueItem.ITEM_TYPE.LOGO_WRITE
                            loadLogoWrite(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.SENS_WRITE
                            loadSensWrite(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.THERM_PROT_WRITE
                            loadThermProtWrite(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.INFO_TEXT_WRITE
                            loadInfoTextWrite(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS
                            loadReadDevicePassword()
                        Case QueueItem.ITEM_TYPE.PARAMETER_WRITE_CHECK_PASSWORDS
                            loadParameterWriteCheckPasswords(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.PARAMETER_WRITE_ALL_CHECK_PASSWORDS
                            loadParameterWriteAllCheckPasswords(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS_PROJECT
                            loadReadDevicePasswordProject()
                        Case QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS_FLASHLOADER
                            loadReadDevicePasswordFlashloader()
                        Case QueueItem.ITEM_TYPE.TREND_LOAD_MEASURES
                            loadTrendMeasures(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.COMMAND_HEARTBEAT
                        Case QueueItem.ITEM_TYPE.COMMAND_STATUS
                        Case QueueItem.ITEM_TYPE.SET_CLOCK_DEVICE
                            loadSetClockDevice(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.READ_CLOCK_DEVICE
                            loadReadClockDevice(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_BASE_ADDRESS_WAVEFORM
                            loadWaveFormReadBaseAddress(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_HEADER_DATE_WAVEFORM
                            loadWaveFormReadHeaderDate(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_WAVEFORM
                            loadWaveFormRead(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_DAYLIGHT_SAVINGTIME
                            loadLogOfflineSetDaylightSavingTime(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_SYNC_WITH_CLOCK
                            loadLogOfflineSetSyncWithClock(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.LOG_OFFLINE_BUILTIN_MEM_READING
                            loadLogOfflineBuiltInMemoryReadMeasures(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.READ_PAR_AUTH
                            loadParAuthRead(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.PARAMETER_SETUP_TO_DEFAULT
                            loadCommand(_requestQueueItem)
                        Case QueueItem.ITEM_TYPE.CANCEL
                            ' Ends the running request: the batch above is empty, so nothing is
                            ' sent, and with interval 0 run drops it, so no polling goes on.
                            _interval = 0
                        Case Else

                    End Select
                    ' Recorded after dispatch for every dequeued item, including CANCEL and the
                    ' empty cases, so it always names the most recently dequeued request.
                    _lastRequestQueueItem = _requestQueueItem
                ElseIf (_messages Is Nothing) Then
                    ' Runs only when the queue yielded nothing and _messages is Nothing; a
                    ' KeepAlive setting of 1 then builds an idle keep-alive, and result stays
                    ' False.
                    If (_channelInfo IsNot Nothing AndAlso _channelInfo.KeepAlive = 1) Then
                        ' A new item replaces the Nothing just dequeued, so later code sees a
                        ' KEEP_ALIVE request; loadKeepAlive gets True here, against False for a
                        ' keep-alive that came from the queue.
                        _requestQueueItem = New QueueItem(QueueItem.ITEM_TYPE.KEEP_ALIVE)
                        loadKeepAlive(True)
                    End If
                End If
            End If
        Catch ex As Exception
            ' A failure inside a load routine is logged with the method name and stack trace and
            ' reported as False; _messages may already hold part of a batch.
            result = False
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Returns PAUSE after sleeping, SENT after a transmit attempt, and ERROR after an exception,
    ''' in which case the connection has already been closed.
    ''' </summary>
    Private Function sendMessage(currentMessage As ModbusProtocol.Message) As MESSAGE_SENT_RESULT
        Dim _message As String = Nothing
        Dim _buffer As Byte() = Nothing
        Dim _messageCX01 As List(Of Byte()) = Nothing
        Dim _protocol As ModbusProtocol.ProtocolModbus = Nothing

        Try
            ' A message carrying a Pause is a delay step, not a frame: the thread blocks for that
            ' many milliseconds, nothing is written and _lastTxDate is left unchanged.
            If (currentMessage.Pause IsNot Nothing) Then
                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channelInfo.IdCanale.ToString()}] Pause message: {currentMessage.Pause.ToString()}")

                Thread.Sleep(CInt(currentMessage.Pause))
                Return MESSAGE_SENT_RESULT.PAUSE
            Else
                _protocol = currentMessage.RequestP
                ' The encoding follows the channel's Modbus mode; each branch takes a string form
                ' (_message) for serial writes and a byte form (_buffer) for socket and HID
                ' writes. With no RequestP, or a mode that matches none of the branches, both stay
                ' Nothing.
                If (_channelInfo.ProtocolloModbus = ModbusProtocol.Constants.MODBUS_PROTOCOL.RTU) Then
                    If (_protocol IsNot Nothing) Then
                        _message = _protocol.MessageRTU
                        _buffer = _protocol.BufferRTU
                    End If
                ElseIf (_channelInfo.ProtocolloModbus = ModbusProtocol.Constants.MODBUS_PROTOCOL.ASCII) Then
                    If (_protocol IsNot Nothing) Then
                        _message = _protocol.MessageASCII
                        _buffer = _protocol.BufferASCII
                    End If
                ElseIf (_channelInfo.ProtocolloModbus = ModbusProtocol.Constants.MODBUS_PROTOCOL.TCP) Then
                    If (_protocol IsNot Nothing) Then
                        ' A new transaction identifier is assigned on every TCP send, and before
                        ' MessageTCP and BufferTCP are read, so the frame is fetched only after
                        ' the identifier is set.
                        _protocol.TransactionIdentifier = getNextTransactionIdentifier()
                        _message = _protocol.MessageTCP
                        _buffer = _protocol.BufferTCP
                    End If
                End If

                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channelInfo.IdCanale.ToString()}] {ModbusProtocol.Utility.DataStringToString(_message)}")
                ' Serial and modem channels write the string form; Ethernet client, Ethernet
                ' server and CX02 send the byte form over the socket; CX01 wraps the byte form for
                ' the HID device.
                If (_channelInfo.Type = QuavaTo.Channel.CHANNEL_TYPE.SERIAL) Then
                    If (_message IsNot Nothing) Then
                        ' Both serial buffers are emptied first, so bytes left from an earlier
                        ' exchange are not read as part of this request's reply and no older
                        ' unsent data goes out ahead of it.
                        _serialPort.DiscardInBuffer()
                        _serialPort.DiscardOutBuffer()
                        _serialPort.Write(_message)
                    End If
                ElseIf (_channelInfo.Type = QuavaTo.Channel.CHANNEL_TYPE.ETHERNET_CLIENT Or
                    _channelInfo.Type = QuavaTo.Channel.CHANNEL_TYPE.ETHERNET_SERVER Or
                    _channelInfo.Type = QuavaTo.Channel.CHANNEL_TYPE.CX02) Then
                    ' An empty or missing buffer sends nothing, yet the method still returns SENT
                    ' below.
                    If (_buffer IsNot Nothing AndAlso _buffer.Count > 0) Then
                        _socket.Send(_buffer)
                    End If
                ElseIf (_channelInfo.Type = QuavaTo.Channel.CHANNEL_TYPE.MODEM) Then
                    If (_message IsNot Nothing) Then
                        _serialPort.DiscardInBuffer()
                        _serialPort.DiscardOutBuffer()
                        _serialPort.Write(_message)
                    End If
                ElseIf (_channelInfo.Type = QuavaTo.Channel.CHANNEL_TYPE.CX01) Then
                    If (_hidDevice IsNot Nothing AndAlso
                            _hidDevice.IsOpen = True) Then
                        ' build_Send_Message turns the Modbus bytes, together with the next
                        ' message index, into a list of HID reports, which are written in order.
                        _messageCX01 = UtilityCX01.build_Send_Message(getNextMessageIndex(), _buffer)
                        For Each buf As Byte() In _messageCX01
                            _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channelInfo.IdCanale.ToString()}] {UtilityCX01.fromByteToString(buf)}")
                            ' A failed write is only logged: the loop goes on with the remaining
                            ' reports and the method still returns SENT.
                            If (_hidDevice.Write(buf, Constants.SerialPortWriteTimeout) = False) Then
                                _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channelInfo.IdCanale.ToString()}] ERROR WRITING DATA TO USB")
                            End If
                        Next
                    End If
                End If
                ' Stamped after the write on every non-pause path, including the paths where
                ' nothing was written.
                _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970())
            End If
            Return MESSAGE_SENT_RESULT.SENT
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channelInfo.IdCanale.ToString()}] {ex.Message}{vbNewLine}{ex.StackTrace}")
            ' Any exception, such as writing to a closed port or socket, closes the connection
            ' with False before ERROR is returned.
            closeConnection(False)
            Return MESSAGE_SENT_RESULT.ERROR
        End Try
    End Function

#End Region

End Class
