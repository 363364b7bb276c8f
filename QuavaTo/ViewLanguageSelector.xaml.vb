' Code-behind for the language selector window: on each load it creates a new view model, makes it
' the DataContext and fills the title and button captions from resource keys. The two list boxes
' are kept in step, so giving focus to one clears the selection in the other.
Imports System.Windows

Public Class ViewLanguageSelector

    Private _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Private _viewModel As ViewModelLanguageSelector

    ''' <summary>
    ''' A new view model is built on every Loaded event, so DeviceLanguage and
    ''' DeviceLanguageSelected start as Nothing each time. If anything here throws, the error is
    ''' logged and any caption not yet set keeps its XAML value.
    ''' </summary>
    Private Sub ViewLog_Loaded(sender As Object, e As Windows.RoutedEventArgs) Handles Me.Loaded
        Try
            _viewModel = New ViewModelLanguageSelector()
            DataContext = _viewModel

            LabelTitle.Content = Application.InteractionLayer.getResource("20100")
            ButtonAdd.Content = Application.InteractionLayer.getResource("236")
            ButtonRemove.Content = Application.InteractionLayer.getResource("237")
            ButtonCancel.Content = Application.InteractionLayer.getResource("782")
            ButtonOk.Content = Application.InteractionLayer.getResource("192")
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the other list means only the list being worked in shows a pick.
    ''' </summary>
    Private Sub ListBoxLanguages_GotFocus(sender As Object, e As RoutedEventArgs) Handles ListBoxLanguages.GotFocus
        ListBoxSelectedLanguages.SelectedIndex = -1
    End Sub

    Private Sub ListBoxSelectedLanguages_GotFocus(sender As Object, e As RoutedEventArgs) Handles ListBoxSelectedLanguages.GotFocus
        ListBoxLanguages.SelectedIndex = -1
    End Sub
End Class
