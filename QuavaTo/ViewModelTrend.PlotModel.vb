' Builds and feeds the OxyPlot trend chart of this view model: it restores the eight per-slot unit
' and measure selections from the device's saved trend settings, configures the plot with a time
' axis and a base value axis, creates one line series per shown measure plus extra value axes for
' user-scaled measures, appends live samples, and stops a plotting run. SetUpPlotModel must run
' before LoadPlotModelData, which reconfigures the _yAxis it creates and binds series to axes by
' key. Each series is tagged with its measure id. UpdatePlotModelData uses that tag to route
' samples, and LoadPlotModelData uses it to avoid adding a series twice.
Imports System.Collections.ObjectModel
Imports System.Collections.Generic
Imports System.Linq
Imports System.Threading.Thread
Imports System.Threading.Timer
Imports System.Timers
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports ModbusProtocol
Imports Common
Imports OxyPlot
Imports OxyPlot.Annotations
Imports OxyPlot.Axes
Imports OxyPlot.Series
Imports System.Collections.Concurrent
Imports System.Windows.Media.Brushes
Imports System.Windows.Interactivity
Imports System.Reflection

Partial Public Class ViewModelTrend
    Inherits BaseViewModel


#Region "members"
#End Region

#Region "methods"
    ''' <summary>
    ''' Restores the combo box selections of the eight trend slots from
    ''' Device.TrendMeasureSettingsList, addressing each slot's properties by a name built from the
    ''' setting's Index.
    ''' </summary>
    Private Sub LoadComboBoxSelectedValues()
        Try

            Dim trendSetting As TrendMeasureSettings
            Dim oldProp As PropertyInfo
            Dim oldValue As Measure = Nothing

            _idCurrentDeviceConnected = _device.IdDispositivo

            ' Every slot first falls back to the first entry of its list, so slots without a saved
            ' setting still show a value; the loop below overwrites only the slots named by some
            ' setting's Index.
            Um1Selected = UmToShow.FirstOrDefault()
            Um2Selected = UmToShow.FirstOrDefault()
            Um3Selected = UmToShow.FirstOrDefault()
            Um4Selected = UmToShow.FirstOrDefault()
            Um5Selected = UmToShow.FirstOrDefault()
            Um6Selected = UmToShow.FirstOrDefault()
            Um7Selected = UmToShow.FirstOrDefault()
            Um8Selected = UmToShow.FirstOrDefault()

            TrendingMeasure1Selected = TrendingMeasures1ToShow.FirstOrDefault()
            TrendingMeasure2Selected = TrendingMeasures2ToShow.FirstOrDefault()
            TrendingMeasure3Selected = TrendingMeasures3ToShow.FirstOrDefault()
            TrendingMeasure4Selected = TrendingMeasures4ToShow.FirstOrDefault()
            TrendingMeasure5Selected = TrendingMeasures5ToShow.FirstOrDefault()
            TrendingMeasure6Selected = TrendingMeasures6ToShow.FirstOrDefault()
            TrendingMeasure7Selected = TrendingMeasures7ToShow.FirstOrDefault()
            TrendingMeasure8Selected = TrendingMeasures8ToShow.FirstOrDefault()

            ' With no saved settings the defaults above remain in place.
            If Device.TrendMeasureSettingsList Is Nothing Then Exit Sub

            '' AFTER LOADER, LOAD UM SELECTION FROM SETTINGS
            For Each trendSetting In Device.TrendMeasureSettingsList

                oldValue = Nothing
                ' Index 3, for example, targets Um3Selected and TrendingMeasure3Selected. The
                ' lookup by Index returns the first setting with that index, so if two settings
                ' share an index, the first one's values are applied both times.
                SetObjectProperty("Um" + trendSetting.Index.ToString() + "Selected", Device.TrendMeasureSettingsList.FirstOrDefault(Function(p) p.Index.Equals(trendSetting.Index)).UnitOfMeasure, Nothing)
                ' If no entry of _trendingMeasuresFullToShow has the saved IdMeasure,
                ' FirstOrDefault yields Nothing and that is what gets assigned.
                SetObjectProperty("TrendingMeasure" + trendSetting.Index.ToString() + "Selected", _trendingMeasuresFullToShow.FirstOrDefault(Function(p) p.IdMisura.Equals(trendSetting.IdMeasure)), Nothing)


                oldProp = Me.GetType().GetProperty("TrendingMeasure" + trendSetting.Index.ToString() + "Selected")

                ' GetProperty returns Nothing for a property name that does not exist (an Index of
                ' 9, say), so GetValue then throws; the Catch logs it and the remaining settings
                ' are not applied.
                oldValue = CType(Me.GetType().GetProperty("TrendingMeasure" + trendSetting.Index.ToString() + "Selected").GetValue(Me, Nothing), Measure)

                ' Unlike the other calls, this passes the measure read back above as the third
                ' argument instead of Nothing; LoadPlotModelData later reads each shown measure's
                ' Tag as TrendGraphSettings.
                Me.SetObjectProperty("Tag", Device.TrendMeasureSettingsList.FirstOrDefault(Function(p) p.Index.Equals(trendSetting.Index)).MeasureSettings, oldValue)
                Me.SetObjectProperty("SelectedColor" + trendSetting.Index.ToString(), HexColorToMediaColor(Device.TrendMeasureSettingsList.FirstOrDefault(Function(p) p.Index.Equals(trendSetting.Index)).MeasureSettings.LineSerieColor), Nothing)
                Me.SetObjectProperty("LineSerieVisibility" + trendSetting.Index.ToString(), Device.TrendMeasureSettingsList.FirstOrDefault(Function(p) p.Index.Equals(trendSetting.Index)).MeasureSettings.IsLineVisible, Nothing)

            Next

        Catch ex As Exception
            ' Errors are logged and not rethrown, so a failure leaves the slots handled so far
            ' applied and the rest at their defaults.
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Filters sourceList to the measures whose UM equals um and puts a placeholder measure with id
    ''' -1 first. For example, a list with two "bar" measures and one "°C" measure, filtered by
    ''' "bar", gives three items: the placeholder, then the two "bar" measures.
    ''' </summary>
    Private Function GetMeasureListByUm(um As String, ByRef sourceList As ObservableCollection(Of Measure)) As Object
        Try
            Dim extractedList = New ObservableCollection(Of Measure)(From m In sourceList Where m.UM = um)
            extractedList.Insert(0, New Measure(_device.IdDispositivo, -1, Application.InteractionLayer.getResource("743")))


            Return extractedList
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
            ' On error the caller gets an empty collection, without the placeholder.
            Return New ObservableCollection(Of Measure)
        End Try
    End Function

    ''' <summary>
    ''' Configures the plot's look and legend and creates the time axis and the base value axis that
    ''' LoadPlotModelData later reconfigures and extends.
    ''' </summary>
    Private Sub SetUpPlotModel()
        Try
            PlotModel.PlotAreaBorderThickness = New OxyThickness(0, 0, 0, 0)
            PlotModel.DefaultFontSize = 14
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod())))
            PlotModel.Title = Application.InteractionLayer.getResource("20018")

            PlotModel.LegendTitle = Application.InteractionLayer.getResource("20019")
            PlotModel.LegendOrientation = LegendOrientation.Horizontal
            PlotModel.LegendPlacement = LegendPlacement.Outside
            PlotModel.LegendPosition = LegendPosition.TopLeft
            PlotModel.LegendBackground = OxyColor.FromAColor(200, OxyColors.White)
            PlotModel.LegendBorder = OxyColors.Black
            ' The 110-unit left and right padding leaves room beside the plot area for the extra
            ' value axes, which LoadPlotModelData offsets from each other in steps of 40.
            PlotModel.Padding = New OxyThickness(110, 0, 110, 0)

            ' Pan is disabled while plotting; StopPlottingData looks an axis up by key and turns
            ' pan back on.
            _dateAxis = New DateTimeAxis With {
            .Key = "xAxis",
            .Position = AxisPosition.Bottom, ' per orientamento
            .Title = Application.InteractionLayer.getResource("20020"),
            .StringFormat = "HH:mm:ss",
            .MajorGridlineStyle = LineStyle.Solid,
            .MinorGridlineStyle = LineStyle.Dot,
            .AxislineThickness = 2,
            .AxislineStyle = LineStyle.Solid,
            .IntervalType = DateTimeIntervalType.Milliseconds,
            .IsPanEnabled = False
        }

            PlotModel.Axes.Add(_dateAxis)

            ' Starts under the key "yAxis"; when user scales exist, LoadPlotModelData renames it
            ' to "yAxis_" plus ids and sets its range and title.
            _yAxis = New LinearAxis() With {
                .Key = "yAxis",
                .Position = AxisPosition.Left, ' per orientamento
                .StartPosition = 0,
                .MajorGridlineStyle = LineStyle.Solid,
                .MinorGridlineStyle = LineStyle.Dot,
                .AxislineStyle = LineStyle.Solid,
                .AxislineThickness = 2,
                .Title = Application.InteractionLayer.getResource("266"),
                .AxisTitleDistance = 1
                }



            PlotModel.Axes.Add(_yAxis)

            ' The handlers are attached to the newly created _yAxis instance.
            AddHandler _yAxis.AxisChanged, AddressOf CheckEventType
            AddHandler _yAxis.TransformChanged, AddressOf AdjustYExtent
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    Private Sub LoadPlotModelData()
        Try
            ' Axes and series are built only when the plot has no series yet; otherwise only the
            ' axis visibility is refreshed (Else branch).
            If PlotModel.Series.Count = 0 Then
                ' First add 
                _mDictScale = New Dictionary(Of String, List(Of String))
                PlotModel.InvalidatePlot(True)

                Dim yAxisName As String = "yAxis"

                Dim lineSerieColor As Color
                Dim axisIndex As Integer = 0
                Dim ts As TrendGraphSettings = Nothing
                Dim yAxis2 As LinearAxis = Nothing

                ' With nothing to show, the plot keeps no series, so the next call takes this
                ' branch again.
                If TrendingMeasuresShown Is Nothing OrElse TrendingMeasuresShown.Count = 0 Then Exit Sub

                ' User scales are grouped only when autoscale is off; with autoscale every series
                ' stays on the base axis.
                If Not _useAutoScale Then

                    For Each m In TrendingMeasuresShown

                        ' DirectCast throws if a measure's Tag is not a TrendGraphSettings, and
                        ' the Catch then aborts the whole load.
                        ts = DirectCast(m.Tag, TrendGraphSettings)
                        If ts.IsMeasureWithUserScaleApplied Then
                            If Not _mDictScale.ContainsKey(m.UM) Then
                                _mDictScale.Add(m.UM, New List(Of String))
                                ' Each entry has the form "min;max;color;ids". For a "bar" measure
                                ' with id 5, range 0 to 10 and colour FF0000, the entry is
                                ' "0;10;FF0000;5".
                                _mDictScale(m.UM).Add(ts.ValueRangeMin & ";" & ts.ValueRangeMax & ";" & ts.LineSerieColor & ";" & m.IdMisura)
                            Else
                                Dim found As Boolean = False
                                Dim index As Integer = 0
                                Dim storedString As String
                                For Each storedString In _mDictScale(m.UM)
                                    ' Measures with the same unit and the same min and max share
                                    ' one entry and therefore one axis; the entry keeps the colour
                                    ' of the first measure added.
                                    If (storedString.Split(";")(0) + storedString.Split(";")(1)).Equals(ts.ValueRangeMin.ToString() + ts.ValueRangeMax.ToString()) Then
                                        ' Continuing the example, a second "bar" measure with id 7
                                        ' and range 0 to 10 turns the entry into
                                        ' "0;10;FF0000;5@7".
                                        storedString &= "@" & m.IdMisura
                                        _mDictScale(m.UM)(index) = storedString
                                        found = True
                                        Exit For
                                    End If
                                    index = index + 1
                                Next
                                If Not found Then
                                    _mDictScale(m.UM).Add(ts.ValueRangeMin & ";" & ts.ValueRangeMax & ";" & ts.LineSerieColor & ";" & m.IdMisura)
                                End If
                            End If
                        End If
                    Next


                    ' axisIndex counts entries across all units, so exactly one entry, the first
                    ' one, gets axisIndex 0 and i 0.
                    axisIndex = -1
                    Dim visibilityAxe As Boolean = False
                    Dim yPosition As AxisPosition = AxisPosition.Left

                    Dim leftAxisCounter As Integer = 0
                    Dim rightAxisCounter As Integer = 0

                    If _mDictScale.Count > 0 Then

                        For Each elem In _mDictScale

                            For i As Integer = 0 To elem.Value.Count - 1

                                visibilityAxe = False
                                visibilityAxe = GetAxeVisibilityFromMeasure(elem.Value, i)

                                axisIndex = axisIndex + 1

                                ' The first entry reuses the base _yAxis instead of adding an
                                ' axis.
                                If axisIndex = 0 And i = 0 Then

                                    _yAxis.Title = elem.Key
                                    _yAxis.AxisTitleDistance = 1
                                    ' For the entry above, the key becomes "yAxis_5@7"; series are
                                    ' later bound to it by splitting that suffix on "@".
                                    _yAxis.Key = "yAxis_" + elem.Value(i).Split(";")(3)
                                    ' The min and max strings are converted to Double implicitly;
                                    ' a non-numeric part throws and is logged by the Catch.
                                    _yAxis.Minimum = elem.Value(i).Split(";")(0)
                                    _yAxis.Maximum = elem.Value(i).Split(";")(1)
                                    ' The padding is the range times 0.25, e.g. 2.5 for a range of
                                    ' 0 to 10, applied equally to both ends.
                                    _yAxis.MinimumPadding = (_yAxis.Maximum - _yAxis.Minimum) * 0.25
                                    _yAxis.MaximumPadding = _yAxis.MinimumPadding
                                    lineSerieColor = HexColorToMediaColor(elem.Value(i).Split(";")(2))
                                    _yAxis.AxislineColor = OxyColor.FromRgb(lineSerieColor.R, lineSerieColor.G, lineSerieColor.B)

                                    Dim measures = From m In TrendingMeasuresShown
                                                    Where elem.Value(i).Split(";")(3).Split("@"c).Contains(m.IdMisura.ToString())

                                    ' For the base axis, visibility also requires every measure on
                                    ' it to have a visible line, so hiding any of them hides the
                                    ' axis.
                                    For Each measure In measures
                                        visibilityAxe = visibilityAxe And DirectCast(measure.Tag, TrendGraphSettings).IsLineVisible
                                    Next


                                    _yAxis.IsAxisVisible = visibilityAxe

                                Else
                                    ' Extra axes alternate sides, starting on the right. Trace:
                                    ' axisIndex 1 is right at distance 0, 2 is left at 40, 3 is
                                    ' right at 40, 4 is left at 80. Left axes are offset because
                                    ' the base axis occupies left distance 0.
                                    yPosition = If(yPosition = AxisPosition.Right, AxisPosition.Left, AxisPosition.Right)

                                    If yPosition = AxisPosition.Left Then
                                        leftAxisCounter = leftAxisCounter + 40
                                    Else
                                        ' The first right-hand axis sits directly against the plot
                                        ' area, so the right counter grows only from the second
                                        ' right-hand axis onward.
                                        If axisIndex > 1 Then rightAxisCounter = rightAxisCounter + 40
                                    End If

                                    lineSerieColor = HexColorToMediaColor(elem.Value(i).Split(";")(2))
                                    yAxis2 = New LinearAxis With {
                                    .Key = "yAxis_" + elem.Value(i).Split(";")(3),
                                    .Position = yPosition,
                                    .StartPosition = 0,
                                    .AxisDistance = If(yPosition = AxisPosition.Left,
                                                            leftAxisCounter,
                                                            rightAxisCounter),
                                    .Minimum = elem.Value(i).Split(";")(0),
                                    .Maximum = elem.Value(i).Split(";")(1),
                                    .MinimumPadding = (.Maximum - .Minimum) * 0.25,
                                    .MaximumPadding = .MinimumPadding,
                                    .AxislineStyle = LineStyle.Solid,
                                    .AxislineThickness = 2,
                                    .AxislineColor = OxyColor.FromRgb(lineSerieColor.R, lineSerieColor.G, lineSerieColor.B),
                                    .IsAxisVisible = visibilityAxe,
                                    .MajorGridlineColor = .AxislineColor,
                                    .MajorGridlineStyle = LineStyle.None,
                                    .MinorGridlineStyle = LineStyle.None,
                                    .Title = elem.Key,
                                    .AxisTitleDistance = 1
                                }
                                    PlotModel.Axes.Add(yAxis2)
                                End If


                            Next


                        Next
                    End If
                End If

                ' One series is created per shown measure; a measure with no user scale goes to
                ' the base axis.
                For Each m In TrendingMeasuresShown
                    ' Series are matched by their Tag, which holds the measure id, so a measure
                    ' that already has a series is skipped.
                    Dim idx = PlotModel.Series.ToList().FindIndex(Function(p) DirectCast(p.Tag, Nullable(Of Long)).Equals(m.IdMisura))
                    If idx >= 0 Then Continue For


                    If _mDictScale.Count > 0 Then
                        ' Substring(6) strips "yAxis_", and the split makes the match exact by id,
                        ' so id 5 does not match a key listing only 15.
                        Dim scaleAxis = PlotModel.Axes.ToList().FirstOrDefault(Function(p) p.Key IsNot Nothing AndAlso p.Key.StartsWith("yAxis_") AndAlso p.Key.Substring(6).Split("@"c).Contains(m.IdMisura.ToString()))
                        ' A measure without its own scale goes on _yAxis, which may already have
                        ' been renamed above, so it shares the first scaled axis.
                        yAxisName = If(scaleAxis Is Nothing, _yAxis.Key, scaleAxis.Key)
                    End If
                    ' Black is the default when the saved colour is missing or shorter than six
                    ' characters.
                    Dim xMl = New Color()
                    lineSerieColor = xMl
                    lineSerieColor.R = 0
                    lineSerieColor.G = 0
                    lineSerieColor.B = 0
                    If Not String.IsNullOrEmpty(DirectCast(m.Tag, TrendGraphSettings).LineSerieColor) AndAlso DirectCast(m.Tag, TrendGraphSettings).LineSerieColor.Length >= 6 Then
                        lineSerieColor = HexColorToMediaColor(DirectCast(m.Tag, TrendGraphSettings).LineSerieColor)
                    End If


                    ' Tag carries the measure id so that UpdatePlotModelData can route each
                    ' incoming sample to this series.
                    Dim lineSerie As New LineSeries With {
                        .Tag = m.IdMisura,
                        .YAxisKey = yAxisName,
                        .StrokeThickness = 3, ' thickness of series
                        .MarkerSize = 3,
                        .MinimumSegmentLength = 2,
                        .MarkerStroke = OxyColor.FromAColor(0, OxyColors.Black),
                        .Color = OxyColor.FromRgb(lineSerieColor.R, lineSerieColor.G, lineSerieColor.B),
                        .MarkerType = MarkerType.None,
                        .CanTrackerInterpolatePoints = False,
                        .Title = m.DescrizioneBreve,
                        .InterpolationAlgorithm = Nothing,
                        .IsVisible = DirectCast(m.Tag, TrendGraphSettings).IsLineVisible
                    }
                    PlotModel.Series.Add(lineSerie)
                Next

            Else
                SetAllAxesVisibility(ExecuteOperationFor.Measures)
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Appends one sample per traced measure from TrendingMeasures to the series whose Tag equals
    ''' the entry's key; entries without a matching series are ignored.
    ''' </summary>
    Public Sub UpdatePlotModelData()
        Try
            Dim xValue2 As Double
            Dim lineSerie As LineSeries = Nothing

            If Not PlotModel.Series Is Nothing Then
                ' The Count is used as a Boolean, so any nonzero count passes.
                If PlotModel.Series.Count Then

                    Dim xValue As Double
                    ' All points appended in one call share the same timestamp, so samples taken
                    ' together line up vertically.
                    xValue = OxyPlot.Axes.DateTimeAxis.ToDouble(DateTime.Now)

                    For Each m In TrendingMeasures

                        Dim idx = PlotModel.Series.ToList().FindIndex(Function(p) DirectCast(p.Tag, Nullable(Of Long)).Equals(CType(m.Key, Nullable(Of Long))))

                        If idx >= 0 Then
                            lineSerie = DirectCast(PlotModel.Series(idx), LineSeries)
                            ' Points accumulate in the series and are never removed here.
                            lineSerie.Points.Add(New DataPoint(xValue, CType(m.Value.Value, Double)))
                        End If
                    Next

                    Dim dummyDate As Date = Date.FromOADate(xValue)

                    ' Test code
                    xValue2 = dummyDate.AddMilliseconds(-1000).ToOADate()

                End If

            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub


    ''' <summary>
    ''' Ends a plotting run. Outside a disconnection it also queues a cancel request, and in every
    ''' case it clears the shown values, re-enables panning on the time axis and clears the min/max
    ''' annotations.
    ''' </summary>
    Private Sub StopPlottingData(Optional isDisconnection As Boolean = False)
        Try

            Dim item As QueueItem

            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod())))


            ' Without a device nothing is changed.
            If _device IsNot Nothing Then

                IsStartEnabled = True
                AnnotationsInChart = True

                ' On disconnection no cancel item is queued.
                If Not isDisconnection Then
                    item = New QueueItem(QueueItem.ITEM_TYPE.CANCEL)
                    _requestQueue.enqueue(item)
                End If

                ClearUIShownValues()

                ' If no axis has the expected key, FirstOrDefault returns Nothing and setting
                ' IsPanEnabled throws; the Catch logs it and the annotation and start-button steps
                ' are skipped.
                PlotModel.Axes.FirstOrDefault(Function(p) p.Key.Equals(OXY_PLOT_AXES_NAME.X.ToString())).IsPanEnabled = True

                SetMinMaxAnnotationsOnSeries(Nothing)

                ' A disconnection overrides the earlier enabling, leaving Start disabled.
                If isDisconnection Then IsStartEnabled = False

            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

#End Region

End Class
