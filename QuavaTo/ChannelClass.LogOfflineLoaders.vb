' Builds the ordered queues of Modbus requests for a device's offline log. The loaders read its
' configuration, read a time window or stored records by index, set its clock, and write its type
' and start settings. Each loader first stores the item type in _lastMessageType, then appends
' Message objects to the shared _messages list in sending order. On success it sets _interval to 0
' and _numAttempts to 3. Any exception sets _messages to Nothing, dropping everything queued so
' far, and is logged rather than rethrown.
Imports System.Reflection
Imports Common
Imports ModbusProtocol


Partial Public Class ChannelClass

    ''' <summary>
    ''' Queues seven reads of configuration registers, then the log read for the last 60 seconds,
    ''' all as one batch in this order.
    ''' </summary>
    Private Sub loadLogOfflineReadConfiguration()
        Dim message As Message = Nothing
        Dim protocol As ProtocolModbus = Nothing

        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")

            ' Set before anything is built, so it already names this item type even if building
            ' fails and the queue is discarded.
            _lastMessageType = QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_CONFIGURATION

            message = New Message
            ' Each request gets its own ProtocolModbus instance, so no two messages share a
            ' request object.
            protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))

            ' FunzioneLettura 3 selects function 03 and any other value falls to 04.
            ' Convert.ToInt32 with base 16 accepts the 0x prefix, so "0x2162" gives 8546, read as
            ' 32 registers.
            If (_device.FunzioneLettura = 3) Then
                protocol.create03(_device.Nodo, Convert.ToInt32("0x2162", 16), 32) 'Intestazione Header
            Else
                protocol.create04(_device.Nodo, Convert.ToInt32("0x2162", 16), 32) 'Intestazione Header
            End If
            message.RequestP = protocol
            message.IdDevice = _device.IdDispositivo
            ' Every read here is tagged "BUFFER" and carries no MeasureId, unlike the write
            ' loaders below, which set MeasureId and leave Format unset.
            message.Format = "BUFFER"
            _messages.Add(message)

            'Posizioni memoria
            message = New Message
            protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
            If (_device.FunzioneLettura = 3) Then
                ' 0x21A2 is 8610, 64 registers past the header start, so the 32 registers from
                ' 0x2182 are not read.
                protocol.create03(_device.Nodo, Convert.ToInt32("0x21A2", 16), 32)
            Else
                protocol.create04(_device.Nodo, Convert.ToInt32("0x21A2", 16), 32)
            End If
            message.RequestP = protocol
            message.IdDevice = _device.IdDispositivo
            message.Format = "BUFFER"
            _messages.Add(message)

            'TEMPERATURA
            message = New Message
            protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
            If (_device.FunzioneLettura = 3) Then
                ' Single register 0x2206, the same address loadLogOfflineSetType writes.
                protocol.create03(_device.Nodo, Convert.ToInt32("0x2206", 16), 1)
            Else
                protocol.create04(_device.Nodo, Convert.ToInt32("0x2206", 16), 1)
            End If
            message.RequestP = protocol
            message.IdDevice = _device.IdDispositivo
            message.Format = "BUFFER"
            _messages.Add(message)

            'FREQUENZA LOG
            message = New Message
            protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
            If (_device.FunzioneLettura = 3) Then
                ' Single register 0x2200, the same address loadLogOfflineSetStartType writes.
                protocol.create03(_device.Nodo, Convert.ToInt32("0x2200", 16), 1)
            Else
                protocol.create04(_device.Nodo, Convert.ToInt32("0x2200", 16), 1)
            End If
            message.RequestP = protocol
            message.IdDevice = _device.IdDispositivo
            message.Format = "BUFFER"
            _messages.Add(message)

            'USCITA
            message = New Message
            protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
            If (_device.FunzioneLettura = 3) Then
                protocol.create03(_device.Nodo, Convert.ToInt32("0x21F0", 16), 1)
            Else
                protocol.create04(_device.Nodo, Convert.ToInt32("0x21F0", 16), 1)
            End If
            message.RequestP = protocol
            message.IdDevice = _device.IdDispositivo
            message.Format = "BUFFER"
            _messages.Add(message)


            'TIPO LOG
            message = New Message
            protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
            If (_device.FunzioneLettura = 3) Then
                protocol.create03(_device.Nodo, Convert.ToInt32("0x2205", 16), 1)
            Else
                protocol.create04(_device.Nodo, Convert.ToInt32("0x2205", 16), 1)
            End If
            message.RequestP = protocol
            message.IdDevice = _device.IdDispositivo
            message.Format = "BUFFER"
            _messages.Add(message)

            'TIPO START
            message = New Message
            protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
            If (_device.FunzioneLettura = 3) Then
                ' Three registers, covering 0x2202 through 0x2204.
                protocol.create03(_device.Nodo, Convert.ToInt32("0x2202", 16), 3)
            Else
                protocol.create04(_device.Nodo, Convert.ToInt32("0x2202", 16), 3)
            End If
            message.RequestP = protocol
            message.IdDevice = _device.IdDispositivo
            message.Format = "BUFFER"
            _messages.Add(message)

            ' Called after the reads above, so its messages are appended behind them and sent
            ' last.
            Me.loadMessageReadLogOffline(DateTime.Now.AddSeconds(-60), DateTime.Now)
            ' Reached only when every message was built; a failure leaves _interval and
            ' _numAttempts untouched.
            _interval = 0
            _numAttempts = 3

        Catch ex As Exception
            ' Nothing replaces the whole list, so messages added before the failure, including any
            ' from earlier loaders, are lost as well.
            _messages = Nothing
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' Adds no requests of its own; it only forwards the item's date range to
    ''' loadMessageReadLogOffline.
    ''' </summary>
    Private Sub loadLogOfflineSettingReading(queueItem As QueueItem)
        Dim message As Message = Nothing

        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")

            _lastMessageType = QueueItem.ITEM_TYPE.LOG_OFFLINE_SETTING_READING


            ' If either date is unset, reading .Value throws and the Catch below discards the
            ' queue.
            Me.loadMessageReadLogOffline(queueItem.DateFrom.Value, queueItem.DateTo.Value)
            _interval = 0
            _numAttempts = 3

        Catch ex As Exception
            _messages = Nothing
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub


    ''' <summary>
    ''' Queues one function-23 request per stored log index between Index1 and Index2 inclusive,
    ''' each carrying the index as its MeasureId.
    ''' </summary>
    Private Sub loadLogOfflineReading(queueItem As QueueItem)
        Dim message As Message = Nothing
        Dim protocol As ProtocolModbus = Nothing

        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")

            _lastMessageType = QueueItem.ITEM_TYPE.LOG_OFFLINE_READING

            ' Both indexes must be positive. Otherwise nothing is queued, but _interval and
            ' _numAttempts are still set, so the item proceeds with no requests.
            If (queueItem.Index1 > 0 AndAlso queueItem.Index2 > 0) Then
                ' Ascending range read straight through. For example, Index1 5 and Index2 7 give
                ' three requests, for 5, 6 and 7; equal indexes give one.
                If (queueItem.Index1 <= queueItem.Index2) Then
                    For i As Integer = queueItem.Index1 To queueItem.Index2
                        message = New Message
                        protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
                        protocol.create23(_device.Nodo, queueItem.NumMeasures,
                                              CType(i, Long))
                        message.RequestP = protocol
                        message.IdDevice = _device.IdDispositivo
                        message.MeasureId = CType(i, Long)
                        _messages.Add(message)
                    Next
                Else
                    ' Index1 above Index2 is treated as wrapping past the last index. The last
                    ' index is (2^23 − 4) / (4 + 4·NumMeasures), a Double that the Integer loop
                    ' rounds. With NumMeasures 2, 8388604 / 12 ≈ 699050.33 gives 699050.
                    For i As Integer = queueItem.Index1 To ((2 ^ 23) - 4) / (4 + 4 * queueItem.NumMeasures)
                        message = New Message
                        protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
                        protocol.create23(_device.Nodo, queueItem.NumMeasures,
                                              CType(i, Long))
                        message.RequestP = protocol
                        message.IdDevice = _device.IdDispositivo
                        message.MeasureId = CType(i, Long)
                        _messages.Add(message)
                    Next
                    ' The wrapped part restarts at 0, even though 0 is rejected as an input index
                    ' above. Example: Index1 699049, Index2 2, NumMeasures 2 queues 699049,
                    ' 699050, 0, 1 and 2.
                    For i As Integer = 0 To queueItem.Index2
                        message = New Message
                        protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
                        protocol.create23(_device.Nodo, queueItem.NumMeasures,
                                              CType(i, Long))
                        message.RequestP = protocol
                        message.IdDevice = _device.IdDispositivo
                        message.MeasureId = CType(i, Long)
                        _messages.Add(message)
                    Next
                End If
            End If

            _interval = 0
            _numAttempts = 3

        Catch ex As Exception
            _messages = Nothing
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the host's current local time into six device registers, then writes 1 to 0x28FA.
    ''' </summary>
    Private Sub loadLogOfflineSetClock()
        Dim message As Message = Nothing
        Dim protocol As ProtocolModbus = Nothing

        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")

            _lastMessageType = QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_CLOCK

            ' Now is read once so all six fields come from the same instant. Separate reads could
            ' straddle a rollover, for example an hour taken at 10:59:59 paired with minutes taken
            ' after 11:00.
            Dim newDate As DateTime = DateTime.Now
            Dim byteDate() As Byte
            ' ReDim(11) gives 12 bytes: two per field, matching the six registers written below.
            ReDim byteDate(11)
            Dim tempBuf() As Byte

            ' Only the first two bytes of each fromUIToBytes result are kept, in their returned
            ' order. The fields follow in year, month, day, hour, minute, second order.
            tempBuf = ModbusProtocol.Utility.fromUIToBytes(newDate.Year)
            byteDate(0) = tempBuf(0)
            byteDate(1) = tempBuf(1)

            tempBuf = ModbusProtocol.Utility.fromUIToBytes(newDate.Month)
            byteDate(2) = tempBuf(0)
            byteDate(3) = tempBuf(1)

            tempBuf = ModbusProtocol.Utility.fromUIToBytes(newDate.Day)
            byteDate(4) = tempBuf(0)
            byteDate(5) = tempBuf(1)

            tempBuf = ModbusProtocol.Utility.fromUIToBytes(newDate.Hour)
            byteDate(6) = tempBuf(0)
            byteDate(7) = tempBuf(1)

            tempBuf = ModbusProtocol.Utility.fromUIToBytes(newDate.Minute)
            byteDate(8) = tempBuf(0)
            byteDate(9) = tempBuf(1)

            tempBuf = ModbusProtocol.Utility.fromUIToBytes(newDate.Second)
            byteDate(10) = tempBuf(0)
            byteDate(11) = tempBuf(1)

            message = New Message
            protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
            ' Function 16 writes all six registers from 0x28F0 in one request; MeasureId repeats
            ' the address.
            protocol.create16_buffer(_device.Nodo, Convert.ToInt32("0x28f0", 16), 6, byteDate)
            message.RequestP = protocol
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x28f0", 16)
            _messages.Add(message)

            'Salvataggio CMD
            message = New Message
            protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
            ' Queued after the time write, so 0x28FA receives 1 only once the new time has been
            ' sent.
            protocol.create06(_device.Nodo, Convert.ToInt32("0x28FA", 16), 1, 1)
            message.RequestP = protocol
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x28FA", 16)
            _messages.Add(message)

            _interval = 0
            _numAttempts = 3

        Catch ex As Exception
            _messages = Nothing
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the requested value to 0x2206, writes 1 to 0x2F03, pauses, then writes 0 to 0x21F3,
    ''' in that order.
    ''' </summary>
    Private Sub loadLogOfflineSetType(queueItem As QueueItem)
        Dim message As Message = Nothing
        Dim protocol As ProtocolModbus = Nothing

        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")

            _lastMessageType = QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_TYPE


            message = New Message
            protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
            ' ValueInteger is widened to Int64 for create06.
            protocol.create06(_device.Nodo, Convert.ToInt32("0x2206", 16), CType(queueItem.ValueInteger, Int64), 1)
            message.RequestP = protocol
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x2206", 16)
            _messages.Add(message)

            'Salvataggio CMD
            message = New Message
            protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
            ' Sent after the value write so it follows the new value.
            protocol.create06(_device.Nodo, Convert.ToInt32("0x2F03", 16), 1, 1)
            message.RequestP = protocol
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x2F03", 16)
            _messages.Add(message)

            ' An entry with only Pause set, with no request or device id, that separates the
            ' 0x2F03 write from the 0x21F3 write.
            message = New Message
            message.Pause = 1000
            _messages.Add(message)

            'Annulla cmd
            message = New Message
            protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
            ' Last step: 0x21F3 is set to 0 after the pause.
            protocol.create06(_device.Nodo, Convert.ToInt32("0x21F3", 16), 0, 1)
            message.RequestP = protocol
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x21F3", 16)
            _messages.Add(message)

            _interval = 0
            _numAttempts = 3

        Catch ex As Exception
            _messages = Nothing
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the requested value to 0x2200, adds 0x2201 for some values, then runs the same
    ''' 0x2F03, pause and 0x21F3 sequence as loadLogOfflineSetType.
    ''' </summary>
    Private Sub loadLogOfflineSetStartType(queueItem As QueueItem)
        Dim message As Message = Nothing
        Dim protocol As ProtocolModbus = Nothing

        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")

            _lastMessageType = QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_START_TYPE


            message = New Message
            protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
            protocol.create06(_device.Nodo, Convert.ToInt32("0x2200", 16), CType(queueItem.ValueInteger, Int64), 1)
            message.RequestP = protocol
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x2200", 16)
            _messages.Add(message)

            ' ValueInteger2 is written to 0x2201 only when ValueInteger is neither 0 nor 1. A
            ' value of 2 queues five entries, while 0 or 1 queues four.
            If (queueItem.ValueInteger <> 0 AndAlso queueItem.ValueInteger <> 1) Then
                message = New Message
                protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
                protocol.create06(_device.Nodo, Convert.ToInt32("0x2201", 16), CType(queueItem.ValueInteger2, Int64), 1)
                message.RequestP = protocol
                message.IdDevice = _device.IdDispositivo
                message.MeasureId = Convert.ToInt64("0x2201", 16)
                _messages.Add(message)
            End If

            'Salvataggio CMD
            message = New Message
            protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
            ' Follows the value write or writes, so 0x2F03 receives 1 only after the new settings
            ' have been sent.
            protocol.create06(_device.Nodo, Convert.ToInt32("0x2F03", 16), 1, 1)
            message.RequestP = protocol
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x2F03", 16)
            _messages.Add(message)

            message = New Message
            ' Same request-less pause entry as in loadLogOfflineSetType, placed before the 0x21F3
            ' write.
            message.Pause = 1000
            _messages.Add(message)

            'Annulla cmd
            message = New Message
            protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
            ' Final write of 0 to 0x21F3, queued after the pause.
            protocol.create06(_device.Nodo, Convert.ToInt32("0x21F3", 16), 0, 1)
            message.RequestP = protocol
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x21F3", 16)
            _messages.Add(message)

            _interval = 0
            _numAttempts = 3

        Catch ex As Exception
            _messages = Nothing
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

End Class
