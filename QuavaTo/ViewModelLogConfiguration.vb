' Backs the log configuration window. It loads the measure menus for the current device and
' culture, and picking a menu reloads the measures it offers. Add copies a chosen measure into
' MeasuresOffline, and Remove takes one out. The sampling interval, daylight-saving and clock-sync
' values are read from Application.InteractionLayer when the view model is built and written back
' only by OK, while Cancel just closes the window. SetDaylightSavingTime and SetSyncWithClock ask
' for confirmation and queue a request to the device when it is connected.
Imports System.Collections.ObjectModel
Imports System.Windows
Imports Common

Public Class ViewModelLogConfiguration
    Inherits BaseViewModel

    Private _logMenusMeasures As ObservableCollection(Of MenuMeasure) = Nothing
    Private _logMenuMeasuresSelected As MenuMeasure = Nothing


    Private _measures As ObservableCollection(Of Measure) = Nothing
    Private _measureSelected As Measure = Nothing
    ''' <summary>
    ''' Setting a non-empty list selects its first menu, which in turn loads that menu's measures.
    ''' Setting Nothing or an empty list keeps the previous selection and measures. The selection
    ''' change is raised before the list change.
    ''' </summary>
    Public Property LogMenusMeasures As ObservableCollection(Of MenuMeasure)
        Set(value As ObservableCollection(Of MenuMeasure))
            _logMenusMeasures = value
            If (_logMenusMeasures IsNot Nothing) Then
                If (_logMenusMeasures.Count > 0) Then
                    LogMenuMeasuresSelected = _logMenusMeasures(0)
                End If
            End If
            RaisePropertyChanged("LogMenusMeasures")
        End Set
        Get
            Return _logMenusMeasures
        End Get
    End Property

    ''' <summary>
    ''' Measures are reloaded only when both the new selection and the menu list are non-null.
    ''' Setting Nothing leaves the old Measures in place, and MeasureSelected is never reset here.
    ''' </summary>
    Public Property LogMenuMeasuresSelected As MenuMeasure
        Set(value As MenuMeasure)
            _logMenuMeasuresSelected = value

            If (_logMenuMeasuresSelected IsNot Nothing) Then
                If (_logMenusMeasures IsNot Nothing) Then
                    Measures = Model.selectMisuraMenuOffline(_device.IdDispositivo, _logMenuMeasuresSelected.IdMenuMeasure, _user.Culture)
                End If
            End If
            RaisePropertyChanged("LogMenuMeasuresSelected")
        End Set
        Get
            Return _logMenuMeasuresSelected
        End Get
    End Property

    Public Property Measures As ObservableCollection(Of Measure)
        Set(value As ObservableCollection(Of Measure))
            _measures = value
            RaisePropertyChanged("Measures")
        End Set
        Get
            Return _measures

        End Get
    End Property

    Public Property MeasureSelected As Measure
        Set(value As Measure)
            _measureSelected = value
            RaisePropertyChanged("MeasureSelected")
        End Set
        Get
            Return _measureSelected

        End Get
    End Property

    Private _measureOfflineSelected As MeasureOffline = Nothing
    ''' <summary>
    ''' The logged measure picked in the list, which Remove removes.
    ''' </summary>
    Public Property MeasureOfflineSelected As MeasureOffline
        Set(value As MeasureOffline)
            _measureOfflineSelected = value
            RaisePropertyChanged("MeasureOfflineSelected")
        End Set
        Get
            Return _measureOfflineSelected
        End Get
    End Property

    Private _add As DelegateCommand
    Public ReadOnly Property Add As DelegateCommand
        Get
            Return _add
        End Get
    End Property

    Private _remove As DelegateCommand
    Public ReadOnly Property Remove As DelegateCommand
        Get
            Return _remove
        End Get
    End Property


    Private _cancel As DelegateCommand
    Public ReadOnly Property CancelCommand As DelegateCommand
        Get
            Return _cancel
        End Get
    End Property

    Private _ok As DelegateCommand
    Public ReadOnly Property OK As DelegateCommand
        Get
            Return _ok
        End Get
    End Property

    ''' <summary>
    ''' The commands are created first. LogMenusMeasures is assigned last because its setter selects
    ''' a menu and queries measures through _device and _user. Any exception is logged and ends the
    ''' constructor, so values assigned before the failure stay set and later ones keep their
    ''' defaults.
    ''' </summary>
    Public Sub New()

        MyBase.New("ViewModelLogConfiguration", Application.InteractionLayer.getResource("1071"))
        Try

            _add = New DelegateCommand(AddressOf Add_Execute, AddressOf Add_CanExecute)
            _remove = New DelegateCommand(AddressOf Remove_Execute, AddressOf Remove_CanExecute)

            _cancel = New DelegateCommand(AddressOf CancelCommand_Execute, AddressOf CancelCommand_CanExecute)
            _ok = New DelegateCommand(AddressOf Ok_Execute, AddressOf Ok_CanExecute)

            ' Add and Remove change this collection in place.
            MeasuresOffline = Application.InteractionLayer.MeasuresOffline

            ' IIf evaluates both branches and returns Object, which is then assigned to the
            ' property. When nothing is stored, the interval starts as 0 h 0 min 60 s.
            SamplingIntervalHour = IIf(Application.InteractionLayer.SamplingIntervalHour IsNot Nothing, Application.InteractionLayer.SamplingIntervalHour, 0)

            SamplingIntervalMinute = IIf(Application.InteractionLayer.SamplingIntervalMinute IsNot Nothing, Application.InteractionLayer.SamplingIntervalMinute, 0)

            SamplingIntervalSecond = IIf(Application.InteractionLayer.SamplingIntervalSecond IsNot Nothing, Application.InteractionLayer.SamplingIntervalSecond, 60)


            LogDaylightSavingTimeEnabled = Application.InteractionLayer.LogDaylightSavingTimeEnabled
            LogSyncWithClockEnabled = Application.InteractionLayer.LogSyncWithClockEnabled

            LogMenusMeasures = Model.selectMenuOffline(_device.IdDispositivo, Me.User.Culture)


        Catch ex As Exception

            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))

        End Try

    End Sub

#Region "Command"

    ''' <summary>
    ''' Always returns True, so the button stays enabled. Add_Execute does nothing when no measure
    ''' is selected.
    ''' </summary>
    Public Function Add_CanExecute() As Boolean
        Return True
    End Function
    Public Sub Add_Execute()
        Try
            If MeasureSelected IsNot Nothing Then
                Dim found As Boolean = False

                ' A measure counts as already logged when both IdMisura and Tipo match, so the
                ' same pair is never added twice.
                For Each item As MeasureOffline In MeasuresOffline

                    If item.IdMisura = MeasureSelected.IdMisura AndAlso item.Tipo = MeasureSelected.Tipo Then
                        found = True
                        Exit For
                    End If
                Next

                If Not found Then
                    ' The added entry is fetched from the model by device, IdMisura, Tipo and
                    ' culture. It is not the selected Measure object itself.
                    MeasuresOffline.Add(Model.selectMisuraOfflineByIdMisuraAndTipo(_device.IdDispositivo, MeasureSelected.IdMisura, MeasureSelected.Tipo, _user.Culture))
                End If
            End If
        Catch ex As Exception

            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function Remove_CanExecute() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Removal matches on IndiceMisura and Tipo, not on IdMisura as Add does, and only the first
    ''' match is removed.
    ''' </summary>
    Public Sub Remove_Execute()
        Try

            If MeasureOfflineSelected IsNot Nothing Then

                For Each item As MeasureOffline In MeasuresOffline
                    If item.IndiceMisura = MeasureOfflineSelected.IndiceMisura AndAlso item.Tipo = MeasureOfflineSelected.Tipo Then
                        ' Exit For right after Remove stops the enumeration before the changed
                        ' collection is advanced, since advancing it would throw.
                        MeasuresOffline.Remove(item)
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function CancelCommand_CanExecute() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Closes the window without copying any edited setting back to Application.InteractionLayer.
    ''' </summary>
    Public Sub CancelCommand_Execute()
        Try
            Application.InteractionLayer.closeWindows(GetType(ViewLogConfiguration))
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function Ok_CanExecute() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' The settings are copied back in order and the window closes last. If an assignment throws,
    ''' the later ones are skipped and the window stays open.
    ''' </summary>
    Public Sub Ok_Execute()
        Try

            Application.InteractionLayer.SamplingIntervalHour = SamplingIntervalHour
            Application.InteractionLayer.SamplingIntervalMinute = SamplingIntervalMinute
            Application.InteractionLayer.SamplingIntervalSecond = SamplingIntervalSecond

            Application.InteractionLayer.LogDaylightSavingTimeEnabled = LogDaylightSavingTimeEnabled
            Application.InteractionLayer.LogSyncWithClockEnabled = LogSyncWithClockEnabled

            Application.InteractionLayer.closeWindows(GetType(ViewLogConfiguration))

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))

        End Try
    End Sub

    ''' <summary>
    ''' Clears Message first. A request is sent only if the device's last read was CONNECTED and the
    ''' user answers Yes; otherwise nothing happens. This runs separately from OK and does not store
    ''' the setting in Application.InteractionLayer.
    ''' </summary>
    Public Sub SetDaylightSavingTime()
        Try
            Message = Nothing
            If _device IsNot Nothing AndAlso _device.EsitoUltimaLettura = Common.Constants.COMMUNICATION_STATUS.CONNECTED Then
                If MessageBox.Show(Application.InteractionLayer.getResource("20082"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                    ' The queued item carries the current checkbox value, so the request is
                    ' processed asynchronously through _requestQueue and is not applied here.
                    Dim item As QueueItem = New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_DAYLIGHT_SAVINGTIME)
                    item.DayLightSavingTime = LogDaylightSavingTimeEnabled
                    _requestQueue.enqueue(item)
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as SetDaylightSavingTime, with the same confirmation text, but it queues a
    ''' sync-with-clock request that carries LogSyncWithClockEnabled.
    ''' </summary>
    Public Sub SetSyncWithClock()
        Try
            Message = Nothing
            If _device IsNot Nothing AndAlso _device.EsitoUltimaLettura = Common.Constants.COMMUNICATION_STATUS.CONNECTED Then
                If MessageBox.Show(Application.InteractionLayer.getResource("20082"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                    Dim item As QueueItem = New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_SYNC_WITH_CLOCK)
                    item.SyncWithClock = LogSyncWithClockEnabled
                    _requestQueue.enqueue(item)
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))

        End Try
    End Sub

#End Region

End Class
