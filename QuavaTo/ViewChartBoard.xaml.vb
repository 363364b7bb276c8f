' Binds the channel-list board to its view model. A new ViewModelChartBoard is created on every
' Activated event, so the data context is rebuilt each time the window regains focus; failures are
' only logged.
Imports System.Web
Imports Common
Imports log4net

''' <summary>
''' Contesto di visualizzazione della lista dei canali da mostrare nei grafici
''' </summary>
Public Class ViewChartBoard

    Private _log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    Private _viewModel As ViewModelChartBoard

    Private Sub ViewChartBoard_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            _viewModel = New ViewModelChartBoard()
            Me.DataContext = _viewModel
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message(), vbNewLine, ex.StackTrace))
        End Try
    End Sub

End Class
