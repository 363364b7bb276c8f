' Loads a user-chosen .dat measurement file into the trend chart's OxyPlot model and keeps the
' main y axis fitted to the data. The file is read line by line: a "#" header line is validated
' first, then each "@" line starts a new LineSeries with its own y axis, and each two-field line
' after it becomes a point of that series. A series' y axis is zoomed to its data (SetAxisMargins)
' only once the next header or the end of the file shows the series is complete. CheckEventType
' and AdjustYExtent share _useAutoScale, _autoZoom and the cached
' _currentYDataMin/_currentYDataMax so that automatic and manual zooms of _yAxis do not fight.
' Series and pickers take colours by index from _colorItems, so LoadColorPickerColors has to run
' before data is loaded or picker defaults are set.
Imports System.Globalization
Imports OxyPlot
Imports OxyPlot.Axes
Imports OxyPlot.Series
Imports Common
Imports System.Collections.ObjectModel
Imports Xceed.Wpf.Toolkit
Imports Microsoft.Win32
Imports System.Windows.Media
Imports System.Windows
Imports System.Text.RegularExpressions
Imports System.Reflection

Partial Public Class ViewModelTrend
    Inherits BaseViewModel

    ''' <summary>
    ''' Runs on the load command: it asks for a file, may clear the chart after asking the user,
    ''' then adds one series per "@" section. Any exception is only logged, so series already added
    ''' stay on the chart.
    ''' </summary>
    Public Sub LoadChartsData_Execute()

        Dim file As String = String.Empty
        Dim sr As IO.StreamReader = Nothing
        Dim fields() As String
        Dim line As String = ""
        Dim counter As Integer = 0, serieCounter As Integer = 0
        Dim measName As String = String.Empty
        Dim secondXAxis As Axis = Nothing
        Dim lastYAxis As Axis = Nothing
        ' Series attach to the axis keyed "xAxis" unless a secondary time axis is created below,
        ' which then replaces this key for the rest of the call.
        Dim xAxisKey As String = "xAxis"
        Dim dtKey As String = String.Empty
        ' Stays True only while no "@" section has been handled; the first section turns it off,
        ' so at most one secondary time axis is added per call.
        Dim firstSPselected As Boolean = True
        Dim serie As LineSeries = Nothing
        ' Only the flip below uses this, so the starting value matters just when the chart has no
        ' LinearAxis yet: Left flips to Right.
        Dim yAxisPosition As AxisPosition = AxisPosition.Left
        ' The distances start at zero on each call and grow by 40 per added axis, so axes on the
        ' same side do not overlap.
        Dim leftYAxisDistance As Integer = 0
        Dim rightYAxisDistance As Integer = 0
        Try
            'search for .dat file by user
            Dim openFileDlg As FileDialog = New OpenFileDialog With {
                .InitialDirectory = UserDefaultSaveFolder,
                .DefaultExt = ".dat",
                .Filter = "DAT files (*.dat)|*.dat"
            }
            ' ShowDialog returns a nullable Boolean; Cancel or closing the dialog gives False and
            ' nothing is loaded.
            If openFileDlg.ShowDialog() Then
                'set new user default save folder location with the one chosen now
                UserDefaultSaveFolder = IO.Path.GetDirectoryName(openFileDlg.FileName)
                'get the file name
                file = openFileDlg.FileName
                ' Any Exit Sub inside the Try still runs the Finally block, so the reader opened
                ' below is disposed on every early exit.
                If Not IO.File.Exists(file) Then
                    Exit Sub
                End If

                sr = New IO.StreamReader(file)
                'get first line
                line = sr.ReadLine()
                ' An empty file has already given Nothing from ReadLine; it is reported here and
                ' never reaches the loop.
                Dim fInfo As New IO.FileInfo(file)
                If fInfo.Length = 0 Then
                    System.Windows.MessageBox.Show(Application.InteractionLayer.getResource("20060"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
                    Exit Sub
                End If
                ' Reading stops at the end of the file or at the first empty line, and anything
                ' after a blank line is ignored.
                While line IsNot Nothing AndAlso Not line = String.Empty
                    ' The counter is raised after this check, so the header rules apply to the
                    ' first line only.
                    If counter = 0 Then 'expected a line with the serial number, as first line
                        ' The first line must start with "#" and have exactly two ";" fields, the
                        ' second containing "SN ". Its text after the first three characters is
                        ' parsed below as the number of measures.
                        If Not line.StartsWith("#") OrElse line.Split(";").Count <> 2 OrElse Not line.Split(";")(1).Contains("SN ") Then
                            System.Windows.MessageBox.Show(Application.InteractionLayer.getResource("20061"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
                            Exit Sub
                        End If
                        ' Lazy match of the first text in angle brackets; Value keeps the
                        ' brackets, and the check below only needs Device.CodiceModello to appear
                        ' somewhere inside.
                        Dim serialNumber As Match = Regex.Match(line, "\<(.*?)\>")
                        If Not serialNumber.Success Then
                            System.Windows.MessageBox.Show(Application.InteractionLayer.getResource("20062"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
                            Exit Sub
                        End If
                        If Not serialNumber.Value.Contains(Device.CodiceModello) Then
                            System.Windows.MessageBox.Show(Application.InteractionLayer.getResource("20063"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
                            Exit Sub
                        End If
                        ' If the chart already holds series, the user may replace them. Answering
                        ' No keeps them, and the new series are added next to them.
                        If PlotModel.Series IsNot Nothing AndAlso PlotModel.Series.Count > 0 Then
                            If System.Windows.MessageBox.Show(Application.InteractionLayer.getResource("20064"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                                'remove every serie and axis from plot model
                                If PlotModel.Annotations IsNot Nothing Then PlotModel.Annotations.Clear()
                                PlotModel.Series.Clear()
                                PlotModel.ResetAllAxes()
                                PlotModel.Axes.Clear()
                                SetUpPlotModel()
                            End If
                        End If
                        'if more than 8 measures would be present on chart, 
                        'ask user if wants to load anyway: in case yes, previous loaded measures are removed, and there will be
                        'only last loaded measures
                        If (PlotModel.Series.Count + Integer.Parse(line.Split(";")(1).Substring(3))) > 8 Then
                            If System.Windows.MessageBox.Show(String.Format(Application.InteractionLayer.getResource("20065"), Integer.Parse(line.Split(";")(1).Substring(3))), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.No Then
                                Exit Sub
                            End If
                            If PlotModel.Annotations IsNot Nothing Then PlotModel.Annotations.Clear()
                            PlotModel.Series.Clear()
                            PlotModel.ResetAllAxes()
                            PlotModel.Axes.Clear()
                            SetUpPlotModel()
                        End If
                        ' The header line still continues through the checks below, but its "#"
                        ' prefix keeps it out of both the "@" branch and the point branch.
                        counter += 1
                    End If

                    If line.StartsWith("@") Then 'the header line of each SP has to begin with "@"
                        ' The time of day with seconds, added to every y axis key of this load so
                        ' axes from different loads of the same measure name get different keys.
                        dtKey = DateTime.Now.ToString("HHmmss")
                        'need to set measure name and reload axes based on it
                        measName = line.Split(";")(0).Replace("@", "")
                        _dateAxis.IsPanEnabled = True
                        ' On an empty chart the first section reuses the existing _yAxis and keeps
                        ' the default x axis key. firstSPselected is cleared so later sections do
                        ' not add a secondary time axis.
                        If PlotModel.Series.Count = 0 Then
                            'classic setup for the first selected serie
                            firstSPselected = False
                            serieCounter = 0
                            _yAxis.AxisTitleDistance = 1
                            _yAxis.Title = measName
                            _yAxis.Key = "yAxis_" & measName & "_" & dtKey
                            ' serieCounter is 0 here, so the first series always gets the first
                            ' colour in _colorItems.
                            _yAxis.AxislineColor = OxyColor.FromRgb(_colorItems(serieCounter).Color.Value.R, _colorItems(serieCounter).Color.Value.G, _colorItems(serieCounter).Color.Value.B)
                            _yAxis.IsAxisVisible() = True
                        Else
                            ' When the chart already had series before this load, every section of
                            ' this file is put on a secondary bottom time axis drawn 40 units
                            ' below the main one. The main axis loses its title.
                            If firstSPselected Then
                                Dim newDateAxis As New DateTimeAxis
                                newDateAxis.Key = "xAxisSec"
                                newDateAxis.Position = AxisPosition.Bottom
                                newDateAxis.AxisDistance = 40
                                newDateAxis.AxislineColor = OxyColors.Red
                                newDateAxis.StringFormat = "HH:mm:ss"
                                newDateAxis.MajorGridlineStyle = LineStyle.Solid
                                newDateAxis.MinorGridlineStyle = LineStyle.Dot
                                newDateAxis.AxislineThickness = 2
                                newDateAxis.AxislineStyle = LineStyle.Solid
                                newDateAxis.IntervalType = DateTimeIntervalType.Milliseconds
                                newDateAxis.IsPanEnabled = True
                                secondXAxis = newDateAxis
                                PlotModel.Axes.Add(secondXAxis)
                                PlotModel.Axes(0).Title = String.Empty
                                xAxisKey = secondXAxis.Key
                                firstSPselected = False
                            End If

                            ' The new axis goes on the side opposite the last LinearAxis in the
                            ' axes list. Example: last one Left, new one Right.
                            Dim countYAxes As Integer = PlotModel.Axes.Where(Function(a) TypeOf a Is LinearAxis).Count
                            If countYAxes > 0 Then 'there's already at least one SP on chart
                                yAxisPosition = PlotModel.Axes.Where(Function(a) TypeOf a Is LinearAxis).ElementAtOrDefault(countYAxes - 1).Position
                            End If

                            serieCounter = PlotModel.Series.Count
                            yAxisPosition = If(yAxisPosition = AxisPosition.Right, AxisPosition.Left, AxisPosition.Right)

                            ' Example with an existing left axis: countYAxes 1 gives a right axis
                            ' at distance 0, countYAxes 2 a left axis at 40, and countYAxes 3 a
                            ' right axis at 40. The right distance only starts growing once more
                            ' than two linear axes exist.
                            If yAxisPosition = AxisPosition.Left Then
                                leftYAxisDistance += 40
                            Else
                                If countYAxes > 2 Then
                                    rightYAxisDistance += 40
                                End If
                            End If

                            'set the axis margins here as the previous serie data is completely loaded when the header of the new serie comes here
                            SetAxisMargins(lastYAxis, serie)
                            Dim yAxisNew As New LinearAxis
                            yAxisNew.Key = "yAxis_" & measName & "_" & dtKey
                            yAxisNew.Position = yAxisPosition
                            yAxisNew.AxisDistance = If(yAxisPosition = AxisPosition.Left, leftYAxisDistance, rightYAxisDistance)
                            yAxisNew.StartPosition = 0.0
                            yAxisNew.AxislineStyle = LineStyle.Solid
                            yAxisNew.AxislineThickness = 2
                            ' The colour index is the number of series already on the chart. It
                            ' matches the picker defaults set in LoadDefaultColorForPickers and
                            ' stays within the 20 entries of _colorItems.
                            yAxisNew.AxislineColor = OxyColor.FromRgb(_colorItems(serieCounter).Color.Value.R, _colorItems(serieCounter).Color.Value.G, _colorItems(serieCounter).Color.Value.B)
                            yAxisNew.IsAxisVisible() = True
                            yAxisNew.MajorGridlineStyle = LineStyle.None
                            yAxisNew.MinorGridlineStyle = LineStyle.None
                            yAxisNew.Title = measName
                            yAxisNew.AxisTitleDistance = 1
                            lastYAxis = yAxisNew
                            PlotModel.Axes.Add(lastYAxis)
                        End If

                        ' A new series is created for every "@" line, and the point lines that
                        ' follow are added to it until the next header.
                        serie = New LineSeries()
                        serie.Tag = "LoadedSerie"
                        serie.YAxisKey = "yAxis_" & measName & "_" & dtKey
                        serie.XAxisKey = xAxisKey
                        serie.StrokeThickness = 3
                        serie.MarkerSize = 3
                        serie.MinimumSegmentLength = 2
                        ' A fully transparent stroke, so markers draw no outline.
                        serie.MarkerStroke = OxyColor.FromAColor(0, OxyColors.Black)
                        ' The series colour is copied from whichever axis is last in the list.
                        ' That is the y axis just added in the branch above.
                        serie.Color = PlotModel.Axes(PlotModel.Axes.Count - 1).AxislineColor
                        serie.MarkerType = MarkerType.None
                        serie.CanTrackerInterpolatePoints = False
                        serie.Title = measName
                        serie.InterpolationAlgorithm = Nothing
                        serie.IsVisible = True
                        PlotModel.Series.Add(serie)

                        counter += 1

                        'read the next line
                        line = sr.ReadLine
                        Continue While
                    End If
                    fields = line.Split(";")
                    ' Lines with any other number of fields, or other "#" lines, are skipped
                    ' without error. A point line before any "@" line finds serie still Nothing,
                    ' and the load stops in the Catch.
                    If Not line.StartsWith("#") AndAlso Not line.StartsWith("@") AndAlso fields.Length = 2 Then
                        'must be a point
                        'add point in serie
                        Dim x As Double = DateTimeAxis.ToDouble(Date.ParseExact(fields(0), "yyyy/MM/dd HH:mm:ss.fff", CultureInfo.InvariantCulture))
                        ' The VB string-to-Double conversion follows the current culture, so the
                        ' decimal separator in the file must match it.
                        Dim y As Double = CType(fields(1), Double)
                        serie.Points.Add(New DataPoint(x, y))
                    End If
                    line = sr.ReadLine
                End While
                'load of a measure has just ended
                'call here the method that sets the margins of its yAxis
                SetAxisMargins(lastYAxis, serie)
                ' Passing True makes OxyPlot refresh its data before redrawing, so the added
                ' points show.
                PlotModel.InvalidatePlot(True)
            End If
        Catch ex As Exception
            _log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}")
        Finally
            If sr IsNot Nothing Then sr.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Zooms one y axis to the range of one series' Y values with padding. Example: Y from 10 to 30
    ''' gives delta 20 and margins 5, so the range is 5 to 35. A flat series at 50 gets margins 10,
    ''' so 40 to 60. A flat series at 0 gets margins 20.
    ''' </summary>
    Private Sub SetAxisMargins(yAxis As LinearAxis, seriesLoaded As LineSeries)
        Dim newMax As Double = Double.MinValue
        Dim newMin As Double = Double.MaxValue
        Dim points As List(Of DataPoint) = Nothing
        Dim delta As Double
        Dim margins As Double
        Try
            ' Does nothing for a missing axis or an empty series. A Nothing series throws here and
            ' is only logged.
            If yAxis IsNot Nothing AndAlso seriesLoaded.Points IsNot Nothing AndAlso seriesLoaded.Points.Count > 0 Then
                ' After sorting by Y the first point holds the minimum and the last point the
                ' maximum.
                points = seriesLoaded.Points.OrderBy(Function(p) p.Y).ToList
                If points.First.Y < newMin Then newMin = points.First.Y
                If points.Last.Y > newMax Then newMax = points.Last.Y
                delta = newMax - newMin
                margins = If(delta = 0, If(newMax <> 0, newMax * 0.2, 20), delta * 0.25)
                yAxis.Zoom(newMin - margins, newMax + margins)
            End If
        Catch ex As Exception
            _log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub
    ''' <summary>
    ''' Switches the automatic fitting of _yAxis on and off. A reset restores it, and a user zoom or
    ''' pan stops it until the next reset.
    ''' </summary>
    Private Sub CheckEventType(sender As Object, e As AxisChangedEventArgs)
        If _useAutoScale AndAlso e.ChangeType = AxisChangeTypes.Reset Then
            ' Resetting the cache makes sure AdjustYExtent does not exit early on its
            ' unchanged-data check.
            _currentYDataMin = Double.MaxValue
            _currentYDataMax = Double.MinValue
            ' Removing before adding keeps the handler attached only once however many resets
            ' happen.
            RemoveHandler _yAxis.TransformChanged, AddressOf AdjustYExtent
            AddHandler _yAxis.TransformChanged, AddressOf AdjustYExtent
        ElseIf _useAutoScale AndAlso (e.ChangeType = AxisChangeTypes.Zoom Or e.ChangeType = AxisChangeTypes.Pan) Then
            ' _autoZoom is set by AdjustYExtent just before its own Zoom call, so a zoom with the
            ' flag set is treated as automatic. The flag is cleared and the handler stays
            ' attached.
            If _autoZoom Then
                _autoZoom = False
                Exit Sub
            End If
            RemoveHandler _yAxis.TransformChanged, AddressOf AdjustYExtent
        End If
    End Sub
    ''' <summary>
    ''' Called on _yAxis transform changes. It fits _yAxis to the Y values of all series whose
    ''' points lie in the visible range of _dateAxis.
    ''' </summary>
    Private Sub AdjustYExtent(sender As [Object], e As EventArgs)
        ' It also exits when _yAxis's data minimum and maximum equal the cached pair, meaning no
        ' fit is needed since the last one.
        If Not _useAutoScale OrElse _dateAxis Is Nothing OrElse _yAxis Is Nothing OrElse PlotModel.Series.Count <= 0 OrElse (_yAxis.DataMinimum = _currentYDataMin) And (_yAxis.DataMaximum = _currentYDataMax) Then Exit Sub
        Dim axis As DateTimeAxis = Me._dateAxis
        Dim lowerXOrdinate As Double = axis.ActualMinimum
        Dim upperXOrdinate As Double = axis.ActualMaximum
        Dim newMax As Double = Double.MinValue
        Dim newMin As Double = Double.MaxValue
        Dim points As List(Of DataPoint)
        ' Every series must be a LineSeries for this cast; points are filtered by the visible x
        ' range, then sorted so the first and last give the minimum and maximum.
        For Each serie As LineSeries In PlotModel.Series
            points = serie.Points.FindAll(Function(p) p.X >= lowerXOrdinate AndAlso p.X <= upperXOrdinate).OrderBy(Function(p) p.Y).ToList
            If points IsNot Nothing AndAlso points.Count > 0 Then If points.First.Y < newMin Then newMin = points.First.Y
            If points IsNot Nothing AndAlso points.Count > 0 Then If points.Last.Y > newMax Then newMax = points.Last.Y
        Next
        ' If no point lies in the visible range, newMin stays above newMax and the axis is left as
        ' it is.
        If newMin > newMax Then Exit Sub
        Dim delta As Double = newMax - newMin
        ' Same padding rule as SetAxisMargins: a quarter of the range, or 20% of a flat value, or
        ' 20 for a flat zero.
        Dim margins As Double = If(delta = 0, If(newMax <> 0, newMax * 0.2, 20), delta * 0.25)
        _currentYDataMin = _yAxis.DataMinimum
        _currentYDataMax = _yAxis.DataMaximum
        ' Set before zooming, so CheckEventType sees the resulting zoom as automatic and does not
        ' detach this handler.
        _autoZoom = True
        _yAxis.Zoom(newMin - margins, newMax + margins)
    End Sub
    ''' <summary>
    ''' Blanks the eight displayed measure values, one per possible series.
    ''' </summary>
    Private Sub ClearUIShownValues()
        Try
            _log.Info($"{Utility.whoIAm(MethodBase.GetCurrentMethod)}")

            TrendingMeasure1Value = String.Empty
            TrendingMeasure2Value = String.Empty
            TrendingMeasure3Value = String.Empty
            TrendingMeasure4Value = String.Empty
            TrendingMeasure5Value = String.Empty
            TrendingMeasure6Value = String.Empty
            TrendingMeasure7Value = String.Empty
            TrendingMeasure8Value = String.Empty
        Catch ex As Exception
            _log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub
    ''' <summary>
    ''' The list order fixes the colours: the n-th series on the chart and picker n both use index
    ''' n-1.
    ''' </summary>
    Private Sub LoadColorPickerColors()
        Try
            'create 20 colors automatically assigned to measures as this page loads based on the order in which sp will be selected
            _colorItems = New ObservableCollection(Of ColorItem)
            _colorItems.Add(New ColorItem(Colors.Black, "Black"))
            _colorItems.Add(New ColorItem(Colors.Blue, "Blue"))
            _colorItems.Add(New ColorItem(Colors.Chocolate, "Chocolate"))
            _colorItems.Add(New ColorItem(Colors.DarkRed, "DarkRed"))
            _colorItems.Add(New ColorItem(Colors.DeepPink, "DeepPink"))
            _colorItems.Add(New ColorItem(Colors.DeepSkyBlue, "DeepSkyBlue"))
            _colorItems.Add(New ColorItem(Colors.Orange, "Orange"))
            _colorItems.Add(New ColorItem(Colors.Green, "Green"))
            _colorItems.Add(New ColorItem(Colors.Gold, "Gold"))
            _colorItems.Add(New ColorItem(Colors.Fuchsia, "Fuchsia"))
            _colorItems.Add(New ColorItem(Colors.Gray, "Gray"))
            _colorItems.Add(New ColorItem(Colors.LightBlue, "LightBlue"))
            _colorItems.Add(New ColorItem(Colors.Lime, "Lime"))
            _colorItems.Add(New ColorItem(Colors.Olive, "Olive"))
            _colorItems.Add(New ColorItem(Colors.OrangeRed, "OrangeRed"))
            _colorItems.Add(New ColorItem(Colors.Pink, "Pink"))
            _colorItems.Add(New ColorItem(Colors.Purple, "Purple"))
            _colorItems.Add(New ColorItem(Colors.Red, "Red"))
            _colorItems.Add(New ColorItem(Colors.Salmon, "Salmon"))
            _colorItems.Add(New ColorItem(Colors.Yellow, "Yellow"))
        Catch ex As Exception
            _log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' Needs _colorItems filled first. Before that, the index access throws and is only logged.
    ''' </summary>
    Private Sub LoadDefaultColorForPickers()
        Try
            'initially, load the default set of colors for 8 color pickers
            SelectedColor1 = _colorItems(0).Color
            SelectedColor2 = _colorItems(1).Color
            SelectedColor3 = _colorItems(2).Color
            SelectedColor4 = _colorItems(3).Color
            SelectedColor5 = _colorItems(4).Color
            SelectedColor6 = _colorItems(5).Color
            SelectedColor7 = _colorItems(6).Color
            SelectedColor8 = _colorItems(7).Color
        Catch ex As Exception
            _log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub


End Class
