' Turns queue items into Modbus request messages for one device: setting and reading its clock,
' locating its archive trend, reading and writing the thermal protection table, and reading menu
' measures and parameters. Most loaders append Message objects to the shared _messages list and so
' expect it to already exist, while the thermal protection loaders replace it with the list
' returned by the EEPROM helpers. Most loaders also record _lastMessageType and set _interval and
' _numAttempts for the batch they queued. Reads use function 03 when the configured read function
' is 3 and 04 for any other value, with hex register addresses converted by Convert.ToInt32 in
' base 16. On error a loader sets _messages to Nothing and logs, while getMeasuresMessages instead
' throws to its caller.
Imports System.Collections.ObjectModel
Imports System.Numerics
Imports ModbusProtocol
Imports ModbusProtocol.Utility
Imports Common.Utility

Partial Public Class ChannelClass


    ''' <summary>
    ''' Carica il SetClock del Device
    ''' </summary>
    ''' <param name="item">Messaggio</param>
    Private Sub loadSetClockDevice(item As QueueItem)
        ' Sends the current local time to the device. On the first attempt (NumAttemptsRetry is
        ' Nothing) it queues three requests: a function-16 write of six registers holding year,
        ' month, day, hour, minute and second, a function-06 write of 1 to the register ten above
        ' the clock address, and a six-register read of the clock back as a raw BUFFER. On a retry
        ' it queues only a function-16 write of all eleven registers, with the last byte set to 1.
        Dim msg As Message = Nothing
        Dim requestP As ProtocolModbus = Nothing
        Dim consecutiveCode As BigInteger = New BigInteger
        Dim plusValue As BigInteger = New BigInteger
        Dim consecutiveCodeStr As String = String.Empty

        Try
            _lastMessageType = QueueItem.ITEM_TYPE.SET_CLOCK_DEVICE

            ' The time is taken once and stored in item.DateFrom, so the value written to the
            ' device is the same one recorded on the item.
            Dim clock = DateTime.Now
            item.DateFrom = clock

            ' 22 bytes make 11 registers. Only bytes 0 to 11 are filled from the clock, bytes 12
            ' to 20 stay zero, and byte 21 is set only on a retry.
            Dim buffer(21) As Byte
            For i As Integer = 0 To buffer.Length - 1
                buffer(i) = CByte(0)
            Next

            Dim convertInt() As Byte
            ' Each field takes two bytes, copied in the order fromUIToBytes returns them: Year in
            ' 0-1, Month in 2-3, Day in 4-5, Hour in 6-7, Minute in 8-9, Second in 10-11.
            convertInt = fromUIToBytes(clock.Year)
            buffer(0) = convertInt(0)
            buffer(1) = convertInt(1)

            convertInt = fromUIToBytes(clock.Month)
            buffer(2) = convertInt(0)
            buffer(3) = convertInt(1)

            convertInt = fromUIToBytes(clock.Day)
            buffer(4) = convertInt(0)
            buffer(5) = convertInt(1)

            convertInt = fromUIToBytes(clock.Hour)
            buffer(6) = convertInt(0)
            buffer(7) = convertInt(1)

            convertInt = fromUIToBytes(clock.Minute)
            buffer(8) = convertInt(0)
            buffer(9) = convertInt(1)

            convertInt = fromUIToBytes(clock.Second)
            buffer(10) = convertInt(0)
            buffer(11) = convertInt(1)

            If item.NumAttemptsRetry Is Nothing Then
                _log.Info(String.Format("{0}", whoIAm(System.Reflection.MethodBase.GetCurrentMethod)))

                ' Only the first 12 bytes are copied, which matches the count of 6 registers
                ' passed to create16_buffer.
                Dim requestBuffer(11) As Byte
                Array.ConstrainedCopy(buffer, 0, requestBuffer, 0, 12)
                msg = New Message
                requestP = New ProtocolModbus(_channel.ProtocolloModbus)
                requestP.create16_buffer(_device.Nodo, Convert.ToInt32(item.Measure.IndirizzoModbus, 16), 6, requestBuffer)
                msg.RequestP = requestP
                msg.IdDevice = _device.IdDispositivo
                msg.MeasureId = item.Measure.IdMisura

                _messages.Add(msg)

                ' The 0x prefix is stripped because HexNumber parsing does not accept one.
                ' plusValue is parsed as a decimal integer, so the offset is ten: an address of
                ' "0x1000" (4096) becomes 4106, which is formatted as "0x100A".
                consecutiveCode = BigInteger.Parse(item.Measure.IndirizzoModbus.ToUpper().Replace("0X", ""), System.Globalization.NumberStyles.HexNumber)
                plusValue = BigInteger.Parse("10", System.Globalization.NumberStyles.Integer)
                consecutiveCodeStr = String.Format("0x{0:X}", BigInteger.Add(consecutiveCode, plusValue))

                msg = New Message
                requestP = New ProtocolModbus(_channel.ProtocolloModbus)
                requestP.create06(_device.Nodo, Convert.ToInt32(consecutiveCodeStr, 16), 1, 1)
                msg.RequestP = requestP
                msg.IdDevice = _device.IdDispositivo
                ' Convert.ToInt64 with base 16 accepts the "0x" prefix produced above, so
                ' MeasureId holds the numeric address of the register that was written.
                msg.MeasureId = Convert.ToInt64(consecutiveCodeStr, 16)

                _messages.Add(msg)

                ' The read-back uses the device-wide read function, and its six registers cover
                ' the twelve date bytes that were just written.
                msg = New Message
                requestP = New ProtocolModbus(_channel.ProtocolloModbus)
                If _device.FunzioneLettura = 3 Then
                    requestP.create03(_device.Nodo, Convert.ToInt32(item.Measure.IndirizzoModbus, 16), 6)
                Else
                    requestP.create04(_device.Nodo, Convert.ToInt32(item.Measure.IndirizzoModbus, 16), 6)
                End If
                msg.RequestP = requestP
                msg.Format = "BUFFER"

                _messages.Add(msg)
            Else
                _log.Info(String.Format("{0} Second attempt", whoIAm(System.Reflection.MethodBase.GetCurrentMethod)))
                ' On a retry the trailing byte is set to 1 and the whole 22-byte buffer goes out
                ' in one request, with no separate 06 write and no read-back.
                buffer(21) = CByte(1)
                msg = New Message
                requestP = New ProtocolModbus(_channel.ProtocolloModbus)
                requestP.create16_buffer(_device.Nodo, Convert.ToInt32(item.Measure.IndirizzoModbus, 16), 11, buffer)
                msg.RequestP = requestP
                msg.IdDevice = _device.IdDispositivo
                msg.MeasureId = item.Measure.IdMisura

                _messages.Add(msg)
            End If

            ' No interval and three attempts for the requests queued above.
            _interval = 0
            _numAttempts = 3

        Catch ex As Exception
            ' A failure discards the whole list, including any requests already added above, and
            ' only logs the error.
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Carica il ReadClock del Device
    ''' </summary>
    ''' <param name="item">Item della queue</param>
    Private Sub loadReadClockDevice(item As QueueItem)
        ' Queues a single six-register read at the clock address, the same block that
        ' loadSetClockDevice writes, and returns it as an undecoded BUFFER.
        Dim msg As Message = Nothing
        Dim requestP As ProtocolModbus = Nothing

        Try
            _lastMessageType = QueueItem.ITEM_TYPE.READ_CLOCK_DEVICE

            msg = New Message
            requestP = New ProtocolModbus(_channel.ProtocolloModbus)

            If _device.FunzioneLettura = 3 Then
                requestP.create03(_device.Nodo, Convert.ToInt32(item.Measure.IndirizzoModbus, 16), 6)
            Else
                requestP.create04(_device.Nodo, Convert.ToInt32(item.Measure.IndirizzoModbus, 16), 6)
            End If
            msg.RequestP = requestP
            msg.Format = "BUFFER"

            _messages.Add(msg)

            _interval = 0
            _numAttempts = 3

        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <param name="item">Messaggio</param>
    ''' <param name="isScheduling">Valore</param>
    Private Sub loadArchivesDevice(item As QueueItem, isScheduling As Integer, Optional isSuspedMeasure As Boolean = False)
        ' Queues two reads: four registers at the trend index address (flagged TrendFrom) and two
        ' registers at the trend count address (flagged TrendTo). Both come back as raw BUFFERs,
        ' with a 0.1 interval and three attempts.
        Dim messageTrendFrom = New Message
        Dim requestPTrendFrom = New ProtocolModbus(_channel.ProtocolloModbus)

        Dim messageTrendTo = New Message
        Dim requestPTrendTo = New ProtocolModbus(_channel.ProtocolloModbus)

        Try
            _log.Info(String.Format("{0}", whoIAm(System.Reflection.MethodBase.GetCurrentMethod)))
            ' For MBLOG archives nothing is queued. _lastMessageType, _interval and _numAttempts
            ' keep whatever the previous loader set.
            If _channel.TipoArchivio = Channel.HandlerId.MBLOG Then Exit Sub

            _lastMessageType = QueueItem.ITEM_TYPE.READ_ARCHIVES_DEVICE

            messageTrendFrom = New Message
            messageTrendFrom.TrendFrom = True
            requestPTrendFrom = New ProtocolModbus(_channel.ProtocolloModbus)
            If _device.FunzioneLettura = 3 Then
                requestPTrendFrom.create03(_device.Nodo, Convert.ToInt32(_device.ArchiveTrendIndexAddress, 16), 4)
            Else
                requestPTrendFrom.create04(_device.Nodo, Convert.ToInt32(_device.ArchiveTrendIndexAddress, 16), 4)
            End If
            messageTrendFrom.RequestP = requestPTrendFrom
            messageTrendFrom.Format = "BUFFER"

            _messages.Add(messageTrendFrom)

            messageTrendTo = New Message
            messageTrendTo.TrendTo = True
            requestPTrendTo = New ProtocolModbus(_channel.ProtocolloModbus)
            If _device.FunzioneLettura = 3 Then
                requestPTrendTo.create03(_device.Nodo, Convert.ToInt32(_device.ArchiveTrendCountAddress, 16), 2)
            Else
                requestPTrendTo.create04(_device.Nodo, Convert.ToInt32(_device.ArchiveTrendCountAddress, 16), 2)
            End If
            messageTrendTo.RequestP = requestPTrendTo
            messageTrendTo.Format = "BUFFER"

            _messages.Add(messageTrendTo)

            _interval = CDec(0.1)
            _numAttempts = 3
        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Carica la lettura delle Termoprotezioni
    ''' </summary>
    Private Sub loadThermProtRead()
        Try
            _log.Info(String.Format("{0}", whoIAm(System.Reflection.MethodBase.GetCurrentMethod)))

            'Load the queue message
            _lastMessageType = QueueItem.ITEM_TYPE.THERM_PROT_READ
            ' Sets the last transmission time to one day before now (86,400,000 ms, counted in
            ' milliseconds since 1970). _messages is then replaced outright by the EEPROM read
            ' list instead of being appended to.
            _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970() - 86400000)
            ' The length passed is the oil sensor table length times four; for example, a table
            ' length of 10 passes 40 to loadReadEeprom.
            _messages = loadReadEeprom(Convert.ToInt32(_device.OilSensorTableModbusAddressCfg, 16), _device.OilSensorTableLenCfg * CLng(4))

            _interval = 0
            _numAttempts = 3
        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Carica la scrittura delle Termoprotezioni
    ''' </summary>
    ''' <param name="item">Messaggio</param>
    Private Sub loadThermProtWrite(item As QueueItem)
        Dim thermProtection As Protection
        Try
            _log.Info(String.Format("{0}", whoIAm(System.Reflection.MethodBase.GetCurrentMethod)))

            'Load the queue message
            _lastMessageType = QueueItem.ITEM_TYPE.THERM_PROT_WRITE
            ' Like the read, this moves the last transmission time back one day. It then replaces
            ' _messages with the write list built from the protection file, using the same table
            ' address as loadThermProtRead.
            _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970() - 86400000)
            thermProtection = New Protection
            ' If the file named in the item cannot be loaded, the catch below leaves _messages as
            ' Nothing.
            thermProtection.load(item.FileName)
            _messages = loadWriteEeprom(Convert.ToInt32(_device.OilSensorTableModbusAddressCfg, 16), thermProtection.Buffer)

            _interval = 0
            _numAttempts = 3
        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Carica i Trend
    ''' </summary>
    ''' <param name="item">Messaggio</param>
    Private Sub loadTrendMeasures(item As QueueItem)
        Try
            _log.Info(String.Format("{0}", whoIAm(System.Reflection.MethodBase.GetCurrentMethod)))
            _lastMessageType = QueueItem.ITEM_TYPE.TREND_LOAD_MEASURES
            ' Building the messages is left to loadTrend. Unlike the other loaders, this one
            ' allows a single attempt with a 0.02 interval.
            loadTrend(item)

            _interval = 0.02
            _numAttempts = 1
        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <param name="item">Messaggio</param>
    Private Sub loadMenu(item As QueueItem)
        Try
            ' Ids below 1000 select a menu's measures by IdMenuMeasure. Ids of 1000 and above
            ' instead select the measures of the page given by IdPageIndicators. This loader sets
            ' no message type, interval or attempt count, so the values from the previous loader
            ' remain.
            If item.IdMenuMeasure < 1000 Then
                _messages.AddRange(getMeasuresMessages(Model.selectMisuraMenu(_device.IdDispositivo, item.IdMenuMeasure, _user.Culture)))
            Else
                _messages.AddRange(getMeasuresMessages(Model.SelectMisurePagina(_device.IdDispositivo, item.IdPageIndicators, _user.Culture)))
            End If
        Catch ex As Exception
            ' getMeasuresMessages rethrows its own errors, so a failure there also lands here and
            ' empties the list.
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Builds one read request per measure, using each measure's own node address and read function
    ''' instead of the device's. Measures with no Modbus address are skipped, and a null or empty
    ''' collection gives an empty list. Optional fields are copied only when present. Errors are
    ''' logged in full and rethrown as a generic exception.
    ''' </summary>
    Private Function getMeasuresMessages(ByRef measures As ObservableCollection(Of Measure)) As List(Of Message)
        Dim msg As Message = Nothing
        Dim requestP As ProtocolModbus = Nothing
        Dim messages As New List(Of Message)

        Try
            If measures IsNot Nothing AndAlso measures.Count > 0 Then
                For Each meas In measures
                    If meas.IndirizzoModbus IsNot Nothing Then
                        msg = New Message
                        requestP = New ProtocolModbus(_channel.ProtocolloModbus)
                        If meas.FunzioneLettura = 3 Then
                            requestP.create03(meas.IndirizzoNodo, Convert.ToInt32(meas.IndirizzoModbus, 16), meas.Lunghezza)
                        Else
                            requestP.create04(meas.IndirizzoNodo, Convert.ToInt32(meas.IndirizzoModbus, 16), meas.Lunghezza)
                        End If
                        msg.RequestP = requestP
                        msg.IdDevice = _device.IdDispositivo
                        msg.MeasureId = meas.IdMisura
                        ' Any nonzero Scalabile marks the message as scalable.
                        msg.Scalable = If(meas.Scalabile <> 0, True, False)
                        If meas.Scala IsNot Nothing Then
                            msg.ScaleFactor = meas.Scala
                        End If
                        msg.Format = meas.Formato
                        ' The mask has the form "begin,end"; for example, "4,7" gives MaskBegin 4
                        ' and MaskEnd 7. A mask without a comma, or with non-numeric parts, throws
                        ' and ends in the catch below.
                        If meas.Mask IsNot Nothing AndAlso meas.Mask <> String.Empty Then
                            msg.MaskBegin = Short.Parse(meas.Mask.Split(","c)(0))
                            msg.MaskEnd = Short.Parse(meas.Mask.Split(","c)(1))
                        End If
                        If meas.Precisione IsNot Nothing Then
                            msg.Precision = meas.Precisione
                        End If
                        ' The indicator order, type and new-line flag are copied only when a
                        ' default indicator is present.
                        If meas.IndicatoreDefault IsNot Nothing Then
                            msg.DefaultIndicator = meas.IndicatoreDefault
                            msg.IndicatorOrder = meas.IndicatoreOrdine
                            msg.IndicatorType = meas.IndicatoreTipo
                            msg.IndicatorNewLine = meas.IndicatoreNuovaRiga
                        End If
                        If meas.FsIndicatore IsNot Nothing Then
                            msg.FsIndicator = meas.FsIndicatore
                        End If
                        If meas.Descrizione IsNot Nothing Then
                            msg.Description = meas.Descrizione
                        End If
                        If meas.DescrizioneBreve IsNot Nothing Then
                            msg.DescriptionShort = meas.DescrizioneBreve
                        End If
                        If meas.UM IsNot Nothing Then
                            msg.UM = meas.UM
                        End If
                        If meas.IdMisuraEnumeratore IsNot Nothing Then
                            msg.IdMeasureEnumerator = meas.IdMisuraEnumeratore
                        End If
                        messages.Add(msg)
                    End If
                Next
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
            ' The caller sees only this generic message; the original exception text and stack
            ' trace are in the log.
            Throw New Exception("Error getMeasuresMessages")
        End Try

        Return messages
    End Function

    ''' <summary>
    ''' Carica i parametri Read
    ''' </summary>
    ''' <param name="parameters">Parametri</param>
    ''' <param name="isAll">Lettura di tutti i parametri</param>
    Private Sub loadParametersRead(parameters As ObservableCollection(Of Parameter), isAll As Boolean)
        ' Picks one of three read algorithms for each parameter and may queue setup writes ahead
        ' of a read. i counts the MODEM parameters handled so far. currentMenu and
        ' followingParameters remember the last parameter selection sent under
        ' WITH_MODBUS_ADDRESS.
        Dim i As Integer = 0
        Dim msg As Message = Nothing
        Dim message2 As Message = Nothing
        Dim requestP As ProtocolModbus = Nothing
        Dim requestP2 As ProtocolModbus = Nothing
        Dim algorithmP As ModbusProtocol.Constants.PARAMETER_ALGORITHM = Nothing
        Dim currentMenu As String = String.Empty
        Dim followingParameters As String = String.Empty
        Dim parameterCode() As Byte

        Try
            'Load the queue messages
            If parameters IsNot Nothing AndAlso parameters.Count > 0 Then
                For Each param In parameters
                    'L'algoritmo dipende dal Gruppo del parametro se Gruppo = 1 then algoritmo = ModbusProtocol.Constants.PARAMETER_ALGORITHM.MODEM
                    If param.Gruppo = 1 Then
                        algorithmP = ModbusProtocol.Constants.PARAMETER_ALGORITHM.MODEM
                    Else
                        ' Outside group 1, a non-empty parameter-selection address picks
                        ' WITH_MODBUS_ADDRESS; otherwise the parameter is read directly.
                        If param.IndirizzoModbusParametro IsNot Nothing AndAlso param.IndirizzoModbusParametro <> String.Empty Then
                            algorithmP = ModbusProtocol.Constants.PARAMETER_ALGORITHM.WITH_MODBUS_ADDRESS
                        Else
                            algorithmP = ModbusProtocol.Constants.PARAMETER_ALGORITHM.DIRECT
                        End If
                    End If
                    ' When every parameter is being read, MODEM parameters are skipped entirely,
                    ' so their memory-area writes are not queued either.
                    If algorithmP = ModbusProtocol.Constants.PARAMETER_ALGORITHM.MODEM And isAll = True Then
                        Continue For
                    End If

                    ' A parameter without IndirizzoModbus is skipped whatever its algorithm, even
                    ' under WITH_MODBUS_ADDRESS, which reads from IndirizzoModbusParametro.
                    If param.IndirizzoModbus IsNot Nothing Then
                        msg = New Message
                        msg.ParameterAlgo = algorithmP
                        requestP = New ProtocolModbus(_channel.ProtocolloModbus)

                        If algorithmP = ModbusProtocol.Constants.PARAMETER_ALGORITHM.DIRECT Then
                            If param.FunzioneLettura = 3 Then
                                requestP.create03(_device.Nodo, Convert.ToInt32(param.IndirizzoModbus, 16), param.Lunghezza)
                            Else
                                requestP.create04(_device.Nodo, Convert.ToInt32(param.IndirizzoModbus, 16), param.Lunghezza)
                            End If

                            ' _numAttempts is overwritten for each parameter, so the batch ends
                            ' with the value set by the last parameter queued: 3 for DIRECT and 1
                            ' for the other two algorithms.
                            _numAttempts = 3
                        ElseIf algorithmP = ModbusProtocol.Constants.PARAMETER_ALGORITHM.WITH_MODBUS_ADDRESS Then
                            ' A selection write is queued when the menu changes or
                            ' compareFollowingParameters rejects the previous code followed by
                            ' this one. Because Or does not short-circuit, both checks always run.
                            ' The write places the three-register code from getParameterCode at
                            ' the selection address.
                            If getCurrentMenu(param.CodiceParametro) <> currentMenu Or Not compareFollowingParameters(followingParameters, param.CodiceParametro) Then
                                message2 = New Message
                                message2.ParameterAlgo = algorithmP
                                requestP2 = New ProtocolModbus(_channel.ProtocolloModbus)
                                currentMenu = getCurrentMenu(param.CodiceParametro)
                                parameterCode = getParameterCode(param.CodiceParametro, False)
                                requestP2.create16_buffer(_device.Nodo, Convert.ToInt32(param.IndirizzoModbusParametro, 16), 3, parameterCode)
                                message2.RequestP = requestP2
                                message2.Format = param.Formato
                                _messages.Add(message2)
                            End If

                            If param.FunzioneLettura = 3 Then
                                ' The value is read four registers past the selection address,
                                ' with a length taken from getParameterLength for the format; for
                                ' example, a selection at "0x2000" is read from 0x2004.
                                requestP.create03(_device.Nodo, Convert.ToInt32(param.IndirizzoModbusParametro, 16) + 4, getParameterLength(param.Formato, param.Lunghezza))
                            Else
                                requestP.create04(_device.Nodo, Convert.ToInt32(param.IndirizzoModbusParametro, 16) + 4, getParameterLength(param.Formato, param.Lunghezza))
                            End If
                            _numAttempts = 1
                            ' This is updated for every WITH_MODBUS_ADDRESS parameter, whether or
                            ' not a selection write was queued, so the next comparison is always
                            ' against the parameter just before it.
                            followingParameters = param.CodiceParametro
                        ElseIf algorithmP = ModbusProtocol.Constants.PARAMETER_ALGORITHM.MODEM Then
                            ' The two function-06 writes are queued only before the first MODEM
                            ' parameter: the enable value to the enable address, then the
                            ' selection value to the area selection address. Each write is tagged
                            ' with its own address as MeasureId, and later MODEM parameters rely
                            ' on that single setup.
                            If i = 0 Then
                                message2 = New Message
                                message2.ParameterAlgo = algorithmP
                                requestP2 = New ProtocolModbus(_channel.ProtocolloModbus)
                                requestP2.create06(_device.Nodo, Convert.ToInt32(param.IndirizzoAbilitazioneAreaMemoriaModem, 16), param.ValoreAbilitazioneAreaMemoriaModem, 1)
                                message2.RequestP = requestP2
                                message2.MeasureId = Convert.ToInt64(param.IndirizzoAbilitazioneAreaMemoriaModem, 16)
                                _messages.Add(message2)

                                message2 = New Message
                                message2.ParameterAlgo = algorithmP
                                requestP2 = New ProtocolModbus(_channel.ProtocolloModbus)
                                requestP2.create06(_device.Nodo, Convert.ToInt32(param.IndirizzoSelezioneAreaMemoriaModem, 16), param.ValoreSelezioneAreaMemoriaModem, 1)
                                message2.RequestP = requestP2
                                message2.MeasureId = Convert.ToInt64(param.IndirizzoSelezioneAreaMemoriaModem, 16)
                                _messages.Add(message2)
                            End If
                            i = i + 1
                            ' After the setup, each modem parameter is read at its own
                            ' IndirizzoModbus with its own length.
                            If param.FunzioneLettura = 3 Then
                                requestP.create03(_device.Nodo, Convert.ToInt32(param.IndirizzoModbus, 16), param.Lunghezza)
                            Else
                                requestP.create04(_device.Nodo, Convert.ToInt32(param.IndirizzoModbus, 16), param.Lunghezza)
                            End If
                            _numAttempts = 1
                        End If

                        msg.RequestP = requestP
                        msg.IdDevice = _device.IdDispositivo
                        msg.MeasureId = param.IdParametro
                        If param.Scala IsNot Nothing Then
                            msg.ScaleFactor = param.Scala
                        End If
                        msg.Format = param.Formato
                        ' The parameter record itself travels with the request in Tag.
                        msg.Tag = param
                        If param.Mask IsNot Nothing AndAlso param.Mask <> String.Empty Then
                            msg.MaskBegin = Short.Parse(param.Mask.Split(","c)(0))
                            msg.MaskEnd = Short.Parse(param.Mask.Split(","c)(1))
                        End If
                        _messages.Add(msg)
                    End If
                Next
            End If
        Catch ex As Exception
            ' A failure drops the whole list, including setup writes and reads already queued in
            ' earlier iterations.
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

End Class
