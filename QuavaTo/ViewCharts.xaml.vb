' Shows the chart list. Each activation replaces the data context with a new ViewModelCharts, so
' the list is rebuilt whenever the window regains focus, and then the button captions and the
' three grid headers are localized. Double-clicking the grid reuses the Edit button's bound
' command, so editing logic stays in the view model.
Imports System.Windows.Input
Imports Common
Imports log4net

''' <summary>
''' Contesto di visualizzazione della lista dei grafici
''' </summary>
Partial Public Class ViewCharts

    Private _log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    Private _viewModel As ViewModelCharts

    Private Sub ViewCharts_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            _viewModel = New ViewModelCharts()
            Me.DataContext = _viewModel

            ButtonNew.Content = Application.InteractionLayer.getResource("167")
            ButtonDelete.Content = Application.InteractionLayer.getResource("206")
            ButtonEdit.Content = Application.InteractionLayer.getResource("935")

            ' Columns 0 to 2 must exist in the grid's definition; otherwise the exception is
            ' logged and the headers from the failing index onward stay blank.
            DataGridCharts.Columns(0).Header = Application.InteractionLayer.getResource("221")
            DataGridCharts.Columns(1).Header = Application.InteractionLayer.getResource("159")
            DataGridCharts.Columns(2).Header = Application.InteractionLayer.getResource("186")
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message(), vbNewLine, ex.StackTrace))
        End Try
    End Sub

    Private Sub DataGridCharts_MouseDoubleClick(sender As Object, e As MouseButtonEventArgs)
        If ButtonEdit.Command Is Nothing = False Then
            ButtonEdit.Command.Execute(Nothing)
        End If
    End Sub

End Class
