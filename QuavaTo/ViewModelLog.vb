' Drives the data-logger page for one device: it connects and disconnects, reads and writes the
' logging configuration, reads logged data from the device's expansion or built-in memory, imports
' and exports that data as Excel or text, and opens the chart, configuration and waveform windows.
' Most device actions do not talk to the device directly; they build a QueueItem and put it on
' _requestQueue. Which memory the current DataLog came from is tracked in _lastMemoryReadingType.
' That value, the date range and the measure list are copied into Application.InteractionLayer,
' where the chart, configuration and export code read them. On a device with both memories, a read
' from the expansion memory is refused until ReadConfiguration or an import has marked that memory
' as the last one used.
Imports System.Windows
Imports System.Collections.ObjectModel
Imports Common
Imports Common.Constants
Imports Common.Constants.COMMUNICATION_STATUS
Imports Common.Utility
Imports log4net
Imports System.Reflection
Imports OxyPlot
Imports OxyPlot.Axes

Public Class ViewModelLog : Inherits BaseViewModel
  ''' <summary>
  ''' Records which memory produced the data now on screen. The Excel export uses it to pick its
  ''' format, and GetDataFromMemory uses it to decide whether the measure list must be reloaded.
  ''' </summary>
  Public Enum LAST_READING_TYPE As Byte
    READ_NOTHING = 0
    READ_EXP_MEM = 1
    READ_BUILTIN_MEM = 2
  End Enum

  Sub New()
    MyBase.New("ViewModelLog", Application.InteractionLayer.getResource("1070"))

    ColumnIndex = 0
    Try
      ' The device's Log and DatalogIntegrato flags pick which device list is loaded. When both
      ' flags are 0, _devices is not assigned here. If _device is Nothing, this line throws, the
      ' catch logs it, and none of the commands below get created.
      If _device.Log = 1 And _device.DatalogIntegrato = 0 Then
        _devices = Model.selectAllDispositivoWith(Model.DEVICE_TYPE_READ.WITH_LOG)
      ElseIf _device.Log = 0 And _device.DatalogIntegrato = 1 Then
        _devices = Model.selectAllDispositivoWith(Model.DEVICE_TYPE_READ.WITH_BUILTIN_MEM)
      ElseIf _device.Log = 1 And _device.DatalogIntegrato = 1 Then
        _devices = Model.selectAllDispositivoWith(Model.DEVICE_TYPE_READ.WITH_LOG_AND_BUILTIN_MEM)
      End If

      Dim dateNow = Date.Now
      ' Seconds are dropped and the default range is the last 24 hours. For example, a time of
      ' 14:37:52 gives DateTo 14:37:00 and DateFrom 14:37:00 on the day before.
      _dateTo = New DateTime(dateNow.Year, dateNow.Month, dateNow.Day, dateNow.Hour, dateNow.Minute, 0)
      _dateFrom = _dateTo.Value.AddDays(-1)

      ' Each command pairs an Execute with a CanExecute. Every CanExecute in this class returns
      ' True, so the checks live inside the Execute methods.
      _deviceSelect = New DelegateCommand(AddressOf DeviceSelect_Execute, AddressOf DeviceSelect_CanExecute)
      _readConfiguration = New DelegateCommand(AddressOf ReadConfiguration_Execute, AddressOf ReadConfiguration_CanExecute)
      _writeConfiguration = New DelegateCommand(AddressOf WriteConfiguration_Execute, AddressOf WriteConfiguration_CanExecute)
      _editConfiguration = New DelegateCommand(AddressOf EditConfiguration_Execute, AddressOf EditConfiguration_CanExecute)
      _readData = New DelegateCommand(AddressOf ReadData_Execute, AddressOf ReadData_CanExecute)
      _importXls = New DelegateCommand(AddressOf ImportXls_Execute, AddressOf ImportXls_CanExecute)
      _downloadXls = New DelegateCommand(AddressOf DownloadXls_Execute, AddressOf DownloadXls_CanExecute)
      _downloadTxt = New DelegateCommand(AddressOf DownloadTxt_Execute, AddressOf DownloadTxt_CanExecute)
      _showChart = New DelegateCommand(AddressOf ShowChart_Execute, AddressOf ShowChart_CanExecute)
      _setClock = New DelegateCommand(AddressOf SetClock_Execute, AddressOf SetClock_CanExecute)
      _setLoopStop = New DelegateCommand(AddressOf SetLoopStop_Execute, AddressOf SetLoopStop_CanExecute)
      _setStart = New DelegateCommand(AddressOf SetStart_Execute, AddressOf SetStart_CanExecute)
      _loadWaveform = New DelegateCommand(AddressOf LoadWaveform_Execute, AddressOf LoadWaveform_CanExecute)
      _setDaylightSavingTime = New DelegateCommand(AddressOf SetDaylightSavingTime_Execute, AddressOf SetDaylightSavingTime_CanExecute)
      _setSyncWithClock = New DelegateCommand(AddressOf SetSyncWithClock_Execute, AddressOf SetSyncWithClock_CanExecute)
    Catch ex As Exception
      _log.Error($"{whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
    End Try
  End Sub

  Private _dateFrom As Nullable(Of DateTime)

  Public Property DateFrom As Nullable(Of DateTime)
    Get
      Return _dateFrom
    End Get
    Set(value As Nullable(Of DateTime))
      _dateFrom = value
      Me.RaisePropertyChanged("DateFrom")
    End Set
  End Property

  Private _dateTo As Nullable(Of DateTime)

  Public Property DateTo As Nullable(Of DateTime)
    Get
      Return _dateTo
    End Get
    Set(value As Nullable(Of DateTime))
      _dateTo = value
      Me.RaisePropertyChanged("DateTo")
    End Set
  End Property

  Private _dataLogSelectedTabIndex As Integer
  ''' <summary>
  ''' The tab shown: 0 the configuration, 1 the data read or imported.
  ''' </summary>
  Public Property DataLogSelectedTabIndex As Integer
    Get
      Return _dataLogSelectedTabIndex
    End Get
    Set(value As Integer)
      _dataLogSelectedTabIndex = value
      Me.RaisePropertyChanged("DataLogSelectedTabIndex")
    End Set
  End Property

  Private _logDaylightSavingTimeDesc As String
  ''' <summary>
  ''' The daylight-saving flag as its "Stato" text (Elenco).
  ''' </summary>
  Public Property LogDaylightSavingTimeDesc As String
    Get
      Return _logDaylightSavingTimeDesc
    End Get
    Set(value As String)
      _logDaylightSavingTimeDesc = value
      Me.RaisePropertyChanged("LogDaylightSavingTimeDesc")
    End Set
  End Property

  Private _logSyncWithClockDesc As String
  ''' <summary>
  ''' The sync-with-clock flag as its "Stato" text (Elenco).
  ''' </summary>
  Public Property LogSyncWithClockDesc As String
    Get
      Return _logSyncWithClockDesc
    End Get
    Set(value As String)
      _logSyncWithClockDesc = value
      Me.RaisePropertyChanged("LogSyncWithClockDesc")
    End Set
  End Property

  ''' <summary>
  ''' Set when the configuration is asked of the device.
  ''' </summary>
  Private _avoidLogExecuteCommand As Boolean = False

  ''' <summary>
  ''' These three flags are reset and set only by SetDaylightSavingTime_Execute and
  ''' SetSyncWithClock_Execute. They record that the user declined to send the setting on its own.
  ''' </summary>
  Private _sendClockSettingWithConfig As Boolean = False
  Private _sendDSTWithConfig As Boolean = False
  Private _sendSWCWithConfig As Boolean = False
  ''' <summary>
  ''' Set to READ_EXP_MEM by ReadConfiguration, by a successful import of a ranged file, and by the
  ''' expansion-memory read paths. It is set to READ_BUILTIN_MEM by the built-in read paths and by
  ''' an import that comes back with no DateTo.
  ''' </summary>
  Private _lastMemoryReadingType As LAST_READING_TYPE = LAST_READING_TYPE.READ_NOTHING

#Region "Commands"
  Private _deviceSelect As DelegateCommand
  Private _readConfiguration As DelegateCommand
  Private _writeConfiguration As DelegateCommand
  Private _editConfiguration As DelegateCommand
  Private _readData As DelegateCommand
  Private _importXls As DelegateCommand
  Private _downloadXls As DelegateCommand
  Private _downloadTxt As DelegateCommand
  Private _showChart As DelegateCommand
  Private _setClock As DelegateCommand
  Private _setLoopStop As DelegateCommand
  Private _setStart As DelegateCommand
  Private _loadWaveform As DelegateCommand
  Private _setDaylightSavingTime As DelegateCommand
  Private _setSyncWithClock As DelegateCommand

  Public ReadOnly Property DeviceSelect As DelegateCommand
    Get
      Return _deviceSelect
    End Get
  End Property

  Public ReadOnly Property ReadConfiguration As DelegateCommand
    Get
      Return _readConfiguration
    End Get
  End Property

  Public ReadOnly Property WriteConfiguration As DelegateCommand
    Get
      Return _writeConfiguration
    End Get
  End Property

  Public ReadOnly Property EditConfiguration As DelegateCommand
    Get
      Return _editConfiguration
    End Get
  End Property

  Public ReadOnly Property ReadData As DelegateCommand
    Get
      Return _readData
    End Get
  End Property

  Public ReadOnly Property ImportXls As DelegateCommand
    Get
      Return _importXls
    End Get
  End Property

  Public ReadOnly Property DownloadXls As DelegateCommand
    Get
      Return _downloadXls
    End Get
  End Property

  Public ReadOnly Property DownloadTxt As DelegateCommand
    Get
      Return _downloadTxt
    End Get
  End Property

  Public ReadOnly Property ShowChart As DelegateCommand
    Get
      Return _showChart
    End Get
  End Property

  Public ReadOnly Property SetClock As DelegateCommand
    Get
      Return _setClock
    End Get
  End Property

  Public ReadOnly Property SetLoopStop As DelegateCommand
    Get
      Return _setLoopStop
    End Get
  End Property

  Public ReadOnly Property SetStart As DelegateCommand
    Get
      Return _setStart
    End Get
  End Property

  Public ReadOnly Property LoadWaveform As DelegateCommand
    Get
      Return _loadWaveform
    End Get
  End Property
#Region "DST ST"

  Public ReadOnly Property SetDaylightSavingTime As DelegateCommand
    Get
      Return _setDaylightSavingTime
    End Get
  End Property

  Public ReadOnly Property SetSyncWithClock As DelegateCommand
    Get
      Return _setSyncWithClock
    End Get
  End Property

#End Region
#End Region


#Region "Commands Implementation"

#Region "DeviceSelect"
  ''' <summary>
  ''' Returning True keeps the button enabled. DeviceSelect_Execute decides for itself whether to
  ''' connect or disconnect.
  ''' </summary>
  Public Function DeviceSelect_CanExecute() As Boolean
    Return True
  End Function

  Public Sub DeviceSelect_Execute()
    Try
      Me.Message = Nothing

      ' With no device selected, the command does nothing.
      If _device IsNot Nothing Then
        ' The last communication outcome acts as the connection toggle: CONNECTED or a timeout counts as
        ' connected and disconnects. Any other outcome connects and queues a keep-alive.
        If (Me.Device.EsitoUltimaLettura = COMMUNICATION_STATUS.COMMUNICATION_TIMEOUT Or Me.Device.EsitoUltimaLettura = COMMUNICATION_STATUS.CONNECTED) Then
          disconnect(False)
        Else
          ' Connecting queues a keep-alive right away, so the request queue starts exchanging
          ' messages with the device.
          connect(ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)

          Dim item As New QueueItem(QueueItem.ITEM_TYPE.KEEP_ALIVE)
          _requestQueue.enqueue(item)

          ' A device with only built-in memory gets its measure list loaded as soon as it
          ' connects. The type argument is the same one GetDataFromMemory uses for built-in reads.
          If _device.DatalogIntegrato = 1 AndAlso _device.Log = 0 Then
            Me.MeasuresOffline = Model.selectMisureOfflineByTipo(_device.IdDispositivo, 5, _user.Culture)
          End If
        End If
      End If
    Catch ex As Exception
      _log.Error($"{whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
    End Try
  End Sub
#End Region

#Region "ReadConfiguration"
  Public Function ReadConfiguration_CanExecute() As Boolean
    Return True
  End Function

  Public Sub ReadConfiguration_Execute()
    Try
      Me.Message = Nothing

      ' Because Or does not short-circuit, both Nothing tests are evaluated before OrElse checks
      ' the last communication outcome.
      If _device Is Nothing Or _channelClass Is Nothing OrElse _device.EsitoUltimaLettura <> COMMUNICATION_STATUS.CONNECTED Then
        MessageBox.Show(Application.InteractionLayer.getResource("998"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        Exit Sub
      Else
        ' The request is only queued here. This method does not clear IsBusy or
        ' _avoidLogExecuteCommand.
        _avoidLogExecuteCommand = True
        Me.IsBusy = True
        ' Marking the expansion memory as last read lets a later GetDataFromMemory on a
        ' dual-memory device take the expansion path. Without this, that path warns and clears the
        ' measure list.
        _lastMemoryReadingType = LAST_READING_TYPE.READ_EXP_MEM

        Dim item As New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_CONFIGURATION)
        _requestQueue.enqueue(item)
      End If
    Catch ex As Exception
      _log.Error($"{whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
    End Try
  End Sub
#End Region

#Region "WriteConfiguration"
  Public Function WriteConfiguration_CanExecute() As Boolean
    Return True
  End Function

  Public Sub WriteConfiguration_Execute()
    Try
      Me.Message = Nothing

      ' Writing needs a selected device, an open channel class and a CONNECTED outcome. Otherwise
      ' a warning is shown and nothing is queued.
      If _device Is Nothing OrElse _channelClass Is Nothing OrElse _device.EsitoUltimaLettura <> COMMUNICATION_STATUS.CONNECTED Then
        MessageBox.Show(Application.InteractionLayer.getResource("998"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
      Else
        Me.IsBusy = True

        Dim item As New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_WRITE_CONFIGURATION)
        ' The item carries the current sampling interval, the measure list and both clock flags. A
        ' single write therefore sends the whole configuration as edited on this page.
        item.SamplingIntervalHour = SamplingIntervalHour
        item.SamplingIntervalMinute = SamplingIntervalMinute
        item.SamplingIntervalSecond = SamplingIntervalSecond
        item.MeasuresOffline = MeasuresOffline
        item.DayLightSavingTime = LogDaylightSavingTimeEnabled
        item.SyncWithClock = LogSyncWithClockEnabled
        _requestQueue.enqueue(item)
      End If
    Catch ex As Exception
      _log.Error($"{whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
    End Try
  End Sub
#End Region

#Region "EditConfiguration"
  Public Function EditConfiguration_CanExecute() As Boolean
    Return True
  End Function

  Public Sub EditConfiguration_Execute()
    Try
      Me.Message = Nothing

      ' A device with a positive id passes whether or not it is connected. Any other device passes
      ' only when its last outcome is not CONNECTED.
      If (_device IsNot Nothing AndAlso _device.IdDispositivo > 0) OrElse _device.EsitoUltimaLettura <> COMMUNICATION_STATUS.CONNECTED Then
        If Me.MeasuresOffline Is Nothing Then
          Me.MeasuresOffline = New ObservableCollection(Of MeasureOffline)
        End If
        Application.InteractionLayer.MeasuresOffline = Me.MeasuresOffline

        ' With no seconds value set, the editor starts from 60 seconds. Hour and minute are passed
        ' through as they are, even when they are Nothing.
        If SamplingIntervalSecond Is Nothing Then
          SamplingIntervalSecond = 60
        End If
        ' The editing window reads its starting values from InteractionLayer, so every value must
        ' be stored there before openWindow is called.
        Application.InteractionLayer.SamplingIntervalHour = SamplingIntervalHour
        Application.InteractionLayer.SamplingIntervalMinute = SamplingIntervalMinute
        Application.InteractionLayer.SamplingIntervalSecond = SamplingIntervalSecond
        Application.InteractionLayer.LogDaylightSavingTimeEnabled = LogDaylightSavingTimeEnabled
        Application.InteractionLayer.LogSyncWithClockEnabled = LogSyncWithClockEnabled
        Application.InteractionLayer.openWindow(GetType(ViewLogConfiguration))
        ' The descriptions are rebuilt from the flags that InteractionLayer holds after openWindow
        ' returns. Each flag is looked up in the "Stato" list for the user's culture.
        LogDaylightSavingTimeDesc = Model.selectElencoDescrizione(_user.Culture, "Stato", Application.InteractionLayer.LogDaylightSavingTimeEnabled)
        LogSyncWithClockDesc = Model.selectElencoDescrizione(_user.Culture, "Stato", Application.InteractionLayer.LogSyncWithClockEnabled)

      End If
    Catch ex As Exception
      _log.Error($"{whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
    End Try
  End Sub
#End Region

#Region "ReadData"
  Public Function ReadData_CanExecute() As Boolean
    Return True
  End Function

  Public Sub ReadData_Execute()
    ' Reading data on screen and the export commands share GetDataFromMemory. Only the action type
    ' differs, and it travels in the queued item.
    GetDataFromMemory(QueueItem.ACTION_TYPE.DOWNLOAD_DATA)
  End Sub
#End Region

#Region "ImportXls"
  Public Function ImportXls_CanExecute() As Boolean
    Return True
  End Function

  Public Sub ImportXls_Execute()
    Dim dataSetTemp As DataSet = Nothing

    Try
      ' An import is refused until a measure list exists, because the uploader needs it to map the
      ' file's columns.
      If _measuresOffline Is Nothing OrElse _measuresOffline.Count = 0 Then
        MessageBox.Show(Application.InteractionLayer.getResource("999"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        Exit Sub
      End If

      Me.Message = Nothing

      If _device IsNot Nothing Then
        Dim fileDialog = New Microsoft.Win32.OpenFileDialog
        With fileDialog
          .InitialDirectory = UserDefaultSaveFolder
          .Filter = "Excel files (.xlsx)|*.xlsx"
        End With

        If fileDialog.ShowDialog = True Then
          ' The old table and column index are cleared before the file is parsed. After a failed
          ' import the grid stays empty instead of showing stale data.
          Me.DataLog = Nothing
          ColumnIndex = 0
          UserDefaultSaveFolder = IO.Path.GetDirectoryName(fileDialog.FileName)

          Me.IsBusy = True
          ' The uploader fills dataSetTemp. Its table named DataLogTable becomes the grid. If no
          ' table comes back, the next line throws and the catch logs it.
          Uploader.uploadLogOfflineXls(fileDialog.FileName, _user.Culture, Me.Device, Me.DateFrom, Me.DateTo, Me.MeasuresOffline, dataSetTemp)
          Me.DataLog = dataSetTemp.Tables.Item("DataLogTable").DefaultView
          ' Shared with the chart and export windows as a table read from the device is; a built-in
          ' memory export comes back with no date range.
          _lastMemoryReadingType = If(Me.DateTo Is Nothing, LAST_READING_TYPE.READ_BUILTIN_MEM, LAST_READING_TYPE.READ_EXP_MEM)
          ' Published exactly as after a device read, so the chart and export windows treat
          ' imported data the same way.
          Application.InteractionLayer.DataLog = Me.DataLog
          Application.InteractionLayer.DateFrom = Me.DateFrom
          Application.InteractionLayer.DateTo = Me.DateTo
          Application.InteractionLayer.MeasureOfflineLastReadingType = _lastMemoryReadingType
          DataLogSelectedTabIndex = 1
        End If
      End If
    Catch ex As Exception
      _log.Error($"{whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
    Finally
      ' Runs on success, on cancel and on failure, so the busy indicator never stays set after an
      ' import.
      Me.IsBusy = False
    End Try
  End Sub
#End Region

#Region "DownloadXls"

  Public Function DownloadXls_CanExecute() As Boolean
    Return True
  End Function

  ''' <summary>
  ''' There is no Try block here, so an exception from the dialogs or the downloaders reaches the
  ''' caller.
  ''' </summary>
  Public Sub DownloadXls_Execute()
    ' With nothing loaded, the command starts a memory read tagged DOWNLOAD_TXT_XLS instead of
    ' saving, and no dialog is shown.
    If Me.DataLog Is Nothing Then
      GetDataFromMemory(QueueItem.ACTION_TYPE.DOWNLOAD_TXT_XLS)
    Else
      Dim fileDialog = New Microsoft.Win32.SaveFileDialog
      With fileDialog
        .InitialDirectory = UserDefaultSaveFolder
        ' The default name is the device description, an underscore and a 14-digit yyyyMMddHHmmss
        ' timestamp of the moment the dialog opens.
        .FileName = $"{Me.Device.Descrizione}_{String.Format("{0:yyyyMMddHHmmss}", Date.Now)}"
        .DefaultExt = ".xlsx"
        .Filter = "Excel files (*.xlsx,*.xls)|*.xlsx;*.xls|Text files (*.txt)|*.txt"
      End With

      If fileDialog.ShowDialog = True Then
        UserDefaultSaveFolder = IO.Path.GetDirectoryName(fileDialog.FileName)
        ' A chosen name whose extension contains "txt" is written as text. Any other extension
        ' takes the Excel branch.
        If IO.Path.GetExtension(fileDialog.FileName).Contains("txt") Then
          'DOWNLOAD TXT
          Downloader.downloadLogOfflineTxt(_measuresOffline, Me.DataLog.ToTable, fileDialog.FileName)
        Else
          'DOWNLOAD XLS
          If Application.InteractionLayer.MeasureOfflineLastReadingType = LAST_READING_TYPE.READ_BUILTIN_MEM Then
            ' The format follows the reading type stored in InteractionLayer, not the local field.
            ' With READ_NOTHING no file is written. Only the expansion-memory export receives the
            ' stored date range.
            Downloader.downloadLogOfflineBuiltInMemXls(_device.IdDispositivo, _measuresOffline, Me.DataLog.ToTable, fileDialog.FileName)
          ElseIf Application.InteractionLayer.MeasureOfflineLastReadingType = LAST_READING_TYPE.READ_EXP_MEM Then
            Downloader.downloadLogOfflineXls(_device.IdDispositivo, _measuresOffline, Me.DataLog.ToTable, fileDialog.FileName, Application.InteractionLayer.DateFrom, Application.InteractionLayer.DateTo)
          End If
        End If
      End If
    End If
  End Sub
#End Region

#Region "DownloadTxt"
  Public Function DownloadTxt_CanExecute() As Boolean
    Return True
  End Function

  ''' <summary>
  ''' As DownloadXls, in text only: with no data loaded it starts a memory read tagged
  ''' DOWNLOAD_TXT, whose answer comes back here.
  ''' </summary>
  Public Sub DownloadTxt_Execute()
    Try
      ' Same fallback as DownloadXls: with no data loaded, a read is started and no file dialog
      ' appears.
      If Me.DataLog Is Nothing Then
        GetDataFromMemory(QueueItem.ACTION_TYPE.DOWNLOAD_TXT)
      Else
        Dim fileDialog = New Microsoft.Win32.SaveFileDialog
        With fileDialog
          .InitialDirectory = UserDefaultSaveFolder
          .FileName = $"{Me.Device.Descrizione}_{String.Format("{0:yyyyMMddHHmmss}", Date.Now)}"
          .DefaultExt = ".txt"
          .Filter = "Text files (*.txt)|*.txt"
        End With

        If fileDialog.ShowDialog = True Then
          UserDefaultSaveFolder = IO.Path.GetDirectoryName(fileDialog.FileName)
          Downloader.downloadLogOfflineTxt(_measuresOffline, Me.DataLog.ToTable, fileDialog.FileName)
        End If
      End If
    Catch ex As Exception
      _log.Error($"{whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
    End Try
  End Sub
#End Region

#Region "ShowChart"

  Public Function ShowChart_CanExecute() As Boolean
    Return True
  End Function

  Public Sub ShowChart_Execute()
    Try
      Me.Message = Nothing

      ' The chart opens only for a connected device. When the device is not connected, nothing
      ' happens and no message is shown.
      If _device IsNot Nothing AndAlso _device.EsitoUltimaLettura = COMMUNICATION_STATUS.CONNECTED Then
        If _dataLog Is Nothing Then
          MessageBox.Show(Application.InteractionLayer.getResource("990"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
          Exit Sub
        End If

        Dim idGrafico As Long
        ' Each device has at most one chart record here. It is created on first use, or brought in
        ' line with the current measure list.
        Dim grafico As Chart = Model.selectGraficoByIdDispositivo(_device.IdDispositivo)

        If grafico Is Nothing Then
          ' idGrafico is still 0 when the new Chart is built. The id returned by saveGrafico is
          ' what the chart measures below are linked to.
          grafico = New Chart(idGrafico, _device.IdDispositivo, String.Format("{0} {1}", Application.InteractionLayer.getResource("991"), _device.Descrizione), _device.Descrizione)
          idGrafico = Model.saveGrafico(grafico)

          Dim graficoMisuras As ObservableCollection(Of ChartMeasure) = New ObservableCollection(Of ChartMeasure)

          ' Only measures with an empty Mask are charted. Each one is drawn from 0 to the device's
          ' maximum for its unit, in the color at its measure index.
          For Each m In _measuresOffline
            If String.IsNullOrEmpty(m.Mask) Then
              Dim colore As String = Application.InteractionLayer.Colors(CInt(m.IndiceMisura))
              graficoMisuras.Add(New ChartMeasure(idGrafico, _device.IdDispositivo, CLng(m.IdMisura), 0, _device.getMaxValue(m.UM), CLng(m.IndiceMisura), colore, m.Descrizione, m.UM))
            End If

          Next

          ' If every measure has a Mask, the chart record is saved with no measures.
          If graficoMisuras IsNot Nothing AndAlso graficoMisuras.Count > 0 Then
            Model.insertGraficoMisura(idGrafico, graficoMisuras)
          End If
        Else

          ' The stored chart is synced in two passes against this list, which is read once up
          ' front. For example, stored ids {1,2} and unmasked measures {2,3} delete 1, keep 2 and
          ' insert 3.
          Dim graficoMisuraTemp As ObservableCollection(Of ChartMeasure) = Model.selectGraficoMisuraByIdGrafico(grafico.IdGrafico, _device.IdDispositivo, _user.Culture)
          Dim colore As String = Nothing
          Dim flag As Boolean = False

          For Each gm In graficoMisuraTemp
            flag = False
            For Each m In _measuresOffline
              If String.IsNullOrEmpty(m.Mask) AndAlso gm.IdMisura = m.IdMisura Then
                flag = True
                Exit For
              End If
            Next m

            If flag = False Then
              Model.deleteGraficoMisura(grafico.IdGrafico, gm.IdMisura)
            End If
          Next gm

          For Each m In _measuresOffline
            If String.IsNullOrEmpty(m.Mask) Then
              ' Unlike the new-chart branch, which indexes Colors directly, this branch gets its
              ' color through Model.getColor.
              colore = Model.getColor(Application.InteractionLayer.Colors, CInt(m.IndiceMisura))
              flag = False
              For Each gm In graficoMisuraTemp
                If gm.IdMisura = m.IdMisura Then
                  flag = True
                  Exit For
                End If
              Next gm

              If flag = False Then
                Model.insertGraficoMisura(grafico.IdGrafico, New ChartMeasure(grafico.IdGrafico, _device.IdDispositivo, CLng(m.IdMisura), 0, _device.getMaxValue(m.UM), CLng(m.IndiceMisura), colore, m.Descrizione, m.UM))
              End If
            End If
          Next

        End If

        ' The chart window takes its range, measures and reading type from InteractionLayer, so
        ' these must be set before it opens.
        Application.InteractionLayer.DateFrom = Me.DateFrom
        Application.InteractionLayer.DateTo = Me.DateTo
        Application.InteractionLayer.MeasuresOffline = Me.MeasuresOffline
        Application.InteractionLayer.MeasureOfflineLastReadingType = _lastMemoryReadingType
        Application.InteractionLayer.openWindow(GetType(ViewChartBoard))
      End If

    Catch ex As Exception
      _log.Error($"{whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
    End Try
  End Sub
#End Region

#Region "SetClock"
  Public Function SetClock_CanExecute() As Boolean
    Return True
  End Function

  Public Sub SetClock_Execute()
    Try
      Me.Message = Nothing

      If _device IsNot Nothing AndAlso _device.EsitoUltimaLettura = COMMUNICATION_STATUS.CONNECTED Then
        ' The clock is sent only once a measure list exists. When the device is not connected, the
        ' method returns silently.
        If _measuresOffline Is Nothing OrElse _measuresOffline.Count = 0 Then
          MessageBox.Show(Application.InteractionLayer.getResource("970"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
          Exit Sub
        End If

        Dim item As New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_CLOCK)
        _requestQueue.enqueue(item)
      End If
    Catch ex As Exception
      _log.Error($"{whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
    End Try
  End Sub
#End Region

#Region "SetLoopStop"
  Public Function SetLoopStop_CanExecute() As Boolean
    Return True
  End Function

  Public Sub SetLoopStop_Execute()
    Try
      Me.Message = Nothing

      If _device IsNot Nothing AndAlso _device.EsitoUltimaLettura = COMMUNICATION_STATUS.CONNECTED Then
        If _measuresOffline Is Nothing OrElse _measuresOffline.Count = 0 Then
          MessageBox.Show(Application.InteractionLayer.getResource("970"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
          Exit Sub
        End If

        ' The dialog returns the chosen entry in Value. Nothing means the user cancelled, and then
        ' no request is queued.
        Dim viewMessagebox As New ViewMessageBox()
        viewMessagebox.ListType = ViewModelMessageBox.LIST_TYPE.DATA_LOG_TYPE
        viewMessagebox.Question = Application.InteractionLayer.getResource("967")
        viewMessagebox.ShowDialog()
        Dim value As Nullable(Of Integer) = viewMessagebox.Value

        ' The value is read before Close so the dialog's result is not lost.
        viewMessagebox.Close()
        If value Is Nothing Then
          Exit Sub
        End If

        Dim item As New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_TYPE)
        item.ValueInteger = value
        _requestQueue.enqueue(item)
      End If
    Catch ex As Exception
      _log.Error($"{whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
    End Try
  End Sub
#End Region

#Region "SetStart"
  Public Function SetStart_CanExecute() As Boolean
    Return True
  End Function

  Public Sub SetStart_Execute()
    Try
      Me.Message = Nothing

      If _device IsNot Nothing AndAlso _device.EsitoUltimaLettura = COMMUNICATION_STATUS.CONNECTED Then

        If _measuresOffline Is Nothing OrElse _measuresOffline.Count = 0 Then
          MessageBox.Show(Application.InteractionLayer.getResource("970"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
          Exit Sub
        End If

        Dim viewMessageBox As New ViewMessageBox()
        viewMessageBox.ListType = ViewModelMessageBox.LIST_TYPE.DATA_LOG_START
        viewMessageBox.Question = Application.InteractionLayer.getResource("971")
        viewMessageBox.QuestionInteger = Application.InteractionLayer.getResource("1034")

        viewMessageBox.ShowDialog()
        Dim value As Nullable(Of Integer) = viewMessageBox.Value
        ' The second value comes from the dialog's integer question. It is sent even when Nothing,
        ' as long as the first value was chosen.
        Dim integerValue As Nullable(Of Integer) = viewMessageBox.IntegerValue

        viewMessageBox.Close()
        If value Is Nothing Then
          Exit Sub
        End If

        Dim item As New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_START_TYPE)
        item.ValueInteger = value
        item.ValueInteger2 = integerValue
        _requestQueue.enqueue(item)
      End If
    Catch ex As Exception
      _log.Error($"{whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
    End Try
  End Sub
#End Region

#Region "LoadWaveform"

  Public Function LoadWaveform_CanExecute() As Boolean
    Return True
  End Function

  Public Sub LoadWaveform_Execute()
    Try
      Me.Message = Nothing
      ' Unlike the other device commands, this one also requires the channel to be open before the
      ' waveform window opens.
      If _device Is Nothing OrElse _device.IsChannelOpen = False OrElse _channelClass Is Nothing OrElse _device.EsitoUltimaLettura <> COMMUNICATION_STATUS.CONNECTED Then
        MessageBox.Show(Application.InteractionLayer.getResource("20077"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
      Else
        Application.InteractionLayer.openWindow(GetType(ViewWaveform))
      End If
    Catch ex As Exception
      _log.Error($"{whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
    End Try
  End Sub
#End Region

#End Region

#Region "DST ST"
  Public Function SetDaylightSavingTime_CanExecute() As Boolean
    Return True
  End Function

  Public Sub SetDaylightSavingTime_Execute()
    Try
      ' Cleared on every call. The flag ends up True only when the device is connected and the
      ' user answers No.
      _sendDSTWithConfig = False
      Me.Message = Nothing

      If Not (_device Is Nothing OrElse _device.EsitoUltimaLettura <> COMMUNICATION_STATUS.CONNECTED) Then

        ' Yes sends the current flag at once in its own queue item. No sends nothing now.
        If MessageBox.Show(Application.InteractionLayer.getResource("20082"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
          Dim item As New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_DAYLIGHT_SAVINGTIME)
          item.DayLightSavingTime = LogDaylightSavingTimeEnabled
          _requestQueue.enqueue(item)
        Else
          _sendDSTWithConfig = True
        End If
      End If
    Catch ex As Exception
      _log.Error($"{whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
    End Try
  End Sub

  Public Function SetSyncWithClock_CanExecute() As Boolean
    Return True
  End Function

  Public Sub SetSyncWithClock_Execute()
    Try
      ' Same pattern as the daylight-saving command, using its own flag and the sync-with-clock
      ' queue item.
      _sendSWCWithConfig = False
      Me.Message = Nothing

      If Not (_device Is Nothing OrElse _device.EsitoUltimaLettura <> COMMUNICATION_STATUS.CONNECTED) Then
        If MessageBox.Show(Application.InteractionLayer.getResource("20082"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
          Dim item As New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_SET_SYNC_WITH_CLOCK)
          item.SyncWithClock = LogSyncWithClockEnabled
          _requestQueue.enqueue(item)
        Else
          _sendSWCWithConfig = True
        End If
      End If
    Catch ex As Exception
      _log.Error($"{whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
    End Try
  End Sub

#End Region

#Region "Private Function"

  Private _ColumnIndex As Integer

  ''' <summary>
  ''' Reset to 0 by the constructor, by an import and by every GetDataFromMemory call, so each new
  ''' data set starts from the first column.
  ''' </summary>
  Friend Property ColumnIndex As Integer
    Get
      Return _ColumnIndex
    End Get
    Set(value As Integer)
      _ColumnIndex = value
    End Set
  End Property

  Private Sub SendRequestToReadEXPMemory(readingType As QueueItem.ACTION_TYPE)
    Dim item As QueueItem = Nothing

    ' A range read cannot run without an end date. The user is warned and nothing is queued.
    If Me.DateTo Is Nothing Then
      MessageBox.Show(Application.InteractionLayer.getResource("965"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
    Else
      Me.IsBusy = True

      ' The queued item carries the range, the action that should follow the read, and the number
      ' of measures. The count lets the reader know how many values each record holds.
      item = New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_SETTING_READING)
      item.DateFrom = Me.DateFrom
      item.DateTo = IIf(Me.DateTo Is Nothing, Date.Now, Me.DateTo)
      item.ActionType = readingType
      item.NumMeasures = _measuresOffline.Count
      _requestQueue.enqueue(item)
    End If
  End Sub

  ''' <summary>
  ''' The read path is chosen from the device flags. A built-in-only device reads built-in memory. A
  ''' device with both memories asks the user which one. Any other device reads the expansion memory
  ''' for the date range.
  ''' </summary>
  Private Sub GetDataFromMemory(Optional readingType As QueueItem.ACTION_TYPE = QueueItem.ACTION_TYPE.DOWNLOAD_DATA)
    Dim item As QueueItem = Nothing

    Try
      Me.ColumnIndex = 0

      Me.Message = Nothing

      If _device Is Nothing Or _channelClass Is Nothing OrElse _device.EsitoUltimaLettura <> COMMUNICATION_STATUS.CONNECTED Then
        MessageBox.Show(Application.InteractionLayer.getResource("20094"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        Exit Sub
      ElseIf _device.DatalogIntegrato = 1 AndAlso _device.Log = 0 Then

        ' For a built-in-only device, the measure list is loaded on demand when it is still empty.
        If _measuresOffline Is Nothing OrElse _measuresOffline.Count = 0 Then
          Me.MeasuresOffline = Model.selectMisureOfflineByTipo(_device.IdDispositivo, 5, _user.Culture)
        End If

        If CheckMeasuresConfig() = False Then
          Exit Sub
        End If

        _lastMemoryReadingType = LAST_READING_TYPE.READ_BUILTIN_MEM
        Me.IsBusy = True

        item = New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_BUILTIN_MEM_READING)
        item.ActionType = readingType
        item.MeasuresOffline = _measuresOffline
        _requestQueue.enqueue(item)
      ElseIf _device.DatalogIntegrato = 1 AndAlso _device.Log = 1 Then

        ' Yes chooses the built-in memory and No chooses the expansion memory.
        If MessageBox.Show(Application.InteractionLayer.getResource("20086"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
          'SCARICA DATI DALLA MEMORIA INTERNA

          If _lastMemoryReadingType <> LAST_READING_TYPE.READ_BUILTIN_MEM Then
            Me.MeasuresOffline = Model.selectMisureOfflineByTipo(_device.IdDispositivo, 5, _user.Culture)
          End If

          If _measuresOffline Is Nothing OrElse _measuresOffline.Count = 0 Then
            MessageBox.Show(Application.InteractionLayer.getResource("999"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            Exit Sub
          End If

          _lastMemoryReadingType = LAST_READING_TYPE.READ_BUILTIN_MEM
          Me.IsBusy = True

          item = New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_BUILTIN_MEM_READING)
          item.ActionType = readingType
          item.MeasuresOffline = _measuresOffline
          _requestQueue.enqueue(item)
        Else
          'SCARICA DATI DALLA MEMORIA ESTERNA
          If _lastMemoryReadingType <> LAST_READING_TYPE.READ_EXP_MEM Then
            _measuresOffline = Nothing
            MessageBox.Show(Application.InteractionLayer.getResource("999"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            Exit Sub
          End If
          _lastMemoryReadingType = LAST_READING_TYPE.READ_EXP_MEM
          SendRequestToReadEXPMemory(readingType)
        End If
      Else
        ' Covers devices with only the expansion memory, which read by date range once a measure
        ' list exists.
        If CheckMeasuresConfig() = False Then
          Exit Sub
        End If

        _lastMemoryReadingType = LAST_READING_TYPE.READ_EXP_MEM
        SendRequestToReadEXPMemory(readingType)
      End If

      ' Reached after a queued read, and also after SendRequestToReadEXPMemory has warned about a
      ' missing DateTo. Early exits skip it, leaving the previous values in InteractionLayer.
      Application.InteractionLayer.DateFrom = Me.DateFrom
      Application.InteractionLayer.DateTo = Me.DateTo
      Application.InteractionLayer.MeasureOfflineLastReadingType = _lastMemoryReadingType
    Catch ex As Exception
      _log.Error($"{whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
    End Try
  End Sub

  ''' <summary>
  ''' Returns True only for a connected device with a non-empty measure list. When the device is not
  ''' connected it returns False silently. A missing list shows a warning first.
  ''' </summary>
  Private Function CheckMeasuresConfig() As Boolean
    Me.Message = Nothing

    If _device Is Nothing OrElse _device.EsitoUltimaLettura <> COMMUNICATION_STATUS.CONNECTED Then
      Return False
    ElseIf _measuresOffline Is Nothing OrElse _measuresOffline.Count = 0 Then
      MessageBox.Show(Application.InteractionLayer.getResource("999"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
      Return False
    End If
    Return True
  End Function

  Public Sub ApplyConversionToDatalog(misura As MeasureOffline)
    Try
      For Each Column As DataColumn In DataLog.ToTable.Columns
        If (misura.Descrizione = Column.ColumnName) Then
          For Each Row As DataRow In DataLog.ToTable.Rows
          Next
        End If
      Next Column
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Only the units PSI and BAR, matched in any case, change the value. Any other unit returns 0.
  ''' For example, 2 with "psi" gives 29.0076, and 2 with "bar" gives about 0.1379.
  ''' </summary>
  Public Function ApplyConversion(value As Double, unit As String) As Double
    Dim val As Double = 0

    Try
      ' A Nothing unit throws here. The catch logs it and 0 is returned.
      Select Case unit.ToUpper
        Case "PSI"
          val = value * 14.5038
        Case "BAR"
          val = value * 0.06894744825494009
      End Select
    Catch ex As Exception
      _log.Error($"{whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
    End Try

    Return val
  End Function
#End Region

End Class
