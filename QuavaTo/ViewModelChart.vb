' Backs the window that edits one chart: its device, its Descrizione and its list of measure rows
' with their colours. The chart comes from Application.InteractionLayer.Chart, or is a new Chart
' when that is Nothing. The constructor then loads the chart's saved rows and the device's
' available measures in that order, because both loads read _chart. The commands add and remove
' rows in ChartMeasures, close the window, or validate, confirm and save the chart, after which
' its stored measure rows are replaced by the current list. Changing the device reloads the
' measure choices, and errors are logged rather than thrown.
Imports System.Collections.ObjectModel
Imports System.Windows
Imports Common

Public Class ViewModelChart
    Inherits BaseViewModel

#Region "private variables"
    ''' <summary>
    ''' Rows of the chart being edited. Because this is an ObservableCollection, a bound list
    ''' follows Add and Remove without a property change being raised.
    ''' </summary>
    Private _chartMeasures As ObservableCollection(Of ChartMeasure) = Nothing
    Private _chartMeasureSelected As ChartMeasure = Nothing
    ''' <summary>
    ''' Measures available for the chart's device. MeasureAdd_Execute uses the first item as the
    ''' default for a new row.
    ''' </summary>
    Private _measures As ObservableCollection(Of Measure) = Nothing
    Private _chartCancel As DelegateCommand
    Private _chartSave As DelegateCommand
    Private _measureAdd As DelegateCommand
    Private _measureDelete As DelegateCommand
#End Region

#Region "propietà"
    Public Property Chart_IdDispositivo As Long
        Set(value As Long)
            _chart.IdDispositivo = value
            ' loadMeasures writes the field and not the property, so Measures is raised by hand
            ' here. Without that, the view would keep showing the previous device's choices.
            loadMeasures()
            RaisePropertyChanged("Measures")
            RaisePropertyChanged("Chart_IdDispositivo")
        End Set
        Get
            Return _chart.IdDispositivo
        End Get
    End Property

    Public Property ChartMeasures As ObservableCollection(Of ChartMeasure)
        Set(value As ObservableCollection(Of ChartMeasure))
            _chartMeasures = value
            RaisePropertyChanged("ChartMeasures")
        End Set
        Get
            Return _chartMeasures
        End Get
    End Property

    Public Property ChartMeasureSelected As ChartMeasure
        Set(value As ChartMeasure)
            _chartMeasureSelected = value
            RaisePropertyChanged("ChartMeasureSelected")
        End Set
        Get
            Return _chartMeasureSelected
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

    Public ReadOnly Property ChartCancel As DelegateCommand
        Get
            Return _chartCancel
        End Get
    End Property
    Public ReadOnly Property ChartSave As DelegateCommand
        Get
            Return _chartSave
        End Get
    End Property
    Public ReadOnly Property MeasureAdd As DelegateCommand
        Get
            Return _measureAdd
        End Get
    End Property
    Public ReadOnly Property MeasureDelete As DelegateCommand
        Get
            Return _measureDelete
        End Get
    End Property

#End Region

#Region "metodi"
    ''' <summary>
    ''' loadChart must run first, because the other two loads read _chart. Each load catches and
    ''' logs its own errors, so a failed load leaves its field unchanged and construction goes on.
    ''' </summary>
    Public Sub New()
        MyBase.New("ViewModelChart", Application.InteractionLayer.getResource("1060"))
        Try
            loadChart()
            loadChartMeasures()
            loadMeasures()
            _devices = Application.InteractionLayer.Devices

            ' ChartCancel wraps a parameterless function, while the others pass methods that take
            ' sender. Every can-execute in this class returns True.
            _chartCancel = New DelegateCommand(Sub() ChartCancel_Execute(), Function() ChartCancel_CanExecute())
            _chartSave = New DelegateCommand(Sub() ChartSave_Execute(), AddressOf ChartSave_CanExecute)
            _measureAdd = New DelegateCommand(Sub() MeasureAdd_Execute(), AddressOf MeasureAdd_CanExecute)
            _measureDelete = New DelegateCommand(Sub() MeasureDelete_Execute(), AddressOf MeasureDelete_CanExecute)

        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    Public Function ChartCancel_CanExecute() As Boolean
        Return True
    End Function
    Public Sub ChartCancel_Execute()
        Application.InteractionLayer.closeWindows(GetType(ViewChart))
    End Sub
    Public Function ChartSave_CanExecute(sender As Object) As Boolean
        Return True
    End Function
    Public Sub ChartSave_Execute()
        ' Cleared before validation. The property is passed ByRef, so Visual Basic copies the
        ' handler's message back into ValidationErrorMessage when validationForChartSave returns.
        ValidationErrorMessage = String.Empty
        If validationForChartSave(ValidationErrorMessage) Then
            Try
                If MessageBox.Show(Application.InteractionLayer.getResource("207"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                    ' saveGrafico returns the chart's id, whether new or existing. It is stored on
                    ' _chart first so the measure rows below are written under it. The rows are
                    ' then replaced as a whole: the chart's stored rows are deleted and the
                    ' current ChartMeasures inserted, so rows removed in the window do not survive
                    ' the save.
                    _chart.IdGrafico = Model.saveGrafico(_chart)
                    Model.deleteGraficoMisura(Chart.IdGrafico)
                    Model.insertGraficoMisura(Chart.IdGrafico, ChartMeasures)
                    ' Only reached when the save succeeds. An exception leaves the window open, with
                    ' the measures still listed so the save can be repeated, and is shown to the user.
                    Application.InteractionLayer.closeWindows(GetType(ViewChart))
                End If
            Catch ex As Exception
                _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
                ' The user sees only a generic message. The exception details go to the log.
                MessageBox.Show(Application.InteractionLayer.getResource("952"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
            End Try
        End If
    End Sub

    Public Function MeasureAdd_CanExecute(sender As Object) As Boolean
        Return True
    End Function
    Public Sub MeasureAdd_Execute()
        ' Requires at least one entry in _measures. With no list or an empty list, nothing is
        ' added. New rows start on the device's first measure with colour #F15A22.
        If _measures Is Nothing OrElse _measures.Count = 0 OrElse ChartMeasures Is Nothing Then Return
        ' ChartMeasures is observable, so the new row appears in the view without a property
        ' change.
        ChartMeasures.Add(New ChartMeasure(_chart.IdGrafico, _chart.IdDispositivo, _measures.Item(0).IdMisura, 0, 1, 0, "#F15A22", String.Empty, String.Empty))
    End Sub
    Public Function MeasureDelete_CanExecute(sender As Object) As Boolean
        Return True
    End Function
    Public Sub MeasureDelete_Execute()
        Try
            ' With no selection nothing happens. Remove on an item that is not in the list returns
            ' False and changes nothing.
            If _chartMeasureSelected IsNot Nothing Then
                _chartMeasures.Remove(_chartMeasureSelected)
                RaisePropertyChanged("ChartMeasures")
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    Private Sub loadChart()
        Try
            ' InteractionLayer.Chart hands the chart over from the window that opened this one.
            ' ViewModelCharts sets it to Nothing for a new chart and to the chosen chart for
            ' editing, and ViewModelChartBoard sets it before opening ViewChart.
            If Application.InteractionLayer.Chart IsNot Nothing Then
                _chart = Application.InteractionLayer.Chart
            Else
                _chart = New Chart
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub
    Private Sub loadChartMeasures()
        Try
            ' Only a saved chart (IdGrafico above 0) has rows to load. A new chart starts with an
            ' empty list, so MeasureAdd works at once.
            If _chart IsNot Nothing AndAlso _chart.IdGrafico > 0 Then
                _chartMeasures = Model.selectGraficoMisuraByIdGrafico(_chart.IdGrafico, _chart.IdDispositivo, _user.Culture)
                ' Rows whose UM is "time", in any letter case, are dropped, so the time measure
                ' never appears as an editable row.
                _chartMeasures = New ObservableCollection(Of ChartMeasure)(_chartMeasures.Where(Function(x) Not x.UM.Equals("time", StringComparison.InvariantCultureIgnoreCase)))
            Else
                _chartMeasures = New ObservableCollection(Of ChartMeasure)
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub
    Private Sub loadMeasures()
        Try
            ' Queried by device and the user's culture. On failure _measures keeps its previous
            ' value.
            _measures = Model.selectMisuraAll(_chart.IdDispositivo, _user.Culture)
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub
    Public Function validationForChartSave(ByRef errorMessage As String) As Boolean
        Try
            ValidationErrorMessage = String.Empty
            Dim validationHandler As ValidationHandler = Nothing
            ' Descrizione is checked against 4 and 50 under MIN_MAX_ALLOW_EMPTY, so an empty value
            ' passes. The same two numbers are formatted into the message from resource 1078.
            Dim minTrendMeasures As Integer = 4
            Dim maxTrendMeasures As Integer = 50
            Dim extraParams As Dictionary(Of ValidationItemSingleValue.eExtraParam, Object)
            ' The upper bound is 1, so the array holds exactly the two items set below.
            Dim validationItem(1) As IValidationItem
            extraParams = New Dictionary(Of ValidationItemSingleValue.eExtraParam, Object)
            extraParams.Add(ValidationItemSingleValue.eExtraParam.MIN_VALUE, minTrendMeasures)
            extraParams.Add(ValidationItemSingleValue.eExtraParam.MAX_VALUE, maxTrendMeasures)
            validationItem(0) = New ValidationItemSingleValue(Chart.Descrizione, ValidationItemSingleValue.eValidationType.MIN_MAX_ALLOW_EMPTY, extraParams, String.Format(Application.InteractionLayer.getResource("1078"), minTrendMeasures, maxTrendMeasures), Application.InteractionLayer.getResource("186"))
            ' A chart needs a device: an IdDispositivo of 0 fails the NOT_ZERO rule.
            validationItem(1) = New ValidationItemSingleValue(Chart.IdDispositivo, ValidationItemSingleValue.eValidationType.NOT_ZERO, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("159"))
            ' creo validation handler
            validationHandler = New ValidationHandler(validationItem)
            ' eseguo la validazione
            Dim result As Boolean = validationHandler.validationResult
            ' Whether validation passes or fails, the handler's text is handed back through
            ' errorMessage.
            errorMessage = validationHandler.errorMessage
            'result
            Return result
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
            ' An exception counts as a failed validation and leaves errorMessage as it came in.
            Return False
        End Try
    End Function
#End Region
End Class
