' Builds the Modbus request queues for several queue item types: writing the offline log
' configuration, reading and writing the logo image in EEPROM, reading the offline log between two
' dates, reading the model identification, loading a menu page and reading parameters. Each loader
' records the item type in _lastMessageType and fills _messages, either by appending Message
' objects or by assigning the list returned from loadReadEeprom, loadWriteEeprom, loadMenu or
' loadParametersRead. It then sets _interval and _numAttempts for the sender. The loaders that
' append need _messages to exist already. Every loader except loadMessageReadLogOffline sets
' _messages to Nothing when an exception is caught.
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Reflection
Imports Common
Imports log4net
Imports ModbusProtocol
Imports SWX


Partial Public Class ChannelClass

    ''' <summary>
    ''' Appends the configuration sequence in a fixed order. Register 0x21F3 is set to 1 first and
    ''' back to 0 after the pause, so every configuration write lies between those two writes. The
    ''' last write, 1 to 0x2F01, is sent without waiting for a reply. Each MeasureId is the register
    ''' address it targets, so replies can be matched to their writes.
    ''' </summary>
    Private Sub loadLogOfflineWriteConfiguration(ByVal queueItem As QueueItem)
        Dim message As ModbusProtocol.Message = Nothing
        Dim messageP As ModbusProtocol.ProtocolModbus = Nothing
        Dim a As Integer
        Dim buffRW As Byte() = Nothing
        ' Reused for two 34-register blocks: first the measure indices, then the measure types.
        Dim buffDevice As Int32() = Nothing

        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod())))

            _lastMessageType = QueueItem.ITEM_TYPE.LOG_OFFLINE_WRITE_CONFIGURATION

            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
            ' Convert.ToInt32 with base 16 accepts the "0x" prefix, so "0x21F3" becomes 8691. The
            ' same parse is used for every address string in this file.
            messageP.create06(_device.Nodo, Convert.ToInt32("0x21F3", 16), 1, 1)
            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x21F3", 16)
            _messages.Add(message)

            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
            messageP.create06(_device.Nodo, Convert.ToInt32("0x21F4", 16), 1, 1)
            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x21F4", 16)
            _messages.Add(message)

            ' These two writes are queued only when the queue item carries a value, so either
            ' register can keep its current contents.
            If queueItem.DayLightSavingTime IsNot Nothing Then
                message = New ModbusProtocol.Message
                messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
                messageP.create06(_device.Nodo, Convert.ToInt32("0x21F0", 16), queueItem.DayLightSavingTime, 1)
                message.RequestP = messageP
                message.IdDevice = _device.IdDispositivo
                message.MeasureId = Convert.ToInt64("0x21F0", 16)
                _messages.Add(message)
            End If

            If queueItem.SyncWithClock IsNot Nothing Then
                message = New ModbusProtocol.Message
                messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
                messageP.create06(_device.Nodo, Convert.ToInt32("0x2205", 16), queueItem.SyncWithClock, 1)
                message.RequestP = messageP
                message.IdDevice = _device.IdDispositivo
                message.MeasureId = Convert.ToInt64("0x2205", 16)
                _messages.Add(message)
            End If

            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)

            ' ReDim with upper bound 2 makes three elements, which matches the register count of 3
            ' passed below. A sampling value above 255 fails the conversion to Byte, and the catch
            ' then discards the whole queue.
            ReDim buffRW(2)
            buffRW(0) = queueItem.SamplingIntervalHour
            buffRW(1) = queueItem.SamplingIntervalMinute
            buffRW(2) = queueItem.SamplingIntervalSecond
            messageP.create16_buffer(_device.Nodo, Convert.ToInt32("0x2202", 16), 3, buffRW)
            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x2202", 16)
            _messages.Add(message)

            'measure
            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
            ' Upper bound 33 gives 34 slots, matching the 34 registers written. With 5 offline
            ' measures, slots 0 to 4 get their indices and slots 5 to 33 get 0. More than 34
            ' measures goes out of range and ends in the catch.
            ReDim buffDevice(33)
            For a = 0 To queueItem.MeasuresOffline.Count - 1
                buffDevice(a) = queueItem.MeasuresOffline(a).IndiceMisura
            Next
            For a = queueItem.MeasuresOffline.Count To 33
                buffDevice(a) = 0
            Next
            messageP.create16_buffer_bis(_device.Nodo, Convert.ToInt32("0x2162", 16), 34, buffDevice)
            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x2162", 16)
            _messages.Add(message)

            'type
            message = New ModbusProtocol.Message
            ' Only this message, the block of measure types, has this flag set.
            message.UseUsbReadingOnReportForMessage = True
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)


            ' Fills a fresh 34-slot array with each measure's Tipo in the same order as the
            ' indices above, so slot a describes the same measure in both blocks.
            ReDim buffDevice(33)
            For a = 0 To queueItem.MeasuresOffline.Count - 1
                buffDevice(a) = queueItem.MeasuresOffline(a).Tipo
            Next
            For a = queueItem.MeasuresOffline.Count To 33
                buffDevice(a) = 0
            Next
            messageP.create16_buffer_bis(_device.Nodo, Convert.ToInt32("0x21A2", 16), 34, buffDevice)
            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x21A2", 16)
            _messages.Add(message)

            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
            ' Writes 0 to 0x2206, then 1 to 0x2200 and 1 to 0x2F03, before the pause.
            messageP.create06(_device.Nodo, Convert.ToInt32("0x2206", 16), 0, 1)
            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x2206", 16)
            _messages.Add(message)

            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
            messageP.create06(_device.Nodo, Convert.ToInt32("0x2200", 16), 1, 1)
            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x2200", 16)
            _messages.Add(message)

            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
            messageP.create06(_device.Nodo, Convert.ToInt32("0x2F03", 16), 1, 1)
            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x2F03", 16)
            _messages.Add(message)

            message = New ModbusProtocol.Message
            ' Holds only a Pause of 10000 and no request, so the sender waits between the
            ' preceding writes and the final 0x21F3 reset.
            message.Pause = 10000
            _messages.Add(message)

            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
            messageP.create06(_device.Nodo, Convert.ToInt32("0x21F3", 16), 0, 1)
            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x21F3", 16)
            _messages.Add(message)

            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
            messageP.create06(_device.Nodo, Convert.ToInt32("0x2F01", 16), 1, 1)
            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x2F01", 16)
            ' No reply is awaited for this last write, so missing or late replies do not cause
            ' retries.
            message.WaitAnswer = False
            _messages.Add(message)

            ' No delay between messages, and up to three attempts each.
            _interval = 0
            _numAttempts = 3

        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try

    End Sub

    ''' <summary>
    ''' Replaces _messages with the EEPROM read list for the logo block. Its address comes from the
    ''' hex string LogoModbusAddressCfg and its length from LogoLenCfg.
    ''' </summary>
    Private Sub loadLogoRead()
        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod())))

            _lastMessageType = QueueItem.ITEM_TYPE.LOGO_READ
            ' Subtracts 86400000 ms, exactly 24 hours, from the current epoch milliseconds, so the
            ' last transmission time lies one day in the past.
            _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970() - 86400000)
            _messages = loadReadEeprom(Convert.ToInt32(_device.LogoModbusAddressCfg, 16), _device.LogoLenCfg)

            _interval = 0
            _numAttempts = 3

        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Packs a 128x80 bitmap into vertical 8-pixel bytes and hands the buffer to loadWriteEeprom at
    ''' the logo address. Only fully opaque black pixels become 1 bits. A bitmap smaller than 128x80
    ''' makes GetPixel throw, and the catch clears _messages. Pixels beyond 128x80 are ignored.
    ''' </summary>
    Private Sub loadLogoWrite(queueItem As QueueItem)
        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod())))
            _lastMessageType = QueueItem.ITEM_TYPE.LOGO_WRITE
            _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970() - 86400000)

            Dim w As Integer = 128
            Dim h As Integer = 80
            ' 128*80/8*2-1 = 2559, so the array has 2560 bytes. That is two bytes for each of the
            ' 1280 packed bytes.
            Dim buffer As Byte() = New Byte(CInt(w * h / 8 * 2 - 1)) {}
            Dim m, n, i, j, k As Integer
            Dim s As String
            Dim bmp As Bitmap

            j = 0
            k = 0
            n = 0
            ' i starts at 1 and steps by 2, so only odd indices get pixel data and the even bytes
            ' stay 0.
            i = 1
            bmp = New Bitmap(queueItem.FileName)
            ' Disposing the bitmap releases the image file once the pixels have been read.
            Using bmp
            ' Visits columns left to right within an 8-row band, then moves down a band. After
            ' column 127 (i=255), j returns to 0 and n becomes 8. The last byte, i=2559, covers
            ' column 127 and rows 79 to 72.
            While i < buffer.Length
                s = String.Empty
                ' Reads rows n+7 down to n, so the top row of the band becomes bit 0 and the
                ' bottom row becomes bit 7.
                For m = n + 7 To n Step -1
                    ' Color.Name from GetPixel is the lowercase ARGB hex, so only exact opaque
                    ' black "ff000000" counts as set. Near-black pixels and transparent pixels
                    ' become 0.
                    s += IIf(bmp.GetPixel(j, m).Name = "ff000000", "1", "0")
                Next
                ' Parses the eight-character binary string, for example "10000001" into 129.
                buffer(i) = Convert.ToByte(s, 2)
                i += 2
                If j = w - 1 Then
                    j = 0
                    n += 8
                Else
                    j += 1
                End If
            End While
            End Using

            _messages = loadWriteEeprom(Convert.ToInt32(_device.LogoModbusAddressCfg, 16), buffer)


            _interval = 0
            _numAttempts = 3

        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub



    ''' <summary>
    ''' Appends a two-pass offline log read without setting _lastMessageType or _lastTxDate. Each
    ''' pass writes a time to 0x1FF2, reads the index at 0x21F7, and reads two registers at 0x1C04.
    ''' A second write to 0x3042 and a two-register read at 0x1C00 follow. Unlike the other loaders,
    ''' the catch keeps _messages, so messages queued before a failure stay in the list.
    ''' </summary>
    Private Sub loadMessageReadLogOffline(ByVal dateFrom As Date, ByVal dateTo As Date)
        Dim message As ModbusProtocol.Message = Nothing
        Dim messageP As ModbusProtocol.ProtocolModbus = Nothing

        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod())))
            'reset index to sync buffer
            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
            messageP.create06(_device.Nodo, Convert.ToInt32("0x3042", 16), 1, 1)
            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x3042", 16)
            _messages.Add(message)

            'monthfrom
            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
            ' Writes the value getSFrom1990 returns for dateFrom across two registers.
            messageP.create16_long(_device.Nodo, Convert.ToInt32("0x1FF2", 16), 2, ModbusProtocol.Utility.getSFrom1990(dateFrom))
            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x1FF2", 16)
            _messages.Add(message)

            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
            ' A FunzioneLettura of 3 selects function 03; any other value falls back to function
            ' 04. Every read in this method follows the same rule.
            If _device.FunzioneLettura = 3 Then
                messageP.create03(_device.Nodo, Convert.ToInt32("0x21F7", 16), 1)
            Else
                messageP.create04(_device.Nodo, Convert.ToInt32("0x21F7", 16), 1)
            End If

            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x21F7", 16)
            ' Tags this read so its reply can be handled as a log index rather than as an ordinary
            ' measure value.
            message.SpecialType = ModbusProtocol.Message.SPECIAL_TYPE.LOG_OFFLINE_READ_INDEX
            _messages.Add(message)


            'outputs
            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
            If _device.FunzioneLettura = 3 Then
                messageP.create03(_device.Nodo, Convert.ToInt32("0x1C04", 16), 2)
            Else
                messageP.create04(_device.Nodo, Convert.ToInt32("0x1C04", 16), 2)
            End If

            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x1C04", 16)
            _messages.Add(message)

            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
            ' The second pass repeats the 0x1FF2 write, now with dateTo, and then repeats the
            ' index and 0x1C04 reads.
            messageP.create16_long(_device.Nodo, Convert.ToInt32("0x1FF2", 16), 2, ModbusProtocol.Utility.getSFrom1990(dateTo))
            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x1FF2", 16)
            _messages.Add(message)


            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
            If _device.FunzioneLettura = 3 Then
                messageP.create03(_device.Nodo, Convert.ToInt32("0x21F7", 16), 1)
            Else
                messageP.create04(_device.Nodo, Convert.ToInt32("0x21F7", 16), 1)
            End If

            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x21F7", 16)
            message.SpecialType = ModbusProtocol.Message.SPECIAL_TYPE.LOG_OFFLINE_READ_INDEX
            _messages.Add(message)


            'outputs
            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)

            If _device.FunzioneLettura = 3 Then
                messageP.create03(_device.Nodo, Convert.ToInt32("0x1C04", 16), 2)
            Else
                messageP.create04(_device.Nodo, Convert.ToInt32("0x1C04", 16), 2)
            End If

            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x1C04", 16)
            _messages.Add(message)

            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
            ' Repeats the 0x3042 write that opened the sequence, before the final 0x1C00 read.
            messageP.create06(_device.Nodo, Convert.ToInt32("0x3042", 16), 1, 1)
            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x3042", 16)
            _messages.Add(message)

            'measure
            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
            If _device.FunzioneLettura = 3 Then
                messageP.create03(_device.Nodo, Convert.ToInt32("0x1C00", 16), 2)
            Else
                messageP.create04(_device.Nodo, Convert.ToInt32("0x1C00", 16), 2)
            End If

            message.RequestP = messageP
            message.IdDevice = _device.IdDispositivo
            message.MeasureId = Convert.ToInt64("0x1C00", 16)
            _messages.Add(message)

            ' No delay between messages, and up to three attempts each.
            _interval = 0
            _numAttempts = 3
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try

    End Sub

    ''' <summary>
    ''' Queues a function 17 request and, if the item names a measure, one read of that measure with
    ''' its scaling and format. _numAttempts is 1, so a failed request is not retried.
    ''' </summary>
    Private Sub loadModelRead(ByVal queueItem As QueueItem)
        Dim message As ModbusProtocol.Message = Nothing
        Dim messageP As ModbusProtocol.ProtocolModbus = Nothing
        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod())))
            _lastMessageType = QueueItem.ITEM_TYPE.MODEL_READ
            _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970() - 86400000)
            'metodo
            message = New ModbusProtocol.Message
            messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
            messageP.create17(_device.Nodo)
            message.RequestP = messageP
            message.IdDevice = _device.Nodo
            _messages.Add(message)

            If queueItem.Measure IsNot Nothing Then
                message = New ModbusProtocol.Message
                messageP = New ModbusProtocol.ProtocolModbus(_channel.ProtocolloModbus)
                If _device.FunzioneLettura = 3 Then
                    ' The measure address is a hex string and Lunghezza gives the number of
                    ' registers read.
                    messageP.create03(_device.Nodo, Convert.ToInt32(queueItem.Measure.IndirizzoModbus, 16), queueItem.Measure.Lunghezza)
                Else
                    messageP.create04(_device.Nodo, Convert.ToInt32(queueItem.Measure.IndirizzoModbus, 16), queueItem.Measure.Lunghezza)
                End If

                message.RequestP = messageP
                message.IdDevice = _device.IdDispositivo
                message.MeasureId = queueItem.Measure.IdMisura
                message.Scalable = queueItem.Measure.Scalabile
                ' ScaleFactor is assigned only when Scala is present, so a measure without a scale
                ' leaves the message's default.
                If queueItem.Measure.Scala IsNot Nothing Then
                    message.ScaleFactor = queueItem.Measure.Scala
                End If
                message.Format = queueItem.Measure.Formato


                _messages.Add(message)
            End If

            _interval = 0
            _numAttempts = 1

        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub
    ''' <summary>
    ''' Delegates the queue to loadMenu and spaces messages by Constants.PageInterval instead of 0.
    ''' </summary>
    Private Sub loadPageMenu(queueItem As QueueItem)
        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod())))
            _lastMessageType = QueueItem.ITEM_TYPE.PAGE_LOAD_MENU
            Me.loadMenu(queueItem)
            _interval = Constants.PageInterval
            _numAttempts = 3
        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Loads the parameters of one menu, chosen by ParameterMenuCode and the user's culture, and
    ''' passes them to loadParametersRead with False. _numAttempts is not set here, so it keeps
    ''' whatever value it already had.
    ''' </summary>
    Private Sub loadParameterRead(ByVal queueItem As QueueItem)
        Dim parameters As ObservableCollection(Of Parameter) = Nothing

        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod())))
            _lastMessageType = QueueItem.ITEM_TYPE.PARAMETER_READ

            parameters = Model.selectParametri(_device.IdDispositivo, queueItem.ParameterMenuCode, _user.Culture)
            Me.loadParametersRead(parameters, False)
            _interval = 0
        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Private Sub loadParameterReadAll(queueItem As QueueItem)
        Dim parameters As ObservableCollection(Of Parameter) = Nothing

        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod())))
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod())))
            _lastMessageType = QueueItem.ITEM_TYPE.PARAMETER_READ_ALL

            ' An empty menu code is passed to select the device's parameters across all menus, and
            ' loadParametersRead is called with True.
            parameters = Model.selectParametri(_device.IdDispositivo, String.Empty, _user.Culture)
            Me.loadParametersRead(parameters, True)
            _interval = 0

        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub


End Class
