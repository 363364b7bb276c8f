' Runs the password view: on load it creates a ViewModelUserPassword, keeps it in a field and
' binds it as data context, then sets the title and captions. The title comes from the view
' model's edit mode or, failing that, from the last password level reported by
' Application.InteractionLayer. Three KeyUp handlers copy the current contents of their password
' boxes into the view model, so it always holds what was typed as of the last key release.
Imports System.Windows
Imports System.Windows.Controls

Public Class ViewUserPassword

    Private _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    ''' <summary>
    ''' Assigned only in the Loaded handler. The KeyUp handlers write through it, so they rely on
    ''' Loaded having run first.
    ''' </summary>
    Private _viewModel As ViewModelUserPassword


    Private Sub ViewDevice_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        Try
            _viewModel = New ViewModelUserPassword

            Me.DataContext = _viewModel

            If _viewModel.EditUserPwdMode Then
                ' In edit mode the title joins two resource texts with a space, for example "A"
                ' and "B" give "A B", and the user name label is left as it was.
                Me.LabelTitle.Content = Application.InteractionLayer.getResource("935") + " " + Application.InteractionLayer.getResource("731")
            Else
                ' Only the application level labels the user name; the other listed levels clear it, and
                ' a level not listed leaves both title and user name label unchanged.
                Select Case Application.InteractionLayer.LastPasswordLevel
                    Case Common.Constants.PASSWORD_LEVEL.APPLICATION
                        Me.LabelTitle.Content = Application.InteractionLayer.getResource("1076")
                        Me.LabelUserName.Content = Application.InteractionLayer.getResource("151")
                    Case Common.Constants.PASSWORD_LEVEL.DEVICE_USER
                        Me.LabelTitle.Content = Application.InteractionLayer.getResource("1366")
                        Me.LabelUserName.Content = String.Empty
                    Case Common.Constants.PASSWORD_LEVEL.DEVICE_ADVANCED
                        Me.LabelTitle.Content = Application.InteractionLayer.getResource("1367")
                        Me.LabelUserName.Content = String.Empty
                    Case Common.Constants.PASSWORD_LEVEL.DEVICE_USER_AND_ADVANCED
                        Me.LabelTitle.Content = Application.InteractionLayer.getResource("1368")
                        Me.LabelUserName.Content = String.Empty
                    Case Common.Constants.PASSWORD_LEVEL.UNKNOW
                        Me.LabelTitle.Content = Application.InteractionLayer.getResource("152")
                        Me.LabelUserName.Content = String.Empty
                End Select
            End If
            
            ' These captions are set in every mode and for every level.
            Me.LabelPassword.Content = Application.InteractionLayer.getResource("152")
            Me.ButtonCancel.Content = Application.InteractionLayer.getResource("191")
            Me.ButtonOk.Content = Application.InteractionLayer.getResource("192")

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

    Private Sub PasswordBox_KeyUp(sender As Object, e As Input.KeyEventArgs)
        ' Copies the whole current password on each key release, not only the key just pressed.
        _viewModel.FilledInPassword = Me.PasswordBox.Password
    End Sub

    Private Sub NewPasswordBox_KeyUp(sender As Object, e As Input.KeyEventArgs)
        ' Same pattern for the new password box.
        _viewModel.FilledInNewPassword = Me.PasswordBoxNewPasswordValue.Password

    End Sub

    Private Sub ConfirmPasswordBox_KeyUp(sender As Object, e As Input.KeyEventArgs)
        ' Same pattern for the confirmation box. This code does not compare the two values.
        _viewModel.FilledInConfirmNewPassword = Me.PasswordBoxConfirmPasswordValue.Password

    End Sub

End Class
