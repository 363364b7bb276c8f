Imports System.Collections.ObjectModel
Imports System.Reflection
Imports Common
Imports ModbusProtocol

Partial Public Class ChannelClass

#Region "Send"

    ''' <summary>
    ''' Sends the batch in list order over the open link and reads each answer into its Message.
    ''' A message gets up to attempts tries; the model check that loadKeepAliveToCheckModel puts at
    ''' the head also gets the tries IsRetryAttemptsToCheckModelNeeded allows. A read of the log
    ''' index (LOG_OFFLINE_READ_INDEX, 0x21F7) counts as answered only once it reads 2. Returns
    ''' False when a send fails or a message stays unanswered. A close requested while sending sets
    ''' _toExit and ends the batch.
    ''' </summary>
    Private Function sendMessages(ByVal attempts As Integer) As Boolean
        Dim messages As List(Of Message) = _messages
        Dim hasModelCheck As Boolean = _lastMessageType <> QueueItem.ITEM_TYPE.MODEL_READ AndAlso _lastMessageType <> QueueItem.ITEM_TYPE.KEEP_ALIVE
        Dim attempt As Integer
        Dim answered As Boolean

        If messages Is Nothing Then Return False
        ' closeConnection sets _messages to Nothing; run answers a reboot command with this copy.
        _tmpMessages = messages

        For i As Integer = 0 To messages.Count - 1
            Dim msg As Message = messages(i)
            If _isPendingCancelByManualOrCommError Then
                _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} Connection closed while sending, exit")
                _toExit = True
                Return False
            End If
            ' The marker after a reboot write: the device is restarting, so the link is closed here
            ' with the reason the loader recorded.
            If msg.SpecialType = Message.SPECIAL_TYPE.CLOSE_CONNECTION Then
                closeConnection(False)
                Exit For
            End If

            attempt = 0
            answered = False
            Do
                attempt += 1
                Select Case sendMessage(msg)
                    Case MESSAGE_SENT_RESULT.ERROR
                        Return False
                    Case MESSAGE_SENT_RESULT.PAUSE
                        answered = True
                    Case Else
                        If Not msg.WaitAnswer Then
                            answered = True
                        ElseIf receiveMessage(msg) AndAlso (msg.SpecialType <> Message.SPECIAL_TYPE.LOG_OFFLINE_READ_INDEX OrElse msg.AnswerP.Is21F7_02) Then
                            answered = True
                        Else
                            _errorOnReceivingMessages = True
                        End If
                End Select
            Loop Until answered OrElse Not (attempt < attempts OrElse (hasModelCheck AndAlso i = 0 AndAlso IsRetryAttemptsToCheckModelNeeded(attempt)))

            If Not answered Then
                _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}[{_channel.IdCanale}] No answer after {attempt} attempts")
                Return False
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' CX01 packet index. OnReport takes _messageIndex - 1 as the index last handed out; after 255
    ''' the count starts again from 1, its first value.
    ''' </summary>
    Private Function getNextMessageIndex() As Byte
        Dim index As Byte = _messageIndex
        _messageIndex = If(_messageIndex = Byte.MaxValue, CByte(1), CByte(_messageIndex + 1))
        Return index
    End Function

    ''' <summary>
    ''' Modbus TCP (MBAP) transaction identifier: two bytes, so 65535 is followed by 0.
    ''' </summary>
    Private Function getNextTransactionIdentifier() As Integer
        _transactionIdentifier = (_transactionIdentifier + 1) Mod 65536
        Return _transactionIdentifier
    End Function

    ''' <summary>
    ''' The blocking HID read of a device opened non-overlapped; receiveMessage runs it as a task
    ''' so that it can stop waiting after 3 s.
    ''' </summary>
    Private Function ReadingFunctionNonOverlapped() As HidLibrary.HidDeviceData
        Return _hidDevice.Read(Constants.SerialPortReadTimeout)
    End Function

    Private Function DataToString(ByVal buffer As Byte()) As String
        Return ModbusProtocol.Utility.DataBufferToString(buffer)
    End Function

#End Region

#Region "EEPROM areas"

    ''' <summary>
    ''' Registers per message: the most whose frame stays within Constants.MaxBufferLen in the TCP
    ''' framing (7-byte header, function and byte count, plus start and quantity for a write), that
    ''' is 125 to read and 123 to write with 260, the Modbus limits. ASCII sends each byte as two
    ''' characters.
    ''' </summary>
    Private Function getEepromRegistersPerMessage(ByVal isWrite As Boolean) As Integer
        Dim overhead As Integer = If(isWrite, 13, 9)
        If _channel.ProtocolloModbus = ModbusProtocol.Constants.MODBUS_PROTOCOL.ASCII Then Return (Constants.MaxBufferLen - 2 * overhead) \ 4
        Return (Constants.MaxBufferLen - overhead) \ 2
    End Function

    ''' <summary>
    ''' Reads length registers from address as BUFFER answers, one message per block; the answers'
    ''' buffers joined in list order give the area.
    ''' </summary>
    Private Function loadReadEeprom(ByVal address As Integer, ByVal length As Integer) As List(Of Message)
        Dim messages As New List(Of Message)
        Dim count As Integer = getEepromRegistersPerMessage(False)

        For offset As Integer = 0 To length - 1 Step count
            Dim msg As New Message
            Dim protocol As New ProtocolModbus(_channel.ProtocolloModbus)
            If _device.FunzioneLettura = 3 Then
                protocol.create03(_device.Nodo, address + offset, Math.Min(count, length - offset))
            Else
                protocol.create04(_device.Nodo, address + offset, Math.Min(count, length - offset))
            End If
            msg.RequestP = protocol
            msg.IdDevice = _device.IdDispositivo
            msg.Format = "BUFFER"
            messages.Add(msg)
        Next

        Return messages
    End Function

    ''' <summary>
    ''' Writes buffer (two bytes a register, high byte first) from address with function 0x10, one
    ''' message per block. An odd last byte is sent as the high byte of a last register.
    ''' </summary>
    Private Function loadWriteEeprom(ByVal address As Integer, ByVal buffer As Byte()) As List(Of Message)
        Dim messages As New List(Of Message)
        Dim count As Integer = getEepromRegistersPerMessage(True)
        Dim registers As Integer = (buffer.Length + 1) \ 2

        For offset As Integer = 0 To registers - 1 Step count
            Dim n As Integer = Math.Min(count, registers - offset)
            Dim data(2 * n - 1) As Byte
            Array.Copy(buffer, 2 * offset, data, 0, Math.Min(2 * n, buffer.Length - 2 * offset))
            Dim msg As New Message
            Dim protocol As New ProtocolModbus(_channel.ProtocolloModbus)
            protocol.create16_buffer(_device.Nodo, address + offset, n, data)
            msg.RequestP = protocol
            msg.IdDevice = _device.IdDispositivo
            messages.Add(msg)
        Next

        Return messages
    End Function

#End Region

#Region "Load Request Messages"

    ''' <summary>
    ''' Writes the parameters marked IsChanged, each in the form loadParametersRead reads it: group 1
    ''' after the memory area enable and select writes (sent once), a menu parameter after the write
    ''' that selects its code, then the value four registers on, any other at its own address.
    ''' Strings go out with 0x10, numbers (Value times Scala) with 0x06, or 0x10 when they take more
    ''' than one register or the parameter asks for it. Sets no attempt count.
    ''' </summary>
    Private Sub loadParametersWrite(ByVal parameters As ObservableCollection(Of Parameter))
        Dim msg As Message
        Dim protocol As ProtocolModbus
        Dim isFirstModem As Boolean = True

        For Each param As Parameter In parameters
            If Not param.IsChanged OrElse param.IndirizzoModbus Is Nothing Then Continue For

            Dim address As Integer = Convert.ToInt32(param.IndirizzoModbus, 16)
            Dim length As Integer = param.Lunghezza
            Dim algorithmP As ModbusProtocol.Constants.PARAMETER_ALGORITHM = ModbusProtocol.Constants.PARAMETER_ALGORITHM.DIRECT

            If param.Gruppo = 1 Then
                algorithmP = ModbusProtocol.Constants.PARAMETER_ALGORITHM.MODEM
                If isFirstModem Then
                    isFirstModem = False
                    For Each area As KeyValuePair(Of String, Long?) In {New KeyValuePair(Of String, Long?)(param.IndirizzoAbilitazioneAreaMemoriaModem, param.ValoreAbilitazioneAreaMemoriaModem),
                                                                        New KeyValuePair(Of String, Long?)(param.IndirizzoSelezioneAreaMemoriaModem, param.ValoreSelezioneAreaMemoriaModem)}
                        msg = New Message
                        msg.ParameterAlgo = algorithmP
                        protocol = New ProtocolModbus(_channel.ProtocolloModbus)
                        protocol.create06(_device.Nodo, Convert.ToInt32(area.Key, 16), area.Value, 1)
                        msg.RequestP = protocol
                        msg.MeasureId = Convert.ToInt64(area.Key, 16)
                        _messages.Add(msg)
                    Next
                End If
            ElseIf Not String.IsNullOrEmpty(param.IndirizzoModbusParametro) Then
                algorithmP = ModbusProtocol.Constants.PARAMETER_ALGORITHM.WITH_MODBUS_ADDRESS
                address = Convert.ToInt32(param.IndirizzoModbusParametro, 16)
                msg = New Message
                msg.ParameterAlgo = algorithmP
                protocol = New ProtocolModbus(_channel.ProtocolloModbus)
                protocol.create16_buffer(_device.Nodo, address, 4, ModbusProtocol.Utility.getParameterCode(param.CodiceParametro, True))
                msg.RequestP = protocol
                msg.Format = param.Formato
                _messages.Add(msg)
                address += 4
                length = ModbusProtocol.Utility.getParameterLength(param.Formato, param.Lunghezza)
            End If

            msg = New Message
            msg.ParameterAlgo = algorithmP
            protocol = New ProtocolModbus(_channel.ProtocolloModbus)
            If param.Formato = "STR" OrElse param.Formato = "STROFF" Then
                protocol.create16_string(_device.Nodo, address, length, param.ValueStrDeviceEncoded, param.Formato)
            Else
                Dim deviceValue As Long = CLng(Math.Round(CDbl(If(param.Scala IsNot Nothing AndAlso param.Scala.Value > 0, param.Value * param.Scala, param.Value))))
                If length > 1 OrElse param.FunzioneScrittura = 16 Then
                    protocol.create16_long(_device.Nodo, address, length, deviceValue)
                Else
                    protocol.create06(_device.Nodo, address, deviceValue, 1)
                End If
            End If
            msg.RequestP = protocol
            msg.IdDevice = _device.IdDispositivo
            msg.MeasureId = param.IdParametro
            msg.Format = param.Formato
            msg.Tag = param
            _messages.Add(msg)
        Next

        _interval = 0
    End Sub

    ''' <summary>
    ''' Reads the password enable, user and advanced parameters (the codes Device.PswEn, PswUser and
    ''' PswAdv), one message each in that order, with the Parameter as Tag for its ValoreMax. Sets
    ''' no attempt count.
    ''' </summary>
    Private Sub loadReadDevicePasswordMessages()
        For Each code As String In {_device.PswEn, _device.PswUser, _device.PswAdv}
            Dim param As Parameter = Model.selectParametroByCodiceParametro(_device.IdDispositivo, code, _user.Culture)
            Dim msg As New Message
            Dim protocol As New ProtocolModbus(_channel.ProtocolloModbus)
            If param.FunzioneLettura = 3 Then
                protocol.create03(_device.Nodo, Convert.ToInt32(param.IndirizzoModbus, 16), param.Lunghezza)
            Else
                protocol.create04(_device.Nodo, Convert.ToInt32(param.IndirizzoModbus, 16), param.Lunghezza)
            End If
            msg.RequestP = protocol
            msg.IdDevice = _device.IdDispositivo
            msg.MeasureId = param.IdParametro
            msg.Format = param.Formato
            msg.Tag = param
            _messages.Add(msg)
        Next

        _interval = 0
    End Sub

    ''' <summary>
    ''' One read per measure chosen for the trend; loadTrendMeasures sets the polling.
    ''' </summary>
    Private Sub loadTrend(ByVal item As QueueItem)
        _messages.AddRange(getMeasuresMessages(item.TrendingMeasures))
    End Sub

    ''' <summary>
    ''' Writes DayLightSavingTime to 0x21F0 (the register loadLogOfflineWriteConfiguration uses),
    ''' then saves, pauses and clears 0x21F3 as loadLogOfflineSetType does.
    ''' </summary>
    Private Sub loadLogOfflineSetDaylightSavingTime(ByVal queueItem As QueueItem)
        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")
            _lastMessageType = QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_DAYLIGHT_SAVINGTIME
            loadLogOfflineWriteAndSave("0x21F0", queueItem.DayLightSavingTime)
            _interval = 0
            _numAttempts = 3
        Catch ex As Exception
            _messages = Nothing
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' Writes SyncWithClock to 0x2205 (the register loadLogOfflineWriteConfiguration uses), then
    ''' saves, pauses and clears 0x21F3 as loadLogOfflineSetType does.
    ''' </summary>
    Private Sub loadLogOfflineSetSyncWithClock(ByVal queueItem As QueueItem)
        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")
            _lastMessageType = QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_SYNC_WITH_CLOCK
            loadLogOfflineWriteAndSave("0x2205", queueItem.SyncWithClock)
            _interval = 0
            _numAttempts = 3
        Catch ex As Exception
            _messages = Nothing
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' The value write (message 0, whose echo the answer handler checks), the save command 0x2F03,
    ''' a 1000 ms pause and 0 to 0x21F3, in the order of loadLogOfflineSetType.
    ''' </summary>
    Private Sub loadLogOfflineWriteAndSave(ByVal hexAddress As String, ByVal value As Long)
        Dim message As Message
        Dim protocol As ProtocolModbus

        For Each write As KeyValuePair(Of String, Long) In {New KeyValuePair(Of String, Long)(hexAddress, value),
                                                            New KeyValuePair(Of String, Long)("0x2F03", 1),
                                                            Nothing,
                                                            New KeyValuePair(Of String, Long)("0x21F3", 0)}
            message = New Message
            If write.Key Is Nothing Then
                message.Pause = 1000
            Else
                protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, Byte))
                protocol.create06(_device.Nodo, Convert.ToInt32(write.Key, 16), write.Value, 1)
                message.RequestP = protocol
                message.IdDevice = _device.IdDispositivo
                message.MeasureId = Convert.ToInt64(write.Key, 16)
            End If
            _messages.Add(message)
        Next
    End Sub

    ''' <summary>
    ''' Reads the area recorded for each built-in memory measure: Lunghezza registers from the
    ''' measure's Modbus address, in BUFFER blocks tagged with the MeasureOffline they belong to.
    ''' </summary>
    Private Sub loadLogOfflineBuiltInMemoryReadMeasures(ByVal queueItem As QueueItem)
        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")
            _lastMessageType = QueueItem.ITEM_TYPE.LOG_OFFLINE_BUILTIN_MEM_READING
            _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970() - 86400000)

            For Each measureOffline As MeasureOffline In queueItem.MeasuresOffline
                Dim measure As Measure = Model.selectMisura(_device.IdDispositivo, measureOffline.IdMisura, _user.Culture)
                For Each msg As Message In loadReadEeprom(Convert.ToInt32(measure.IndirizzoModbus, 16), measure.Lunghezza)
                    msg.MeasureId = measureOffline.IdMisura
                    msg.Tag = measureOffline
                    _messages.Add(msg)
                Next
            Next

            _interval = 0
            _numAttempts = 3
        Catch ex As Exception
            _messages = Nothing
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

#End Region

#Region "Waveforms"

    ''' <summary>
    ''' Message 0 of every waveform step: the read of the register that holds the base address of the
    ''' waveform buffer (ComplexMeasure.BaseAddress); its Data is the base address.
    ''' </summary>
    Private Function getWaveFormBaseAddressMessage(ByVal complexMeasure As QueueItem.DataComplexMeasure) As Message
        Dim msg As New Message
        Dim protocol As New ProtocolModbus(_channel.ProtocolloModbus)
        If _device.FunzioneLettura = 3 Then
            protocol.create03(_device.Nodo, Convert.ToInt32(complexMeasure.BaseAddress, 16), 2)
        Else
            protocol.create04(_device.Nodo, Convert.ToInt32(complexMeasure.BaseAddress, 16), 2)
        End If
        msg.RequestP = protocol
        msg.IdDevice = _device.IdDispositivo
        msg.Format = "UL"
        Return msg
    End Function

    ''' <summary>
    ''' Adds a BUFFER read of registers at offset within the record slot of waveform number (from 1).
    ''' </summary>
    Private Sub addWaveFormRead(ByVal item As QueueItem, ByVal number As Integer, ByVal offset As Integer, ByVal registers As Integer)
        Dim msg As New Message
        Dim protocol As New ProtocolModbus(_channel.ProtocolloModbus)
        Dim address As Integer = CInt(item.BaseWaveFormAddress + (number - 1) * item.ComplexMeasure.RecordSlotLength * item.ComplexMeasure.RecordSlotMultipier + offset)
        If _device.FunzioneLettura = 3 Then
            protocol.create03(_device.Nodo, address, registers)
        Else
            protocol.create04(_device.Nodo, address, registers)
        End If
        msg.RequestP = protocol
        msg.IdDevice = _device.IdDispositivo
        msg.MeasureId = number
        msg.Format = "BUFFER"
        _messages.Add(msg)
    End Sub

    ''' <summary>
    ''' The waveform buffer is the offline measure of type 4 (one row per waveform slot, the first
    ''' names the register of the base address). Its ComplexMeasure goes with the request: each slot
    ''' holds a 4-register date header and the three phases of AnswerReadingLength registers (one
    ''' sample in the low byte of each).
    ''' </summary>
    Private Sub loadWaveFormReadBaseAddress(ByVal item As QueueItem)
        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")
            _lastMessageType = QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_BASE_ADDRESS_WAVEFORM
            _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970() - 86400000)

            Dim measureOffline As MeasureOffline = item.MeasuresOffline(0)
            Dim complexMeasure As New QueueItem.DataComplexMeasure
            complexMeasure.BaseAddress = Model.selectMisura(_device.IdDispositivo, measureOffline.IdMisura, _user.Culture).IndirizzoModbus
            complexMeasure.AnswerReadingLength = ModbusProtocol.Utility.getComplexMeasureRegistersLength(measureOffline.Lunghezza, measureOffline.Mask)
            complexMeasure.RecordSlotLength = 4 + 3 * complexMeasure.AnswerReadingLength
            complexMeasure.RecordSlotMultipier = 1
            item.ComplexMeasure = complexMeasure

            _messages.Add(getWaveFormBaseAddressMessage(complexMeasure))

            _interval = 0
            _numAttempts = 3
        Catch ex As Exception
            _messages = Nothing
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' After message 0, the 4-register date header of every waveform slot, numbered from 1.
    ''' </summary>
    Private Sub loadWaveFormReadHeaderDate(ByVal item As QueueItem)
        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")
            _lastMessageType = QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_HEADER_DATE_WAVEFORM
            _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970() - 86400000)

            _messages.Add(getWaveFormBaseAddressMessage(item.ComplexMeasure))
            For number As Integer = 1 To Model.selectMisureOfflineByTipo(_device.IdDispositivo, 4, _user.Culture).Count
                addWaveFormRead(item, number, 0, 4)
            Next

            _interval = 0
            _numAttempts = 3
        Catch ex As Exception
            _messages = Nothing
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' After message 0, the phases L1, L2 and L3 of every waveform (NumWaveFormToRead 255) or of the
    ''' one numbered NumWaveFormToRead.
    ''' </summary>
    Private Sub loadWaveFormRead(ByVal item As QueueItem)
        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")
            _lastMessageType = QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_WAVEFORM
            _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970() - 86400000)

            Dim length As Integer = CInt(item.ComplexMeasure.AnswerReadingLength)
            Dim first As Integer = item.NumWaveFormToRead
            Dim last As Integer = item.NumWaveFormToRead
            If item.NumWaveFormToRead = 255 Then
                first = 1
                last = Model.selectMisureOfflineByTipo(_device.IdDispositivo, 4, _user.Culture).Count
            End If

            _messages.Add(getWaveFormBaseAddressMessage(item.ComplexMeasure))
            For number As Integer = first To last
                For phase As Integer = 0 To 2
                    addWaveFormRead(item, number, 4 + phase * length, length)
                Next
            Next

            _interval = 0
            _numAttempts = 3
        Catch ex As Exception
            _messages = Nothing
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

#End Region

End Class
