' Defines the trend-graph view model's fields, one visibility binding, its eight commands, its
' constructor and its reaction to base-class property changes. The constructor creates the
' commands, the measure collections and the OxyPlot PlotModel, then connects to the device when a
' transport or a connection request is present. Incoming TrendingMeasures updates are turned into
' eight display strings and pushed into the plot. Start and stop switch the shared running and
' enable flags, and start hands a TREND_LOAD_MEASURES item to _requestQueue. The export commands
' write the current PlotModel through a save dialog that remembers UserDefaultSaveFolder.
Imports OxyPlot
Imports OxyPlot.Axes
Imports OxyPlot.Series

Imports System.IO
Imports System.Windows
Imports System.Collections.ObjectModel
Imports Common

Partial Public Class ViewModelTrend
    Inherits BaseViewModel


#Region " COSTANTS DECLARATION "

#End Region  ' COSTANTS DECLARATION 


#Region " VARIABLES DECLARATION "

    ''' <summary>
    ''' Compared with _device.IdDispositivo when a Device change reports CONNECTED; the -1 start
    ''' value differs from every device id except -1, so the first comparison triggers
    ''' LoadComboBoxSelectedValues.
    ''' </summary>
    Private _idCurrentDeviceConnected As Int64 = -1

    ''' <summary>
    ''' Seeded with the opposite extreme so that any comparison of a real sample against it (value
    ''' &lt; min) replaces it on the first sample.
    ''' </summary>
    Private _currentYDataMin As Double = Double.MaxValue

    ''' <summary>
    ''' Double.MinValue is the most negative finite double, so a first sample of, say, -3.5 still
    ''' satisfies value &gt; max and replaces it.
    ''' </summary>
    Private _currentYDataMax As Double = Double.MinValue

    Private _autoZoom As Boolean = False

    ''' <summary>
    ''' Conta i secondi trascorsi a partire dall'inizio della rilevazione dei dati.
    ''' </summary>
    ''' <remarks></remarks>
    Private _secTimeBaseActual As Int32 = 0

    ''' <summary>
    ''' Default of 10; the constructor assigns the same value again through the SecTimeBase
    ''' property.
    ''' </summary>
    Private _secTimeBase As Int32 = 10

    Private _useAutoScale As Boolean = True





    ''' <summary>
    ''' This is a field initializer, so it runs during construction right after MyBase.New.
    ''' Application.InteractionLayer must therefore already be usable whenever this view model is
    ''' created.
    ''' </summary>
    Private SELECT_UM As String = Application.InteractionLayer.getResource("20048")


#End Region  ' VARIABLES DECLARATION 


#Region " Binding specifici per gestione visibilità"
    'Ottengo misure tracciate se esistenti per visibilita'(ordinate x costruzione lista e non v. ID) e poi get/set 
    Public Property LineSerieVisibility8 As Boolean
        Get
            ' Without a valid selection in slot 8 the checkbox reads False. Otherwise the state
            ' comes from the TrendGraphSettings stored in the Tag of the shown measure with the
            ' same IdMisura, so the lookup expects the selected measure to be in
            ' TrendingMeasuresShown.
            If Not isValidMeasureSelected(TrendingMeasure8Selected) Then Return False
            Return (CType(TrendingMeasuresShown.FirstOrDefault(Function(lty) lty.IdMisura = TrendingMeasure8Selected.IdMisura).Tag, TrendGraphSettings)).IsLineVisible

        End Get
        Set(ByVal value As Boolean)

            ' The flag is written into the measure's TrendGraphSettings first, so the getter
            ' reports it even when no plotted series exists yet.
            If isValidMeasureSelected(TrendingMeasure8Selected) Then
                CType(TrendingMeasuresShown.FirstOrDefault(Function(idx) idx.IdMisura = TrendingMeasure8Selected.IdMisura).Tag, TrendGraphSettings).IsLineVisible = value
                ' Series are matched to measures by their Tag, which holds the measure's IdMisura.
                Dim lineSerie = CType(PlotModel.Series.FirstOrDefault(Function(sri) sri.Tag = TrendingMeasure8Selected.IdMisura), LineSeries)
                If lineSerie IsNot Nothing Then
                    lineSerie.IsVisible = value
                    ' While the graph is running only IsVisible changes here. When it is stopped
                    ' and has points, axis visibility is recomputed, min/max annotations are added
                    ' or removed for this measure, and the plot is redrawn at once.
                    If Not _isGraphRunning AndAlso lineSerie.Points IsNot Nothing Then
                        SetAllAxesVisibility(ExecuteOperationFor.Series)
                        If value Then
                            SetMinMaxAnnotationsOnSeries(lineSerie.Tag)
                        Else
                            ClearAnnotationByIdMeasure(lineSerie.Tag)
                        End If
                        PlotModel.InvalidatePlot(True)
                    End If
                End If
            End If
            ' Raised even when no valid measure is selected, so a checkbox the user ticked
            ' re-reads the getter, gets False and unticks itself.
            RaisePropertyChanged("LineSerieVisibility8")
        End Set
    End Property
#End Region   ' Binding specifici per gestione visibilità


#Region " PROPERTY PATTERN FOR COMMAND "



    ''' <summary>
    ''' Each command property returns the field built once in the constructor, so bindings always
    ''' see the same DelegateCommand instance.
    ''' </summary>
    Public ReadOnly Property DeviceSelect As DelegateCommand
        Get
            Return _deviceSelect
        End Get
    End Property

    Public ReadOnly Property StartPlot As DelegateCommand
        Get
            Return _startPlot
        End Get
    End Property

    Public ReadOnly Property StopPlot As DelegateCommand
        Get
            Return _stopPlot
        End Get
    End Property

    Public ReadOnly Property SaveGraph As DelegateCommand
        Get
            Return _saveGraph
        End Get
    End Property

    Public ReadOnly Property ResetYAxe As DelegateCommand
        Get
            Return _resetYAxe
        End Get
    End Property

    Public ReadOnly Property ExportGraphDataToXls As DelegateCommand
        Get
            Return _exportGraphDataToXls
        End Get
    End Property

    Public ReadOnly Property SaveChartsData As DelegateCommand
        Get
            Return _saveChartsData
        End Get
    End Property

    Public ReadOnly Property LoadChartsData As DelegateCommand
        Get
            Return _loadChartsData
        End Get
    End Property


#End Region ' PROPERTY PATTERN FOR COMMAND 


#Region " COSTRUCTOR "

    ''' <summary>
    ''' Costruttore.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' The base receives the view model name and the caption from resource 20021.
        MyBase.New("ViewModelTrend", Application.InteractionLayer.getResource("20021"))

        ' Commands are built first, outside the Try, so the bound buttons always get a command
        ' even if a later setup step throws.
        _deviceSelect = New DelegateCommand(AddressOf DeviceSelect_Execute, AddressOf DeviceSelect_CanExecute)
        _startPlot = New DelegateCommand(AddressOf StartPlot_Execute, AddressOf StartPlot_CanExecute)
        _stopPlot = New DelegateCommand(AddressOf StopPlot_Execute, AddressOf StopPlot_CanExecute)
        _saveGraph = New DelegateCommand(AddressOf SaveGraph_Execute, AddressOf SaveGraph_CanExecute)
        _resetYAxe = New DelegateCommand(AddressOf ResetYAxe_Execute, AddressOf ResetYAxe_CanExecute)
        _exportGraphDataToXls = New DelegateCommand(AddressOf ExportGraphDataToXls_Execute, AddressOf ExportGraphDataToXls_CanExecute)
        _saveChartsData = New DelegateCommand(AddressOf SaveChartsData_Execute, AddressOf SaveChartsData_CanExecute)
        _loadChartsData = New DelegateCommand(AddressOf LoadChartsData_Execute, AddressOf LoadChartsData_CanExecute)

        Try
            _devices = Application.InteractionLayer.Devices

            ' All nine collections start empty, one for the shown measures and one per selector
            ' slot 1 to 8.
            _trendingMeasuresShown = New ObservableCollection(Of Measure)

            _trendingMeasures1ToShow = New ObservableCollection(Of Measure)
            _trendingMeasures2ToShow = New ObservableCollection(Of Measure)
            _trendingMeasures3ToShow = New ObservableCollection(Of Measure)
            _trendingMeasures4ToShow = New ObservableCollection(Of Measure)
            _trendingMeasures5ToShow = New ObservableCollection(Of Measure)
            _trendingMeasures6ToShow = New ObservableCollection(Of Measure)
            _trendingMeasures7ToShow = New ObservableCollection(Of Measure)
            _trendingMeasures8ToShow = New ObservableCollection(Of Measure)

            ' Assigned through the property, not the _secTimeBase field, so the property's setter
            ' runs.
            SecTimeBase = 10

            LoadColorPickerColors()

            LoadDefaultColorForPickers()

            ' SetUpPlotModel configures axes on the model; StartPlot_Execute calls it again after
            ' clearing the axes, so it must work on a model that already exists.
            PlotModel = New PlotModel
            SetUpPlotModel()

            ' The backing fields are set directly, so the property setters used elsewhere
            ' (IsGraphRunning, IsStartEnabled…) do not run during construction.
            _isGraphRunning = False
            _isGraphSaveEnabled = False
            _isStartEnabled = True
            _isStopEnabled = False

            'Effettua connessione con il dispositivo
            If (_serialPort IsNot Nothing Or _socket IsNot Nothing Or _hidDevice IsNot Nothing) Or (ChannelClass IsNot Nothing AndAlso ChannelClass.IsConnectionRequested) Then

                connect(ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)

                ' The readable measures are fetched after connecting and before the combo-box
                ' selections are restored.
                GetExtendedObservableMeasures()


                LoadComboBoxSelectedValues()
            End If

        Catch ex As Exception
            ' Logging pattern used by every handler: calling method identity, message, line break,
            ' then stack trace.
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try

    End Sub

#End Region ' COSTRUCTOR


#Region " EVENT HANDLER DEFINITION "
    ''' <summary>
    ''' Bound with Handles MyBase.PropertyChanged, so it sees every change raised through the base
    ''' class but acts only on "TrendingMeasures" and "Device".
    ''' </summary>
    Public Sub GetNotifyEventFromBaseClass(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Handles MyBase.PropertyChanged

        Try

            If e.PropertyName = "TrendingMeasures" Then

                ' An empty or missing dictionary leaves the eight value texts and the plot exactly
                ' as they were.
                If TrendingMeasures IsNot Nothing AndAlso TrendingMeasures.Count > 0 Then

                    ' Each slot shows "value UM" with a decimal comma turned into a dot: a value
                    ' formatted as "12,5" with UM "bar" becomes "12.5 bar". A slot whose id is not
                    ' in the update is blanked. A Nothing selection throws at IdMisura, and the
                    ' Catch then skips the remaining slots and the plot update.
                    If TrendingMeasures.ContainsKey(TrendingMeasure1Selected.IdMisura) Then
                        TrendingMeasure1Value = String.Concat((CType(TrendingMeasures.Item(TrendingMeasure1Selected.IdMisura).Value, Double?)).ToString.Replace(",", "."), " ", TrendingMeasures.Item(TrendingMeasure1Selected.IdMisura).UM)
                    Else
                        TrendingMeasure1Value = String.Empty
                    End If

                    If TrendingMeasures.ContainsKey(TrendingMeasure2Selected.IdMisura) Then
                        TrendingMeasure2Value = String.Concat((CType(TrendingMeasures.Item(TrendingMeasure2Selected.IdMisura).Value, Double?)).ToString.Replace(",", "."), " ", TrendingMeasures.Item(TrendingMeasure2Selected.IdMisura).UM)
                    Else
                        TrendingMeasure2Value = String.Empty
                    End If

                    If TrendingMeasures.ContainsKey(TrendingMeasure3Selected.IdMisura) Then
                        TrendingMeasure3Value = String.Concat((CType(TrendingMeasures.Item(TrendingMeasure3Selected.IdMisura).Value, Double?)).ToString.Replace(",", "."), " ", TrendingMeasures.Item(TrendingMeasure3Selected.IdMisura).UM)
                    Else
                        TrendingMeasure3Value = String.Empty
                    End If

                    If TrendingMeasures.ContainsKey(TrendingMeasure4Selected.IdMisura) Then
                        TrendingMeasure4Value = String.Concat((CType(TrendingMeasures.Item(TrendingMeasure4Selected.IdMisura).Value, Double?)).ToString.Replace(",", "."), " ", TrendingMeasures.Item(TrendingMeasure4Selected.IdMisura).UM)
                    Else
                        TrendingMeasure4Value = String.Empty
                    End If

                    If TrendingMeasures.ContainsKey(TrendingMeasure5Selected.IdMisura) Then
                        TrendingMeasure5Value = String.Concat((CType(TrendingMeasures.Item(TrendingMeasure5Selected.IdMisura).Value, Double?)).ToString.Replace(",", "."), " ", TrendingMeasures.Item(TrendingMeasure5Selected.IdMisura).UM)
                    Else
                        TrendingMeasure5Value = String.Empty
                    End If

                    If TrendingMeasures.ContainsKey(TrendingMeasure6Selected.IdMisura) Then
                        TrendingMeasure6Value = String.Concat((CType(TrendingMeasures.Item(TrendingMeasure6Selected.IdMisura).Value, Double?)).ToString.Replace(",", "."), " ", TrendingMeasures.Item(TrendingMeasure6Selected.IdMisura).UM)
                    Else
                        TrendingMeasure6Value = String.Empty
                    End If

                    If TrendingMeasures.ContainsKey(TrendingMeasure7Selected.IdMisura) Then
                        TrendingMeasure7Value = String.Concat((CType(TrendingMeasures.Item(TrendingMeasure7Selected.IdMisura).Value, Double?)).ToString.Replace(",", "."), " ", TrendingMeasures.Item(TrendingMeasure7Selected.IdMisura).UM)
                    Else
                        TrendingMeasure7Value = String.Empty
                    End If

                    If TrendingMeasures.ContainsKey(TrendingMeasure8Selected.IdMisura) Then
                        TrendingMeasure8Value = String.Concat((CType(TrendingMeasures.Item(TrendingMeasure8Selected.IdMisura).Value, Double?)).ToString.Replace(",", "."), " ", TrendingMeasures.Item(TrendingMeasure8Selected.IdMisura).UM)
                    Else
                        TrendingMeasure8Value = String.Empty
                    End If

                    ' Plot data is loaded and then updated only after all eight texts are
                    ' refreshed from the same dictionary.
                    LoadPlotModelData()

                    UpdatePlotModelData()

                End If


            ElseIf e.PropertyName = "Device" AndAlso Me.Device.EsitoUltimaLettura = Constants.COMMUNICATION_STATUS.CONNECTED Then

                ' Combo selections are reloaded only when the connected device id differs from the
                ' stored one, while Start is re-enabled on every CONNECTED notification.
                If _idCurrentDeviceConnected <> _device.IdDispositivo Then
                    LoadComboBoxSelectedValues()
                End If
                IsStartEnabled = True

            End If


        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try

    End Sub


#End Region ' EVENT HANDLER DEFINITION


#Region "DEVICE SELECTOR"

    ''' <summary>
    ''' Returns True unconditionally, so the command never disables its button; the same holds for
    ''' every CanExecute in this class.
    ''' </summary>
    Public Function DeviceSelect_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Works as a toggle on the device's last status. CONNECTED or CX01_SETTINGS_NOT_LOADED stops
    ''' plotting and disconnects, any other status reconnects. With no _device it does nothing.
    ''' </summary>
    Public Sub DeviceSelect_Execute()

        Try

            If _device IsNot Nothing Then

                If Me.Device.EsitoUltimaLettura = Constants.COMMUNICATION_STATUS.CX01_SETTINGS_NOT_LOADED Or Me.Device.EsitoUltimaLettura = Constants.COMMUNICATION_STATUS.CONNECTED Then

                    'Porta lo stato del grafico a 'FERMO' e interrompe la lettura dei dati.
                    'Mostra i tasti per abilitare 'Start' e 'Salva'.
                    IsGraphRunning = False
                    ' Passes True here, while StopPlot_Execute passes False for the same call.
                    StopPlottingData(True)

                    'Chiude connessione per cercare di ristabilirla.
                    disconnect(False)
                Else

                    ' OrElse guarantees FirstOrDefault runs only on a non-empty list. Example:
                    ' measures loaded for device 5 while device 7 is now selected gives 5 <> 7, so
                    ' the list is reloaded before connecting.
                    If _trendingMeasuresFullToShow Is Nothing OrElse _trendingMeasuresFullToShow.Count = 0 OrElse (_trendingMeasuresFullToShow.Count > 0 AndAlso _trendingMeasuresFullToShow.FirstOrDefault.IdDispositivo <> _device.IdDispositivo) Then
                        'Ricarica le misure leggibili se si è passano ad un dispositivo diverso.
                        GetExtendedObservableMeasures()
                    End If

                    connect(ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)

                    ' The KEEP_ALIVE request is queued only after connect has been called.
                    Dim newItem As New QueueItem(QueueItem.ITEM_TYPE.KEEP_ALIVE)
                    _requestQueue.enqueue(newItem)

                End If

            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try

    End Sub

#End Region  ' DEVICE SELECTOR


#Region " START PLOTTING "

    Public Function StartPlot_CanExecute() As Boolean
        Return True
    End Function

    Public Sub StartPlot_Execute()

        Try

            _log.Info(String.Format("{0}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())))

            ' All four conditions must hold. If only readiness fails, an error box (resource
            ' 20041) is shown. No device, a closed channel or no shown measures cause a silent
            ' return.
            If _device IsNot Nothing AndAlso _device.IsChannelOpen AndAlso TrendingMeasuresShown.Count > 0 AndAlso IsMeasuresReadyToPlot() Then

                For Each measure As Measure In TrendingMeasuresShown
                    ' Each measure's settings are saved before the run, with an empty UM replaced
                    ' by NO_UM.
                    UpdateSaveMeasureSettings(DirectCast(measure.Tag, TrendGraphSettings).IdComboSelector, If(measure.UM = "", NO_UM, measure.UM), measure, CType(measure.Tag, TrendGraphSettings))
                Next

                IsGraphRunning = True
                IsGraphSaveEnabled = False
                IsStartEnabled = False

                ' Annotations, series and axes are all discarded and the axes rebuilt, so a new
                ' run never mixes with points or zoom from the previous one.
                If PlotModel.Annotations IsNot Nothing Then PlotModel.Annotations.Clear()


                PlotModel.Series.Clear()


                'Forza il refresh della scala degli assi.
                PlotModel.ResetAllAxes()
                PlotModel.Axes.Clear()
                SetUpPlotModel()

                'Disabilita il pan per scorrere il grafico con il mouse.
                PlotModel.Axes.FirstOrDefault(Function(axe) axe.Key = "xAxis").IsPanEnabled = False

                ' Plotting is driven by the request queue, which receives the shown measures with
                ' this item.
                Dim newItem As New QueueItem(QueueItem.ITEM_TYPE.TREND_LOAD_MEASURES)
                newItem.TrendingMeasures = Me.TrendingMeasuresShown
                _requestQueue.enqueue(newItem)
            Else
                If Not IsMeasuresReadyToPlot() Then
                    MessageBox.Show(Application.InteractionLayer.getResource("20041"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
                End If
            End If


        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try

    End Sub

#End Region   ' START PLOTTING


#Region " STOP PLOTTING "

    Public Function StopPlot_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Stopping keeps the current series and axes; Save becomes available only when at least one
    ''' series exists.
    ''' </summary>
    Public Sub StopPlot_Execute()

        'Esegue lo stop mantenendo origine ed aggiorna lo stato 'IsGraphRunning' del grafico.
        IsGraphRunning = False

        'Per mostrare tasto Salva.
        IsGraphSaveEnabled = PlotModel IsNot Nothing AndAlso PlotModel.Series IsNot Nothing AndAlso PlotModel.Series.Count > 0

        StopPlottingData(False)

    End Sub

#End Region  ' STOP PLOTTING


#Region " SAVE GRAPH "

    Public Function SaveGraph_CanExecute() As Boolean
        Return True
    End Function

    Public Sub SaveGraph_Execute()

        Try

            ' Logs the number of series about to be exported.
            _log.Info(PlotModel.Series.Count)

            Dim svgDialog As Microsoft.Win32.FileDialog = New Microsoft.Win32.SaveFileDialog

            With svgDialog

                .InitialDirectory = UserDefaultSaveFolder
                ' Default name pattern: yyyyMMddHHmmss timestamp, underscore, device model code,
                ' then "_TrendGraph.png".
                .FileName = String.Format("{0}_{1}_TrendGraph.png", String.Format("{0:yyyyMMddHHmmss}", DateTime.Now), _device.CodiceModello)
                .DefaultExt = ".png"
                .Filter = "PNG images (*.png)|*.png"

            End With

            'Show save file dialog box
            If svgDialog.ShowDialog() Then

                ' The chosen folder is stored before writing, so it is remembered even if the
                ' export throws.
                UserDefaultSaveFolder = Path.GetDirectoryName(svgDialog.FileName)

                Using writer As System.IO.FileStream = File.Create(svgDialog.FileName)
                    ' exports PNG image to IO.Stream width height dpi
                    OxyPlot.Wpf.PngExporter.Export(PlotModel, writer, 1920, 1080, OxyColors.White, 96)
                End Using

            End If


        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try

    End Sub

#End Region  ' SAVE GRAPH


#Region " RESET Y AXIS "

    ''' <summary>
    ''' Ripristino auto scale per assi y.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ResetYAxe_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Ripristino auto scale per assi y.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ResetYAxe_Execute()

        Try

            'Ripristino auto scale per assi y.
            For Each yAxe As OxyPlot.Axes.Axis In PlotModel.Axes
                ' Key.Contains matches every axis whose key includes "yAxis", so all y axes are
                ' reset.
                If yAxe.Key.Contains("yAxis") Then
                    yAxe.Reset()
                End If
            Next

            ' The x axis is reset except when Start is disabled and Stop is enabled. Start=True,
            ' or Start=False with Stop=False, resets it; Start=False with Stop=True leaves it.
            If IsStartEnabled OrElse (Not IsStartEnabled And Not IsStopEnabled) Then
                'Ripristino auto scale per asse x.
                For Each xAxe As OxyPlot.Axes.Axis In PlotModel.Axes
                    If xAxe.Key.Contains("xAxis") Then
                        xAxe.Reset()
                    End If
                Next
            End If

            ' The plot is redrawn immediately only when acquisition is not running.
            If Not _isGraphRunning Then
                PlotModel.InvalidatePlot(True)
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try

    End Sub

#End Region  ' RESET Y AXIS


#Region " EXPORT GRAPH DATA TO XLS "

    Public Function ExportGraphDataToXls_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Salva su file i valori raffigurati nel grafico.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ExportGraphDataToXls_Execute()

        Try

            Dim svgDialog As Microsoft.Win32.FileDialog = New Microsoft.Win32.SaveFileDialog

            With svgDialog

                .InitialDirectory = UserDefaultSaveFolder
                .FileName = String.Format("{0}_{1}_TrendData.xlsx", String.Format("{0:yyyyMMddHHmmss}", DateTime.Now), _device.CodiceModello)
                .DefaultExt = ".xlsx"
                .Filter = "Excel files (*.xlsx)|*.xlsx"

            End With

            'Show save file dialog box
            'Process save file dialog box results
            If svgDialog.ShowDialog() Then

                UserDefaultSaveFolder = Path.GetDirectoryName(svgDialog.FileName)

                ' Warning 20067 is shown whenever any y axis exists, and the export still proceeds
                ' after it.
                If PlotModel.Axes.FirstOrDefault(Function(axe) axe.Key.Contains("yAxis")) IsNot Nothing Then
                    MessageBox.Show(Application.InteractionLayer.getResource("20067"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                End If

                ' A False result from downloadTrendSeriesXls is reported with error 20066;
                ' exceptions go to the log instead.
                If Not Downloader.downloadTrendSeriesXls(PlotModel.Series, Me.Device.CodiceModello, Me.Device.IdModello, svgDialog.FileName) Then
                    MessageBox.Show(Application.InteractionLayer.getResource("20066"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
                End If

            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try

    End Sub

#End Region  ' EXPORT GRAPH DATA TO XLS


#Region " SAVE CHARTS DATA "

    Public Function SaveChartsData_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Salva su file i valori raffigurati nel grafico.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SaveChartsData_Execute()

        Try

            Dim svgDialog As Microsoft.Win32.FileDialog = New Microsoft.Win32.SaveFileDialog

            With svgDialog

                .InitialDirectory = UserDefaultSaveFolder
                .FileName = String.Format("{0}_{1}_TrendData.dat", String.Format("{0:yyyyMMddHHmmss}", DateTime.Now), _device.CodiceModello)
                .DefaultExt = ".dat"
                .Filter = "DAT files (*.dat)|*.dat"

            End With

            'Show save file dialog box
            'Process save file dialog box results
            If svgDialog.ShowDialog() Then

                UserDefaultSaveFolder = Path.GetDirectoryName(svgDialog.FileName)

                ' Writes the series in the .dat format through downloadTrendSeriesCsv, with the
                ' same model code and id as the xlsx export.
                Downloader.downloadTrendSeriesCsv(PlotModel.Series, Me.Device.CodiceModello, Me.Device.IdModello, svgDialog.FileName)

            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try

    End Sub

#End Region  ' SAVE CHARTS DATA


#Region " LOAD CHARTS DATA "

    ''' <summary>
    ''' Like the other commands, loading is never disabled by CanExecute.
    ''' </summary>
    Public Function LoadChartsData_CanExecute() As Boolean
        Return True
    End Function

#End Region  ' LOAD CHARTS DATA


End Class
