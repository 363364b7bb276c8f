Imports System.Collections.ObjectModel
Imports System.Reflection

''' <summary>
''' The answer handlers that _answerQueue_QueueItemEnqueued calls for the alarms, commands, events,
''' link state, info page, data logger, parameter-write authorisation and device clock, with the
''' properties they fill. Each reads what its loader in ChannelClass asked the device for; the
''' keep-alive request put in front of a batch is already removed from item.Messages.
''' </summary>
Partial Public Class BaseViewModel

#Region " PROPERTIES "
    Private _alarms As ObservableCollection(Of Alarm)
    Public Property Alarms As ObservableCollection(Of Alarm)
        Get
            Return _alarms
        End Get
        Set(value As ObservableCollection(Of Alarm))
            SetField(_alarms, value, "Alarms")
        End Set
    End Property

    Protected _events As ObservableCollection(Of EventDevice)
    Public Property Events As ObservableCollection(Of EventDevice)
        Get
            Return _events
        End Get
        Set(value As ObservableCollection(Of EventDevice))
            SetField(_events, value, "Events")
        End Set
    End Property

    Protected _infoPage As InfoPage
    Public Property InfoPage As InfoPage
        Get
            Return _infoPage
        End Get
        Set(value As InfoPage)
            SetField(_infoPage, value, "InfoPage")
        End Set
    End Property
#End Region

#Region " ANSWER HANDLERS "
    ''' <summary>
    ''' "Command executed." when every write of the batch was echoed by the device, "Command
    ''' failed." otherwise, as manageLogOfflineSetSyncWithClock shows it.
    ''' </summary>
    Private Sub showWriteResult(item As QueueItem)
        Dim writes = item.Messages.Where(Function(m) m.RequestP IsNot Nothing AndAlso m.WaitAnswer).ToList()
        If writes.Count > 0 AndAlso writes.All(Function(m) m.isRequestAndAnswerEqual) Then
            Message = $"[{DateTime.Now}] {Application.InteractionLayer.getResource("951")}"
            MessageStyle = CType(Application.Current.Resources("TextblockStyleSuccess"), Style)
        Else
            Message = $"[{DateTime.Now}] {Application.InteractionLayer.getResource("952")}"
            MessageStyle = CType(Application.Current.Resources("TextblockStyleError"), Style)
        End If
    End Sub

    Private Sub manageAlarmsRead(item As QueueItem)
        Try
            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
            Alarms = New ObservableCollection(Of Alarm)(AnswerDecoder.activeAlarms(item.Messages, AddressOf Application.InteractionLayer.getEnumeratorDescription).Select(Function(d) New Alarm(d)))
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            IsBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' The ChannelClass dropped the request (a CANCEL asked for, or a request that built no
    ''' message): nothing is awaited any more.
    ''' </summary>
    Private Sub manageCancel(item As QueueItem)
        _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
        IsBusy = False
    End Sub

    Private Sub manageCommand(item As QueueItem)
        Try
            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
            ' The first write is the command; a reboot's writes wait for no answer.
            If item.Messages(0).isRequestAndAnswerEqual Then
                Message = $"[{DateTime.Now}] {Application.InteractionLayer.getResource("951")}"
                MessageStyle = CType(Application.Current.Resources("TextblockStyleSuccess"), Style)
            Else
                Message = $"[{DateTime.Now}] {Application.InteractionLayer.getResource("952")}"
                MessageStyle = CType(Application.Current.Resources("TextblockStyleError"), Style)
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            IsBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' A batch went unanswered: the ChannelClass has closed the link and reports the new state.
    ''' </summary>
    Private Sub manageCommunicationStatusChange(item As QueueItem)
        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {item.CommunicationStatus}")
            If _device IsNot Nothing Then _device.EsitoUltimaLettura = item.CommunicationStatus
            ' A device check still waiting ends here: the link failed, so the device is not recognized.
            If item.CommunicationStatus = Common.Constants.COMMUNICATION_STATUS.COMMUNICATION_ERROR AndAlso _CheckDeviceStatus = CHECK_DEVICE_STATUS.CHECK_DEVICE_START Then
                If _device IsNot Nothing Then _device.IsDeviceRecognized = False
                _CheckDeviceStatus = CHECK_DEVICE_STATUS.CHECK_DEVICE_COMPLETE
            End If
            setConnectLabel()
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            IsBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' The device answered and is the model expected (manageKeepAliveToCheckModel has passed): the
    ''' link is up, which the commands of the views check before they send; the views bound to the
    ''' device (ViewTrend's Start and saved slots) read its state again.
    ''' </summary>
    Private Sub manageKeepAlive(item As QueueItem)
        Try
            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
            If _device IsNot Nothing AndAlso item.Messages(0).AnswerP IsNot Nothing Then
                _device.EsitoUltimaLettura = Common.Constants.COMMUNICATION_STATUS.CONNECTED
                RaisePropertyChanged("Device")
            End If
            setConnectLabel()
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' The event counter (ModelloContatoriEventi) is polled; when it differs from the one last
    ''' read, the events are read again, one page per event.
    ''' </summary>
    Private Sub manageEventCheck(item As QueueItem)
        Try
            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
            Dim count As Long = CLng(item.Messages(0).Value)
            If Not _device.ContatoriEventi.HasValue OrElse _device.ContatoriEventi.Value <> count Then
                _device.ContatoriEventi = count
                If count > 0 Then
                    IsBusy = True
                    Dim readItem As New QueueItem(QueueItem.ITEM_TYPE.EVENT_READ)
                    readItem.NumEventsToDownload = CInt(count)
                    _requestQueue.enqueue(readItem)
                Else
                    Events = New ObservableCollection(Of EventDevice)
                End If
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
    End Sub

    Private Sub manageEventRead(item As QueueItem)
        Try
            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
            Dim list As New ObservableCollection(Of EventDevice)
            For Each e In AnswerDecoder.events(item.Messages)
                list.Add(New EventDevice(e.Item1.ToString(), e.Item2) With {.ExtendedEvent = e.Item3})
            Next
            Events = list
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            IsBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' The reset-events command was sent: the list shown is empty and the next check reads the
    ''' counter as new.
    ''' </summary>
    Private Sub manageEventsClear()
        Try
            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
            Events = New ObservableCollection(Of EventDevice)
            If _device IsNot Nothing Then _device.ContatoriEventi = Nothing
            Message = $"[{DateTime.Now}] {Application.InteractionLayer.getResource("951")}"
            MessageStyle = CType(Application.Current.Resources("TextblockStyleSuccess"), Style)
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            IsBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' The info page read from the device's EEPROM is saved as the project's Infopage.ipg and
    ''' shown; then the next project item is read, as the other read handlers do.
    ''' </summary>
    Private Sub manageInfoTextRead(item As QueueItem)
        Try
            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
            Dim rows As String() = AnswerDecoder.infoPageRows(AnswerDecoder.joinedData(item.Messages))
            Dim ip As New InfoPage With {.Row1 = rows(0), .Row2 = rows(1), .Row3 = rows(2), .Row4 = rows(3),
                                         .Row5 = rows(4), .Row6 = rows(5), .Row7 = rows(6), .Row8 = rows(7)}
            ip.save(IO.Path.Combine(_projectFolder, "Infopage.ipg"))
            InfoPage = ip
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
        Try
            If item.NextItem <> QueueItem.ITEM_TYPE.UNKNOWN Then
                Dim nextItem As New QueueItem(item.NextItem)
                nextItem.NextItem = item.ProjectItems.getNextItem(nextItem.Type)
                nextItem.ProjectItems = item.ProjectItems
                _requestQueue.enqueue(nextItem)
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            If item.NextItem = QueueItem.ITEM_TYPE.UNKNOWN Then IsBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' The info page is the last project item written, so the write chain ends here.
    ''' </summary>
    Private Sub manageInfoTextWrite()
        _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
        BrowserVisibility = Visibility.Visible
        IsBusy = False
    End Sub

    ''' <summary>
    ''' loadLogOfflineReadConfiguration reads, in this order: the measure index of each slot
    ''' (0x2162), the type of each slot (0x21A2), 0x2206, 0x2200, the daylight-saving flag (0x21F0),
    ''' the sync-with-clock flag (0x2205) and the sampling interval as hours, minutes and seconds
    ''' (0x2202), where loadLogOfflineWriteConfiguration writes them.
    ''' </summary>
    Private Sub manageLogOfflineReadConfiguration(item As QueueItem)
        Try
            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
            Dim m As List(Of ModbusProtocol.Message) = item.Messages
            MeasuresOffline = AnswerDecoder.logMeasures(m(0).AnswerP.Buffer, m(1).AnswerP.Buffer, Function(index, tipo) Model.selectMisuraOffline(_device.IdDispositivo, index, tipo, _user.Culture))
            LogDaylightSavingTimeEnabled = AnswerDecoder.registers(m(4).AnswerP.Buffer)(0) <> 0
            LogSyncWithClockEnabled = AnswerDecoder.registers(m(5).AnswerP.Buffer)(0) <> 0
            Dim interval As Integer() = AnswerDecoder.registers(m(6).AnswerP.Buffer)
            SamplingIntervalHour = interval(0)
            SamplingIntervalMinute = interval(1)
            SamplingIntervalSecond = interval(2)
            ' ViewLog takes these back from InteractionLayer whenever it is activated.
            With Application.InteractionLayer
                .MeasuresOffline = MeasuresOffline
                .LogDaylightSavingTimeEnabled = LogDaylightSavingTimeEnabled
                .LogSyncWithClockEnabled = LogSyncWithClockEnabled
                .SamplingIntervalHour = SamplingIntervalHour
                .SamplingIntervalMinute = SamplingIntervalMinute
                .SamplingIntervalSecond = SamplingIntervalSecond
            End With
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            IsBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' The logger has found the records of the two dates; they and the ones between are read next
    ''' (loadLogOfflineReading, which reads nothing for an index of 0).
    ''' </summary>
    Private Sub manageLogOfflineSettingReading(item As QueueItem)
        Try
            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
            Dim indexes As List(Of Long) = AnswerDecoder.logIndexes(item.Messages)
            Dim readItem As New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_READING)
            readItem.Index1 = indexes(0)
            readItem.Index2 = indexes(1)
            readItem.NumMeasures = _measuresOffline.Count
            readItem.DateFrom = item.DateFrom
            readItem.DateTo = item.DateTo
            readItem.ActionType = item.ActionType
            _requestQueue.enqueue(readItem)
        Catch ex As Exception
            IsBusy = False
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
    End Sub

    Private Sub manageLogOfflineReading(item As QueueItem)
        Try
            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
            showDataLog(AnswerDecoder.logRecords(item.Messages, _measuresOffline, Application.InteractionLayer.getResource("243")), item.ActionType)
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            IsBusy = False
        End Try
    End Sub

    Private Sub manageLogOfflineReadingBuiltInMemory(item As QueueItem)
        Try
            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
            showDataLog(AnswerDecoder.builtInRecords(item.Messages, _measuresOffline), item.ActionType)
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            IsBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' The table read is shown and shared with the chart and export windows; a read asked for by an
    ''' export goes on to its file dialog.
    ''' </summary>
    Private Sub showDataLog(dt As Data.DataTable, actionType As QueueItem.ACTION_TYPE)
        ' ViewLog matches the columns it generates to the table's by counting from 0, before and
        ' after the table changes (as DoDatalogColumnConversion does).
        Dim log As ViewModelLog = TryCast(Me, ViewModelLog)
        If log IsNot Nothing Then log.ColumnIndex = 0
        DataLog = dt.DefaultView
        Application.InteractionLayer.DataLog = DataLog
        If log Is Nothing Then Return
        log.ColumnIndex = 0
        log.DataLogSelectedTabIndex = 1
        If actionType = QueueItem.ACTION_TYPE.DOWNLOAD_TXT_XLS Then log.DownloadXls_Execute()
        If actionType = QueueItem.ACTION_TYPE.DOWNLOAD_TXT Then log.DownloadTxt_Execute()
    End Sub

    Private Sub manageLogOfflineSetClock(item As QueueItem)
        manageLogOfflineWrite(item)
    End Sub

    Private Sub manageLogOfflineSetType(item As QueueItem)
        manageLogOfflineWrite(item)
    End Sub

    Private Sub manageLogOfflineSetStartType(item As QueueItem)
        manageLogOfflineWrite(item)
    End Sub

    Private Sub manageLogOfflineSetDaylightSavingTime(item As QueueItem)
        manageLogOfflineWrite(item)
    End Sub

    Private Sub manageLogOfflineWrite(item As QueueItem)
        Try
            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
            showWriteResult(item)
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            IsBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' The configuration was written (its last write restarts the logger and waits for no answer).
    ''' </summary>
    Private Sub manageLogOfflineWriteConfiguration()
        _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
        Message = $"[{DateTime.Now}] {Application.InteractionLayer.getResource("951")}"
        MessageStyle = CType(Application.Current.Resources("TextblockStyleSuccess"), Style)
        IsBusy = False
    End Sub

    ''' <summary>
    ''' The device's write-authorisation measure (Device.IdMMParAuth) must read one of the values
    ''' IdModelloMisuraParAuth lists; then the parameters travel on as ParametersSend(All) would
    ''' have sent them without the check.
    ''' </summary>
    Private Sub manageParAuthRead(item As QueueItem)
        Try
            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
            Dim value As ModbusProtocol.Message = item.Messages(0)
            _device.CanWriteParams = value.Value.HasValue AndAlso _device.ListParAuthValues.Contains(value.Value.Value.ToString())
            If Not _device.CanWriteParams Then
                MessageBox.Show(Application.InteractionLayer.getResource("992"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
                IsBusy = False
                Return
            End If
            Dim checkPasswords As Boolean = _device.IsPswAvailable AndAlso _device.PswEnValue = 1
            Dim writeItem As QueueItem
            If item.IsSingleMenuParameterSent Then
                writeItem = New QueueItem(If(checkPasswords, QueueItem.ITEM_TYPE.PARAMETER_WRITE_CHECK_PASSWORDS, QueueItem.ITEM_TYPE.PARAMETER_WRITE))
                writeItem.Parameters = item.Parameters
                writeItem.ParameterMenuCode = item.ParameterMenuCode
            Else
                writeItem = New QueueItem(If(checkPasswords, QueueItem.ITEM_TYPE.PARAMETER_WRITE_ALL_CHECK_PASSWORDS, QueueItem.ITEM_TYPE.PARAMETER_WRITE_ALL))
                writeItem.ParametersAll = item.ParametersAll
            End If
            _requestQueue.enqueue(writeItem)
        Catch ex As Exception
            IsBusy = False
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' The first attempt writes the clock, saves it and reads it back (loadSetClockDevice); when
    ''' the device does not hold the time written, the one combined write of the retry follows.
    ''' </summary>
    Private Sub manageSetClockDevice(item As QueueItem)
        Try
            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
            Dim ok As Boolean
            If item.NumAttemptsRetry.GetValueOrDefault() = 0 AndAlso item.Messages.Count >= 3 Then
                Dim readBack As ModbusProtocol.Message = item.Messages(2)
                ok = readBack.AnswerP IsNot Nothing AndAlso item.DateFrom.HasValue AndAlso
                     Math.Abs((ModbusProtocol.Utility.convertToDate(0, readBack.AnswerP.Buffer, 12) - item.DateFrom.Value).TotalSeconds) < 60
                If Not ok Then
                    Dim retry As New QueueItem(QueueItem.ITEM_TYPE.SET_CLOCK_DEVICE)
                    retry.Measure = item.Measure
                    retry.NumAttemptsRetry = item.NumAttemptsRetry.GetValueOrDefault()
                    _requestQueue.enqueue(retry)
                    Return
                End If
            Else
                ok = item.Messages(0).isRequestAndAnswerEqual
            End If
            If ok Then
                Message = $"[{DateTime.Now}] {Application.InteractionLayer.getResource("951")}"
                MessageStyle = CType(Application.Current.Resources("TextblockStyleSuccess"), Style)
            Else
                Message = $"[{DateTime.Now}] {Application.InteractionLayer.getResource("952")}"
                MessageStyle = CType(Application.Current.Resources("TextblockStyleError"), Style)
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
        IsBusy = False
    End Sub
#End Region

End Class
