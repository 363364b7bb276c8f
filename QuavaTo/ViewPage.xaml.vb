Imports System.Windows.Navigation

''' <summary>
''' The live measure pages: the measure menu of the device on the left, the page (js\page.html) in
''' the browser, whose scripts reach ViewModelPage.ExecCommand through ObjectForScriptingHelper.
''' </summary>
Public Class ViewPage

    Private _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    Private _viewModel As ViewModelPage

    Public Sub New()
        InitializeComponent()
        WebBrowser.ObjectForScripting = New ObjectForScriptingHelper(Me)
    End Sub

    Private Sub ViewPage_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            _viewModel = New ViewModelPage()
            Me.DataContext = _viewModel
            LabelDevice.Content = Application.InteractionLayer.getResource("159")
            BusyIndicator.BusyContent = Application.InteractionLayer.getResource("189")
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' The scripts set while page.html was still loading found no page: once it has loaded they
    ''' are run again.
    ''' </summary>
    Private Sub WebBrowser_LoadCompleted(sender As Object, e As NavigationEventArgs) Handles WebBrowser.LoadCompleted
        Try
            If _viewModel Is Nothing OrElse e.Uri Is Nothing OrElse Not e.Uri.ToString().EndsWith(Constants.PAGE_HTML) Then Return
            _viewModel.BrowserLoadCompleted = True
            If Not String.IsNullOrEmpty(_viewModel.JavascriptFunctions) Then
                BrowserBehavior.OnJavascriptChanged(WebBrowser, New DependencyPropertyChangedEventArgs(BrowserBehavior.JavascriptProperty, Nothing, _viewModel.JavascriptFunctions))
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

End Class
