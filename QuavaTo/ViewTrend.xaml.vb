' Drives a live trend chart in WPF, with localized captions and per-series color and range
' settings. On Loaded it creates a fresh ViewModelTrend as DataContext and fills every caption
' from the interaction layer's resources. The color pickers and range spinners write into the view
' model's shown measures. A per-frame rendering hook, attached in the constructor, reattached on
' Loaded and detached on Unloaded, redraws at most every 150 ms while the graph runs, scrolling
' the time axis to the latest three time bases. Each handler logs exceptions instead of rethrowing
' them.
Imports System.Windows
Imports System.Windows.Media
Imports Common

Public Class ViewTrend

    Private _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    Private _viewModel As ViewModelTrend
    ''' <summary>
    ''' Started in the constructor and never reset; the rendering throttle compares its elapsed
    ''' milliseconds against lastUpdateMilliSeconds.
    ''' </summary>
    Private stopW As System.Diagnostics.Stopwatch = New System.Diagnostics.Stopwatch()
    Private frameCounter As Long
    ''' <summary>
    ''' Elapsed stopwatch time of the last completed redraw; starting at zero, the first redraw
    ''' waits until 150 ms have elapsed.
    ''' </summary>
    Private lastUpdateMilliSeconds As Long

    Public Sub New()
        ' Attached before the view model exists; the handler does nothing until Loaded sets
        ' _viewModel.
        AddHandler CompositionTarget.Rendering, AddressOf CompositionTargetRendering
        stopW.Start()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Private Sub ViewTrend_Unloaded(sender As Object, e As RoutedEventArgs) Handles Me.Unloaded
        ' CompositionTarget.Rendering is a static event, so detaching stops per-frame calls once
        ' the view leaves the tree.
        RemoveHandler CompositionTarget.Rendering, AddressOf CompositionTargetRendering
    End Sub

    Private Sub ViewTrend_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Removing first keeps a single subscription whether the constructor's or an earlier
        ' Loaded's handler is still attached; removing an unattached handler does nothing.
        RemoveHandler CompositionTarget.Rendering, AddressOf CompositionTargetRendering
        AddHandler CompositionTarget.Rendering, AddressOf CompositionTargetRendering
        Try
            ' Each load builds a new view model, so state from an earlier load is not kept.
            _viewModel = New ViewModelTrend
            DataContext = _viewModel
            LabelDevice.Content = Application.InteractionLayer.getResource("159")
            LabelIntTime.Content = Application.InteractionLayer.getResource("20013")
            ButtonStart.Content = Application.InteractionLayer.getResource("20014")
            ButtonStop.Content = Application.InteractionLayer.getResource("969")
            TextBlockSeriesShowHide.Text = Application.InteractionLayer.getResource("20038")
            TextBlockAutoScale.Text = Application.InteractionLayer.getResource("20039")

            ' The resource is a format pattern whose {0} placeholder receives a line break.
            LabelInstruction.Text = String.Format(Application.InteractionLayer.getResource("20015"), System.Environment.NewLine)
            ButtonSaveGraph.Content = Application.InteractionLayer.getResource("20016")
            ButtonResetPosition.Content = Application.InteractionLayer.getResource("20017")
            CheckBoxMinMaxVisibilityText.Text = Application.InteractionLayer.getResource("20057")

            ButtonSaveGraphData.Content = Application.InteractionLayer.getResource("20058")
            ButtonLoadGraphData.Content = Application.InteractionLayer.getResource("20059")

            ' The eight value-range groups share the same three captions.
            LabelVR1.Content = Application.InteractionLayer.getResource("20040")
            LabelVR1Min.Content = Application.InteractionLayer.getResource("393")
            LabelVR1Max.Content = Application.InteractionLayer.getResource("394")

            LabelVR2.Content = Application.InteractionLayer.getResource("20040")
            LabelVR2Min.Content = Application.InteractionLayer.getResource("393")
            LabelVR2Max.Content = Application.InteractionLayer.getResource("394")

            LabelVR3.Content = Application.InteractionLayer.getResource("20040")
            LabelVR3Min.Content = Application.InteractionLayer.getResource("393")
            LabelVR3Max.Content = Application.InteractionLayer.getResource("394")

            LabelVR4.Content = Application.InteractionLayer.getResource("20040")
            LabelVR4Min.Content = Application.InteractionLayer.getResource("393")
            LabelVR4Max.Content = Application.InteractionLayer.getResource("394")

            LabelVR5.Content = Application.InteractionLayer.getResource("20040")
            LabelVR5Min.Content = Application.InteractionLayer.getResource("393")
            LabelVR5Max.Content = Application.InteractionLayer.getResource("394")

            LabelVR6.Content = Application.InteractionLayer.getResource("20040")
            LabelVR6Min.Content = Application.InteractionLayer.getResource("393")
            LabelVR6Max.Content = Application.InteractionLayer.getResource("394")

            LabelVR7.Content = Application.InteractionLayer.getResource("20040")
            LabelVR7Min.Content = Application.InteractionLayer.getResource("393")
            LabelVR7Max.Content = Application.InteractionLayer.getResource("394")

            LabelVR8.Content = Application.InteractionLayer.getResource("20040")
            LabelVR8Min.Content = Application.InteractionLayer.getResource("393")
            LabelVR8Max.Content = Application.InteractionLayer.getResource("394")

        Catch ex As Exception
            ' A failure part way leaves the remaining captions unset.
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Private Sub ColorPicker_ColorChange(sender As Object, e As RoutedPropertyChangedEventArgs(Of Color?)) Handles ColorPick1.SelectedColorChanged, ColorPick2.SelectedColorChanged, ColorPick3.SelectedColorChanged, ColorPick4.SelectedColorChanged, ColorPick5.SelectedColorChanged, ColorPick6.SelectedColorChanged, ColorPick7.SelectedColorChanged, ColorPick8.SelectedColorChanged
        Try
            ' The picker's Tag carries a Measure; the shown measure with the same IdMisura is
            ' looked up so the change lands on the view model's own instance.
            Dim cp As Xceed.Wpf.Toolkit.ColorPicker = sender
            If cp.Tag IsNot Nothing AndAlso TypeOf cp.Tag Is Measure Then
                Dim readingToUpdate As Measure = (From m As Measure In Me._viewModel.TrendingMeasuresShown Where m.IdMisura = (TryCast(cp.Tag, Measure)).IdMisura).FirstOrDefault
                If readingToUpdate IsNot Nothing Then
                    ' The measure's Tag must be a TrendGraphSettings. The color is stored as text,
                    ' e.g. "#FFFF0000"; a cleared picker gives an empty string.
                    CType(readingToUpdate.Tag, TrendGraphSettings).LineSerieColor = e.NewValue.ToString()
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Private Sub ScaleRangeMinMax(sender As Object, e As RoutedPropertyChangedEventArgs(Of Object)) Handles IntegerUpDownVR1Min.ValueChanged, IntegerUpDownVR1Max.ValueChanged, IntegerUpDownVR2Min.ValueChanged, IntegerUpDownVR2Max.ValueChanged, IntegerUpDownVR3Min.ValueChanged, IntegerUpDownVR3Max.ValueChanged, IntegerUpDownVR4Min.ValueChanged, IntegerUpDownVR4Max.ValueChanged, IntegerUpDownVR5Min.ValueChanged, IntegerUpDownVR5Max.ValueChanged, IntegerUpDownVR6Min.ValueChanged, IntegerUpDownVR6Max.ValueChanged, IntegerUpDownVR7Min.ValueChanged, IntegerUpDownVR7Max.ValueChanged, IntegerUpDownVR8Min.ValueChanged, IntegerUpDownVR8Max.ValueChanged
        Try
            ' An emptied spinner is set back to 0, so a range bound is never left blank; the
            ' reassignment raises ValueChanged again, this time with a value, so it does not
            ' repeat.
            Dim currentValue = CType(sender, Xceed.Wpf.Toolkit.IntegerUpDown).Value
            If Not currentValue.HasValue Then
                CType(sender, Xceed.Wpf.Toolkit.IntegerUpDown).Value = 0
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Private Sub CompositionTargetRendering(sender As Object, e As EventArgs)
        Try
            ' OLE Automation date: days as a double, fractions being time of day.
            Dim adapterTimePlot = DateTime.Now.ToOADate
            ' Throttle, e.g. with the last redraw at 1000 ms, the next happens on the first frame
            ' after 1150 ms.
            If _viewModel IsNot Nothing AndAlso _viewModel.IsGraphRunning AndAlso stopW.ElapsedMilliseconds > lastUpdateMilliSeconds + 150 Then
                ' Returns without updating the timestamp, so every following frame checks again.
                If Me._viewModel.PlotModel.Series Is Nothing OrElse Me._viewModel.PlotModel.Series.Count = 0 Then
                    Return
                End If
                Plot1.Model = _viewModel.PlotModel

                ' The axis is found by its "xAxis" key; if absent, the later member access throws
                ' and is logged.
                Dim timAxis = DirectCast(Plot1.Model.Axes.FirstOrDefault(Function(s) s.Key = "xAxis"), OxyPlot.Axes.DateTimeAxis)
                ' The visible window spans three time bases, e.g. SecTimeBase 10 gives 30 seconds.
                Dim extBor As Integer = (_viewModel.SecTimeBase * 3)
                ' Despite the names, this is the right edge (now plus 100 ms) and maxDateMargin
                ' the left edge (now minus extBor seconds).
                Dim minDateMargin = DateTime.FromOADate(adapterTimePlot).AddMilliseconds(100).ToOADate
                Dim maxDateMargin = DateTime.FromOADate(adapterTimePlot).AddSeconds(-extBor).ToOADate

                If _viewModel.SecTimeBaseActual <> _viewModel.SecTimeBase Then
                    ' MajorStep is in days, one second being 1/86400; a 10 s base gives a tick
                    ' every 10 seconds. It is recomputed only when the base changes.
                    timAxis.MajorStep = (1.0 / 86400.0) * _viewModel.SecTimeBase 'in oadate for every interval... 1 equals 1 days
                    _viewModel.SecTimeBaseActual = _viewModel.SecTimeBase
                End If

                ' Zooming to [now - 3 bases, now + 0.1 s] keeps the newest samples at the right
                ' edge.
                timAxis.Zoom(maxDateMargin, minDateMargin)

                Plot1.InvalidatePlot(True)
                ' Stamped only after a successful redraw; after an exception the next frame tries
                ' again.
                lastUpdateMilliSeconds = stopW.ElapsedMilliseconds
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

End Class
