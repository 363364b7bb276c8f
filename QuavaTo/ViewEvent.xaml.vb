' On load, the view creates a new ViewModelEvent as its data context for bindings, then sets the
' grid header, device label, three button captions and busy text from resource strings looked up
' by key.
Imports System.Windows

Public Class ViewEvent

#Region " Properties "

    Private _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    Private _viewModel As ViewModelEvent

#End Region

#Region " Private methods "

    Private Sub ViewEvent_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded


        Try
            _viewModel = New ViewModelEvent()

            Me.DataContext = _viewModel

            ' Columns(0) needs the grid to declare at least one column. An exception here or on a
            ' later line is logged, and the captions after it keep their markup values.
            DataGridEvents.Columns(0).Header = InteractionLayer.getResource("431")
            LabelDevice.Content = InteractionLayer.getResource("159")

            ButtonDownloadTxt.Content = InteractionLayer.getResource("958")
            ButtonDownloadXls.Content = InteractionLayer.getResource("959")
            ButtonDelete.Content = InteractionLayer.getResource("831")
            BusyIndicator.BusyContent = InteractionLayer.getResource("189")

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try


    End Sub

#End Region

End Class
