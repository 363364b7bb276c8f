' These routines turn a queued request into the channel's outgoing Modbus message list before it
' is sent. Each one records the request kind in _lastMessageType and then fills _messages, either
' itself or through loadParametersWrite, loadReadDevicePasswordMessages, loadReadEeprom and
' loadWriteEeprom. The sensor and parameter loaders add to _messages without creating it, so it
' must already exist when they are called. Any exception leaves _messages set to Nothing and is
' logged, so a failed load never leaves a partly built list behind.
Imports Common
Imports log4net
Imports ModbusProtocol
Imports System.Collections.ObjectModel


Partial Public Class ChannelClass



#Region "Load Request Messages"

    ''' <summary>
    ''' Hands the item's own Parameters collection straight to loadParametersWrite. Because the
    ''' catch skips the last step, _interval is reset to 0 only when the load succeeds.
    ''' </summary>
    Private Sub loadParameterWrite(ByVal queueItem As QueueItem)
        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod)))

            _lastMessageType = QueueItem.ITEM_TYPE.PARAMETER_WRITE

            loadParametersWrite(queueItem.Parameters)

            _interval = 0
        Catch ex As Exception
            ' Discarding the list means no partially built set of requests stays in _messages
            ' after a failure.
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub
    ''' <summary>
    ''' Flattens ParametersAll, which maps group names to parameter lists, into one collection so a
    ''' single loadParametersWrite call covers every group. The order is the Keys enumeration order,
    ''' then list order within each group. For example, group A with 2 parameters and group B with 3
    ''' gives 5 entries, A's first. A parameter listed in two groups is added twice.
    ''' </summary>
    Private Sub loadParameterWriteAll(ByVal queueItem As QueueItem)
        Dim param As Parameter
        Dim parameters As ObservableCollection(Of Parameter) = Nothing

        Dim nameOfMeasuresInGroup As String
        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod)))

            _lastMessageType = QueueItem.ITEM_TYPE.PARAMETER_WRITE_ALL

            parameters = New ObservableCollection(Of Parameter)
            For Each nameOfMeasuresInGroup In queueItem.ParametersAll.Keys
                For Each param In queueItem.ParametersAll(nameOfMeasuresInGroup)
                    parameters.Add(param)
                Next
            Next

            loadParametersWrite(parameters)

            _interval = 0
        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub
    ''' <summary>
    ''' Only the message type stored here differs from the other password loaders; queueItem is not
    ''' read. Unlike the write loaders, none of the password loaders touches _interval or
    ''' _numAttempts.
    ''' </summary>
    Private Sub loadParameterWriteCheckPasswords(ByVal queueItem As QueueItem)

        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod)))

            _lastMessageType = QueueItem.ITEM_TYPE.PARAMETER_WRITE_CHECK_PASSWORDS

            loadReadDevicePasswordMessages()

        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub
    ''' <summary>
    ''' Queues the same password reads as loadParameterWriteCheckPasswords; only the recorded type
    ''' differs, marking the request as part of a write-all.
    ''' </summary>
    Private Sub loadParameterWriteAllCheckPasswords(ByVal queueItem As QueueItem)

        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod)))

            _lastMessageType = QueueItem.ITEM_TYPE.PARAMETER_WRITE_ALL_CHECK_PASSWORDS

            loadReadDevicePasswordMessages()

        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub
    ''' <summary>
    ''' The same password read is also loaded without a queue item under three message types: this
    ''' one, the flashloader one and the project one. The type kept in _lastMessageType is the only
    ''' thing that distinguishes them.
    ''' </summary>
    Private Sub loadReadDevicePassword()

        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod)))

            _lastMessageType = QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS

            loadReadDevicePasswordMessages()

        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub
    Private Sub loadReadDevicePasswordFlashloader()

        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod)))

            _lastMessageType = QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS_FLASHLOADER

            loadReadDevicePasswordMessages()

        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub
    Private Sub loadReadDevicePasswordProject()

        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod)))

            _lastMessageType = QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS_PROJECT

            loadReadDevicePasswordMessages()

        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' For each of the five sensor kinds (pressure, temperature, fuel, aux, aux2) with a positive
    ''' table length, this queues EEPROM reads of the name labels followed by the table itself.
    ''' Addresses are stored as hex strings and lengths are multiplied by 4 before loadReadEeprom
    ''' gets them. For example, address "1A0" and name length 3 become address 416 and length 12. A
    ''' malformed hex address throws, and the catch clears _messages.
    ''' </summary>
    Private Sub loadSensRead(ByVal queueItem As QueueItem)

        Dim msg As ModbusProtocol.Message

        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod)))

            _lastMessageType = QueueItem.ITEM_TYPE.SENS_READ
            ' Backdates _lastTxDate by a full day: 24 * 3600 * 1000 = 86,400,000 ms before the
            ' current millisecond count since 1970.
            _lastTxDate = ModbusProtocol.Utility.getMsFrom1970() - (24 * 3600 * 1000)

            ' The label read is gated on the table length, not the name length, so a sensor with a
            ' zero table length gets no label read even when its name length is set.
            If (_device.PressSensorTableLenCfg > 0) Then
                'Leggo le label del sensore di pressione
                For Each msg In loadReadEeprom(Convert.ToInt32(_device.PressSensorNameModbusAddressCfg, 16), _device.PressSensorNameLenCfg * 4)
                    ' Every message returned for the label read gets the tag, so a label read
                    ' split over several messages stays marked throughout. Table reads carry no
                    ' tag, which is the only thing that separates them from label reads in the
                    ' list.
                    msg.Tag = "N_PRESS"
                    _messages.Add(msg)
                Next

                'Leggo la tabella del sensore di pressione
                For Each msg In loadReadEeprom(Convert.ToInt32(_device.PressSensorTableModbusAddressCfg, 16), _device.PressSensorTableLenCfg * 4)
                    _messages.Add(msg)
                Next
            End If


            If (_device.TempSensorTableLenCfg > 0) Then
                'Leggo le label del sensore di temperatura
                For Each msg In loadReadEeprom(Convert.ToInt32(_device.TempSensorNameModbusAddressCfg, 16), _device.TempSensorNameLenCfg * 4)
                    msg.Tag = "N_TEMP"
                    _messages.Add(msg)
                Next

                'Leggo la tabella del sensore di temperatura
                For Each msg In loadReadEeprom(Convert.ToInt32(_device.TempSensorTableModbusAddressCfg, 16), _device.TempSensorTableLenCfg * 4)
                    _messages.Add(msg)
                Next
            End If

            If (_device.FuelSensorTableLenCfg > 0) Then
                'Leggo le label del sensore del carburante
                For Each msg In loadReadEeprom(Convert.ToInt32(_device.FuelSensorNameModbusAddressCfg, 16), _device.FuelSensorNameLenCfg * 4)
                    msg.Tag = "N_CARB"
                    _messages.Add(msg)
                Next

                'Leggo la tabella del sensore del carburante
                For Each msg In loadReadEeprom(Convert.ToInt32(_device.FuelSensorTableModbusAddressCfg, 16), _device.FuelSensorTableLenCfg * 4)
                    _messages.Add(msg)
                Next
            End If


            If (_device.AuxSensorTableLenCfg > 0) Then
                'Leggo le label del sensore di portata
                For Each msg In loadReadEeprom(Convert.ToInt32(_device.AuxSensorNameModbusAddressCfg, 16), _device.AuxSensorNameLenCfg * 4)
                    msg.Tag = "N_AUX"
                    _messages.Add(msg)
                Next

                'Leggo la tabella del sensore di portata
                For Each msg In loadReadEeprom(Convert.ToInt32(_device.AuxSensorTableModbusAddressCfg, 16), _device.AuxSensorTableLenCfg * 4)
                    _messages.Add(msg)
                Next
            End If

            If (_device.Aux2SensorTableLenCfg > 0) Then

                'Leggo le label del sensore di portata 2
                For Each msg In loadReadEeprom(Convert.ToInt32(_device.Aux2SensorNameModbusAddressCfg, 16), _device.Aux2SensorNameLenCfg * 4)
                    msg.Tag = "N_AUX2"
                    _messages.Add(msg)
                Next

                'Leggo la tabella del sensore di portata 2
                For Each msg In loadReadEeprom(Convert.ToInt32(_device.Aux2SensorTableModbusAddressCfg, 16), _device.Aux2SensorTableLenCfg * 4)
                    _messages.Add(msg)
                Next

            End If


            _interval = 0

            ' Sensor reads get 3 attempts, the same as sensor writes and the authorization read.
            _numAttempts = 3

        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub
    ''' <summary>
    ''' Loads sensor definitions from the queued file and queues EEPROM writes of labels and tables
    ''' for each sensor kind the device configures. It then appends a pause, a reboot command, a
    ''' second pause and a final special entry. The writes are queued before the reboot, so the
    ''' reboot can only run once every write ahead of it in the list has been handled. A file that
    ''' fails to load throws, and no messages remain.
    ''' </summary>
    Private Sub loadSensWrite(ByVal queueItem As QueueItem)

        Dim msg As ModbusProtocol.Message
        Dim protocol As ProtocolModbus
        Dim device As Sensors
        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod)))

            _lastMessageType = QueueItem.ITEM_TYPE.SENS_WRITE
            _lastTxDate = ModbusProtocol.Utility.getMsFrom1970() - (24 * 3600 * 1000)

            device = New Sensors(_device)

            ' The user's culture is passed to the file load, so the same file can load differently
            ' under different user settings.
            device.load(queueItem.FileName, _user.Culture)

            ' Whether a sensor is written depends on the device's configured table length, while
            ' the data comes from the loaded file's buffers.
            If (_device.PressSensorTableLenCfg > 0) Then
                'Scrivo le label del sensore di pressione
                For Each msg In loadWriteEeprom(Convert.ToInt32(_device.PressSensorNameModbusAddressCfg, 16), device.Press.LabelsBuffer)
                    _messages.Add(msg)
                Next

                'Scrivo la tabella del sensore di pressione
                For Each msg In loadWriteEeprom(Convert.ToInt32(_device.PressSensorTableModbusAddressCfg, 16), device.Press.Buffer)
                    _messages.Add(msg)
                Next
            End If


            If (_device.TempSensorTableLenCfg > 0) Then
                'Scrivo le label del sensore di temperatura
                For Each msg In loadWriteEeprom(Convert.ToInt32(_device.TempSensorNameModbusAddressCfg, 16), device.Temp.LabelsBuffer)
                    _messages.Add(msg)
                Next

                'Scrivo la tabella del sensore di temperatura
                For Each msg In loadWriteEeprom(Convert.ToInt32(_device.TempSensorTableModbusAddressCfg, 16), device.Temp.Buffer)
                    _messages.Add(msg)
                Next
            End If

            If (_device.FuelSensorTableLenCfg > 0) Then
                'Scrivo le label del sensore del carburante
                For Each msg In loadWriteEeprom(Convert.ToInt32(_device.FuelSensorNameModbusAddressCfg, 16), device.Fuel.LabelsBuffer)
                    _messages.Add(msg)
                Next

                'Scrivo la tabella del sensore del carburante
                For Each msg In loadWriteEeprom(Convert.ToInt32(_device.FuelSensorTableModbusAddressCfg, 16), device.Fuel.Buffer)
                    _messages.Add(msg)
                Next
            End If

            If (_device.AuxSensorTableLenCfg > 0) Then
                'Scrivo le label del sensore di portata
                For Each msg In loadWriteEeprom(Convert.ToInt32(_device.AuxSensorNameModbusAddressCfg, 16), device.AUX.LabelsBuffer)
                    _messages.Add(msg)
                Next
                'Scrivo la tabella del sensore di portata
                For Each msg In loadWriteEeprom(Convert.ToInt32(_device.AuxSensorTableModbusAddressCfg, 16), device.AUX.Buffer)
                    _messages.Add(msg)
                Next
            End If

            If (_device.Aux2SensorTableLenCfg > 0) Then
                'Scrivo le label del sensore di portata 2
                For Each msg In loadWriteEeprom(Convert.ToInt32(_device.Aux2SensorNameModbusAddressCfg, 16), device.AUX2.LabelsBuffer)
                    _messages.Add(msg)
                Next
                'Scrivo la tabella del sensore di portata 2
                For Each msg In loadWriteEeprom(Convert.ToInt32(_device.Aux2SensorTableModbusAddressCfg, 16), device.AUX2.Buffer)
                    _messages.Add(msg)
                Next
            End If

            ' This entry carries only Pause = 5000 and separates the last EEPROM write from the
            ' reboot command.
            msg = New ModbusProtocol.Message()
            msg.Pause = 5000
            _messages.Add(msg)

            msg = New ModbusProtocol.Message()
            protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, ModbusProtocol.Constants.MODBUS_PROTOCOL))
            ' Builds the reboot request: the command address is parsed as hex and the value as a
            ' decimal Long. For example, ComandoReboot "FF00" gives 65280 and ValoreReboot "1"
            ' gives 1. Either parse throws on bad input, and the whole load is then discarded.
            protocol.create16_long(_device.Nodo, Convert.ToInt32(_device.ComandoReboot, 16), 1, Long.Parse(_device.ValoreReboot))
            msg.RequestP = protocol
            msg.IdDevice = _device.IdDispositivo
            ' The reboot request is marked not to wait for a reply.
            msg.WaitAnswer = False

            _messages.Add(msg)

            msg = New ModbusProtocol.Message()
            ' A longer pause of 6000 follows the reboot, before the final entry.
            msg.Pause = 6000
            _messages.Add(msg)

            msg = New ModbusProtocol.Message
            ' The final entry carries only SpecialType = 2, with no request attached.
            msg.SpecialType = 2
            _messages.Add(msg)

            ' The close reason is recorded when the list is built, before any of these messages
            ' goes out.
            _connectionClosedReason = CONNECTION_CLOSED_REASON.CLOSED_AFTER_DEVICE_REBOOT


            _interval = 0

            _numAttempts = 3

        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Queues a single read for the queued Measure and copies its scaling, format, mask and
    ''' precision onto the message. Unlike the other loaders, it writes no info log entry on entry.
    ''' </summary>
    Private Sub loadParAuthRead(ByVal queueItem As QueueItem)

        Dim msg As ModbusProtocol.Message = Nothing
        Dim measure As Measure = Nothing
        Dim protocol As ProtocolModbus = Nothing
        Try
            _lastMessageType = QueueItem.ITEM_TYPE.READ_PAR_AUTH

            measure = queueItem.Measure
            msg = New ModbusProtocol.Message()

            protocol = New ProtocolModbus(CType(_channel.ProtocolloModbus, ModbusProtocol.Constants.MODBUS_PROTOCOL))


            ' Function 03 is used only when FunzioneLettura has a value equal to 3. A null value
            ' or any other value, such as 4, falls through to function 04.
            If (_device.FunzioneLettura.HasValue AndAlso _device.FunzioneLettura = 3) Then
                protocol.create03(_device.Nodo, Convert.ToInt32(measure.IndirizzoModbus, 16), measure.Lunghezza)
            Else
                protocol.create04(_device.Nodo, Convert.ToInt32(measure.IndirizzoModbus, 16), measure.Lunghezza)
            End If


            msg.RequestP = protocol
            msg.IdDevice = _device.IdDispositivo

            msg.MeasureId = measure.IdMisura


            msg.Scalable = measure.Scalabile

            ' When Scala is Nothing, the message keeps its own default ScaleFactor.
            If (Not measure.Scala Is Nothing) Then
                msg.ScaleFactor = measure.Scala
            End If

            msg.Format = measure.Formato
            ' Mask is read as "begin,end" and parsed as Int16, so "0,7" gives MaskBegin 0 and
            ' MaskEnd 7. A mask with no comma throws on index 1, and the catch clears _messages.
            ' Any parts after the second are ignored.
            If (Not measure.Mask Is Nothing AndAlso measure.Mask <> String.Empty) Then
                msg.MaskBegin = Int16.Parse(measure.Mask.Split(","c)(0))
                msg.MaskEnd = Int16.Parse(measure.Mask.Split(","c)(1))
            End If

            ' Precision is copied only when present; otherwise the message keeps its default.
            If (measure.Precisione.HasValue) Then
                msg.Precision = measure.Precisione
            End If

            _messages.Add(msg)

            _interval = 0

            _numAttempts = 3

        Catch ex As Exception
            _messages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub
#End Region

End Class
