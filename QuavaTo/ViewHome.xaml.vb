' Builds the home screen when it loads: a fresh ViewModelHome becomes the DataContext and five
' labels get localized text by key.
Imports System.Reflection
Imports System.Windows

Public Class ViewHome
    ''' <summary>
    ''' Logger keyed by the declaring type found through reflection.
    ''' </summary>
    Private Shared ReadOnly _log As log4net.ILog = log4net.LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    Private _viewModel As ViewModelHome

    Private Sub ViewHome_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.Loaded
        Try
            _viewModel = New ViewModelHome()
            Me.DataContext = _viewModel
            Me.LabelPage.Content = Application.InteractionLayer.getResource("954")
            Me.LabelCommand.Content = Application.InteractionLayer.getResource("955")
            Me.LabeParameter.Content = Application.InteractionLayer.getResource("978")
            Me.LabelEvent.Content = Application.InteractionLayer.getResource("431")
            Me.LabelAlarm.Content = Application.InteractionLayer.getResource("436")
        Catch ex As Exception
            ' Errors are logged, not rethrown; labels after a failing lookup keep their designer
            ' content.
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub
End Class
