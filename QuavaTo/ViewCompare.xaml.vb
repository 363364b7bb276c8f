''' <summary>
''' Shows the differences ViewModelParameter.loadAndCompareParameters finds between the parameters
''' read from the device and the ones loaded: New ViewCompare(differences).ShowDialog(), the
''' differences in the form Downloader.downloadParametersDiffXls takes.
''' </summary>
Public Class ViewCompare

    Private _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    Private _viewModel As ViewModelCompare

    Public Sub New()
        InitializeComponent()
        _viewModel = New ViewModelCompare()
        Me.DataContext = _viewModel
    End Sub

    Public Sub New(diff As Dictionary(Of Parameter, Object))
        Me.New()
        _viewModel.load(diff)
    End Sub

    Private Sub ViewCompare_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            Me.Title = _viewModel.Title
            ' The headings of the Excel export of the differences: code, device, loaded, note.
            For i As Integer = 0 To 3
                DataGridCompare.Columns(i).Header = Application.InteractionLayer.getResource((20022 + i).ToString())
            Next
            ButtonDownloadXls.Content = Application.InteractionLayer.getResource("353")
            ButtonClose.Content = Application.InteractionLayer.getResource("191")
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

End Class
