' Prepares the user view when it loads: a new ViewModelUser becomes the data context, then every
' label and button caption is filled from resource keys through Application.InteractionLayer. Only
' the description label depends on data, showing a resource text when the view model's user has no
' username yet and staying blank otherwise.
Imports System.Windows
Imports System.Windows.Controls


Public Class ViewUser

    Private _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Private Sub ViewUser_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        Try
            Dim viewModel As New ViewModelUser

            Me.DataContext = viewModel

            Me.LabelTitle.Content = Application.InteractionLayer.getResource("1075")

            ' Nothing and the empty string both count as no username; any other value, even
            ' whitespace, clears the description. If User itself is Nothing, this access throws
            ' and the catch below logs it.
            If viewModel.User.Username Is Nothing OrElse viewModel.User.Username = String.Empty Then
                Me.LabelDescription.Content = Application.InteractionLayer.getResource("722")
            Else
                Me.LabelDescription.Content = String.Empty
            End If


            Me.LabelUsername.Content = Application.InteractionLayer.getResource("733")
            Me.LabelPassword.Content = Application.InteractionLayer.getResource("152")
            Me.ButtonChangePwd.Content = Application.InteractionLayer.getResource("935")
            Me.LabelEmail.Content = Application.InteractionLayer.getResource("729")
            Me.LabelCulture.Content = Application.InteractionLayer.getResource("728")

            Me.ButtonCancel.Content = Application.InteractionLayer.getResource("191")
            Me.ButtonSave.Content = Application.InteractionLayer.getResource("187")

        Catch ex As Exception
            ' Errors are logged, not rethrown, so captions after the failing line stay unset.
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

End Class
