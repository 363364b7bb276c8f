' Base view model for windows that talk to a device over a channel. It keeps the channel, device
' and user shared through Application.InteractionLayer, and offers menu commands that open
' windows. Requests go on _requestQueue, which _channelClass is pointed at; answers arrive on
' _answerQueue and are taken one at a time by _answerQueue_QueueItemEnqueued, which handles error
' messages and keep-alives, then dispatches by item type to the manage* methods. createQueues
' gives the channel a fresh queue pair for most view models, and ownQueues hands that pair back to
' the channel later. CheckDeviceConnectedAndRecognized connects if needed and sends a model read,
' optionally waiting for recognition.
Imports System.Collections.ObjectModel
Imports System.Diagnostics
Imports System.Reflection
Imports System.Threading
Imports System.Threading.Thread
Imports System.Windows
Imports System.Windows.Threading
Imports Common.Constants
Imports A = OxyPlot.Annotations

Partial Public Class BaseViewModel
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Channel settings shared with other windows through InteractionLayer.Channel (see
    ''' loadChannel); its Type decides whether CX01 is forced to overlapped USB and whether a
    ''' recognition timeout disconnects.
    ''' </summary>
    Protected _channel As Channel
    ''' <summary>
    ''' Connection object whose RequestQueue and AnswerQueue are pointed at this view's queues by
    ''' createQueues and ownQueues; Cancel_Execute closes its connection, and its
    ''' IsCloseConnectionRequestedOrOccurred flag steers answer handling.
    ''' </summary>
    Protected WithEvents _channelClass As ChannelClass
    ''' <summary>
    ''' Device shared through InteractionLayer.Device (see loadDevice); its IsModelCorrect,
    ''' IsChannelOpen, IsPswAvailable and authentication flags gate navigation, connection and menu
    ''' filtering.
    ''' </summary>
    Protected _device As Device
    ''' <summary>
    ''' When True at the time an answer reports an error, the answer handler marks the device as not
    ''' recognized and shows resource 20091 instead of 1096.
    ''' </summary>
    Protected _errorOnIdentificationDevice As Boolean
    ''' <summary>
    ''' Set by CheckDeviceConnectedAndRecognized: True when the channel was already open, otherwise
    ''' equal to its mantainConnection argument. Reconnect_Execute and SetUserLevelPassword_Execute
    ''' pass True.
    ''' </summary>
    Protected _avoidADisconnectAfterModelRead As Boolean
    Protected _user As User
    ''' <summary>
    ''' Reset to CHECK_DEVICE_START after each model read is queued; the waiting loop in
    ''' CheckDeviceConnectedAndRecognized ends early only once this becomes CHECK_DEVICE_COMPLETE
    ''' while DoEvents lets other work run.
    ''' </summary>
    Protected _CheckDeviceStatus As CHECK_DEVICE_STATUS
    ''' <summary>
    ''' Outgoing requests for the channel; created only by createQueues, so it stays Nothing for the
    ''' view models excluded there.
    ''' </summary>
    Protected WithEvents _requestQueue As ObservableQueue
    ''' <summary>
    ''' Incoming answers from the channel. CheckDeviceConnectedAndRecognized also enqueues its own
    ''' recognition-error item here, so that item takes the same path as a channel answer.
    ''' </summary>
    Protected WithEvents _answerQueue As ObservableQueue
    Protected _log As log4net.ILog
    Protected _isBusy As Boolean
    ''' <summary>
    ''' Compared against a fixed list in createQueues to decide whether this view model gets its own
    ''' queue pair.
    ''' </summary>
    Protected _internalViewName As String
    ''' <summary>
    ''' Raised by Cancel_Execute just before the connection is closed, so later code can tell a user
    ''' cancel from other closures.
    ''' </summary>
    Protected _isOperationCancelledByUser As Boolean

#Region " COMMANDS "
    ''' <summary>
    ''' Alarm, command, event, log, page and parameter views share this guard: if a device is loaded
    ''' and its model was found incorrect after connecting, warn and return home instead. With no
    ''' device loaded, the target view opens directly.
    ''' </summary>
    Public Sub MenuAlarmView_Execute()
        'alle view allarmi verifico da post connessione la corretta appartenenza del device al modello scelto
        If Not _device Is Nothing AndAlso Not _device.IsModelCorrect Then
            MessageBox.Show(Application.InteractionLayer.getResource("1096"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            Application.InteractionLayer.openWindow(GetType(ViewHome))
            Return
        End If
        Application.InteractionLayer.openWindow(GetType(ViewAlarm))
    End Sub

    ''' <summary>
    ''' Every CanExecute in this region returns True, so commands are never disabled; any refusal
    ''' happens inside the matching Execute method.
    ''' </summary>
    Public Function MenuHome_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    Public Sub MenuHome_Execute()
        Application.InteractionLayer.openWindow(GetType(ViewHome))
    End Sub

    Public Function MenuChannelNew_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    ''' <summary>
    ''' Both shared objects are cleared, so the next loadChannel and loadDevice calls create new
    ''' ones instead of editing the current channel and device.
    ''' </summary>
    Public Sub MenuChannelNew_Execute()
        Application.InteractionLayer.Channel = Nothing
        Application.InteractionLayer.Device = Nothing
        Application.InteractionLayer.openWindow(GetType(ViewChannel))
    End Sub

    Public Function MenuChannelView_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    Public Sub MenuChannelView_Execute()
        Application.InteractionLayer.openWindow(GetType(ViewChannels))
    End Sub

    Public Function MenuChartNew_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    ''' <summary>
    ''' Clearing the shared chart makes the chart window start from nothing rather than from the
    ''' last chart used.
    ''' </summary>
    Public Sub MenuChartNew_Execute()
        Application.InteractionLayer.Chart = Nothing
        Application.InteractionLayer.openWindow(GetType(ViewChart))
    End Sub

    Public Function MenuChartView_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    Public Sub MenuChartView_Execute()
        Application.InteractionLayer.openWindow(GetType(ViewCharts))
    End Sub

    Public Function MenuCommandView_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    Public Sub MenuCommandView_Execute()
        'alle view comandi verifico da post connessione la corretta appartenenza del device al modello scelto
        If Not _device Is Nothing AndAlso Not _device.IsModelCorrect Then
            MessageBox.Show(Application.InteractionLayer.getResource("1096"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            Application.InteractionLayer.openWindow(GetType(ViewHome))
            Return
        End If
        Application.InteractionLayer.openWindow(GetType(ViewCommand))
    End Sub

    Public Function MenuDeviceNew_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    ''' <summary>
    ''' Same reset as a new channel: both shared objects are cleared, so the device window starts
    ''' from a fresh channel and device.
    ''' </summary>
    Public Sub MenuDeviceNew_Execute()
        Application.InteractionLayer.Channel = Nothing
        Application.InteractionLayer.Device = Nothing
        Application.InteractionLayer.openWindow(GetType(ViewDevice))
    End Sub

    Public Function MenuDeviceView_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    Public Sub MenuDeviceView_Execute()
        Application.InteractionLayer.openWindow(GetType(ViewDevices))
    End Sub


    Public Function MenuEventView_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    Public Sub MenuEventView_Execute()
        'alle view eventi verifico da post connessione la corretta appartenenza del device al modello scelto
        If Not _device Is Nothing AndAlso Not _device.IsModelCorrect Then
            MessageBox.Show(Application.InteractionLayer.getResource("1096"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            Application.InteractionLayer.openWindow(GetType(ViewHome))
            Return
        End If
        Application.InteractionLayer.openWindow(GetType(ViewEvent))
    End Sub

    Public Function MenuLogView_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    ''' <summary>
    ''' Two checks in order: the model guard, then a log-capability test. Example: with no device
    ''' loaded the guard passes, but the second test fails on the Nothing check, so message 995 is
    ''' shown and no log window opens.
    ''' </summary>
    Public Sub MenuLogView_Execute()
        'alle view log verifico da post connessione la corretta appartenenza del device al modello scelto
        If Not _device Is Nothing AndAlso Not _device.IsModelCorrect Then
            MessageBox.Show(Application.InteractionLayer.getResource("1096"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            Application.InteractionLayer.openWindow(GetType(ViewHome))
            Return
        End If
        'aprire la finestra log solo se il device selezionato ha dei log impostati
        If Not _device Is Nothing AndAlso (_device.IdDispositivo = 0 OrElse _device.Log = 1 OrElse _device.DatalogIntegrato = 1) Then
            ' Opens for a device with IdDispositivo 0, or with either Log or DatalogIntegrato
            ' equal to 1; any one of these suffices.
            Application.InteractionLayer.openWindow(GetType(ViewLog))
        Else
            MessageBox.Show(Application.InteractionLayer.getResource("995"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End If
    End Sub


    Public Function MenuPageView_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    Public Sub MenuPageView_Execute()
        'alle view pagina verifico da post connessione la corretta appartenenza del device al modello scelto
        If Not _device Is Nothing AndAlso Not _device.IsModelCorrect Then
            MessageBox.Show(Application.InteractionLayer.getResource("1096"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            Application.InteractionLayer.openWindow(GetType(ViewHome))
            Return
        End If
        Application.InteractionLayer.openWindow(GetType(ViewPage))
    End Sub

    Public Function MenuTrendView_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    Public Sub MenuTrendView_Execute()
        Application.InteractionLayer.openWindow(GetType(ViewTrend))
    End Sub

    Public Function MenuParameterView_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    Public Sub MenuParameterView_Execute()
        'alle view settaggi verifico da post connessione la corretta appartenenza del device al modello scelto
        If Not _device Is Nothing AndAlso Not _device.IsModelCorrect Then
            MessageBox.Show(Application.InteractionLayer.getResource("1096"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            Application.InteractionLayer.openWindow(GetType(ViewHome))
            Return
        End If
        Application.InteractionLayer.openWindow(GetType(ViewParameter))
    End Sub

    Public Function MenuUtilityUser_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    ''' <summary>
    ''' When not authenticated, the password window opens instead; APPLICATION level and the
    ''' requested view name are stored in InteractionLayer before it opens. The driver and culture
    ''' commands follow the same pattern.
    ''' </summary>
    Public Sub MenuUtilityUser_Execute()
        If Not _user.IsAuthenticated Then
            'chiedere la password se non è già stata chiesta prima
            '--------------
            Application.InteractionLayer.LastPasswordLevel = PASSWORD_LEVEL.APPLICATION

            Application.InteractionLayer.LastRequestedView = "ViewUser"
            Application.InteractionLayer.openWindow(GetType(ViewUserPassword))
        Else
            Application.InteractionLayer.openWindow(GetType(ViewUser))
        End If
    End Sub

    Public Function MenuUtilityDriver_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    Public Sub MenuUtilityDriver_Execute()
        If Not _user.IsAuthenticated Then
            'chiedere la password se non è già stata chiesta prima
            '--------------
            Application.InteractionLayer.LastPasswordLevel = PASSWORD_LEVEL.APPLICATION

            Application.InteractionLayer.LastRequestedView = "ViewDriver"
            Application.InteractionLayer.openWindow(GetType(ViewUserPassword))
        Else
            Application.InteractionLayer.openWindow(GetType(ViewDriver))
        End If
    End Sub

    Public Function MenuUtilityCulture_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    Public Sub MenuUtilityCulture_Execute()
        If Not _user.IsAuthenticated Then
            'chiedere la password se non è già stata chiesta prima
            '--------------
            Application.InteractionLayer.LastPasswordLevel = PASSWORD_LEVEL.APPLICATION

            Application.InteractionLayer.LastRequestedView = "ViewCulture"
            Application.InteractionLayer.openWindow(GetType(ViewUserPassword))
        Else
            Application.InteractionLayer.openWindow(GetType(ViewCulture))
        End If
    End Sub

    Public Function Cancel_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    ''' <summary>
    ''' With no connection object this does nothing, and IsBusy keeps its value. Otherwise the
    ''' cancel flag is set before closeConnection(True), and the busy state is cleared afterwards.
    ''' </summary>
    Public Sub Cancel_Execute()
        Try
            If Not _channelClass Is Nothing Then
                _isOperationCancelledByUser = True
                _channelClass.closeConnection(True)
                IsBusy = False
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    Public Function SetUserLevelPassword_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    ''' <summary>
    ''' Opens the password window, first reading the device passwords when the device supports them,
    ''' and afterwards restores the connection state found on entry.
    ''' </summary>
    Public Sub SetUserLevelPassword_Execute()

        Dim isConnected As Boolean = False
        Dim itemRequest As QueueItem = Nothing

        Try

            ' False when any link in the chain is missing or the channel is not open; used at the
            ' end to close a connection that this method opened itself.
            isConnected = If(_channelClass Is Nothing OrElse _channelClass.Device Is Nothing OrElse Not _channelClass.Device.IsChannelOpen, False, True)


            ' Resets the last password level so the password window does not reuse a level left by
            ' an earlier request.
            Application.InteractionLayer.LastPasswordLevel = PASSWORD_LEVEL.UNKNOW

            If _device.IsPswAvailable Then
                'se non è già connesso tento di connettere
                CheckDeviceConnectedAndRecognized(, True, True)

                ' Passwords are requested only after recognition. The model read has been waited
                ' for, because waitForExecution is True, and has left the link open for this read.
                If Me.Device.IsDeviceRecognized Then
                    itemRequest = New QueueItem(QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS)
                    _requestQueue.enqueue(itemRequest)
                End If

            End If

            ' Opens whether or not passwords were requested, for example on a device without
            ' passwords or one that was not recognized.
            Application.InteractionLayer.openWindow(GetType(ViewUserPassword))

            ' Only a connection that did not exist on entry is closed; one that was already open
            ' stays up.
            If Not isConnected Then
                disconnectByApplication()
            Else
                'verifico se la pagina precedente è quella della visualizzazione dei menù
                'e cioè se la chiamata a questa funzione è stata invocata dal menù utente
                'presente nella finestra dei menù
                If Application.InteractionLayer.CurrentMainWindow = GetType(ViewPage) Then
                    ' When called while the page view is the main window, its menu is rebuilt so
                    ' items unlocked or locked by the new password level appear or disappear.
                    MenusMeasures = GetMenuMeasuresAllowedByCurrentPwdLevel()
                End If
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub


    Public Function Reconnect_CanExecute() As Boolean
        'sempre vero
        Return True
    End Function
    ''' <summary>
    ''' Passes no progress bar, no waiting and keep-connection, so this returns right after the
    ''' model read is queued; the outcome arrives later through the answer queue.
    ''' </summary>
    Public Sub Reconnect_Execute()
        Try
            CheckDeviceConnectedAndRecognized(False, False, True)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub
#End Region


#Region " FUNCTION "
    ''' <summary>
    ''' The first view to call this creates the channel and publishes it, and later views reuse the
    ''' same instance. On an exception, the error is logged and no change notification is raised.
    ''' </summary>
    Public Sub loadChannel()
        Try
            If Not Application.InteractionLayer.Channel Is Nothing Then
                _channel = Application.InteractionLayer.Channel
            Else
                _channel = New Channel
                Application.InteractionLayer.Channel = _channel
            End If
            'indico che è cambiato il channel
            RaisePropertyChanged("Channel")
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Same sharing rule as loadChannel; setProjectFolders runs before the notification, so
    ''' bindings see the device only after its folders are set.
    ''' </summary>
    Public Sub loadDevice()
        Try
            If Not Application.InteractionLayer.Device Is Nothing Then
                _device = Application.InteractionLayer.Device
            Else
                _device = New Device
                Application.InteractionLayer.Device = _device
            End If
            setProjectFolders()
            'indico che è cambiato il device
            RaisePropertyChanged("Device")
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub
    ''' <summary>
    ''' Falls back to Model.selectUtente when no user is shared. If that returns Nothing,
    ''' InteractionLayer.User is left Nothing and only this view gets an empty User, so the next
    ''' call queries again.
    ''' </summary>
    Public Sub loadUser()
        Try
            If Not Application.InteractionLayer.User Is Nothing Then
                _user = Application.InteractionLayer.User
            Else
                _user = Model.selectUtente()
                Application.InteractionLayer.User = _user
            End If
            If _user Is Nothing Then _user = New User
            'indico che è cambiato user
            RaisePropertyChanged("User")
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' The listed view models keep whatever queues the channel has. Every other view model creates
    ''' a new pair and hands it to the channel, so answers go to whichever such view model called
    ''' this last.
    ''' </summary>
    Private Sub createQueues()
        Try
            If _internalViewName <> "ViewModelUserPassword" _
                And _internalViewName <> "ViewModelUser" _
                And _internalViewName <> "ViewModelLogConfiguration" _
                And _internalViewName <> "ViewModelMessageBox" _
                And _internalViewName <> "ViewModelCulture" _
                And _internalViewName <> "ViewModelDriver" _
                And _internalViewName <> "ViewModelCompare" _
                And _internalViewName <> "ViewModelLanguageSelector" Then
                ' The queues are created before the channel is touched, so if _channelClass is
                ' Nothing the view keeps its own pair, the exception is logged, and the channel
                ' keeps its previous queues.
                _requestQueue = New ObservableQueue
                _answerQueue = New ObservableQueue
                'assegno la ref ad oggetti (passati per indirizzo)
                _channelClass.RequestQueue = _requestQueue
                _channelClass.AnswerQueue = _answerQueue
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' The channel reads this view's request queue and answers into its answer queue again, after
    ''' a window opened over this one (createQueues of its view model) had taken them.
    ''' </summary>
    Public Sub ownQueues()
        ' View models excluded in createQueues have no queues of their own and so never take the
        ' channel back.
        If _channelClass Is Nothing OrElse _requestQueue Is Nothing Then Return
        _channelClass.RequestQueue = _requestQueue
        _channelClass.AnswerQueue = _answerQueue
    End Sub

    ''' <summary>
    ''' Defaults: show the busy bar, wait for recognition, and let manageModelRead close a
    ''' connection opened here. The model read is queued in every case, whether or not a connection
    ''' was just made.
    ''' </summary>
    Protected Sub CheckDeviceConnectedAndRecognized(Optional ByVal showBusyProgressBar As Boolean = True, Optional ByVal waitForExecution As Boolean = True, Optional ByVal mantainConnection As Boolean = False)
        Dim avoidADisconnectAfterModelRead As Boolean = False
        ' The waiting loop gives up once DateDiff, counting whole seconds, reports more than this
        ' value since the request was queued.
        Const keepAliveInSeconds As Integer = 3

        Try

            ' The connection is opened only when the device channel is closed; in that branch the
            ' keep-connection flag ends up equal to mantainConnection.
            If Not Me._device Is Nothing AndAlso Not _device.IsChannelOpen Then

                'Mantengo memoria della precedente gestione evitando sovrapposizioni
                _avoidADisconnectAfterModelRead = avoidADisconnectAfterModelRead Or mantainConnection
                'Force Overlapped
                If _channel.Type = Channel.CHANNEL_TYPE.CX01 Then
                    ' Must be set before connect runs, so that connect uses overlapped USB for
                    ' CX01.
                    _channel.UsbConnectionType = Channel.USB_CONNECTION_TYPE.OVERLAPPED
                End If

                'connetto la device
                connect(ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, False)
            Else
                'se fosse già connesso imposto a true per evitare poi che si chiuda la connessione in fase di manageModelRead
                _avoidADisconnectAfterModelRead = True
            End If


            ' The bar is only switched on here; this method never turns it off.
            If showBusyProgressBar Then
                IsBusy = True
            End If

            'Send model read command and wait device recognition
            '--------------------------------
            Dim startTime As DateTime
            ' ChosenIdModel carries the model chosen for the device, for the model-read handling
            ' to compare against.
            Dim itemRequest As New QueueItem(QueueItem.ITEM_TYPE.MODEL_READ)
            itemRequest.ChosenIdModel = CInt(Me.Device.IdModello)
            _requestQueue.enqueue(itemRequest)

            ' Reset to False only at the end of the waiting branch; when waitForExecution is False
            ' it stays True after this method returns.
            NotShowErrorMessageOnModelRead = True
            _CheckDeviceStatus = CHECK_DEVICE_STATUS.CHECK_DEVICE_START

            ' Busy-waits on the UI thread, calling DoEvents on every pass so that dispatcher work,
            ' such as the handling of queued answers, keeps running.
            If waitForExecution Then
                startTime = DateTime.Now
                Do While (_CheckDeviceStatus <> CHECK_DEVICE_STATUS.CHECK_DEVICE_COMPLETE)
                    DoEvents()

                    ' On timeout the device is marked as not recognized. Only ethernet and CX02
                    ' channels are disconnected; other channel types stay open.
                    If DateDiff(DateInterval.Second, startTime, DateTime.Now) > keepAliveInSeconds Then
                        'se non riceve risposta in keepalive secondi si forza la disconnessione del device
                        'in questo caso si va sull'errore modello di coerenza e ci si disconnette
                        '----------------------
                        Me.Device.IsDeviceRecognized = False

                        If _channel.Type = Channel.CHANNEL_TYPE.ETHERNET_SERVER OrElse
                           _channel.Type = Channel.CHANNEL_TYPE.ETHERNET_CLIENT OrElse
                           _channel.Type = Channel.CHANNEL_TYPE.CX02 Then

                            'Disconnect after a timeout only for ethernet and CX02
                            '-------------------------------------
                            disconnect(False)
                        End If

                        Exit Do

                    End If
                Loop
                ' Covers both a timeout and a recognition that came back negative; the error item
                ' takes the normal answer path to manageCommunicationStatusChange.
                If Not Me.Device.IsDeviceRecognized Then
                    itemRequest = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                    itemRequest.CommunicationStatus = COMMUNICATION_STATUS.ERROR_ON_DEVICE_RECOGNITION
                    _answerQueue.enqueue(itemRequest)
                End If
                NotShowErrorMessageOnModelRead = False
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Synchronous Dispatcher.Invoke of a no-op at Background priority; it returns only after the
    ''' dispatcher has processed pending work of higher priority, such as input and rendering.
    ''' </summary>
    Protected Shared Sub DoEvents()

        System.Windows.Application.Current.Dispatcher.Invoke(DispatcherPriority.Background, New Action(AddressOf doNothing))

    End Sub

    ''' <summary>
    ''' Builds the menu filtered by password state. A device without passwords shows every item, and
    ''' level NO_PASSWORD is always shown. When PswEnValue is 1, DEVICE_USER needs IsPswUserAuthenticated
    ''' and DEVICE_ADVANCED needs isPswAdvAuthenticated; application login alone is not enough for either.
    ''' </summary>
    Protected Function GetMenuMeasuresAllowedByCurrentPwdLevel() As ObservableCollection(Of MenuMeasure)
        ' Full menu as read from the model. The loop copies the items the current password state
        ' allows into ocFiltered.
        Dim oc As ObservableCollection(Of MenuMeasure) = Nothing
        Dim ocFiltered As ObservableCollection(Of MenuMeasure) = Nothing

        ' Insert position for page items; it advances after each insert, so pages keep the order
        ' in which they were read.
        Dim lastPowerMeasureIndex As Integer = 0

        Try

            ' Created before any reads, so an empty menu gives an empty collection; the result is
            ' Nothing only when an exception occurs.
            ocFiltered = New ObservableCollection(Of MenuMeasure)

            'Reading complete menu
            '----------------------------------------------
            oc = Model.selectMenu(_device.IdDispositivo, Me.User.Culture)

            'Filtering read menu
            For Each mm As MenuMeasure In oc
                ' The first matching branch decides, so order matters. Example: device with
                ' passwords, PswEnValue 0, item at DEVICE_USER level: the three PswEnValue
                ' branches fail, and the final Else shows the item only to an authenticated
                ' application user.
                If Not _device.IsPswAvailable Then
                    ocFiltered.Add(mm)
                ElseIf _device.IsPswAvailable AndAlso Common.Utility.getMenuPasswordLevel(mm.Psw) = PASSWORD_LEVEL.NO_PASSWORD Then
                    'Alway add elements with psw level "0"
                    '------------------------------
                    ocFiltered.Add(mm)

                ElseIf _device.IsPswAvailable AndAlso
                    _device.PswEnValue = 1 AndAlso
                    Common.Utility.getMenuPasswordLevel(mm.Psw) = PASSWORD_LEVEL.APPLICATION Then

                    'Add elements with psw level "1" only if the user is authenticate
                    '------------------------------

                    If Not _user.IsAuthenticated Then
                        ' The item is skipped only when application, device-user and
                        ' device-advanced authentication are all missing; any one of them shows
                        ' it.
                        If Not _device.IsPswUserAuthenticated Then
                            If Not _device.isPswAdvAuthenticated Then
                                Continue For
                            End If
                        End If
                    End If
                    ocFiltered.Add(mm)

                ElseIf _device.IsPswAvailable AndAlso
                     _device.PswEnValue = 1 AndAlso
                     Common.Utility.getMenuPasswordLevel(mm.Psw) = PASSWORD_LEVEL.DEVICE_USER Then
                    'Add elements with psw level "2" only if the user is authenticate
                    '------------------------------
                    If _device.IsPswUserAuthenticated Then ocFiltered.Add(mm)

                ElseIf _device.IsPswAvailable AndAlso
                         _device.PswEnValue = 1 AndAlso
                         Common.Utility.getMenuPasswordLevel(mm.Psw) = PASSWORD_LEVEL.DEVICE_ADVANCED Then
                    'Add elements with psw level "3" only if the user is authenticate
                    '------------------------------
                    If _device.isPswAdvAuthenticated Then ocFiltered.Add(mm)

                Else
                    ' Catches every combination not handled above, such as PswEnValue other than 1
                    ' or an unlisted level, and requires application login.
                    If _user.IsAuthenticated Then ocFiltered.Add(mm)
                End If
            Next

            'Complete Collection adding pages
            '----------------------------------------------------
            For Each mm As MenuMeasure In Model.selectPaginaIndicatoriMenu(_device.IdDispositivo, Me.User.Culture)
                'dopo ogni inserimento incremento la postazione così da stare
                'sempre nella coda di misure potenza dello stesso menù
                ocFiltered.Insert(lastPowerMeasureIndex, mm)
                ' Page items are never password-filtered. Example: pages P1, P2 and filtered items
                ' M1, M2 give P1, P2, M1, M2.
                lastPowerMeasureIndex += 1
            Next

        Catch ex As Exception
            ' Callers such as SetUserLevelPassword_Execute assign this result directly, so a
            ' failure leaves them with Nothing rather than a partial menu.
            ocFiltered = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        Finally
            oc = Nothing
        End Try

        Return ocFiltered
    End Function

    ''' <summary>
    ''' Each call takes one answer. Error messages are dealt with first, and that step can
    ''' disconnect and return before dispatch; otherwise the item goes to the manage* method for its
    ''' type.
    ''' </summary>
    Protected Sub _answerQueue_QueueItemEnqueued()
        Try

            ' An empty queue yields Nothing, and the Else branch at the end then clears the busy
            ' state.
            Dim item As QueueItem = _answerQueue.dequeue

            If Not item Is Nothing Then


                ' DUMMY answers are not logged, which keeps frequent filler items out of the log.
                If item.ActionType <> QueueItem.ACTION_TYPE.DUMMY Then
                    _log.Info(String.Format("{0} {1}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), item.ToString))
                End If

                ' The message step applies only to items that carry messages and are not model
                ' reads; model reads go straight to manageModelRead.
                If Not item Is Nothing AndAlso Not item.Messages Is Nothing AndAlso item.Messages.Count > 0 And
                   item.Type <> QueueItem.ITEM_TYPE.MODEL_READ Then

                    ' Because AndAlso short-circuits, manageKeepAliveToCheckModel is called only
                    ' when no close is requested or under way; a False result means a model
                    ' coherence error.
                    If (_channelClass Is Nothing OrElse Not _channelClass.IsCloseConnectionRequestedOrOccurred) AndAlso
                        Not manageKeepAliveToCheckModel(item) Then

                        'se ha dato errore si tratta di un problema di coerenza del modello 
                        If _errorOnIdentificationDevice Then
                            ' Always assigns False here, because this branch runs only when the
                            ' error flag is True.
                            _device.IsDeviceRecognized = Not _errorOnIdentificationDevice
                            MessageBoxTop(Application.InteractionLayer.getResource("20091"), MessageBoxButton.OK, MessageBoxImage.Exclamation)
                        Else
                            MessageBoxTop(Application.InteractionLayer.getResource("1096"), MessageBoxButton.OK, MessageBoxImage.Exclamation)
                        End If

                        ' Stops after disconnecting, so the item is not dispatched to its handler.
                        disconnect(True)

                        Exit Sub
                    Else
                        If _channelClass IsNot Nothing AndAlso _channelClass.IsCloseConnectionRequestedOrOccurred Then
                            ' While a close is in progress the first message is dropped and the
                            ' item is still dispatched, without showing an error.
                            item.Messages.RemoveAt(0)
                        Else
                            ' Keep-alive items keep their message for manageKeepAlive. If the
                            ' device channel has closed while the connection object still reports
                            ' no close, the connection is dropped and dispatch is skipped.
                            If item.Type = QueueItem.ITEM_TYPE.KEEP_ALIVE Then

                                If _channelClass IsNot Nothing AndAlso Not _channelClass.IsCloseConnectionRequestedOrOccurred AndAlso
                                   item.Type = QueueItem.ITEM_TYPE.KEEP_ALIVE AndAlso
                                   Not _device.IsChannelOpen Then

                                    disconnect(False)

                                    Exit Sub

                                End If

                            Else
                                'Avoid removing message in case is a Keep Alive message
                                '----------------------------------------------------
                                item.Messages.RemoveAt(0)
                            End If
                        End If
                    End If

                End If

                ' Item types without a case here are ignored once the message step is done.
                Select Case item.Type

                    Case QueueItem.ITEM_TYPE.ALARMS_READ
                        manageAlarmsRead(item)
                    Case QueueItem.ITEM_TYPE.CANCEL
                        manageCancel(item)
                    Case QueueItem.ITEM_TYPE.COMMAND
                        manageCommand(item)
                    Case QueueItem.ITEM_TYPE.EVENT_CHECK
                        manageEventCheck(item)
                    Case QueueItem.ITEM_TYPE.EVENT_READ
                        manageEventRead(item)
                    Case QueueItem.ITEM_TYPE.EVENTS_CLEAR
                        manageEventsClear()
                    Case QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE
                        manageCommunicationStatusChange(item)
                    Case QueueItem.ITEM_TYPE.KEEP_ALIVE
                        manageKeepAlive(item)
                    Case QueueItem.ITEM_TYPE.INFO_TEXT_READ
                        manageInfoTextRead(item)
                    Case QueueItem.ITEM_TYPE.INFO_TEXT_WRITE
                        manageInfoTextWrite()
                    Case QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_CONFIGURATION
                        manageLogOfflineReadConfiguration(item)
                    Case QueueItem.ITEM_TYPE.LOG_OFFLINE_SETTING_READING
                        manageLogOfflineSettingReading(item)
                    Case QueueItem.ITEM_TYPE.LOG_OFFLINE_READING
                        manageLogOfflineReading(item)
                    Case QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_CLOCK
                        manageLogOfflineSetClock(item)
                    Case QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_TYPE
                        manageLogOfflineSetType(item)
                    Case QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_START_TYPE
                        manageLogOfflineSetStartType(item)
                    Case QueueItem.ITEM_TYPE.LOG_OFFLINE_WRITE_CONFIGURATION
                        manageLogOfflineWriteConfiguration()
                    Case QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_BASE_ADDRESS_WAVEFORM
                        manageWaveFormReadBaseAddress(item)
                    Case QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_HEADER_DATE_WAVEFORM
                        manageWaveFormHeaderDate(item)
                    Case QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_WAVEFORM
                        manageWaveFormRead(item)
                    Case QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_DAYLIGHT_SAVINGTIME
                        manageLogOfflineSetDaylightSavingTime(item)
                    Case QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_SYNC_WITH_CLOCK
                        manageLogOfflineSetSyncWithClock(item)
                    Case QueueItem.ITEM_TYPE.LOG_OFFLINE_BUILTIN_MEM_READING
                        manageLogOfflineReadingBuiltInMemory(item)
                    Case QueueItem.ITEM_TYPE.LOGO_READ
                        manageLogoRead(item)
                    Case QueueItem.ITEM_TYPE.LOGO_WRITE
                        manageLogoWrite(item)
                    Case QueueItem.ITEM_TYPE.MESSAGE_RECEIVED
                        manageMessageReceived(item)
                    Case QueueItem.ITEM_TYPE.MODEL_READ
                        manageModelRead(item)
                    Case QueueItem.ITEM_TYPE.PAGE_LOAD_MENU
                        managePageLoadMenu(item)
                    Case QueueItem.ITEM_TYPE.PARAMETER_READ
                        manageParameterRead(item)
                    Case QueueItem.ITEM_TYPE.PARAMETER_READ_ALL
                        manageParameterReadAll(item)
                    Case QueueItem.ITEM_TYPE.PARAMETER_SETUP_TO_DEFAULT
                        manageParameterResetToDefault(item)
                    Case QueueItem.ITEM_TYPE.PARAMETER_WRITE
                        manageParameterWrite(item)
                    Case QueueItem.ITEM_TYPE.PARAMETER_WRITE_ALL
                        manageParameterWriteAll(item)
                    Case QueueItem.ITEM_TYPE.PARAMETER_WRITE_CHECK_PASSWORDS
                        manageParameterWriteCheckPasswords(item)
                    Case QueueItem.ITEM_TYPE.PARAMETER_WRITE_ALL_CHECK_PASSWORDS
                        manageParameterWriteAllCheckPasswords(item)
                    Case QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS
                        manageReadDevicePasswords(item)
                    Case QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS_FLASHLOADER
                        manageReadDevicePasswordsFlashloader(item)
                    Case QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS_PROJECT
                        manageReadDevicePasswordsProject(item)
                    Case QueueItem.ITEM_TYPE.READ_STATUS
                        manageReadStatus(item)
                    Case QueueItem.ITEM_TYPE.SENS_READ
                        manageSensRead(item)
                    Case QueueItem.ITEM_TYPE.SENS_WRITE
                        manageSensWrite(item)
                    Case QueueItem.ITEM_TYPE.READ_PAR_AUTH
                        manageParAuthRead(item)
                    Case QueueItem.ITEM_TYPE.READ_CLOCK_DEVICE
                        manageReadClockDevice(item)
                    Case QueueItem.ITEM_TYPE.SET_CLOCK_DEVICE
                        manageSetClockDevice(item)
                    Case QueueItem.ITEM_TYPE.THERM_PROT_READ
                        manageThermProtRead(item)
                    Case QueueItem.ITEM_TYPE.THERM_PROT_WRITE
                        manageThermProtWrite(item)
                    Case QueueItem.ITEM_TYPE.TREND_LOAD_MEASURES
                        manageTrendLoadMeasures(item)
                End Select

            Else
                IsBusy = False
            End If

        Catch ex As Exception
            ' Every failure in the handler, including one inside a manage* method, is logged and
            ' not rethrown.
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub
#End Region

End Class
