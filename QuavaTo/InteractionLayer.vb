Imports System.Collections.ObjectModel
Imports System.Threading

''' <summary>
''' The program's main object (one instance, Application.InteractionLayer): the texts and lists
''' loaded at start-up, the state the windows share, the window switching and the ChannelClass
''' thread.
''' </summary>
Public Class InteractionLayer

    ''' <summary>Impostazioni row holding, in ValoreInt, the id of the last device used.</summary>
    Public Const SETTING_LAST_DEVICE As Integer = 1
    ''' <summary>ShowWindow code for a maximized window, as IsAppAlreadyRunning uses it.</summary>
    Private Const SW_SHOWMAXIMIZED As Integer = 3

    Private _applicationTitle As String = String.Empty
    Private _langCodePage As Integer = 1252
    Private _device As Device
    Private _devices As ObservableCollection(Of Device)
    Private _lastIdDispositivo As Long
    Private _swMode As Integer
    Private _currentMainWindow As Type
    Private _channelClass As ChannelClass
    Private _channelThread As Thread

#Region "Properties"
    Public Property Resources As Dictionary(Of String, String)
    Public Property MeasureEnumerator As Dictionary(Of String, MeasureEnumerator)
    Public Property ParameterEnumerator As Dictionary(Of String, MeasureEnumerator)
    Public Property ParameterCkbEnumerator As Dictionary(Of String, MeasureEnumerator)
    Public Property Colors As List(Of String)
    Public Property Settings As Dictionary(Of Integer, Setting)

    Public ReadOnly Property ApplicationTitle As String
        Get
            Return _applicationTitle
        End Get
    End Property

    ''' <summary>
    ''' ANSI code page of the keyboard language, used to encode device texts. 0 (the locale query
    ''' failed) keeps the default 1252. Integer, so that Encoding.GetEncoding takes it.
    ''' </summary>
    Public Property LangCodePage As Integer
        Get
            Return _langCodePage
        End Get
        Set(value As Integer)
            If value <> 0 Then _langCodePage = value
        End Set
    End Property

    ''' <summary>
    ''' The device the windows work on. A saved device (id above 0) is stored as the last one used.
    ''' </summary>
    Public Property Device As Device
        Get
            Return _device
        End Get
        Set(value As Device)
            _device = value
            If value IsNot Nothing AndAlso value.IdDispositivo > 0 AndAlso value.IdDispositivo <> _lastIdDispositivo Then
                _lastIdDispositivo = value.IdDispositivo
                saveSetting(SETTING_LAST_DEVICE, _lastIdDispositivo, Nothing)
            End If
        End Set
    End Property

    ''' <summary>The device list, read again from the database after it is set to Nothing.</summary>
    Public Property Devices As ObservableCollection(Of Device)
        Get
            If _devices Is Nothing Then _devices = Model.selectAllDispositivo()
            Return _devices
        End Get
        Set(value As ObservableCollection(Of Device))
            _devices = value
        End Set
    End Property

    Public ReadOnly Property LastIdDispositivo As Long
        Get
            Return _lastIdDispositivo
        End Get
    End Property

    ''' <summary>The type of the main window shown now.</summary>
    Public ReadOnly Property CurrentMainWindow As Type
        Get
            Return _currentMainWindow
        End Get
    End Property

    Public ReadOnly Property ChannelClass As ChannelClass
        Get
            Return _channelClass
        End Get
    End Property

    Public Property CurrentTmpDevice As Device
    Public Property ReloadDevices As Boolean
    Public Property Channel As Channel
    Public Property User As User
    Public Property Chart As Chart
    Public Property LastPasswordLevel As Common.Constants.PASSWORD_LEVEL
    Public Property UserChangePassword As Constants.USER_CHANGE_PASSWORD = Constants.USER_CHANGE_PASSWORD.OFF
    Public Property LastRequestedView As String = String.Empty
    Public Property SerialPort As IO.Ports.SerialPort
    Public Property Socket As Net.Sockets.Socket
    Public Property HIDDevice As HidLibrary.HidDevice
    Public Property SamplingIntervalHour As Integer?
    Public Property SamplingIntervalMinute As Integer?
    Public Property SamplingIntervalSecond As Integer?
    Public Property LogSyncWithClockEnabled As Boolean
    Public Property LogDaylightSavingTimeEnabled As Boolean
    Public Property MeasuresOffline As ObservableCollection(Of MeasureOffline)
    Public Property MeasureOfflineLastReadingType As ViewModelLog.LAST_READING_TYPE
    Public Property DateFrom As Date?
    Public Property DateTo As Date?
    Public Property DataLog As System.Data.DataView
    Public Property DeviceLanguages As DeviceLanguages
#End Region

#Region "Texts and settings"
    ''' <summary>The text of a resource code in the user's language; a missing code returns the code.</summary>
    Public Function getResource(code As String) As String
        Dim text As String = Nothing
        If Resources IsNot Nothing AndAlso code IsNot Nothing AndAlso Resources.TryGetValue(code, text) Then Return text
        Return code
    End Function

    Public Function getEnumeratorDescription(idMisuraEnumeratore As Long?, value As Long) As String
        Return getDescription(MeasureEnumerator, idMisuraEnumeratore, value)
    End Function

    Public Function getParameterEnumeratorDescription(idParametroEnumeratore As Long?, value As Long) As String
        Return getDescription(ParameterEnumerator, idParametroEnumeratore, value)
    End Function

    Public Function getMenuParameterCkbDescription(idMenuParametroCkb As Long?, bit As Long) As String
        Return getDescription(ParameterCkbEnumerator, idMenuParametroCkb, bit)
    End Function

    ''' <summary>The descriptions of the bits set in value, joined by ", "; Nothing without a list.</summary>
    Public Function getMenuParameterCkbDescriptions(idMenuParametroCkb As Long?, value As Long) As String
        If ParameterCkbEnumerator Is Nothing OrElse Not idMenuParametroCkb.HasValue Then Return Nothing
        Dim texts As New List(Of String)
        For Each bit As MeasureEnumerator In ParameterCkbEnumerator.Values
            If bit.IdMisuraEnumeratore = idMenuParametroCkb.Value AndAlso bit.Valore < 64 AndAlso ((value >> CInt(bit.Valore)) And 1L) = 1L Then texts.Add(bit.Descrizione)
        Next
        Return String.Join(", ", texts)
    End Function

    ''' <summary>Lists are keyed "id_value" (Model.selectMisuraEnumeratore); Nothing when absent.</summary>
    Private Shared Function getDescription(list As Dictionary(Of String, MeasureEnumerator), id As Long?, value As Long) As String
        Dim item As MeasureEnumerator = Nothing
        If list IsNot Nothing AndAlso id.HasValue AndAlso list.TryGetValue(String.Format("{0}_{1}", id.Value, value), item) Then Return item.Descrizione
        Return Nothing
    End Function

    Public Function getSetting(id As Integer) As Setting
        Dim setting As Setting = Nothing
        If Settings IsNot Nothing Then Settings.TryGetValue(id, setting)
        Return setting
    End Function

    ''' <summary>
    ''' Writes the setting (its Impostazioni row must exist) and, once written, keeps it in Settings
    ''' as Model.selectImpostazioni would read it back (no text: String.Empty).
    ''' </summary>
    Public Function saveSetting(id As Integer, valoreInt As Long?, valoreString As String) As Boolean
        Dim old As Setting = getSetting(id)
        Dim setting As New Setting(id, If(old Is Nothing, String.Empty, old.Descrizione), valoreInt, If(valoreString, String.Empty))
        If Model.saveImpostazione(setting) <= 0 Then Return False
        If Settings Is Nothing Then Settings = New Dictionary(Of Integer, Setting)
        Settings(id) = setting
        Return True
    End Function
#End Region

#Region "Start-up and exit"
    ''' <summary>The name the program runs under and its version, the caption of its message boxes.</summary>
    Public Sub setApplicationTitle()
        _applicationTitle = String.Format("{0} {1}", Process.GetCurrentProcess().ProcessName, Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString(3))
    End Sub

    ''' <summary>Takes back the last device used, and its channel, as stored in the settings.</summary>
    Public Sub setLastDeviceAndChannel()
        Dim setting As Setting = getSetting(SETTING_LAST_DEVICE)
        If setting Is Nothing OrElse Not setting.ValoreInt.HasValue Then Return
        _device = Model.selectDispositivoByIdDispositivo(setting.ValoreInt.Value)
        If _device Is Nothing Then Return
        _lastIdDispositivo = _device.IdDispositivo
        Channel = Model.selectCanaleByIdCanale(_device.IdCanale)
    End Sub

    ''' <summary>Main windows open in the default show mode: maximized.</summary>
    Public Sub setSwMode()
        _swMode = SW_SHOWMAXIMIZED
    End Sub

    ''' <summary>Creates the ChannelClass the view models share and runs its loop on a background thread.</summary>
    Public Sub startChannelClass()
        _channelClass = New ChannelClass(Channel, Device, User, Nothing, Nothing, Nothing, Nothing, Nothing)
        _channelThread = New Thread(AddressOf _channelClass.run) With {.IsBackground = True, .Name = "ChannelClass"}
        _channelThread.Start()
    End Sub

    ''' <summary>Stops the loop (it has no exit of its own), then closes the device link.</summary>
    Public Sub stopChannelClass()
        If _channelClass Is Nothing Then Return
        _channelThread.Abort()
        _channelThread.Join(2000)
        _channelClass.closeConnection()
        _channelClass = Nothing
    End Sub
#End Region

#Region "Windows"
    ''' <summary>
    ''' Windows that place themselves (CenterOwner, CenterScreen) are dialogs: shown modal over the
    ''' active window, which owns the channel's queues again when the dialog closes. The others are main windows: shown in the sw mode, they replace every open
    ''' window.
    ''' </summary>
    Public Sub openWindow(windowType As Type)
        Dim window As Window = CType(Activator.CreateInstance(windowType), Window)
        If window.WindowStartupLocation = WindowStartupLocation.Manual Then
            window.WindowState = If(_swMode = SW_SHOWMAXIMIZED, WindowState.Maximized, WindowState.Normal)
            _currentMainWindow = windowType
            Application.Current.MainWindow = window
            window.Show()
            closeOthersWindows(window)
        Else
            Dim owner As Window = If(Application.Current.Windows.OfType(Of Window).FirstOrDefault(Function(w) w.IsActive), Application.Current.MainWindow)
            window.Owner = owner
            window.ShowDialog()
            ' The window beneath owns the channel's queues again, unless a main window opened from
            ' the dialog has replaced it.
            If owner IsNot Nothing AndAlso Application.Current.Windows.OfType(Of Window).Contains(owner) Then TryCast(owner.DataContext, BaseViewModel)?.ownQueues()
        End If
    End Sub

    Public Sub closeWindows(windowType As Type)
        For Each w As Window In Application.Current.Windows.OfType(Of Window).Where(Function(x) x.GetType() Is windowType).ToList()
            w.Close()
        Next
    End Sub

    ''' <summary>Closes every window but the one given (Nothing: all).</summary>
    Public Sub closeOthersWindows(window As Window)
        For Each w As Window In Application.Current.Windows.OfType(Of Window).Where(Function(x) x IsNot window).ToList()
            w.Close()
        Next
    End Sub

    ''' <summary>Closes the window that added the device and opens the current main window again on the new list.</summary>
    Public Sub refreshCurrentMainWindowAfterDeviceAdd(windowType As Type)
        closeWindows(windowType)
        If _currentMainWindow IsNot Nothing Then openWindow(_currentMainWindow)
    End Sub
#End Region

End Class

' The view models and ViewEvent write InteractionLayer.X bare: this property of the same name
' reaches the one instance, Application.InteractionLayer.
Partial Public Class BaseViewModel
    Protected Shared ReadOnly Property InteractionLayer As InteractionLayer
        Get
            Return Application.InteractionLayer
        End Get
    End Property
End Class

Partial Public Class ViewEvent
    Private Shared ReadOnly Property InteractionLayer As InteractionLayer
        Get
            Return Application.InteractionLayer
        End Get
    End Property
End Class
