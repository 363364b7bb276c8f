' Backs the list of charts: it loads every chart from the model once, in the constructor, and
' offers commands to create, edit and delete a chart. Creating and editing hand the chart to
' ViewChart through Application.InteractionLayer.Chart, where ViewModelChart.loadChart reads it; a
' new chart is handed over as Nothing. Deleting asks for confirmation, then removes the chart and
' after it the chart's measure rows.
Imports System.Collections.ObjectModel
Imports System.Windows
Imports Common

Public Class ViewModelCharts
    Inherits BaseViewModel

#Region "private variables"
    Private _charts As ObservableCollection(Of Chart) = Nothing
    Private _chartNew As DelegateCommand
    Private _chartDelete As DelegateCommand
    Private _chartEdit As DelegateCommand
#End Region

#Region "propietà"
    Public Property Charts As ObservableCollection(Of Chart)
        Set(value As ObservableCollection(Of Chart))
            _charts = value
            RaisePropertyChanged("Charts")
        End Set
        Get
            Return _charts
        End Get
    End Property
    Public ReadOnly Property ChartNew As DelegateCommand
        Get
            Return _chartNew
        End Get
    End Property
    Public ReadOnly Property ChartDelete As DelegateCommand
        Get
            Return _chartDelete
        End Get
    End Property
    Public ReadOnly Property ChartEdit As DelegateCommand
        Get
            Return _chartEdit
        End Get
    End Property
#End Region

    Public Sub New()
        MyBase.New("ViewModelCharts", Application.InteractionLayer.getResource("1062"))
        Try
            ' recupero la lista delle Charts
            _charts = Model.selectAllGrafico()
            _chartNew = New DelegateCommand(Sub() ChartNew_Execute(), Function() ChartNew_CanExecute())
            _chartDelete = New DelegateCommand(Sub() ChartDelete_Execute(), Function() ChartDelete_CanExecute())
            _chartEdit = New DelegateCommand(Sub() ChartEdit_Execute(), Function() ChartEdit_CanExecute())
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub
    Public Function ChartNew_CanExecute() As Boolean
        Return True
    End Function
    Public Sub ChartNew_Execute()
        ' Nothing tells ViewModelChart.loadChart to start from a new Chart.
        Application.InteractionLayer.Chart = Nothing
        Application.InteractionLayer.openWindow(GetType(ViewChart))
    End Sub
    Public Function ChartDelete_CanExecute() As Boolean
        Return True
    End Function
    Public Sub ChartDelete_Execute()
        Try
            ' Resource 207 is the same confirmation that ViewModelChart shows before a save.
            ' Answering No leaves everything as it is.
            If MessageBox.Show(Application.InteractionLayer.getResource("207"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                ' The chart is deleted before its measure rows. CInt throws on an id beyond
                ' Integer range, and that exception, like any other here, is only logged.
                Model.deleteGrafico(CInt(_chart.IdGrafico))
                Model.deleteGraficoMisura(_chart.IdGrafico)
                MessageBox.Show(Application.InteractionLayer.getResource("208"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Information)
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub
    Public Function ChartEdit_CanExecute() As Boolean
        Return True
    End Function
    Public Sub ChartEdit_Execute()
        ' Only a saved chart (IdGrafico above 0) is opened for editing. Otherwise nothing happens.
        If _chart IsNot Nothing AndAlso _chart.IdGrafico > 0 Then
            Application.InteractionLayer.Chart = _chart
            Application.InteractionLayer.openWindow(GetType(ViewChart))
        End If
    End Sub

End Class
