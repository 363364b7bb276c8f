' Code-behind for the driver window: on load it creates a ViewModelDriver as the DataContext and
' fills the title and three button captions from resource keys through the interaction layer.
Imports System.Windows
Imports Common

Public Class ViewDriver
    ''' Eventi gestiti
#Region "Eventi gestiti"
    Private _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Private Sub ViewDriver_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Dim viewModelDriver As ViewModelDriver

        Try
            viewModelDriver = New ViewModelDriver
            DataContext = viewModelDriver
            LabelTitle.Content = Application.InteractionLayer.getResource("1067")
            ButtonCancel.Content = Application.InteractionLayer.getResource("191")
            ButtonImport.Content = Application.InteractionLayer.getResource("354")
            ButtonDownload.Content = Application.InteractionLayer.getResource("1021")
        Catch ex As Exception
            ' A failure while loading is only logged, so the window stays open with whatever was
            ' set before the error.
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
        End Try
    End Sub
#End Region

End Class
