''' <summary>
''' Choice dialog of the logger view (ViewModelLog.SetLoopStop / SetStart): the caller sets ListType,
''' Question and QuestionInteger, calls ShowDialog and reads Value (Nothing when dismissed) and
''' IntegerValue.
''' </summary>
Public Class ViewMessageBox

    Private _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    Private _viewModel As ViewModelMessageBox

    Public Property ListType As ViewModelMessageBox.LIST_TYPE
    Public Property Question As String
    Public Property QuestionInteger As String

    ''' <summary>The chosen value; Nothing unless the dialog was confirmed with a choice.</summary>
    Public ReadOnly Property Value As Integer?
        Get
            If DialogResult <> True OrElse _viewModel Is Nothing Then Return Nothing
            Return _viewModel.Value
        End Get
    End Property

    Public ReadOnly Property IntegerValue As Integer?
        Get
            If DialogResult <> True OrElse _viewModel Is Nothing Then Return Nothing
            Return _viewModel.IntegerValue
        End Get
    End Property

    Private Sub ViewMessageBox_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            _viewModel = New ViewModelMessageBox(ListType, Question, QuestionInteger)
            Me.DataContext = _viewModel
            Me.Title = Application.InteractionLayer.ApplicationTitle
            ButtonCancel.Content = Application.InteractionLayer.getResource("191")
            ButtonOk.Content = Application.InteractionLayer.getResource("192")
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>OK closes the dialog only with a choice made.</summary>
    Private Sub ButtonOk_Click(sender As Object, e As RoutedEventArgs)
        If _viewModel IsNot Nothing AndAlso _viewModel.Value IsNot Nothing Then Me.DialogResult = True
    End Sub

End Class
