Imports System.Collections.ObjectModel
Imports System.Reflection
Imports System.Windows.Threading
Imports Common.Constants

''' <summary>
''' The core every view model stands on: change notification, the constructor that joins the
''' shared state of InteractionLayer and the ChannelClass queues, the properties the views bind and
''' the answer handlers set, the link to the device and the menu commands.
''' </summary>
Partial Public Class BaseViewModel

#Region " CORE "
    ''' <summary>
    ''' Raised on whatever thread calls SetField or RaisePropertyChanged; WPF bindings listen to it
    ''' to refresh every view bound to this view model.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Property names are plain strings, so the name passed must match the property exactly: a
    ''' misspelt name raises the event, but no binding refreshes and nothing reports an error. The
    ''' event is raised on the calling thread, with no dispatcher hop.
    ''' </summary>
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

    ''' <summary>
    ''' ByRef lets the setter write straight into the caller's backing field. The event is raised on
    ''' every set, even when the new value equals the old one, so assigning the same value still
    ''' makes the bound views read it again.
    ''' </summary>
    Private Sub SetField(Of T)(ByRef field As T, value As T, propertyName As String)
        field = value
        RaisePropertyChanged(propertyName)
    End Sub

    ''' <summary>
    ''' The next five fields are protected and shared with the derived view models. The constructor
    ''' fills the port, socket, HID device and chart from InteractionLayer, and disconnect and
    ''' manageDisconnect set the three link handles back to Nothing.
    ''' </summary>
    Protected _devices As ObservableCollection(Of Device)
    Protected _serialPort As IO.Ports.SerialPort
    Protected _socket As Net.Sockets.Socket
    Protected _hidDevice As HidLibrary.HidDevice
    Protected _chart As Chart
    ''' <summary>
    ''' Captured in the constructor from the thread that builds the view model; onViewThread
    ''' marshals answer and USB events onto it. The view model must therefore be created on the
    ''' view's thread, or those handlers run on a different dispatcher.
    ''' </summary>
    Private _dispatcher As Dispatcher

    ''' <summary>
    ''' viewName is the view model's class name, which createQueues reads; title is the window's
    ''' localized title.
    ''' </summary>
    Public Sub New(viewName As String, title As String)
        ' GetType returns the concrete derived type, so each view model logs under its own class
        ' name rather than BaseViewModel.
        _log = log4net.LogManager.GetLogger(Me.GetType())
        ' _internalViewName and _viewName start equal; ViewName exposes _viewName only.
        _internalViewName = viewName
        _viewName = viewName
        _title = title
        ' Taken before the handlers below are attached, because onViewThread reads _dispatcher as
        ' soon as the first answer or USB event arrives.
        _dispatcher = Dispatcher.CurrentDispatcher
        ' Any failure in the steps below is logged and swallowed, so the constructor still
        ' returns. The object can then lack its shared state or its event handlers, for example
        ' when createQueues throws before the answer queue is hooked.
        Try
            ' The fields below hold the objects InteractionLayer has at this moment. If
            ' InteractionLayer later replaces its port, socket, HID device or chart, these fields
            ' do not follow.
            Dim il As InteractionLayer = Application.InteractionLayer
            _channelClass = il.ChannelClass
            _serialPort = il.SerialPort
            _socket = il.Socket
            _hidDevice = il.HIDDevice
            _chart = il.Chart
            ' The order matters for the next step: createQueues runs last, and _answerQueue is
            ' tested right after it.
            loadUser()
            loadChannel()
            loadDevice()
            createQueues()
            ' Answers arrive on the ChannelClass thread: they are handled on the thread of the view.
            If _answerQueue IsNot Nothing Then AddHandler _answerQueue.QueueItemEnqueued, Sub() onViewThread(AddressOf _answerQueue_QueueItemEnqueued)
            ' ConnectionClosed and MultiAdapterFound are attached directly, so their handlers run
            ' on whichever thread the ChannelClass raises them. Only UsbRemoved and the queue
            ' event are routed through onViewThread.
            If _channelClass IsNot Nothing Then
                AddHandler _channelClass.ConnectionClosed, AddressOf _channelClass_ConnectionClosed
                AddHandler _channelClass.UsbRemoved, Sub() onViewThread(AddressOf _channelClass_UsbRemoved)
                AddHandler _channelClass.MultiAdapterFound, AddressOf _channelClass_MultiAdapterFound
            End If
        Catch ex As Exception
            ' The same log layout is used in every catch here: the method name from whoIAm, the
            ' message, a newline, then the stack trace.
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    Private Sub onViewThread(action As Action)
        ' On the dispatcher's own thread the action runs at once and synchronously. From any other
        ' thread, BeginInvoke queues it and returns without waiting, so the handler runs later, in
        ' order with the other work already queued at Normal priority.
        If _dispatcher.CheckAccess() Then action() Else _dispatcher.BeginInvoke(action)
    End Sub

    ''' <summary>
    ''' The callback of DoEvents: running it at Background priority lets the dispatcher finish
    ''' its pending work first.
    ''' </summary>
    Private Shared Sub doNothing()
    End Sub
#End Region

#Region " PROPERTIES "
    Private _viewName As String
    ''' <summary>
    ''' Read-only to the views: no setter exists, so no change notification is ever raised for it.
    ''' </summary>
    Public ReadOnly Property ViewName As String
        Get
            Return _viewName
        End Get
    End Property

    Private _title As String
    ''' <summary>
    ''' The window title, starting from the localized title given to the constructor.
    ''' </summary>
    Public Property Title As String
        Get
            Return _title
        End Get
        Set(value As String)
            SetField(_title, value, "Title")
        End Set
    End Property

    ''' <summary>
    ''' Setting the device also sets the project folders: Repository\Projects holds the shared
    ''' files (void.bmp), Repository\Projects\IdDispositivo the files of this device. The device
    ''' picked (a view's device list, a saved device) becomes the current one of InteractionLayer,
    ''' which the other views and the password window load.
    ''' </summary>
    Public Property Device As Device
        Get
            ' _device itself is declared elsewhere in the class; only this getter and the setter
            ' below touch it here.
            Return _device
        End Get
        Set(value As Device)
            ' The setter bypasses SetField because four steps must happen in order: store the
            ' value, publish it to InteractionLayer, rebuild the folders, and only then notify.
            ' Listeners reacting to "Device" therefore already see the new project folders.
            _device = value
            Application.InteractionLayer.Device = value
            ' If value is Nothing, InteractionLayer's device is cleared too, but _projectFolder
            ' keeps the previous device's folder, because setProjectFolders only assigns it when a
            ' device is present.
            setProjectFolders()
            RaisePropertyChanged("Device")
        End Set
    End Property

    Private Sub setProjectFolders()
        ' Path.Combine joins the parts with the separator. Example: with a BaseDirectory of
        ' C:\App\ and IdDispositivo 7, the main folder is C:\App\Repository\Projects and the
        ' device folder is C:\App\Repository\Projects\7.
        _projectMainFolder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Repository", "Projects")
        If _device IsNot Nothing Then _projectFolder = IO.Path.Combine(_projectMainFolder, _device.IdDispositivo.ToString())
    End Sub

    ''' <summary>
    ''' The chart of the chart views: the one selected in the list, or the one being edited.
    ''' </summary>
    Public Property Chart As Chart
        Get
            ' The starting value comes from InteractionLayer in the constructor. Unlike Device and
            ' DeviceLanguages, setting it here does not write back to InteractionLayer.
            Return _chart
        End Get
        Set(value As Chart)
            SetField(_chart, value, "Chart")
        End Set
    End Property

    Public Property Devices As ObservableCollection(Of Device)
        Get
            ' The list a view offers for choosing a device; replacing the whole collection
            ' notifies, while adding to it is reported by the ObservableCollection itself.
            Return _devices
        End Get
        Set(value As ObservableCollection(Of Device))
            SetField(_devices, value, "Devices")
        End Set
    End Property

    Public Property Channel As Channel
        Get
            ' connect can replace _channel directly, without raising PropertyChanged, when the
            ' device's channel id differs from the cached one.
            Return _channel
        End Get
        Set(value As Channel)
            SetField(_channel, value, "Channel")
        End Set
    End Property

    Public Property User As User
        Get
            Return _user
        End Get
        Set(value As User)
            SetField(_user, value, "User")
        End Set
    End Property

    Public Property ChannelClass As ChannelClass
        Get
            ' The event handlers attached in the constructor stay on the original instance:
            ' assigning a different ChannelClass here does not move them.
            Return _channelClass
        End Get
        Set(value As ChannelClass)
            SetField(_channelClass, value, "ChannelClass")
        End Set
    End Property

    Public Property IsBusy As Boolean
        Get
            ' manageDisconnect forces this to False when the link closes, so a busy indicator
            ' cannot outlive the connection.
            Return _isBusy
        End Get
        Set(value As Boolean)
            SetField(_isBusy, value, "IsBusy")
        End Set
    End Property

    Private _isBusyValue As Integer?
    ''' <summary>
    ''' Nullable, so Nothing is a distinct state from any numeric value.
    ''' </summary>
    Public Property IsBusyValue As Integer?
        Get
            Return _isBusyValue
        End Get
        Set(value As Integer?)
            SetField(_isBusyValue, value, "IsBusyValue")
        End Set
    End Property

    Private _message As String
    Public Property Message As String
        Get
            Return _message
        End Get
        Set(value As String)
            SetField(_message, value, "Message")
        End Set
    End Property

    Private _messageStyle As Style
    Public Property MessageStyle As Style
        Get
            Return _messageStyle
        End Get
        Set(value As Style)
            SetField(_messageStyle, value, "MessageStyle")
        End Set
    End Property

    ''' <summary>
    ''' The folder the last file dialog was left in, the start of the next one in every view.
    ''' </summary>
    Private Shared _userDefaultSaveFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    ''' <summary>
    ''' The backing field is Shared, so every view model reads the same folder, but PropertyChanged
    ''' is raised only on the instance whose setter ran. Other views see the new folder on their
    ''' next read, not through a notification.
    ''' </summary>
    Public Property UserDefaultSaveFolder As String
        Get
            Return _userDefaultSaveFolder
        End Get
        Set(value As String)
            SetField(_userDefaultSaveFolder, value, "UserDefaultSaveFolder")
        End Set
    End Property

    Private _htmlString As String
    Public Property HtmlString As String
        Get
            Return _htmlString
        End Get
        Set(value As String)
            SetField(_htmlString, value, "HtmlString")
        End Set
    End Property

    Private _javascriptFunctions As String
    Public Property JavascriptFunctions As String
        Get
            Return _javascriptFunctions
        End Get
        Set(value As String)
            SetField(_javascriptFunctions, value, "JavascriptFunctions")
        End Set
    End Property

    ''' <summary>
    ''' Starts Collapsed, so the browser is hidden until a view makes it visible.
    ''' </summary>
    Private _browserVisibility As Visibility = Visibility.Collapsed
    Public Property BrowserVisibility As Visibility
        Get
            Return _browserVisibility
        End Get
        Set(value As Visibility)
            SetField(_browserVisibility, value, "BrowserVisibility")
        End Set
    End Property

    Private _imageLogoSource As ImageSource
    Public Property ImageLogoSource As ImageSource
        Get
            Return _imageLogoSource
        End Get
        Set(value As ImageSource)
            SetField(_imageLogoSource, value, "ImageLogoSource")
        End Set
    End Property

    Private _notShowErrorMessageOnModelRead As Boolean
    ''' <summary>
    ''' manageKeepAliveToCheckModel forces this True for the length of its model check and restores
    ''' the earlier value afterwards.
    ''' </summary>
    Public Property NotShowErrorMessageOnModelRead As Boolean
        Get
            Return _notShowErrorMessageOnModelRead
        End Get
        Set(value As Boolean)
            SetField(_notShowErrorMessageOnModelRead, value, "NotShowErrorMessageOnModelRead")
        End Set
    End Property

    Private _isClickableMenuMeasures As Boolean = True
    ''' <summary>
    ''' Starts True, so the measures menu is clickable until a view turns it off.
    ''' </summary>
    Public Property IsClickableMenuMeasures As Boolean
        Get
            Return _isClickableMenuMeasures
        End Get
        Set(value As Boolean)
            SetField(_isClickableMenuMeasures, value, "IsClickableMenuMeasures")
        End Set
    End Property

    Private _connectLabel As String
    Public Property ConnectLabel As String
        Get
            Return _connectLabel
        End Get
        Set(value As String)
            SetField(_connectLabel, value, "ConnectLabel")
        End Set
    End Property

    Private _deviceModelRead As Long?
    ''' <summary>
    ''' Nullable: Nothing is kept apart from any model number that has been read.
    ''' </summary>
    Public Property DeviceModelRead As Long?
        Get
            Return _deviceModelRead
        End Get
        Set(value As Long?)
            SetField(_deviceModelRead, value, "DeviceModelRead")
        End Set
    End Property

    Private _menusMeasures As ObservableCollection(Of MenuMeasure)
    Public Property MenusMeasures As ObservableCollection(Of MenuMeasure)
        Get
            Return _menusMeasures
        End Get
        Set(value As ObservableCollection(Of MenuMeasure))
            SetField(_menusMeasures, value, "MenusMeasures")
        End Set
    End Property

    Protected _menusParameters As ObservableCollection(Of MenuParameter)
    Public Property MenusParameters As ObservableCollection(Of MenuParameter)
        Get
            Return _menusParameters
        End Get
        Set(value As ObservableCollection(Of MenuParameter))
            SetField(_menusParameters, value, "MenusParameters")
        End Set
    End Property

    Private _parameters As ObservableCollection(Of Parameter)
    ''' <summary>
    ''' The list currently shown; ParametersAll keeps the lists already read for the other menus.
    ''' </summary>
    Public Property Parameters As ObservableCollection(Of Parameter)
        Get
            Return _parameters
        End Get
        Set(value As ObservableCollection(Of Parameter))
            SetField(_parameters, value, "Parameters")
        End Set
    End Property

    ''' <summary>
    ''' The parameters read so far, a list per menu id.
    ''' </summary>
    Protected _parametersAll As Hashtable = New Hashtable
    ''' <summary>
    ''' A non-generic Hashtable, so keys and values are Object and callers must cast what they read
    ''' back. The field is created once per instance, and the setter can replace it whole.
    ''' </summary>
    Public Property ParametersAll As Hashtable
        Get
            Return _parametersAll
        End Get
        Set(value As Hashtable)
            SetField(_parametersAll, value, "ParametersAll")
        End Set
    End Property

    Private _trendingMeasures As Dictionary(Of Integer, ModbusProtocol.Message)
    ''' <summary>
    ''' Keyed by an integer, each entry holding the Modbus message used for that trend measure.
    ''' </summary>
    Public Property TrendingMeasures As Dictionary(Of Integer, ModbusProtocol.Message)
        Get
            Return _trendingMeasures
        End Get
        Set(value As Dictionary(Of Integer, ModbusProtocol.Message))
            SetField(_trendingMeasures, value, "TrendingMeasures")
        End Set
    End Property

    Protected _sensors As Sensors
    Public Property Sensors As Sensors
        Get
            Return _sensors
        End Get
        Set(value As Sensors)
            SetField(_sensors, value, "Sensors")
        End Set
    End Property

    Private _sensorPressHtmlString As String
    ''' <summary>
    ''' The next five properties each hold the markup for one sensor group, and each raises its own
    ''' notification.
    ''' </summary>
    Public Property SensorPressHtmlString As String
        Get
            Return _sensorPressHtmlString
        End Get
        Set(value As String)
            SetField(_sensorPressHtmlString, value, "SensorPressHtmlString")
        End Set
    End Property

    Private _sensorTempHtmlString As String
    Public Property SensorTempHtmlString As String
        Get
            Return _sensorTempHtmlString
        End Get
        Set(value As String)
            SetField(_sensorTempHtmlString, value, "SensorTempHtmlString")
        End Set
    End Property

    Private _sensorFuelHtmlString As String
    Public Property SensorFuelHtmlString As String
        Get
            Return _sensorFuelHtmlString
        End Get
        Set(value As String)
            SetField(_sensorFuelHtmlString, value, "SensorFuelHtmlString")
        End Set
    End Property

    Private _sensorAuxsHtmlString As String
    Public Property SensorAuxsHtmlString As String
        Get
            Return _sensorAuxsHtmlString
        End Get
        Set(value As String)
            SetField(_sensorAuxsHtmlString, value, "SensorAuxsHtmlString")
        End Set
    End Property

    Private _sensorAux2HtmlString As String
    Public Property SensorAux2HtmlString As String
        Get
            Return _sensorAux2HtmlString
        End Get
        Set(value As String)
            SetField(_sensorAux2HtmlString, value, "SensorAux2HtmlString")
        End Set
    End Property

    Protected _thermProtection As Protection
    Public Property ThermProtection As Protection
        Get
            Return _thermProtection
        End Get
        Set(value As Protection)
            SetField(_thermProtection, value, "ThermProtection")
        End Set
    End Property

    Private _thermProtectionHtmlString As String
    Public Property ThermProtectionHtmlString As String
        Get
            Return _thermProtectionHtmlString
        End Get
        Set(value As String)
            SetField(_thermProtectionHtmlString, value, "ThermProtectionHtmlString")
        End Set
    End Property

    Public Property Waveforms As WaveForms
        Get
            Return _waveforms
        End Get
        Set(value As WaveForms)
            SetField(_waveforms, value, "Waveforms")
        End Set
    End Property

    ''' <summary>
    ''' One set of device languages, shared through InteractionLayer by the project view and the
    ''' language selector it opens.
    ''' </summary>
    Public Property DeviceLanguages As DeviceLanguages
        Get
            ' No backing field: every read goes to InteractionLayer, so a value set by another
            ' view model shows up here on the next read, but raises no PropertyChanged on this
            ' instance.
            Return Application.InteractionLayer.DeviceLanguages
        End Get
        Set(value As DeviceLanguages)
            ' Written to InteractionLayer first, then notified, so listeners reading the property
            ' already get the new set.
            Application.InteractionLayer.DeviceLanguages = value
            RaisePropertyChanged("DeviceLanguages")
        End Set
    End Property

    Public Property MeasuresOffline As ObservableCollection(Of MeasureOffline)
        Get
            Return _measuresOffline
        End Get
        Set(value As ObservableCollection(Of MeasureOffline))
            SetField(_measuresOffline, value, "MeasuresOffline")
        End Set
    End Property

    Protected _dataLog As Data.DataView
    ''' <summary>
    ''' A DataView over the log table; replacing the view notifies, but edits to its rows are
    ''' reported by the DataView itself.
    ''' </summary>
    Public Property DataLog As Data.DataView
        Get
            Return _dataLog
        End Get
        Set(value As Data.DataView)
            SetField(_dataLog, value, "DataLog")
        End Set
    End Property

    Private _samplingIntervalHour As Integer?
    ''' <summary>
    ''' The sampling interval is held as three nullable parts, hour, minute and second, each bound
    ''' and notified separately.
    ''' </summary>
    Public Property SamplingIntervalHour As Integer?
        Get
            Return _samplingIntervalHour
        End Get
        Set(value As Integer?)
            SetField(_samplingIntervalHour, value, "SamplingIntervalHour")
        End Set
    End Property

    Private _samplingIntervalMinute As Integer?
    Public Property SamplingIntervalMinute As Integer?
        Get
            Return _samplingIntervalMinute
        End Get
        Set(value As Integer?)
            SetField(_samplingIntervalMinute, value, "SamplingIntervalMinute")
        End Set
    End Property

    Private _samplingIntervalSecond As Integer?
    Public Property SamplingIntervalSecond As Integer?
        Get
            Return _samplingIntervalSecond
        End Get
        Set(value As Integer?)
            SetField(_samplingIntervalSecond, value, "SamplingIntervalSecond")
        End Set
    End Property

    Private _logSyncWithClockEnabled As Boolean
    ''' <summary>
    ''' Plain flags bound to the log settings; they start False.
    ''' </summary>
    Public Property LogSyncWithClockEnabled As Boolean
        Get
            Return _logSyncWithClockEnabled
        End Get
        Set(value As Boolean)
            SetField(_logSyncWithClockEnabled, value, "LogSyncWithClockEnabled")
        End Set
    End Property

    Private _logDaylightSavingTimeEnabled As Boolean
    Public Property LogDaylightSavingTimeEnabled As Boolean
        Get
            Return _logDaylightSavingTimeEnabled
        End Get
        Set(value As Boolean)
            SetField(_logDaylightSavingTimeEnabled, value, "LogDaylightSavingTimeEnabled")
        End Set
    End Property

    Private _validationErrorMessage As String
    Public Property ValidationErrorMessage As String
        Get
            Return _validationErrorMessage
        End Get
        Set(value As String)
            SetField(_validationErrorMessage, value, "ValidationErrorMessage")
        End Set
    End Property
#End Region

#Region " LINK TO THE DEVICE "
    ''' <summary>
    ''' Hands the current device, channel and user to the ChannelClass and asks it for the link:
    ''' its thread opens it on its next pass and then sends what the queue holds. A link asked for
    ''' by the user (byUser) marks the device as GUI_CONNECTION_REQUESTED until it is open.
    ''' </summary>
    Protected Sub connect(cx01Setting As ChannelClass.CX01_CONNECTION_SETTING, byUser As Boolean)
        Try
            ' Returns silently when there is no ChannelClass or no device; nothing is logged and
            ' IsBusy is not touched.
            If _channelClass Is Nothing OrElse _device Is Nothing Then Return
            ' The channel is reloaded only when none is cached or the cached one belongs to
            ' another channel. Example: cached IdCanale 2 and a device on IdCanale 5 load channel
            ' 5 and publish it to InteractionLayer; a device on channel 2 reuses the cached one.
            If _channel Is Nothing OrElse _channel.IdCanale <> _device.IdCanale Then
                _channel = Model.selectCanaleByIdCanale(_device.IdCanale)
                Application.InteractionLayer.Channel = _channel
            End If
            ' All four settings are handed over before RequestConnection, so the ChannelClass
            ' thread finds them in place when it opens the link.
            _channelClass.Channel = _channel
            _channelClass.Device = _device
            _channelClass.User = _user
            _channelClass.Cx01ConnectionSettings = cx01Setting
            ' Clears any earlier cancel, so a new link does not inherit a cancellation from a
            ' previous one.
            _isOperationCancelledByUser = False
            ' Only a user request changes the device's last-read status; a link the program opens
            ' leaves it as it was.
            If byUser Then _device.EsitoUltimaLettura = COMMUNICATION_STATUS.GUI_CONNECTION_REQUESTED
            _channelClass.RequestConnection()
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Closes the link. isPendingCancel tells the ChannelClass that the close comes from the user
    ''' or from an error, so the answers still on their way are dropped.
    ''' </summary>
    Protected Sub disconnect(isPendingCancel As Boolean)
        Try
            If _channelClass Is Nothing Then Return
            ' The reason is set before closeConnection, so it is already in place when the close
            ' is carried out.
            _channelClass.ConnectionClosedReason = ChannelClass.CONNECTION_CLOSED_REASON.CLOSED_BY_USER_OR_ON_ERROR
            _channelClass.closeConnection(isPendingCancel)
            ' The view only forgets its references here; it does not close or dispose these
            ' objects itself.
            _serialPort = Nothing
            _socket = Nothing
            _hidDevice = Nothing
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Closes a link that the program opened for itself, not the user.
    ''' </summary>
    Protected Sub disconnectByApplication()
        ' Unlike disconnect, this has no Try block, so an exception from closeConnection reaches
        ' the caller. It also leaves the port, socket and HID references set until
        ' manageDisconnect runs.
        If _channelClass IsNot Nothing Then _channelClass.ConnectionClosedReason = ChannelClass.CONNECTION_CLOSED_REASON.CLOSED_AFTER_DEVICE_CHECK_CONNECTION
        ' False: answers still on their way are not marked as cancelled.
        If _channelClass IsNot Nothing Then _channelClass.closeConnection(False)
    End Sub

    ''' <summary>
    ''' The link is closed: nothing is awaited any more, the view forgets the port, socket and HID
    ''' device, and the views bound to the device read its state again.
    ''' </summary>
    Private Sub manageDisconnect(reason As ChannelClass.CONNECTION_CLOSED_REASON)
        ' The close reason is logged at Info level, after the method name.
        _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {reason}")
        IsBusy = False
        _serialPort = Nothing
        _socket = Nothing
        _hidDevice = Nothing
        ' The device object is unchanged, but raising "Device" makes the bindings read its fields
        ' again, such as the connection status that the link's end may have changed.
        RaisePropertyChanged("Device")
    End Sub

    ''' <summary>
    ''' More than one CX01 adapter is plugged in: the first one found is used, and the user is told.
    ''' </summary>
    Private Sub manageUsbMultiAdapterFound()
        ' The text comes from InteractionLayer's resources under key 20109.
        MessageBoxTop(Application.InteractionLayer.getResource("20109"), MessageBoxButton.OK, MessageBoxImage.Information)
    End Sub

    ''' <summary>
    ''' The first message of a batch is the slave-id request that the ChannelClass puts in front of
    ''' it: the answer must name the device's model. False leaves _errorOnIdentificationDevice
    ''' True when no model is recognised at all and False when another model answers.
    ''' </summary>
    Private Function manageKeepAliveToCheckModel(item As QueueItem) As Boolean
        ' The caller's setting is saved so it can be restored whatever happens during the check.
        Dim notShow As Boolean = NotShowErrorMessageOnModelRead
        Try
            ' Forced True for the check; the Finally block restores it even when getIdModello
            ' throws.
            NotShowErrorMessageOnModelRead = True
            ' Only the first message is checked, wrapped in a new one-item list, so item must hold
            ' at least one message or the index throws.
            Dim idModello As Long? = getIdModello(New List(Of ModbusProtocol.Message) From {item.Messages(0)})
            ' Example: a device of IdModello 12 answered by model 12 gives True; answered by 15 it
            ' gives False; no model read gives False. With no device loaded, any recognised model
            ' passes.
            Return idModello.HasValue AndAlso (_device Is Nothing OrElse idModello.Value = _device.IdModello)
        Finally
            NotShowErrorMessageOnModelRead = notShow
        End Try
    End Function
#End Region

#Region " COMMANDS "
    ''' <summary>
    ''' Each command is built once per instance by the property initializer, pairing an Execute with
    ''' a CanExecute method; the instances never change afterwards.
    ''' </summary>
    Public ReadOnly Property MenuHome As New Common.DelegateCommand(AddressOf MenuHome_Execute, AddressOf MenuHome_CanExecute)
    Public ReadOnly Property MenuChannelNew As New Common.DelegateCommand(AddressOf MenuChannelNew_Execute, AddressOf MenuChannelNew_CanExecute)
    Public ReadOnly Property MenuChannelView As New Common.DelegateCommand(AddressOf MenuChannelView_Execute, AddressOf MenuChannelView_CanExecute)
    Public ReadOnly Property MenuDeviceNew As New Common.DelegateCommand(AddressOf MenuDeviceNew_Execute, AddressOf MenuDeviceNew_CanExecute)
    Public ReadOnly Property MenuDeviceView As New Common.DelegateCommand(AddressOf MenuDeviceView_Execute, AddressOf MenuDeviceView_CanExecute)
    Public ReadOnly Property MenuPageView As New Common.DelegateCommand(AddressOf MenuPageView_Execute, AddressOf MenuPageView_CanExecute)
    Public ReadOnly Property MenuParameterView As New Common.DelegateCommand(AddressOf MenuParameterView_Execute, AddressOf MenuParameterView_CanExecute)
    Public ReadOnly Property MenuCommandView As New Common.DelegateCommand(AddressOf MenuCommandView_Execute, AddressOf MenuCommandView_CanExecute)
    Public ReadOnly Property MenuEventView As New Common.DelegateCommand(AddressOf MenuEventView_Execute, AddressOf MenuEventView_CanExecute)
    Public ReadOnly Property MenuAlarmView As New Common.DelegateCommand(AddressOf MenuAlarmView_Execute, AddressOf MenuHome_CanExecute)
    Public ReadOnly Property MenuLogView As New Common.DelegateCommand(AddressOf MenuLogView_Execute, AddressOf MenuLogView_CanExecute)
    Public ReadOnly Property MenuTrendView As New Common.DelegateCommand(AddressOf MenuTrendView_Execute, AddressOf MenuTrendView_CanExecute)
    Public ReadOnly Property MenuChartNew As New Common.DelegateCommand(AddressOf MenuChartNew_Execute, AddressOf MenuChartNew_CanExecute)
    Public ReadOnly Property MenuChartView As New Common.DelegateCommand(AddressOf MenuChartView_Execute, AddressOf MenuChartView_CanExecute)
    Public ReadOnly Property MenuUtilityUser As New Common.DelegateCommand(AddressOf MenuUtilityUser_Execute, AddressOf MenuUtilityUser_CanExecute)
    Public ReadOnly Property MenuUtilityDriver As New Common.DelegateCommand(AddressOf MenuUtilityDriver_Execute, AddressOf MenuUtilityDriver_CanExecute)
    Public ReadOnly Property MenuUtilityCulture As New Common.DelegateCommand(AddressOf MenuUtilityCulture_Execute, AddressOf MenuUtilityCulture_CanExecute)
    ''' <summary>
    ''' Cancel, Reconnect and SetUserLevelPassword follow the same pattern as the menu commands
    ''' above.
    ''' </summary>
    Public ReadOnly Property Cancel As New Common.DelegateCommand(AddressOf Cancel_Execute, AddressOf Cancel_CanExecute)
    Public ReadOnly Property Reconnect As New Common.DelegateCommand(AddressOf Reconnect_Execute, AddressOf Reconnect_CanExecute)
    Public ReadOnly Property SetUserLevelPassword As New Common.DelegateCommand(AddressOf SetUserLevelPassword_Execute, AddressOf SetUserLevelPassword_CanExecute)
#End Region

End Class
