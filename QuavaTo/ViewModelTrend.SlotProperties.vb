' Holds the per-slot state behind the trend view: which measure each numbered slot shows, each
' slot's text value and color, and whether each slot's line series is visible. Picking a measure
' keeps TrendingMeasuresShown free of duplicates, stamps the measure's TrendGraphSettings with the
' slot number and the slot's current color, and then sets LineSerieVisibilityN. That visibility
' setter finds the plot series whose Tag is the measure's IdMisura and toggles it. While the graph
' is not running, it also refreshes axes and min/max annotations and redraws. A slot's color must
' be set before its measure is picked, because the color is copied only at pick time.
Imports OxyPlot.Series
Imports Common.SwxTextual.SwxMessage
Imports OxyPlot.PlotModel
Imports OxyPlot.Annotations
Imports OxyPlot.Axes
Imports System.Windows.Media
Imports Common
Imports QuavaTo.TrendViews
Imports Xceed.Wpf.Toolkit

Partial Public Class ViewModelTrend
    Inherits BaseViewModel



    ''' <summary>
    ''' Selected measure for trend slot 4; slots 5 to 8 below follow the same steps. The setter's
    ''' order matters: the old pick is dropped from TrendingMeasuresShown, the new one is checked
    ''' for duplicates, stamped and added, the field is updated, and only then is
    ''' LineSerieVisibility4 set so that it looks up the new measure.
    ''' </summary>
    Public Property TrendingMeasure4Selected As Measure
        Get
            ' When nothing is selected, returns a new Measure built from the device id, -99 and an
            ' empty string, so bindings and the visibility lookups never receive Nothing; a fresh
            ' instance is created on every read.
            Return If(_trendingMeasure4Selected IsNot Nothing, _trendingMeasure4Selected, New Measure(_device.IdDispositivo, -99, ""))
        End Get
        Set(value As Measure)
            ' A Nothing value, such as a combo box clearing its selection, leaves the slot, the
            ' shown list and all notifications untouched.
            If (value Is Nothing) Then
                Exit Property
            End If
            'remove old selected measure if it is in the box of selected measures
            If (TrendingMeasuresShown.Contains(_trendingMeasure4Selected)) Then
                TrendingMeasuresShown.Remove(_trendingMeasure4Selected)
            End If
            ' The duplicate test uses Equals against the measures still in the list, which after
            ' the removal above are those held by other slots.
            If (TrendingMeasuresShown.FirstOrDefault(Function(m) m.Equals(value)) IsNot Nothing) Then
                ' The slot ends up empty, since its old measure was already removed, and no
                ' PropertyChanged is raised on this path.
                _trendingMeasure4Selected = Nothing
                ' The warning is posted at ApplicationIdle so that it runs after the current
                ' binding update and layout finish, not inside this setter.
                System.Windows.Application.Current.Dispatcher.BeginInvoke(New Action(AddressOf notifyMeasureAlreadyShown4), Windows.Threading.DispatcherPriority.ApplicationIdle)
                Exit Property
            End If
            ' A measure with IdMisura -1 is stored as the selection but is neither stamped nor
            ' added to the shown list, and its line visibility is set to False below.
            If (value.IdMisura <> -1) Then
                ' Tag must hold a TrendGraphSettings: any other type makes DirectCast throw
                ' InvalidCastException, and a Nothing Tag throws NullReferenceException on the
                ' member access.
                DirectCast(value.Tag, TrendGraphSettings).IdComboSelector = 4
                ' The color is copied as text at pick time, for example Colors.Red becomes
                ' "#FFFF0000"; later changes to SelectedColor4 do not reach this measure until it
                ' is picked again.
                DirectCast(value.Tag, TrendGraphSettings).LineSerieColor = SelectedColor4.ToString()
                ' Inside this branch the expression is always True, so a newly picked measure
                ' starts visible.
                DirectCast(value.Tag, TrendGraphSettings).IsLineVisible = value.IdMisura <> -1
                TrendingMeasuresShown.Add(value)
            End If
            _trendingMeasure4Selected = value

            ' Runs after the field assignment because the LineSerieVisibility4 setter locates the
            ' measure through TrendingMeasure4Selected; for the -1 case it receives False.
            LineSerieVisibility4 = value.IdMisura <> -1
            RaisePropertyChanged(NameOf(TrendingMeasure4Selected))
            ' Start and stop availability are re-announced because the set of filled slots has
            ' just changed.
            RaisePropertyChanged(NameOf(IsStartEnabled))
            RaisePropertyChanged(NameOf(IsStopEnabled))
        End Set
    End Property

    ''' <summary>
    ''' Same rules as slot 4, with IdComboSelector 5, SelectedColor5, LineSerieVisibility5 and
    ''' notifyMeasureAlreadyShown5 for a duplicate pick.
    ''' </summary>
    Public Property TrendingMeasure5Selected As Measure
        Get
            Return If(_trendingMeasure5Selected IsNot Nothing, _trendingMeasure5Selected, New Measure(_device.IdDispositivo, -99, ""))
        End Get
        Set(value As Measure)
            If (value Is Nothing) Then
                Exit Property
            End If
            'remove old selected measure if it is in the box of selected measures
            If (TrendingMeasuresShown.Contains(_trendingMeasure5Selected)) Then
                TrendingMeasuresShown.Remove(_trendingMeasure5Selected)
            End If
            If (TrendingMeasuresShown.FirstOrDefault(Function(m) m.Equals(value)) IsNot Nothing) Then
                ' After this, TrendingMeasure5Selected reads back as the placeholder until a later
                ' pick succeeds.
                _trendingMeasure5Selected = Nothing
                System.Windows.Application.Current.Dispatcher.BeginInvoke(New Action(AddressOf notifyMeasureAlreadyShown5), Windows.Threading.DispatcherPriority.ApplicationIdle)
                Exit Property
            End If
            If (value.IdMisura <> -1) Then
                ' The slot number stored in the shared settings object records which slot picked
                ' this measure.
                DirectCast(value.Tag, TrendGraphSettings).IdComboSelector = 5
                DirectCast(value.Tag, TrendGraphSettings).LineSerieColor = SelectedColor5.ToString()
                DirectCast(value.Tag, TrendGraphSettings).IsLineVisible = value.IdMisura <> -1
                TrendingMeasuresShown.Add(value)
            End If
            _trendingMeasure5Selected = value

            LineSerieVisibility5 = value.IdMisura <> -1
            RaisePropertyChanged(NameOf(TrendingMeasure5Selected))
            RaisePropertyChanged(NameOf(IsStartEnabled))
            RaisePropertyChanged(NameOf(IsStopEnabled))
        End Set
    End Property

    ''' <summary>
    ''' Same rules as slot 4, with IdComboSelector 6, SelectedColor6, LineSerieVisibility6 and
    ''' notifyMeasureAlreadyShown6 for a duplicate pick.
    ''' </summary>
    Public Property TrendingMeasure6Selected As Measure
        Get
            Return If(_trendingMeasure6Selected IsNot Nothing, _trendingMeasure6Selected, New Measure(_device.IdDispositivo, -99, ""))
        End Get
        Set(value As Measure)
            If (value Is Nothing) Then
                Exit Property
            End If
            'remove old selected measure if it is in the box of selected measures
            If (TrendingMeasuresShown.Contains(_trendingMeasure6Selected)) Then
                TrendingMeasuresShown.Remove(_trendingMeasure6Selected)
            End If
            If (TrendingMeasuresShown.FirstOrDefault(Function(m) m.Equals(value)) IsNot Nothing) Then
                _trendingMeasure6Selected = Nothing
                ' BeginInvoke is asynchronous, so this setter returns before
                ' notifyMeasureAlreadyShown6 runs.
                System.Windows.Application.Current.Dispatcher.BeginInvoke(New Action(AddressOf notifyMeasureAlreadyShown6), Windows.Threading.DispatcherPriority.ApplicationIdle)
                Exit Property
            End If
            If (value.IdMisura <> -1) Then
                DirectCast(value.Tag, TrendGraphSettings).IdComboSelector = 6
                DirectCast(value.Tag, TrendGraphSettings).LineSerieColor = SelectedColor6.ToString()
                DirectCast(value.Tag, TrendGraphSettings).IsLineVisible = value.IdMisura <> -1
                TrendingMeasuresShown.Add(value)
            End If
            _trendingMeasure6Selected = value

            ' Set on every successful pick, including the -1 case, so the plot series state
            ' follows the new selection.
            LineSerieVisibility6 = value.IdMisura <> -1
            RaisePropertyChanged(NameOf(TrendingMeasure6Selected))
            RaisePropertyChanged(NameOf(IsStartEnabled))
            RaisePropertyChanged(NameOf(IsStopEnabled))
        End Set
    End Property

    ''' <summary>
    ''' Same rules as slot 4, with IdComboSelector 7, SelectedColor7, LineSerieVisibility7 and
    ''' notifyMeasureAlreadyShown7 for a duplicate pick.
    ''' </summary>
    Public Property TrendingMeasure7Selected As Measure
        Get
            Return If(_trendingMeasure7Selected IsNot Nothing, _trendingMeasure7Selected, New Measure(_device.IdDispositivo, -99, ""))
        End Get
        Set(value As Measure)
            If (value Is Nothing) Then
                Exit Property
            End If
            'remove old selected measure if it is in the box of selected measures
            If (TrendingMeasuresShown.Contains(_trendingMeasure7Selected)) Then
                TrendingMeasuresShown.Remove(_trendingMeasure7Selected)
            End If
            ' This comparison uses Measure.Equals, while the LineSerieVisibility properties match
            ' measures by IdMisura only.
            If (TrendingMeasuresShown.FirstOrDefault(Function(m) m.Equals(value)) IsNot Nothing) Then
                _trendingMeasure7Selected = Nothing
                System.Windows.Application.Current.Dispatcher.BeginInvoke(New Action(AddressOf notifyMeasureAlreadyShown7), Windows.Threading.DispatcherPriority.ApplicationIdle)
                Exit Property
            End If
            If (value.IdMisura <> -1) Then
                DirectCast(value.Tag, TrendGraphSettings).IdComboSelector = 7
                DirectCast(value.Tag, TrendGraphSettings).LineSerieColor = SelectedColor7.ToString()
                DirectCast(value.Tag, TrendGraphSettings).IsLineVisible = value.IdMisura <> -1
                TrendingMeasuresShown.Add(value)
            End If
            _trendingMeasure7Selected = value

            LineSerieVisibility7 = value.IdMisura <> -1
            RaisePropertyChanged(NameOf(TrendingMeasure7Selected))
            RaisePropertyChanged(NameOf(IsStartEnabled))
            RaisePropertyChanged(NameOf(IsStopEnabled))
        End Set
    End Property

    ''' <summary>
    ''' Same rules as slot 4, with IdComboSelector 8, SelectedColor8, LineSerieVisibility8 and
    ''' notifyMeasureAlreadyShown8 for a duplicate pick.
    ''' </summary>
    Public Property TrendingMeasure8Selected As Measure
        Get
            Return If(_trendingMeasure8Selected IsNot Nothing, _trendingMeasure8Selected, New Measure(_device.IdDispositivo, -99, ""))
        End Get
        Set(value As Measure)
            If (value Is Nothing) Then
                Exit Property
            End If
            'remove old selected measure if it is in the box of selected measures
            If (TrendingMeasuresShown.Contains(_trendingMeasure8Selected)) Then
                TrendingMeasuresShown.Remove(_trendingMeasure8Selected)
            End If
            If (TrendingMeasuresShown.FirstOrDefault(Function(m) m.Equals(value)) IsNot Nothing) Then
                _trendingMeasure8Selected = Nothing
                System.Windows.Application.Current.Dispatcher.BeginInvoke(New Action(AddressOf notifyMeasureAlreadyShown8), Windows.Threading.DispatcherPriority.ApplicationIdle)
                Exit Property
            End If
            If (value.IdMisura <> -1) Then
                DirectCast(value.Tag, TrendGraphSettings).IdComboSelector = 8
                DirectCast(value.Tag, TrendGraphSettings).LineSerieColor = SelectedColor8.ToString()
                DirectCast(value.Tag, TrendGraphSettings).IsLineVisible = value.IdMisura <> -1
                TrendingMeasuresShown.Add(value)
            End If
            ' Stored even for an IdMisura of -1, so the getter returns this measure rather than
            ' the placeholder.
            _trendingMeasure8Selected = value

            LineSerieVisibility8 = value.IdMisura <> -1
            RaisePropertyChanged(NameOf(TrendingMeasure8Selected))
            RaisePropertyChanged(NameOf(IsStartEnabled))
            RaisePropertyChanged(NameOf(IsStopEnabled))
        End Set
    End Property


    ''' <summary>
    ''' Text for slot 1's value; the eight value properties are plain stores that raise
    ''' PropertyChanged on every assignment, even when the text is unchanged, and do no validation.
    ''' </summary>
    Public Property TrendingMeasure1Value As String
        Get
            Return _trendingMeasure1Value
        End Get
        Set(value As String)
            _trendingMeasure1Value = value
            RaisePropertyChanged(NameOf(TrendingMeasure1Value))
        End Set

    End Property

    Public Property TrendingMeasure2Value As String
        Get
            Return _trendingMeasure2Value
        End Get
        Set(value As String)
            _trendingMeasure2Value = value
            RaisePropertyChanged(NameOf(TrendingMeasure2Value))
        End Set

    End Property

    Public Property TrendingMeasure3Value As String
        Get
            Return _trendingMeasure3Value
        End Get
        Set(value As String)
            _trendingMeasure3Value = value
            RaisePropertyChanged(NameOf(TrendingMeasure3Value))
        End Set

    End Property

    Public Property TrendingMeasure4Value As String
        Get
            Return _trendingMeasure4Value
        End Get
        Set(value As String)
            _trendingMeasure4Value = value
            RaisePropertyChanged(NameOf(TrendingMeasure4Value))
        End Set

    End Property

    Public Property TrendingMeasure5Value As String
        Get
            Return _trendingMeasure5Value
        End Get
        Set(value As String)
            _trendingMeasure5Value = value
            RaisePropertyChanged(NameOf(TrendingMeasure5Value))
        End Set

    End Property
    Public Property TrendingMeasure6Value As String
        Get
            Return _trendingMeasure6Value
        End Get
        Set(value As String)
            _trendingMeasure6Value = value
            RaisePropertyChanged(NameOf(TrendingMeasure6Value))
        End Set

    End Property

    Public Property TrendingMeasure7Value As String
        Get
            Return _trendingMeasure7Value
        End Get
        Set(value As String)
            _trendingMeasure7Value = value
            RaisePropertyChanged(NameOf(TrendingMeasure7Value))
        End Set

    End Property


    Public Property TrendingMeasure8Value As String
        Get
            Return _trendingMeasure8Value
        End Get
        Set(value As String)
            _trendingMeasure8Value = value
            RaisePropertyChanged(NameOf(TrendingMeasure8Value))
        End Set

    End Property

    ''' <summary>
    ''' Color for slot 1. For slots 4 to 8, the measure setters copy their slot's color into the
    ''' measure's settings at pick time; this setter only stores the color and notifies.
    ''' </summary>
    Public Property SelectedColor1 As Color
        Get
            Return _selectedColor1
        End Get
        Set(value As Color)

            ' Nothing for a Color is its default value, with all channels zero, so assigning that
            ' value is ignored and the previous color is kept without a notification.
            If (value = Nothing) Then
                Exit Property
            End If
            _selectedColor1 = value
            RaisePropertyChanged(NameOf(SelectedColor1))
        End Set
    End Property

    Public Property SelectedColor2 As Color
        Get
            Return _selectedColor2
        End Get
        Set(value As Color)

            If (value = Nothing) Then
                Exit Property
            End If
            _selectedColor2 = value
            RaisePropertyChanged(NameOf(SelectedColor2))
        End Set
    End Property

    Public Property SelectedColor3 As Color
        Get
            Return _selectedColor3
        End Get
        Set(value As Color)

            If (value = Nothing) Then
                Exit Property
            End If
            _selectedColor3 = value
            RaisePropertyChanged(NameOf(SelectedColor3))
        End Set
    End Property

    Public Property SelectedColor4 As Color
        Get
            Return _selectedColor4
        End Get
        Set(value As Color)

            If (value = Nothing) Then
                Exit Property
            End If
            _selectedColor4 = value
            RaisePropertyChanged(NameOf(SelectedColor4))
        End Set
    End Property
    Public Property SelectedColor5 As Color
        Get
            Return _selectedColor5
        End Get
        Set(value As Color)

            If (value = Nothing) Then
                Exit Property
            End If
            _selectedColor5 = value
            RaisePropertyChanged(NameOf(SelectedColor5))
        End Set
    End Property
    Public Property SelectedColor6 As Color
        Get
            Return _selectedColor6
        End Get
        Set(value As Color)

            If (value = Nothing) Then
                Exit Property
            End If
            _selectedColor6 = value
            RaisePropertyChanged(NameOf(SelectedColor6))
        End Set
    End Property
    Public Property SelectedColor7 As Color
        Get
            Return _selectedColor7
        End Get
        Set(value As Color)

            If (value = Nothing) Then
                Exit Property
            End If
            _selectedColor7 = value
            RaisePropertyChanged(NameOf(SelectedColor7))
        End Set
    End Property
    Public Property SelectedColor8 As Color
        Get
            Return _selectedColor8
        End Get
        Set(value As Color)

            If (value = Nothing) Then
                Exit Property
            End If
            _selectedColor8 = value
            RaisePropertyChanged(NameOf(SelectedColor8))
        End Set
    End Property

    ''' <summary>
    ''' Visibility of slot 1's line: reads and writes the IsLineVisible flag in the
    ''' TrendGraphSettings of the shown measure with the same IdMisura, and mirrors it onto the
    ''' matching OxyPlot series.
    ''' </summary>
    Public Property LineSerieVisibility1 As Boolean
        Get
            ' isValidMeasureSelected gates both accessors, so with no valid selection the getter
            ' reports False and the setter only raises PropertyChanged.
            If (isValidMeasureSelected(TrendingMeasure1Selected)) Then
                ' The lookup is by IdMisura alone and takes the first match. It requires the
                ' selected measure to be in TrendingMeasuresShown; otherwise FirstOrDefault yields
                ' Nothing and reading Tag throws.
                Dim findFirst = TrendingMeasuresShown.FirstOrDefault(Function(a) a.IdMisura.Equals(TrendingMeasure1Selected.IdMisura)).Tag
                Return DirectCast(findFirst, TrendGraphSettings).IsLineVisible
            End If
            Return False
        End Get
        Set(isvisible As Boolean)

            If (isValidMeasureSelected(TrendingMeasure1Selected)) Then

                ' The stored flag is updated before the series is touched, so it holds the
                ' requested state even when the plot has no series for this measure.
                DirectCast(TrendingMeasuresShown.FirstOrDefault(Function(a) a.IdMisura.Equals(TrendingMeasure1Selected.IdMisura)).Tag, TrendGraphSettings).IsLineVisible = isvisible
                ' Series are matched through their Tag, which holds the measure's IdMisura; a
                ' match that is not a LineSeries would make DirectCast throw.
                Dim lineSerie = DirectCast(PlotModel.Series.FirstOrDefault(Function(a) a.Tag = TrendingMeasure1Selected.IdMisura), LineSeries)
                If (lineSerie IsNot Nothing) Then
                    lineSerie.IsVisible = isvisible
                    ' While _isGraphRunning is True, only IsVisible changes. The axis, annotation
                    ' and redraw steps below run only when the graph is stopped and the series has
                    ' a point list.
                    If (_isGraphRunning = False AndAlso lineSerie?.Points IsNot Nothing) Then
                        ' Axis visibility is recomputed from the series, which now include this
                        ' series' new IsVisible value.
                        SetAllAxesVisibility(ExecuteOperationFor.Series)
                        If (isvisible) Then
                            ' Min/max annotations are keyed by the series Tag, which is the
                            ' measure id, so showing the line adds them and hiding it clears only
                            ' this measure's annotations.
                            SetMinMaxAnnotationsOnSeries(lineSerie.Tag)
                        Else
                            ClearAnnotationByIdMeasure(lineSerie.Tag)
                        End If

                        ' InvalidatePlot(True) makes OxyPlot refresh series data before redrawing,
                        ' so the change appears at once.
                        PlotModel.InvalidatePlot(True)
                    End If

                End If
            End If

            ' Raised unconditionally, including when the selection is not valid, so bindings
            ' re-read the getter.
            RaisePropertyChanged(NameOf(LineSerieVisibility1))
        End Set
    End Property
    ''' <summary>
    ''' Slot 2 counterpart of LineSerieVisibility1, keyed on TrendingMeasure2Selected and raising
    ''' its own name.
    ''' </summary>
    Public Property LineSerieVisibility2 As Boolean
        Get
            If (isValidMeasureSelected(TrendingMeasure2Selected)) Then
                Dim findFirst = TrendingMeasuresShown.FirstOrDefault(Function(a) a.IdMisura.Equals(TrendingMeasure2Selected.IdMisura)).Tag
                Return DirectCast(findFirst, TrendGraphSettings).IsLineVisible
            End If
            Return False
        End Get
        Set(isvisible As Boolean)

            If (isValidMeasureSelected(TrendingMeasure2Selected)) Then

                DirectCast(TrendingMeasuresShown.FirstOrDefault(Function(a) a.IdMisura.Equals(TrendingMeasure2Selected.IdMisura)).Tag, TrendGraphSettings).IsLineVisible = isvisible
                Dim lineSerie = DirectCast(PlotModel.Series.FirstOrDefault(Function(a) a.Tag = TrendingMeasure2Selected.IdMisura), LineSeries)
                If (lineSerie IsNot Nothing) Then
                    lineSerie.IsVisible = isvisible
                    If (_isGraphRunning = False AndAlso lineSerie?.Points IsNot Nothing) Then
                        SetAllAxesVisibility(ExecuteOperationFor.Series)
                        If (isvisible) Then
                            SetMinMaxAnnotationsOnSeries(lineSerie.Tag)
                        Else
                            ClearAnnotationByIdMeasure(lineSerie.Tag)
                        End If

                        PlotModel.InvalidatePlot(True)
                    End If

                End If
            End If

            RaisePropertyChanged(NameOf(LineSerieVisibility2))
        End Set
    End Property
    ''' <summary>
    ''' Slot 3 counterpart of LineSerieVisibility1, keyed on TrendingMeasure3Selected.
    ''' </summary>
    Public Property LineSerieVisibility3 As Boolean
        Get
            If (isValidMeasureSelected(TrendingMeasure3Selected)) Then
                Dim findFirst = TrendingMeasuresShown.FirstOrDefault(Function(a) a.IdMisura.Equals(TrendingMeasure3Selected.IdMisura)).Tag
                Return DirectCast(findFirst, TrendGraphSettings).IsLineVisible
            End If
            Return False
        End Get
        Set(isvisible As Boolean)

            If (isValidMeasureSelected(TrendingMeasure3Selected)) Then

                DirectCast(TrendingMeasuresShown.FirstOrDefault(Function(a) a.IdMisura.Equals(TrendingMeasure3Selected.IdMisura)).Tag, TrendGraphSettings).IsLineVisible = isvisible
                Dim lineSerie = DirectCast(PlotModel.Series.FirstOrDefault(Function(a) a.Tag = TrendingMeasure3Selected.IdMisura), LineSeries)
                If (lineSerie IsNot Nothing) Then
                    lineSerie.IsVisible = isvisible
                    If (_isGraphRunning = False AndAlso lineSerie?.Points IsNot Nothing) Then
                        SetAllAxesVisibility(ExecuteOperationFor.Series)
                        If (isvisible) Then
                            SetMinMaxAnnotationsOnSeries(lineSerie.Tag)
                        Else
                            ClearAnnotationByIdMeasure(lineSerie.Tag)
                        End If

                        PlotModel.InvalidatePlot(True)
                    End If

                End If
            End If

            RaisePropertyChanged(NameOf(LineSerieVisibility3))
        End Set
    End Property
    ''' <summary>
    ''' Slot 4 counterpart of LineSerieVisibility1. The TrendingMeasure4Selected setter calls it
    ''' after every successful pick, passing False when IdMisura is -1.
    ''' </summary>
    Public Property LineSerieVisibility4 As Boolean
        Get
            If (isValidMeasureSelected(TrendingMeasure4Selected)) Then
                Dim findFirst = TrendingMeasuresShown.FirstOrDefault(Function(a) a.IdMisura.Equals(TrendingMeasure4Selected.IdMisura)).Tag
                Return DirectCast(findFirst, TrendGraphSettings).IsLineVisible
            End If
            Return False
        End Get
        Set(isvisible As Boolean)

            If (isValidMeasureSelected(TrendingMeasure4Selected)) Then

                DirectCast(TrendingMeasuresShown.FirstOrDefault(Function(a) a.IdMisura.Equals(TrendingMeasure4Selected.IdMisura)).Tag, TrendGraphSettings).IsLineVisible = isvisible
                Dim lineSerie = DirectCast(PlotModel.Series.FirstOrDefault(Function(a) a.Tag = TrendingMeasure4Selected.IdMisura), LineSeries)
                If (lineSerie IsNot Nothing) Then
                    lineSerie.IsVisible = isvisible
                    If (_isGraphRunning = False AndAlso lineSerie?.Points IsNot Nothing) Then
                        SetAllAxesVisibility(ExecuteOperationFor.Series)
                        If (isvisible) Then
                            SetMinMaxAnnotationsOnSeries(lineSerie.Tag)
                        Else
                            ClearAnnotationByIdMeasure(lineSerie.Tag)
                        End If

                        PlotModel.InvalidatePlot(True)
                    End If

                End If
            End If

            RaisePropertyChanged(NameOf(LineSerieVisibility4))
        End Set
    End Property
    ''' <summary>
    ''' Slot 5 counterpart of LineSerieVisibility1, set from the TrendingMeasure5Selected setter
    ''' after each successful pick.
    ''' </summary>
    Public Property LineSerieVisibility5 As Boolean
        Get
            If (isValidMeasureSelected(TrendingMeasure5Selected)) Then
                Dim findFirst = TrendingMeasuresShown.FirstOrDefault(Function(a) a.IdMisura.Equals(TrendingMeasure5Selected.IdMisura)).Tag
                Return DirectCast(findFirst, TrendGraphSettings).IsLineVisible
            End If
            Return False
        End Get
        Set(isvisible As Boolean)

            If (isValidMeasureSelected(TrendingMeasure5Selected)) Then

                DirectCast(TrendingMeasuresShown.FirstOrDefault(Function(a) a.IdMisura.Equals(TrendingMeasure5Selected.IdMisura)).Tag, TrendGraphSettings).IsLineVisible = isvisible
                Dim lineSerie = DirectCast(PlotModel.Series.FirstOrDefault(Function(a) a.Tag = TrendingMeasure5Selected.IdMisura), LineSeries)
                If (lineSerie IsNot Nothing) Then
                    lineSerie.IsVisible = isvisible
                    If (_isGraphRunning = False AndAlso lineSerie?.Points IsNot Nothing) Then
                        SetAllAxesVisibility(ExecuteOperationFor.Series)
                        If (isvisible) Then
                            SetMinMaxAnnotationsOnSeries(lineSerie.Tag)
                        Else
                            ClearAnnotationByIdMeasure(lineSerie.Tag)
                        End If

                        PlotModel.InvalidatePlot(True)
                    End If

                End If
            End If

            RaisePropertyChanged(NameOf(LineSerieVisibility5))
        End Set
    End Property
    ''' <summary>
    ''' Slot 6 counterpart of LineSerieVisibility1, set from the TrendingMeasure6Selected setter
    ''' after each successful pick.
    ''' </summary>
    Public Property LineSerieVisibility6 As Boolean
        Get
            If (isValidMeasureSelected(TrendingMeasure6Selected)) Then
                Dim findFirst = TrendingMeasuresShown.FirstOrDefault(Function(a) a.IdMisura.Equals(TrendingMeasure6Selected.IdMisura)).Tag
                Return DirectCast(findFirst, TrendGraphSettings).IsLineVisible
            End If
            Return False
        End Get
        Set(isvisible As Boolean)

            If (isValidMeasureSelected(TrendingMeasure6Selected)) Then

                DirectCast(TrendingMeasuresShown.FirstOrDefault(Function(a) a.IdMisura.Equals(TrendingMeasure6Selected.IdMisura)).Tag, TrendGraphSettings).IsLineVisible = isvisible
                Dim lineSerie = DirectCast(PlotModel.Series.FirstOrDefault(Function(a) a.Tag = TrendingMeasure6Selected.IdMisura), LineSeries)
                If (lineSerie IsNot Nothing) Then
                    lineSerie.IsVisible = isvisible
                    If (_isGraphRunning = False AndAlso lineSerie?.Points IsNot Nothing) Then
                        SetAllAxesVisibility(ExecuteOperationFor.Series)
                        If (isvisible) Then
                            SetMinMaxAnnotationsOnSeries(lineSerie.Tag)
                        Else
                            ClearAnnotationByIdMeasure(lineSerie.Tag)
                        End If

                        PlotModel.InvalidatePlot(True)
                    End If

                End If
            End If

            RaisePropertyChanged(NameOf(LineSerieVisibility6))
        End Set
    End Property
    ''' <summary>
    ''' Slot 7 counterpart of LineSerieVisibility1, set from the TrendingMeasure7Selected setter
    ''' after each successful pick.
    ''' </summary>
    Public Property LineSerieVisibility7 As Boolean
        Get
            If (isValidMeasureSelected(TrendingMeasure7Selected)) Then
                Dim findFirst = TrendingMeasuresShown.FirstOrDefault(Function(a) a.IdMisura.Equals(TrendingMeasure7Selected.IdMisura)).Tag
                Return DirectCast(findFirst, TrendGraphSettings).IsLineVisible
            End If
            Return False
        End Get
        Set(isvisible As Boolean)

            If (isValidMeasureSelected(TrendingMeasure7Selected)) Then

                DirectCast(TrendingMeasuresShown.FirstOrDefault(Function(a) a.IdMisura.Equals(TrendingMeasure7Selected.IdMisura)).Tag, TrendGraphSettings).IsLineVisible = isvisible
                Dim lineSerie = DirectCast(PlotModel.Series.FirstOrDefault(Function(a) a.Tag = TrendingMeasure7Selected.IdMisura), LineSeries)
                If (lineSerie IsNot Nothing) Then
                    lineSerie.IsVisible = isvisible
                    If (_isGraphRunning = False AndAlso lineSerie?.Points IsNot Nothing) Then
                        SetAllAxesVisibility(ExecuteOperationFor.Series)
                        If (isvisible) Then
                            SetMinMaxAnnotationsOnSeries(lineSerie.Tag)
                        Else
                            ClearAnnotationByIdMeasure(lineSerie.Tag)
                        End If

                        PlotModel.InvalidatePlot(True)
                    End If

                End If
            End If

            RaisePropertyChanged(NameOf(LineSerieVisibility7))
        End Set
    End Property


End Class
