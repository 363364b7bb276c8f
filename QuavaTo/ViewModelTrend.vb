' Backs a trend chart with up to eight parallel selection slots, each pairing a unit of measure,
' the measures filtered to that unit, one chosen measure, a colour and a visibility flag. Choosing
' a unit in a slot rebuilds that slot's measure list from the full list, and the first entry of
' the list is then selected. Selecting a measure removes the slot's previous measure from the
' shared TrendingMeasuresShown collection and adds the new one, with its line settings held in its
' Tag, unless another slot already shows a measure with the same IdMisura. TrendingMeasuresShown,
' the device state and the graph-running flag together decide whether start and stop are enabled.
' Computed properties are refreshed by raising PropertyChanged for them from the setters whose
' values they read.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports Common
Imports OxyPlot
Imports EasyModbus.JsonModbus
Imports JsonModbus = EasyModbus.JsonModbus
Imports System.Windows
Imports System.Windows.Media
Imports System.Windows.Threading
Imports System.Threading.Timer
Imports OxyPlot.Axes
Imports OxyPlot.Series
Imports Microsoft.Win32
Imports QuavaTo.Domain
Imports Ionic.Zip
Imports System.Collections.Concurrent
Partial Public Class ViewModelTrend
    Inherits BaseViewModel
    Private Const NO_UM As String = "No UM"
    ' Keys of the plot axes; X is the key given to the date axis.
    Private NotInheritable Class OXY_PLOT_AXES_NAME
        Public Const X As String = "xAxis"
    End Class

    ''' <summary>
    ''' Chart model exposed through PlotModel; AnnotationsInChart reads and clears its annotations
    ''' without a null check, so it must be assigned before that property is used.
    ''' </summary>
    Private _plotModel As PlotModel

    ''' <summary>
    ''' Declared WithEvents so methods of this class can attach to the axes' events with Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents _dateAxis As DateTimeAxis
    Private WithEvents _yAxis As LinearAxis

    ''' <summary>
    ''' IsStartEnabled requires this flag False and IsStopEnabled requires it True, so those two
    ''' getters are never True at the same time.
    ''' </summary>
    Private _isGraphRunning As Boolean
    Private _isGraphSaveEnabled As Boolean
    ''' <summary>
    ''' Only one input of IsStartEnabled; the getter combines it with device state and the shown
    ''' measures, and IsStopEnabled reads its negation.
    ''' </summary>
    Private _isStartEnabled As Boolean
    Private _isStopEnabled As Boolean

    Private _colorItems As ObservableCollection(Of Xceed.Wpf.Toolkit.ColorItem)
    Private _mDictScale As Dictionary(Of String, List(Of String))

    ''' <summary>
    ''' Per-slot state: slot N uses the Nth field of each group below (selected measure, value text,
    ''' line visibility, colour, filtered list, selected unit).
    ''' </summary>
    Private _trendingMeasure1Selected As Measure
    Private _trendingMeasure2Selected As Measure
    Private _trendingMeasure3Selected As Measure
    Private _trendingMeasure4Selected As Measure
    Private _trendingMeasure5Selected As Measure
    Private _trendingMeasure6Selected As Measure
    Private _trendingMeasure7Selected As Measure
    Private _trendingMeasure8Selected As Measure

    Private _trendingMeasure1Value As String
    Private _trendingMeasure2Value As String
    Private _trendingMeasure3Value As String
    Private _trendingMeasure4Value As String
    Private _trendingMeasure5Value As String
    Private _trendingMeasure6Value As String
    Private _trendingMeasure7Value As String
    Private _trendingMeasure8Value As String

    Private _lineSerieVisibility1 As Boolean
    Private _lineSerieVisibility2 As Boolean
    Private _lineSerieVisibility3 As Boolean
    Private _lineSerieVisibility4 As Boolean
    Private _lineSerieVisibility5 As Boolean
    Private _lineSerieVisibility6 As Boolean
    Private _lineSerieVisibility7 As Boolean
    Private _lineSerieVisibility8 As Boolean

    Private _selectedColor1 As Color
    Private _selectedColor2 As Color
    Private _selectedColor3 As Color
    Private _selectedColor4 As Color
    Private _selectedColor5 As Color
    Private _selectedColor6 As Color
    Private _selectedColor7 As Color
    Private _selectedColor8 As Color

    ''' <summary>
    ''' Complete measure list that every unit setter filters through GetMeasureListByUm to fill its
    ''' own slot's list.
    ''' </summary>
    Private _trendingMeasuresFullToShow As ObservableCollection(Of Measure)
    Private _trendingMeasures1ToShow As ObservableCollection(Of Measure)
    Private _trendingMeasures2ToShow As ObservableCollection(Of Measure)
    Private _trendingMeasures3ToShow As ObservableCollection(Of Measure)
    Private _trendingMeasures4ToShow As ObservableCollection(Of Measure)
    Private _trendingMeasures5ToShow As ObservableCollection(Of Measure)
    Private _trendingMeasures6ToShow As ObservableCollection(Of Measure)
    Private _trendingMeasures7ToShow As ObservableCollection(Of Measure)
    Private _trendingMeasures8ToShow As ObservableCollection(Of Measure)

    ''' <summary>
    ''' Measures currently plotted across all slots; the selection setters add and remove entries in
    ''' place, and a measure found here keeps its TrendGraphSettings Tag when slot lists are
    ''' rebuilt.
    ''' </summary>
    Private _trendingMeasuresShown As ObservableCollection(Of Measure)
    Private _umToShow As List(Of String)
    Private _um1Selected As String
    Private _um2Selected As String
    Private _um3Selected As String
    Private _um4Selected As String
    Private _um5Selected As String
    Private _um6Selected As String
    Private _um7Selected As String
    Private _um8Selected As String

    Private _deviceSelect As DelegateCommand
    Private _startPlot As DelegateCommand
    Private _stopPlot As DelegateCommand
    Private _saveGraph As DelegateCommand
    Private _resetYAxe As DelegateCommand
    Private _exportGraphDataToXls As DelegateCommand
    Private _saveChartsData As DelegateCommand
    Private _loadChartsData As DelegateCommand
#Region "Properties"




    Public Property UmToShow As List(Of String)
        Get
            Return _umToShow
        End Get
        Set(value As List(Of String))
            _umToShow = value
            RaisePropertyChanged("UmToShow")
        End Set
    End Property

    Public Property Um1Selected() As String
        Get
            Return _um1Selected
        End Get
        Set(ByVal value As String)
            _um1Selected = value
            RaisePropertyChanged("Um1Selected")
            ' A real unit rebuilds the slot list from the full list; SELECT_UM leaves the previous
            ' list in place, so that list must not be Nothing because FirstOrDefault is called on
            ' it next.
            If value <> SELECT_UM Then TrendingMeasures1ToShow = GetMeasureListByUm(_um1Selected, _trendingMeasuresFullToShow)
            ' If the list is empty FirstOrDefault yields Nothing, which the measure setter
            ' ignores, so the previous selection stays.
            TrendingMeasure1Selected = TrendingMeasures1ToShow.FirstOrDefault
            ' AllowMeasure1Selection is computed from this unit, so its change is raised here.
            RaisePropertyChanged("AllowMeasure1Selection")

        End Set
    End Property

    ''' <summary>
    ''' Same sequence as Um1Selected for slot 2; its list setter does not select anything, so the
    ''' assignment after the rebuild is what picks the first measure.
    ''' </summary>
    Public Property Um2Selected() As String
        Get
            Return _um2Selected
        End Get
        Set(ByVal value As String)
            _um2Selected = value
            RaisePropertyChanged("Um2Selected")
            If value <> SELECT_UM Then TrendingMeasures2ToShow = GetMeasureListByUm(_um2Selected, _trendingMeasuresFullToShow)
            TrendingMeasure2Selected = TrendingMeasures2ToShow.FirstOrDefault
            RaisePropertyChanged("AllowMeasure2Selection")

        End Set
    End Property
    ''' <summary>
    ''' Slot 3 version of the unit setter; the first measure of the current list is selected after
    ''' any rebuild.
    ''' </summary>
    Public Property Um3Selected() As String
        Get
            Return _um3Selected
        End Get
        Set(ByVal value As String)
            _um3Selected = value
            RaisePropertyChanged("Um3Selected")
            If value <> SELECT_UM Then TrendingMeasures3ToShow = GetMeasureListByUm(_um3Selected, _trendingMeasuresFullToShow)
            TrendingMeasure3Selected = TrendingMeasures3ToShow.FirstOrDefault
            RaisePropertyChanged("AllowMeasure3Selection")
        End Set
    End Property
    ''' <summary>
    ''' Slot 4 version of the unit setter, with the same SELECT_UM and empty-list behaviour as slot
    ''' 1.
    ''' </summary>
    Public Property Um4Selected() As String
        Get
            Return _um4Selected
        End Get
        Set(ByVal value As String)
            _um4Selected = value
            RaisePropertyChanged("Um4Selected")
            If value <> SELECT_UM Then TrendingMeasures4ToShow = GetMeasureListByUm(_um4Selected, _trendingMeasuresFullToShow)
            TrendingMeasure4Selected = TrendingMeasures4ToShow.FirstOrDefault
            RaisePropertyChanged("AllowMeasure4Selection")

        End Set
    End Property
    Public Property Um5Selected() As String
        Get
            Return _um5Selected
        End Get
        Set(ByVal value As String)
            _um5Selected = value
            RaisePropertyChanged("Um5Selected")
            If value <> SELECT_UM Then TrendingMeasures5ToShow = GetMeasureListByUm(_um5Selected, _trendingMeasuresFullToShow)
            TrendingMeasure5Selected = TrendingMeasures5ToShow.FirstOrDefault
            RaisePropertyChanged("AllowMeasure5Selection")

        End Set
    End Property

    Public Property Um6Selected() As String
        Get
            Return _um6Selected
        End Get
        Set(ByVal value As String)
            _um6Selected = value
            RaisePropertyChanged("Um6Selected")
            If value <> SELECT_UM Then TrendingMeasures6ToShow = GetMeasureListByUm(_um6Selected, _trendingMeasuresFullToShow)
            TrendingMeasure6Selected = TrendingMeasures6ToShow.FirstOrDefault
            RaisePropertyChanged("AllowMeasure6Selection")

        End Set
    End Property

    Public Property Um7Selected() As String
        Get
            Return _um7Selected
        End Get
        Set(ByVal value As String)
            _um7Selected = value
            RaisePropertyChanged("Um7Selected")
            If value <> SELECT_UM Then TrendingMeasures7ToShow = GetMeasureListByUm(_um7Selected, _trendingMeasuresFullToShow)
            TrendingMeasure7Selected = TrendingMeasures7ToShow.FirstOrDefault
            RaisePropertyChanged("AllowMeasure7Selection")

        End Set
    End Property

    Public Property Um8Selected() As String
        Get
            Return _um8Selected
        End Get
        Set(ByVal value As String)
            _um8Selected = value
            RaisePropertyChanged("Um8Selected")
            If value <> SELECT_UM Then TrendingMeasures8ToShow = GetMeasureListByUm(_um8Selected, _trendingMeasuresFullToShow)
            TrendingMeasure8Selected = TrendingMeasures8ToShow.FirstOrDefault
            RaisePropertyChanged("AllowMeasure8Selection")

        End Set
    End Property

    ''' <summary>
    ''' Gives each incoming measure not already plotted a fresh TrendGraphSettings in its Tag, so a
    ''' measure already shown in some slot keeps its colour, visibility and slot number; the value
    ''' must not be Nothing since it is enumerated.
    ''' </summary>
    Public Property TrendingMeasures1ToShow() As ObservableCollection(Of Measure)
        Get
            Return _trendingMeasures1ToShow
        End Get
        Set(ByVal value As ObservableCollection(Of Measure))
            For Each M As Measure In value
                If Not TrendingMeasuresShown.Contains(M) Then
                    M.Tag = New TrendGraphSettings
                End If
            Next
            _trendingMeasures1ToShow = value
            ' Only slot 1 selects here, so after Um1Selected runs, the first measure is selected
            ' twice: the second pass removes it from TrendingMeasuresShown and adds it again at
            ' the end.
            TrendingMeasure1Selected = value.FirstOrDefault
            RaisePropertyChanged("TrendingMeasures1ToShow")
        End Set
    End Property

    ''' <summary>
    ''' Resets Tags like slot 1 but leaves the selection to Um2Selected.
    ''' </summary>
    Public Property TrendingMeasures2ToShow() As ObservableCollection(Of Measure)
        Get
            Return _trendingMeasures2ToShow
        End Get
        Set(ByVal value As ObservableCollection(Of Measure))
            For Each M As Measure In value
                If Not TrendingMeasuresShown.Contains(M) Then
                    M.Tag = New TrendGraphSettings
                End If
            Next
            _trendingMeasures2ToShow = value
            RaisePropertyChanged("TrendingMeasures2ToShow")
        End Set
    End Property
    Public Property TrendingMeasures3ToShow() As ObservableCollection(Of Measure)
        Get
            Return _trendingMeasures3ToShow
        End Get
        Set(ByVal value As ObservableCollection(Of Measure))
            For Each M As Measure In value
                If Not TrendingMeasuresShown.Contains(M) Then
                    M.Tag = New TrendGraphSettings
                End If
            Next
            _trendingMeasures3ToShow = value
            RaisePropertyChanged("TrendingMeasures3ToShow")
        End Set
    End Property
    ''' <summary>
    ''' Slot 4 list setter; measures already plotted elsewhere keep their existing Tag settings.
    ''' </summary>
    Public Property TrendingMeasures4ToShow() As ObservableCollection(Of Measure)
        Get
            Return _trendingMeasures4ToShow
        End Get
        Set(ByVal value As ObservableCollection(Of Measure))
            For Each M As Measure In value
                If Not TrendingMeasuresShown.Contains(M) Then
                    M.Tag = New TrendGraphSettings

                End If
            Next
            _trendingMeasures4ToShow = value
            RaisePropertyChanged("TrendingMeasures4ToShow")
        End Set
    End Property
    Public Property TrendingMeasures5ToShow() As ObservableCollection(Of Measure)
        Get
            Return _trendingMeasures5ToShow
        End Get
        Set(ByVal value As ObservableCollection(Of Measure))
            For Each M As Measure In value
                If Not TrendingMeasuresShown.Contains(M) Then
                    M.Tag = New TrendGraphSettings
                End If
            Next
            _trendingMeasures5ToShow = value
            RaisePropertyChanged("TrendingMeasures5ToShow")
        End Set
    End Property
    Public Property TrendingMeasures6ToShow() As ObservableCollection(Of Measure)
        Get
            Return _trendingMeasures6ToShow
        End Get
        Set(ByVal value As ObservableCollection(Of Measure))
            For Each M As Measure In value
                If Not TrendingMeasuresShown.Contains(M) Then
                    M.Tag = New TrendGraphSettings
                End If
            Next
            _trendingMeasures6ToShow = value
            RaisePropertyChanged("TrendingMeasures6ToShow")
        End Set
    End Property
    Public Property TrendingMeasures7ToShow() As ObservableCollection(Of Measure)
        Get
            Return _trendingMeasures7ToShow
        End Get
        Set(ByVal value As ObservableCollection(Of Measure))
            For Each M As Measure In value
                If Not TrendingMeasuresShown.Contains(M) Then
                    M.Tag = New TrendGraphSettings
                End If
            Next
            _trendingMeasures7ToShow = value
            RaisePropertyChanged("TrendingMeasures7ToShow")
        End Set
    End Property
    ''' <summary>
    ''' Slot 8 list setter; selection is left to Um8Selected.
    ''' </summary>
    Public Property TrendingMeasures8ToShow() As ObservableCollection(Of Measure)
        Get
            Return _trendingMeasures8ToShow
        End Get
        Set(ByVal value As ObservableCollection(Of Measure))
            For Each M As Measure In value
                If Not TrendingMeasuresShown.Contains(M) Then
                    M.Tag = New TrendGraphSettings
                End If
            Next
            _trendingMeasures8ToShow = value
            RaisePropertyChanged("TrendingMeasures8ToShow")
        End Set
    End Property

    ''' <summary>
    ''' Replacing the whole collection raises one notification; the selection setters change it in
    ''' place instead, and IsStartEnabled and IsStopEnabled read its Count.
    ''' </summary>
    Public Property TrendingMeasuresShown() As ObservableCollection(Of Measure)
        Get
            Return _trendingMeasuresShown
        End Get
        Set(ByVal value As ObservableCollection(Of Measure))
            _trendingMeasuresShown = value
            RaisePropertyChanged("TrendingMeasuresShown")
        End Set
    End Property

    ''' <summary>
    ''' True only when a real unit is chosen, meaning neither Nothing nor the SELECT_UM prompt;
    ''' Um1Selected raises the change for it.
    ''' </summary>
    Public ReadOnly Property AllowMeasure1Selection() As Boolean
        Get
            If Um1Selected Is Nothing OrElse Um1Selected = SELECT_UM Then Return False
            Return True

        End Get

    End Property

    ''' <summary>
    ''' Same rule as slot 1, driven by Um2Selected.
    ''' </summary>
    Public ReadOnly Property AllowMeasure2Selection() As Boolean
        Get
            If Um2Selected Is Nothing OrElse Um2Selected = SELECT_UM Then Return False
            Return True

        End Get

    End Property

    Public ReadOnly Property AllowMeasure3Selection() As Boolean
        Get
            If Um3Selected Is Nothing OrElse Um3Selected = SELECT_UM Then Return False
            Return True

        End Get

    End Property
    Public ReadOnly Property AllowMeasure4Selection() As Boolean
        Get
            If Um4Selected Is Nothing OrElse Um4Selected = SELECT_UM Then Return False
            Return True

        End Get

    End Property

    Public ReadOnly Property AllowMeasure5Selection() As Boolean
        Get
            If Um5Selected Is Nothing OrElse Um5Selected = SELECT_UM Then Return False
            Return True

        End Get

    End Property
    Public ReadOnly Property AllowMeasure6Selection() As Boolean
        Get
            If Um6Selected Is Nothing OrElse Um6Selected = SELECT_UM Then Return False
            Return True

        End Get

    End Property
    Public ReadOnly Property AllowMeasure7Selection() As Boolean
        Get
            If Um7Selected Is Nothing OrElse Um7Selected = SELECT_UM Then Return False
            Return True

        End Get

    End Property
    ''' <summary>
    ''' Same rule for slot 8; the measure list for this slot is only selectable once a unit is
    ''' picked.
    ''' </summary>
    Public ReadOnly Property AllowMeasure8Selection() As Boolean
        Get
            If Um8Selected Is Nothing OrElse Um8Selected = SELECT_UM Then Return False
            Return True

        End Get

    End Property

    Public Property PlotModel() As PlotModel
        Get
            Return _plotModel
        End Get
        Set(ByVal value As PlotModel)
            _plotModel = value
            RaisePropertyChanged("PlotModel")
        End Set
    End Property

    Public Property IsGraphRunning() As Boolean
        Get
            Return _isGraphRunning
        End Get
        Set(ByVal value As Boolean)
            _isGraphRunning = value
            RaisePropertyChanged("IsGraphRunning")
        End Set
    End Property

    Public Property IsGraphSaveEnabled() As String
        Get
            Return _isGraphSaveEnabled
        End Get
        Set(ByVal value As String)
            _isGraphSaveEnabled = value
            RaisePropertyChanged("IsGraphSaveEnabled")
        End Set
    End Property

    Public Property IsStartEnabled() As Boolean
        Get
            ' Uses And rather than AndAlso, so every operand is evaluated on each read, including
            ' the converter call on Device.EsitoUltimaLettura and _device.IsChannelOpen. Example:
            ' stored flag True, a successful last read, two shown measures, graph stopped and
            ' channel open give True; setting IsGraphRunning alone turns it False.
            Return _isStartEnabled And DirectCast(New EsitoUltimaLetturaToBooleanConverter().Convert(Device.EsitoUltimaLettura, GetType(Boolean), Nothing, Globalization.CultureInfo.CurrentCulture), Boolean) And TrendingMeasuresShown.Count > 0 And Not _isGraphRunning And _device.IsChannelOpen
        End Get
        Set(ByVal value As Boolean)
            _isStartEnabled = value
            ' The stop state and annotation toggle are notified together with the start flag so
            ' their bindings re-query at the same moment.
            RaisePropertyChanged("IsStartEnabled")
            RaisePropertyChanged("IsStopEnabled")
            RaisePropertyChanged("AnnotationsInChart")
        End Set
    End Property

    Public Property IsStopEnabled() As Boolean
        Get
            ' Mirror of IsStartEnabled: needs the stored start flag False and the graph running,
            ' with the same last-read, measure-count and channel conditions.
            Return (Not _isStartEnabled) And DirectCast(New EsitoUltimaLetturaToBooleanConverter().Convert(Device.EsitoUltimaLettura, GetType(Boolean), Nothing, Globalization.CultureInfo.CurrentCulture), Boolean) And TrendingMeasuresShown.Count > 0 And _isGraphRunning And _device.IsChannelOpen
        End Get
        Set(ByVal value As Boolean)
            _isStopEnabled = value
            RaisePropertyChanged("IsStopEnabled")
        End Set
    End Property

    Public Property AnnotationsInChart() As Boolean
        Set(ByVal value As Boolean)
            ' True adds min/max annotations through SetMinMaxAnnotationsOnSeries; False clears
            ' every annotation and redraws with updateData True so the series data is re-read.
            If value Then
                SetMinMaxAnnotationsOnSeries()
            Else
                PlotModel.Annotations.Clear()
                PlotModel.InvalidatePlot(True)
            End If
            RaisePropertyChanged("AnnotationsInChart")
        End Set
        Get
            ' The getter reports whether the chart holds any annotation rather than a stored flag,
            ' so it follows annotations added or removed by other code paths.
            If PlotModel.Annotations IsNot Nothing AndAlso PlotModel.Annotations.Count > 0 Then Return True
            Return False
        End Get
    End Property

    Public ReadOnly Property ColorItems() As ObservableCollection(Of Xceed.Wpf.Toolkit.ColorItem)
        Get
            Return _colorItems
        End Get
    End Property

    ''' <summary>
    ''' The setter raises no PropertyChanged, so bindings to this value are not refreshed when it
    ''' changes.
    ''' </summary>
    Public Property SecTimeBaseActual() As Integer
        Get
            Return _secTimeBaseActual
        End Get
        Set(ByVal value As Integer)
            _secTimeBaseActual = value
        End Set
    End Property

    Public Property SecTimeBase() As Integer
        Get
            Return _secTimeBase
        End Get
        Set(ByVal value As Integer)
            _secTimeBase = value
            RaisePropertyChanged("SecTimeBase")
        End Set
    End Property

    Public Property UseAutoScale() As Boolean
        Get
            Return _useAutoScale
        End Get
        Set(ByVal value As Boolean)
            _useAutoScale = value
            RaisePropertyChanged("UseAutoScale")
        End Set
    End Property

    Public Property TrendingMeasure1Selected() As Measure
        Get
            ' Never returns Nothing: without a selection it builds a new placeholder Measure for
            ' the current device using -99, so each call yields a different instance.
            If _trendingMeasure1Selected IsNot Nothing Then Return _trendingMeasure1Selected
            Return New Measure(_device.IdDispositivo, -99, "")
        End Get
        Set(ByVal value As Measure)
            ' Nothing, as produced by FirstOrDefault on an empty list, is ignored and the previous
            ' selection stays.
            If value Is Nothing Then Return
            ' The slot's previous measure leaves the shown set first, so the duplicate check below
            ' only sees other slots' measures.
            If TrendingMeasuresShown.Contains(_trendingMeasure1Selected) Then TrendingMeasuresShown.Remove(_trendingMeasure1Selected)
            ' Duplicates are matched by IdMisura. Example: slot 2 shows measure 5 and slot 1 shows
            ' 3; choosing 5 in slot 1 removes 3, finds 5, clears the slot field so the getter
            ' returns the placeholder, and posts the notification at ApplicationIdle priority; no
            ' PropertyChanged is raised on this path.
            If TrendingMeasuresShown.FirstOrDefault(Function(M As Measure) M.IdMisura = value.IdMisura) IsNot Nothing Then
                _trendingMeasure1Selected = Nothing
                Application.Current.Dispatcher.BeginInvoke(New Action(AddressOf notifyMeasureAlreadyShown1To3), DispatcherPriority.ApplicationIdle)
                Return
            End If
            ' IdMisura -1 is the no-measure entry: it becomes the selection but is never added to
            ' the shown set, and the slot line is hidden.
            If value.IdMisura <> -1 Then
                ' The Tag must already hold a TrendGraphSettings, as the list setters assign;
                ' IdComboSelector records the slot number and the colour is stored in its string
                ' form.
                CType(value.Tag, TrendGraphSettings).IdComboSelector = 1
                CType(value.Tag, TrendGraphSettings).LineSerieColor = SelectedColor1.ToString()
                CType(value.Tag, TrendGraphSettings).IsLineVisible = (value.IdMisura <> -1)
                TrendingMeasuresShown.Add(value)

            End If
            _trendingMeasure1Selected = value

            ' Visibility follows the selection: False only for the -1 entry.
            LineSerieVisibility1 = (value.IdMisura <> -1)
            RaisePropertyChanged("TrendingMeasure1Selected")
            ' The shown set may have changed size, so start and stop availability is re-evaluated.
            RaisePropertyChanged("IsStartEnabled")
            RaisePropertyChanged("IsStopEnabled")
        End Set
    End Property

    ''' <summary>
    ''' Same rules as slot 1 with IdComboSelector 2 and SelectedColor2; the getter also falls back
    ''' to a new placeholder.
    ''' </summary>
    Public Property TrendingMeasure2Selected() As Measure
        Get
            If _trendingMeasure2Selected IsNot Nothing Then Return _trendingMeasure2Selected
            Return New Measure(_device.IdDispositivo, -99, "")
        End Get
        Set(ByVal value As Measure)
            If value Is Nothing Then Return
            If TrendingMeasuresShown.Contains(_trendingMeasure2Selected) Then TrendingMeasuresShown.Remove(_trendingMeasure2Selected)
            If TrendingMeasuresShown.FirstOrDefault(Function(M As Measure) M.IdMisura = value.IdMisura) IsNot Nothing Then
                _trendingMeasure2Selected = Nothing
                ' Slot 2 posts the same notifyMeasureAlreadyShown1To3 handler as slots 1 and 3.
                Application.Current.Dispatcher.BeginInvoke(New Action(AddressOf notifyMeasureAlreadyShown1To3), DispatcherPriority.ApplicationIdle)
                Return
            End If

            If value.IdMisura <> -1 Then
                CType(value.Tag, TrendGraphSettings).IdComboSelector = 2
                CType(value.Tag, TrendGraphSettings).LineSerieColor = SelectedColor2.ToString()
                CType(value.Tag, TrendGraphSettings).IsLineVisible = (value.IdMisura <> -1)
                TrendingMeasuresShown.Add(value)

            End If

            _trendingMeasure2Selected = value

            LineSerieVisibility2 = (value.IdMisura <> -1)
            RaisePropertyChanged("TrendingMeasure2Selected")
            RaisePropertyChanged("IsStartEnabled")
            RaisePropertyChanged("IsStopEnabled")
        End Set
    End Property

    ''' <summary>
    ''' Same rules as slot 1 with IdComboSelector 3 and SelectedColor3.
    ''' </summary>
    Public Property TrendingMeasure3Selected() As Measure
        Get
            If _trendingMeasure3Selected IsNot Nothing Then Return _trendingMeasure3Selected
            Return New Measure(_device.IdDispositivo, -99, "")
        End Get
        Set(ByVal value As Measure)
            If value Is Nothing Then Return
            If TrendingMeasuresShown.Contains(_trendingMeasure3Selected) Then TrendingMeasuresShown.Remove(_trendingMeasure3Selected)
            ' Matching is again by IdMisura, after this slot's previous measure has already been
            ' removed, so on a duplicate the slot ends up with no selection.
            If TrendingMeasuresShown.FirstOrDefault(Function(M As Measure) M.IdMisura = value.IdMisura) IsNot Nothing Then
                _trendingMeasure3Selected = Nothing
                Application.Current.Dispatcher.BeginInvoke(New Action(AddressOf notifyMeasureAlreadyShown1To3), DispatcherPriority.ApplicationIdle)
                Return
            End If
            If value.IdMisura <> -1 Then
                CType(value.Tag, TrendGraphSettings).IdComboSelector = 3
                CType(value.Tag, TrendGraphSettings).LineSerieColor = SelectedColor3.ToString()
                CType(value.Tag, TrendGraphSettings).IsLineVisible = (value.IdMisura <> -1)
                TrendingMeasuresShown.Add(value)

            End If

            _trendingMeasure3Selected = value

            ' Keeps the slot's visibility flag in step with the selection, False only for the -1
            ' entry.
            LineSerieVisibility3 = (value.IdMisura <> -1)
            RaisePropertyChanged("TrendingMeasure3Selected")
            RaisePropertyChanged("IsStartEnabled")
            RaisePropertyChanged("IsStopEnabled")
        End Set
    End Property
#End Region

End Class
