' Shows three plot panels, one per phase (L1, L2, L3), for a waveform read from a connected
' device. Reads go through a request queue: the constructor and ReadAllWaveforms enqueue a
' base-address read built from offline measures of type 4. Selecting a waveform enqueues a read of
' that waveform's samples when it is empty or a refresh is forced; otherwise its points are drawn
' at once. When a queued read finishes and the selected waveform's IsEmpty turns false, its
' PropertyChanged event triggers the redraw. All three plot models share one axis setup and one
' series style.
Imports System.ComponentModel
Imports System.Windows
Public Class ViewModelWaveform
    Inherits BaseViewModel

#Region "Properties"
    '' Model da visualizzare
    Private _plotModelL1 As OxyPlot.PlotModel
    Private _plotModelL2 As OxyPlot.PlotModel
    Private _plotModelL3 As OxyPlot.PlotModel

    ''' <summary>
    ''' Declared WithEvents so that each assignment (the Waveform setter included) moves the
    ''' PropertyChanged handler from the old waveform to the new one, and only the selected waveform
    ''' can trigger a redraw.
    ''' </summary>
    Private WithEvents _waveform As WaveForm

    Private _updateRefreshWaveform As Common.DelegateCommand
    Private _readAllWaveforms As Common.DelegateCommand

    Public ReadOnly Property UpdateRefreshWaveform As Common.DelegateCommand
        Get
            Return Me._updateRefreshWaveform
        End Get
    End Property
    Public ReadOnly Property ReadAllWaveforms As Common.DelegateCommand
        Get
            Return Me._readAllWaveforms
        End Get
    End Property

    Public Property PlotModelL1 As OxyPlot.PlotModel
        Get
            Return Me._plotModelL1
        End Get
        Set(value As OxyPlot.PlotModel)
            Me._plotModelL1 = value
            Me.RaisePropertyChanged("PlotModelL1")
        End Set
    End Property
    Public Property PlotModelL2 As OxyPlot.PlotModel
        Get
            Return Me._plotModelL2
        End Get
        Set(value As OxyPlot.PlotModel)
            Me._plotModelL2 = value
            Me.RaisePropertyChanged("PlotModelL2")
        End Set
    End Property
    Public Property PlotModelL3 As OxyPlot.PlotModel
        Get
            Return Me._plotModelL3
        End Get
        Set(value As OxyPlot.PlotModel)
            Me._plotModelL3 = value
            Me.RaisePropertyChanged("PlotModelL3")
        End Set
    End Property

    Public Property Waveform As WaveForm
        Get
            Return Me._waveform
        End Get
        Set(value As WaveForm)
            Me._waveform = value
            ' Selecting a waveform starts loading it before bindings are notified. An empty
            ' waveform is queued for reading; a loaded one is drawn directly. Setting Nothing only
            ' clears the field and notifies.
            If (Me._waveform IsNot Nothing) Then Me.LoadingSelectedWF(False)
            Me.RaisePropertyChanged("Waveform")
        End Set
    End Property
#End Region

#Region ".Ctor"
    Public Sub New()
        MyBase.New("ViewModelWaveform",
                   Application.InteractionLayer.getResource("20076"))
        ' Any exception here is logged and swallowed, so the view model can come out partly built,
        ' for example without plot models if resource lookup fails.
        Try

            _updateRefreshWaveform = New Common.DelegateCommand(AddressOf UpdateRefreshWaveform_Execute,
                                                             AddressOf UpdateRefreshWaveform_CanExecute)
            _readAllWaveforms = New Common.DelegateCommand(AddressOf ReadAllWaveforms_Execute,
                                                             AddressOf ReadAllWaveforms_CanExecute)

            '-------------------
            Me.PlotModelL1 = New OxyPlot.PlotModel
            Me.PlotModelL1.Title = Application.InteractionLayer.getResource("287")
            Me.PlotModelL2 = New OxyPlot.PlotModel
            Me.PlotModelL2.Title = Application.InteractionLayer.getResource("288")
            Me.PlotModelL3 = New OxyPlot.PlotModel
            Me.PlotModelL3.Title = Application.InteractionLayer.getResource("289")

            ' Call once per model: each call adds another pair of axes.
            Me.SetUpPlotModel(Me.PlotModelL1)
            Me.SetUpPlotModel(Me.PlotModelL2)
            Me.SetUpPlotModel(Me.PlotModelL3)
            '-------------------
            If Me._device IsNot Nothing Then
                Me.IsBusy = True
                Dim rows1 = Model.selectMisureOfflineByTipo(Me._device.IdDispositivo, 4, Me._user.Culture)

                ' Unlike ReadAllWaveforms, this request leaves NumWaveFormToRead at its default.
                Dim item = New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_BASE_ADDRESS_WAVEFORM)
                item.MeasuresOffline = rows1
                If (item IsNot Nothing) Then Me._requestQueue.enqueue(item)

            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function UpdateRefreshWaveform_CanExecute() As Boolean
        ' Always enabled; Execute does the connection checks itself and tells the user when they
        ' fail.
        Return True
    End Function
    Public Sub UpdateRefreshWaveform_Execute()
        Try
            ' All four conditions must hold to read: a device, an open channel, a channel class,
            ' and a last read status of CONNECTED. Otherwise the user is warned and the log window
            ' opens.
            If Me._device Is Nothing OrElse Not Me._device.IsChannelOpen OrElse (Me._channelClass Is Nothing) OrElse (Me._device.EsitoUltimaLettura <> Common.Constants.COMMUNICATION_STATUS.CONNECTED) Then
                MessageBox.Show(Application.InteractionLayer.getResource("20077"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                Application.InteractionLayer.openWindow(GetType(ViewLog))
            Else
                ' With no waveform selected, the first one in the list is chosen, and the setter
                ' loads it. If nothing is selected and the list is missing or empty, neither
                ' branch runs and nothing happens.
                If Me._waveform Is Nothing AndAlso Me._waveforms IsNot Nothing AndAlso Me._waveforms.WaveFormList IsNot Nothing AndAlso Me._waveforms.WaveFormList.Count > 0 Then
                    Me.Waveform = Me._waveforms.WaveFormList(0)
                ElseIf Me._waveform IsNot Nothing Then
                    ' A waveform that is already selected is always re-read from the device, even
                    ' if it already holds data.
                    Me.LoadingSelectedWF(True)
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try

    End Sub


    Public Function ReadAllWaveforms_CanExecute() As Boolean
        Return True
    End Function
    Public Sub ReadAllWaveforms_Execute()
        Try
            If Me._device IsNot Nothing Then
                Me.IsBusy = True
                Dim rows1 = Model.selectMisureOfflineByTipo(Me._device.IdDispositivo, 4, Me._user.Culture)

                Dim item = New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_BASE_ADDRESS_WAVEFORM)
                ' This request sets NumWaveFormToRead to 255; the constructor's request leaves it
                ' unset.
                item.NumWaveFormToRead = 255
                item.MeasuresOffline = rows1
                If (item IsNot Nothing) Then Me._requestQueue.enqueue(item)



                ' The old curves are cleared right away so they are not shown while the new read
                ' is pending. Each InvalidatePlot(True) makes OxyPlot take the changed series into
                ' account on the next redraw.
                Me.PlotModelL1.Series.Clear()
                Me.PlotModelL1.InvalidatePlot(True)
                Me.PlotModelL2.Series.Clear()
                Me.PlotModelL2.InvalidatePlot(True)
                Me.PlotModelL3.Series.Clear()
                Me.PlotModelL3.InvalidatePlot(True)

            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub


    Private Sub LoadingSelectedWF(Optional ByVal forceReadingFromDevice As Boolean = False)
        Dim item As QueueItem = Nothing
        Try
            If Me._waveform IsNot Nothing Then
                ' A read is queued when the waveform has no data or a reload is forced. The result
                ' arrives later through the IsEmpty change handled in GetNotifyEventFromBaseClass,
                ' not on return from this call.
                If Me._waveform.IsEmpty OrElse forceReadingFromDevice Then
                    item = New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_WAVEFORM)
                    ' CByte throws OverflowException if IndexOnda falls outside 0 to 255. The
                    ' catch below logs it, and no request is queued.
                    item.NumWaveFormToRead = CByte(Me._waveform.IndexOnda)
                    ' The base address and start measure come from the shared _waveforms
                    ' collection, so it must be filled before any selected waveform can be read.
                    item.BaseWaveFormAddress = Me._waveforms.BaseAddress
                    item.ComplexMeasure = Me._waveforms.StartComplexMeasure

                    Me.IsBusy = True
                    If (item IsNot Nothing) Then Me._requestQueue.enqueue(item) : Return
                Else
                    LoadingSeries() : Return
                End If
            Else
                ' Without a selected waveform, the user is warned, the device is disconnected, and
                ' the log window opens.
                MessageBox.Show(Application.InteractionLayer.getResource("20079"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                Me.disconnect(False)
                Application.InteractionLayer.openWindow(GetType(ViewLog))
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))

        End Try
    End Sub
    Private Sub LoadingSeries()
        Dim plotModel As OxyPlot.PlotModel = Nothing
        Try
            ' Each panel is cleared before it is filled, so repeated loads replace the curve
            ' rather than stacking series. If a step throws, later panels keep their previous
            ' state.
            Me.PlotModelL1.Series.Clear()
            Me.LoadPlotModelData(Me.PlotModelL1, Me._waveform.OndaL1DataPoints)
            Me.PlotModelL1.InvalidatePlot(True)
            Me.PlotModelL2.Series.Clear()
            Me.LoadPlotModelData(Me.PlotModelL2, Me._waveform.OndaL2DataPoints)
            Me.PlotModelL2.InvalidatePlot(True)
            Me.PlotModelL3.Series.Clear()
            Me.LoadPlotModelData(Me.PlotModelL3, Me._waveform.OndaL3DataPoints)
            Me.PlotModelL3.InvalidatePlot(True)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub
    Private Sub SetUpPlotModel(ByRef plotModel As OxyPlot.PlotModel)
        Dim xAxis As OxyPlot.Axes.LinearAxis = Nothing
        Dim yAxis As OxyPlot.Axes.LinearAxis = Nothing
        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod)))
            ' No border and fixed padding are set, with a 14 pt base font.
            plotModel.PlotAreaBorderThickness = New OxyPlot.OxyThickness(0, 0, 0, 0)
            plotModel.DefaultFontSize = 14
            plotModel.Padding = New OxyPlot.OxyThickness(5, 10, 5, 10)

            ' The X axis is fixed at 0 to 630 and the Y axis at 0 to 256, with panning and zoom
            ' off, so every waveform is drawn at the same scale. The tick label colour has alpha
            ' 0, so the numbers are invisible while the gridlines remain.
            xAxis = New OxyPlot.Axes.LinearAxis() With {.Key = "xAxis", _
                                                        .Position = OxyPlot.Axes.AxisPosition.Bottom, _
                                                        .MajorGridlineStyle = OxyPlot.LineStyle.Solid, _
                                                        .MinorGridlineStyle = OxyPlot.LineStyle.Dot, _
                                                        .AxislineThickness = 2, .AxislineStyle = OxyPlot.LineStyle.Solid, _
                                                        .IsPanEnabled = False, _
                                                        .IsZoomEnabled = False, _
                                                        .TextColor = OxyPlot.OxyColor.FromAColor(0, OxyPlot.OxyColors.White), _
                                                        .Minimum = 0, .Maximum = 630}
            plotModel.Axes.Add(xAxis)

            yAxis = New OxyPlot.Axes.LinearAxis() With {.Key = "yAxis", _
                                                        .Position = OxyPlot.Axes.AxisPosition.Left, _
                                                        .StartPosition = 0, _
                                                        .MajorGridlineStyle = OxyPlot.LineStyle.Solid, _
                                                        .MinorGridlineStyle = OxyPlot.LineStyle.Dot, _
                                                        .AxislineStyle = OxyPlot.LineStyle.Solid, _
                                                        .AxislineThickness = 2, _
                                                        .AxisTitleDistance = 1, _
                                                        .IsPanEnabled = False, _
                                                        .IsZoomEnabled = False, _
                                                        .TextColor = OxyPlot.OxyColor.FromAColor(0, OxyPlot.OxyColors.White), _
                                                        .Minimum = 0, .Maximum = 256}
            plotModel.Axes.Add(yAxis)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Builds one blue line series (alpha 200, 3 px, no markers) from the given points and adds it
    ''' to the model; the caller clears old series first.
    ''' </summary>
    Private Sub LoadPlotModelData(ByRef plotModel As OxyPlot.PlotModel, ByVal points As List(Of OxyPlot.DataPoint))
        Try
            Dim series As OxyPlot.Series.LineSeries = New OxyPlot.Series.LineSeries() With {.Color = OxyPlot.OxyColor.FromAColor(200, OxyPlot.OxyColors.Blue), _
                                                                                            .MarkerType = OxyPlot.MarkerType.None, _
                                                                                            .CanTrackerInterpolatePoints = False, _
                                                                                            .StrokeThickness = 3, _
                                                                                            .MarkerSize = 3, _
                                                                                            .MinimumSegmentLength = 2, _
                                                                                            .MarkerStroke = OxyPlot.OxyColor.FromAColor(0, OxyPlot.OxyColors.Black), _
                                                                                            .InterpolationAlgorithm = Nothing}

            ' If points is Nothing, AddRange throws. The catch logs it, and no series is added,
            ' leaving that panel blank.
            series.Points.AddRange(points)

            plotModel.Series.Add(series)

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub
#End Region

#Region "Notyfy Events"
    Public Sub GetNotifyEventFromBaseClass(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Handles _waveform.PropertyChanged
        Try
            If e.PropertyName = "IsEmpty" Then    'altrimenti al cambio di qualsiasi proprietà si entra nell'if
                ' Only a change to non-empty redraws. If IsEmpty becomes true, the plots keep the
                ' previous curves.
                If Me._waveform IsNot Nothing AndAlso Not Me._waveform.IsEmpty Then
                    Me.LoadingSeries()
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try

    End Sub
#End Region


End Class
