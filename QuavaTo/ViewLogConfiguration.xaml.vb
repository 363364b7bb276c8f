' When the window loads, it creates its view model, makes it the data context for bindings, and
' fills the title, buttons and sampling and clock labels with localized text looked up by resource
' key. Any exception during this setup is logged and not passed on.
Imports System.Windows

''' <summary>
''' Interaction logic for ViewLogConfiguration.xaml
''' </summary>
Public Class ViewLogConfiguration

    Private _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    Private _viewModel As ViewModelLogConfiguration


    Private Sub ViewLog_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            ' A new view model is built on each Loaded event, so a reload replaces the earlier one
            ' and its state.
            _viewModel = New ViewModelLogConfiguration()
            DataContext = _viewModel

            'Localize text content
            LabelTitle.Content = Application.InteractionLayer.getResource("1071")
            ButtonAdd.Content = Application.InteractionLayer.getResource("236")
            ButtonRemove.Content = Application.InteractionLayer.getResource("237")
            ButtonCancel.Content = Application.InteractionLayer.getResource("782")
            ButtonOk.Content = Application.InteractionLayer.getResource("192")
            LabelSamplingInterval.Content = Application.InteractionLayer.getResource("778")
            LabelSamplingIntervalHour.Content = Application.InteractionLayer.getResource("1089")
            LabelSamplingIntervalMinute.Content = Application.InteractionLayer.getResource("1090")
            LabelSamplingIntervalSecond.Content = Application.InteractionLayer.getResource("1091")
            LabelDaylightSvTime.Content = Application.InteractionLayer.getResource("20080")
            LabelSyncWClock.Content = Application.InteractionLayer.getResource("20081")

        Catch ex As Exception
            ' Failures are only logged. Text set before the exception stays, and later controls
            ' are left unchanged.
            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
    End Sub

End Class
