' Localizes the chart detail window when it loads. A new ViewModelChart becomes the data context,
' then each label, grid column header and button caption is filled from resource keys through the
' interaction layer. Any exception is logged rather than rethrown, so the window still opens, but
' every caption after the failing step stays unset.
Imports System.Windows
Imports System.Windows.Threading
Imports Common
Imports log4net

''' <summary>
''' Contesto di visualizzazione dei dettagli di un grafico
''' </summary>
Public Class ViewChart

    ''' <summary>
    ''' One logger per declaring type, so log entries are tagged with ViewChart.
    ''' </summary>
    Private _log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Private _viewModel As ViewModelChart = Nothing

    Private _isNew As Boolean = True

    Private Sub ViewChart_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            _viewModel = New ViewModelChart()
            Me.DataContext = _viewModel

            LabelTitle.Content = Application.InteractionLayer.getResource("1060")
            LabelChartId.Content = Application.InteractionLayer.getResource("221")
            LabelDescription.Content = Application.InteractionLayer.getResource("186")
            LabelDevice.Content = Application.InteractionLayer.getResource("159")

            ' Headers are set by index, so the grid must define at least five columns in this
            ' order; a missing column throws and skips the button captions below.
            DataGridMeasureCharts.Columns(0).Header = Application.InteractionLayer.getResource("186")
            DataGridMeasureCharts.Columns(1).Header = Application.InteractionLayer.getResource("393")
            DataGridMeasureCharts.Columns(2).Header = Application.InteractionLayer.getResource("394")
            DataGridMeasureCharts.Columns(3).Header = Application.InteractionLayer.getResource("547")
            DataGridMeasureCharts.Columns(4).Header = Application.InteractionLayer.getResource("388")

            ButtonDeleteMeasure.Content = Application.InteractionLayer.getResource("977")
            ButtonAddMeasure.Content = Application.InteractionLayer.getResource("972")
            ButtonCancel.Content = Application.InteractionLayer.getResource("191")
            ButtonSave.Content = Application.InteractionLayer.getResource("187")
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message(), vbNewLine, ex.StackTrace))
        End Try
    End Sub
End Class
