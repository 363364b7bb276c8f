Imports System.Windows
Imports Common

Imports Common.Utility.FileLogger

Public Class ViewModelUserPassword
	Inherits BaseViewModel

#Region "Members"
	''' <summary>
	''' Holds the password typed in login mode. UserPasswordOK_Execute compares it with the
	''' application or device password.
	''' </summary>
	Private _filledIndPassword As String = String.Empty
	''' <summary>
	''' Set once in the constructor from the shared UserChangePassword flag. True means this window
	''' changes the user's password; False means it asks for a password to authenticate.
	''' </summary>
	Private _editUserPwdMode As Boolean = False
	Private _filledInNewPassword As String = String.Empty
	Private _filledInConfirmNewPassword As String = String.Empty
	
	''' <summary>
	''' These two visibility values let the view show exactly one panel, either login input or the
	''' change-password fields.
	''' </summary>
	Protected _userInputPasswordVisibility As Visibility = Visibility.Collapsed
	Protected _userEditPasswordVisibility As Visibility = Visibility.Collapsed
#End Region

#Region "Properties"
	Public Property FilledInPassword As String
		Get
			Return _filledIndPassword
		End Get
		Set(value As String)
			_filledIndPassword = value
			RaisePropertyChanged("FilledInPassword")
		End Set
	End Property
	
	''' <summary>
	''' Read-only, and only the constructor assigns it, so the mode cannot change after the window
	''' is built.
	''' </summary>
	Public ReadOnly Property EditUserPwdMode As Boolean
		Get
			Return _editUserPwdMode
		End Get
	End Property
	
	Public Property FilledInNewPassword As String
		Get
			Return _filledInNewPassword
		End Get
		Set(value As String)
			_filledInNewPassword = value
			RaisePropertyChanged("FilledInNewPassword")
		End Set
	End Property
	
	Public Property FilledInConfirmNewPassword As String
		Get
			Return _filledInConfirmNewPassword
		End Get
		Set(value As String)
			_filledInConfirmNewPassword = value
			RaisePropertyChanged("FilledInConfirmNewPassword")
		End Set
	End Property
	
	''' <summary>
	''' The username is shown only for an application-level prompt. Device-level prompts get an
	''' empty string.
	''' </summary>
	Public ReadOnly Property Username As String
		Get
			If Application.InteractionLayer.LastPasswordLevel = Constants.PASSWORD_LEVEL.APPLICATION Then
				Return User.Username
			End If
			Return String.Empty
		End Get
	End Property
	
	Public Property UserInputPasswordVisibility As Visibility
		Get
			Return _userInputPasswordVisibility
		End Get
		Set(value As Visibility)
			_userInputPasswordVisibility = value
			RaisePropertyChanged("UserInputPasswordVisibility")
		End Set
	End Property
	Public Property UserEditPasswordVisibility As Visibility
		Get
			Return _userEditPasswordVisibility
		End Get
		Set(value As Visibility)
			_userEditPasswordVisibility = value
			RaisePropertyChanged("UserEditPasswordVisibility")
		End Set
	End Property
#End Region

    Public Sub New()
		MyBase.New("ViewModelUserPassword", "")
		
		Try
			' ViewModelUser.EditPassword_Execute sets the flag to ON before opening this window.
			' Cancel and OK both reset it to OFF in change mode, so later openings fall back to
			' login mode.
			_editUserPwdMode = Application.InteractionLayer.UserChangePassword = Constants.USER_CHANGE_PASSWORD.ON
			
			' Setting the values through the properties raises change notifications, so the bound
			' panels update.
			If EditUserPwdMode Then
				UserEditPasswordVisibility = Visibility.Visible
				UserInputPasswordVisibility = Visibility.Collapsed
			Else
				UserEditPasswordVisibility = Visibility.Collapsed
				UserInputPasswordVisibility = Visibility.Visible
			End If
			
			_userPasswordCancel = New DelegateCommand(AddressOf UserPasswordCancel_Execute, AddressOf UserPasswordCancel_CanExecute)
			_userPasswordOK = New DelegateCommand(AddressOf UserPasswordOK_Execute, AddressOf UserPasswordOK_CanExecute)
			
		Catch ex As Exception
			_log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
		End Try
	End Sub 
#Region "Command Interface"
	Private _userPasswordCancel As DelegateCommand
	Public ReadOnly Property UserPasswordCancel() As DelegateCommand
		Get
			Return _userPasswordCancel
		End Get
	End Property
	Public Function UserPasswordCancel_CanExecute() As Boolean
		Return True
	End Function

	Public Sub UserPasswordCancel_Execute()
		' The flag is reset only in change mode, since login mode never relies on it being ON.
		If _editUserPwdMode Then
			Application.InteractionLayer.UserChangePassword = Constants.USER_CHANGE_PASSWORD.OFF
		End If
		' The view asked for is dropped, so a later login for another caller does not open it.
		Application.InteractionLayer.LastRequestedView = String.Empty
		Application.InteractionLayer.closeWindows(GetType(ViewUserPassword))
	End Sub
	
	Private _userPasswordOK As DelegateCommand
	Public ReadOnly Property UserPasswordOk() As DelegateCommand
		Get
			Return _userPasswordOK
		End Get
	End Property

	Public Function UserPasswordOK_CanExecute() As Boolean
		Return True
  	End Function

	''' <summary>
	''' Has two paths. In change mode it validates, checks that the confirmation matches, stores the
	''' new password and reloads the user. In login mode it compares the typed text with the
	''' password for the current LastPasswordLevel, sets authentication flags, and closes the window
	''' on a match. On a mismatch it shows an error and leaves the window open for another try.
	''' </summary>
	Public Sub UserPasswordOK_Execute()
		Try
			If _editUserPwdMode Then
				ValidationErrorMessage = String.Empty
				If validationForUserChangePassword(ValidationErrorMessage) Then
					' Check if the two filled in password is the same
					If FilledInNewPassword <> FilledInConfirmNewPassword Then
						' When the two passwords differ, the message is shown, nothing is saved
						' and the window stays open.
						ValidationErrorMessage = Application.InteractionLayer.getResource("20029")
					Else
						'Update the current password with the new typed password
						User.Password = FilledInNewPassword
						
						' The new password is written into User before this call, so saveUtente
						' persists it together with the rest of User.
						Model.saveUtente(Me)
						
						loadUser()
						
						Application.InteractionLayer.closeWindows(GetType(ViewUserPassword))
					End If
				End If
			Else
				'Check if the newly inserted password is the same of the device
				Select Case Application.InteractionLayer.LastPasswordLevel
					Case Constants.PASSWORD_LEVEL.APPLICATION
						' A match marks the user as authenticated and raises User so that bindings
						' re-read it.
						If _filledIndPassword = _user.Password Then
							Me.User.IsAuthenticated = True
							RaisePropertyChanged("User")
							Application.InteractionLayer.closeWindows(GetType(ViewUserPassword))
							' LastRequestedView names the window the caller wanted, and it is
							' opened once login succeeds. For ViewProject, the device and its
							' channel (looked up by the device's IdCanale) are set and reloaded
							' first, before the project window opens.
							If Application.InteractionLayer.LastRequestedView = "ViewProject" Then
								Application.InteractionLayer.Device = _device
								Application.InteractionLayer.Channel = Model.selectCanaleByIdCanale(_device.IdCanale)
								loadChannel()
								loadDevice()
								Application.InteractionLayer.openWindow(GetType(ViewProject))
							ElseIf Application.InteractionLayer.LastRequestedView = "ViewUser" Then
								Application.InteractionLayer.openWindow(GetType(ViewUser))
							ElseIf Application.InteractionLayer.LastRequestedView = "ViewDriver" Then
								Application.InteractionLayer.openWindow(GetType(ViewDriver))
							ElseIf Application.InteractionLayer.LastRequestedView = "ViewCulture" Then
								Application.InteractionLayer.openWindow(GetType(ViewCulture))
							ElseIf Application.InteractionLayer.LastRequestedView = "RunFlashLoader" Then
								' Nothing to open: RunFlashLoader_Execute starts the flasher itself once this
								' modal window has closed with User.IsAuthenticated set.
							End If
							' Used once, so a later login for another caller does not open it again.
							Application.InteractionLayer.LastRequestedView = String.Empty
						Else
							' On a wrong password, the error is shown and the window stays open so
							' the user can retry.
							MessageBox.Show(Application.InteractionLayer.getResource("992"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
						End If
						
					' The device user password grants only user-level access to the device.
					Case Constants.PASSWORD_LEVEL.DEVICE_USER
						If _filledIndPassword = _device.PswUserValue Then
							Me.Device.IsPswUserAuthenticated = True
							Application.InteractionLayer.closeWindows(GetType(ViewUserPassword))
						Else
							MessageBox.Show(Application.InteractionLayer.getResource("992"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
						End If
						
					' The advanced password also grants user-level access, so both device flags
					' are set.
					Case Constants.PASSWORD_LEVEL.DEVICE_ADVANCED
						If _filledIndPassword = _device.PswAdvValue Then
							Me.Device.IsPswUserAuthenticated = True
							Me.Device.isPswAdvAuthenticated = True
							Application.InteractionLayer.closeWindows(GetType(ViewUserPassword))
						Else
							MessageBox.Show(Application.InteractionLayer.getResource("992"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
						End If
						
					' The advanced password is tried first. Example: text equal to PswAdvValue
					' sets both flags; text equal only to PswUserValue sets just the user flag. If
					' both device passwords are the same string, the advanced branch wins.
					Case Constants.PASSWORD_LEVEL.DEVICE_USER_AND_ADVANCED
						If _filledIndPassword = _device.PswAdvValue Then
							Me.Device.IsPswUserAuthenticated = True
							Me.Device.isPswAdvAuthenticated = True
							Application.InteractionLayer.closeWindows(GetType(ViewUserPassword))
						ElseIf _filledIndPassword = _device.PswUserValue Then
							Me.Device.IsPswUserAuthenticated = True
							Application.InteractionLayer.closeWindows(GetType(ViewUserPassword))
						Else
							MessageBox.Show(Application.InteractionLayer.getResource("992"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
						End If
						
					' When the level is not yet known, the code tries the advanced password, then
					' the device user password, then the application password. It records the
					' matched level in LastPasswordLevel, which later prompts and the Username
					' property read.
					Case Constants.PASSWORD_LEVEL.UNKNOW
						If _filledIndPassword = _device.PswAdvValue Then
							Me.Device.IsPswUserAuthenticated = True
							Me.Device.isPswAdvAuthenticated = True
							Application.InteractionLayer.LastPasswordLevel = Constants.PASSWORD_LEVEL.DEVICE_ADVANCED
							Application.InteractionLayer.closeWindows(GetType(ViewUserPassword))
						ElseIf _filledIndPassword = _device.PswUserValue Then
							Me.Device.IsPswUserAuthenticated = True
							Application.InteractionLayer.LastPasswordLevel = Constants.PASSWORD_LEVEL.DEVICE_USER
							Application.InteractionLayer.closeWindows(GetType(ViewUserPassword))
						ElseIf _filledIndPassword = _user.Password Then
							Me.User.IsAuthenticated = True
							Application.InteractionLayer.LastPasswordLevel = Constants.PASSWORD_LEVEL.APPLICATION
							Application.InteractionLayer.closeWindows(GetType(ViewUserPassword))
						Else
							MessageBox.Show(Application.InteractionLayer.getResource("992"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
						End If
				End Select
				
				' Output shown in the bottombar
				If Me.Device.isPswAdvAuthenticated Then
					' The highest level wins: advanced beats device user, which beats application;
					' with none of them the label is empty. This block runs after every login
					' attempt, including a failed one, so flags set by earlier logins still decide
					' the label.
					_user.AuthenticationLevel = Application.InteractionLayer.getResource("1367")
				ElseIf Me.Device.IsPswUserAuthenticated Then
					_user.AuthenticationLevel = Application.InteractionLayer.getResource("1366")
				ElseIf Me.User.IsAuthenticated Then
					_user.AuthenticationLevel = Application.InteractionLayer.getResource("1076")
				Else
					_user.AuthenticationLevel = String.Empty
				End If
				
				Me.User = _user
			End If
		Catch ex As Exception
			_log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
		Finally
			' This also runs when validation fails or an exception is logged, so after OK in
			' change mode the shared flag is OFF. This object's own _editUserPwdMode stays True.
			If _editUserPwdMode Then
				Application.InteractionLayer.UserChangePassword = Constants.USER_CHANGE_PASSWORD.OFF
			End If
		End Try
	End Sub

#End Region

#Region "Validation Method"
	''' <summary>
	''' Checks that the new password is 4 to 20 characters and that the confirmation is non-empty.
	''' Whether the two match is checked by the caller afterwards. Exceptions are logged and count
	''' as a failure.
	''' </summary>
	Public Function validationForUserChangePassword(ByRef errorMessage As String) As Boolean

		Dim res As Boolean = False

		Dim handler As ValidationHandler = Nothing

		Try
			ValidationErrorMessage = String.Empty


			Dim minChar As Integer = 4
			Dim maxChar As Integer = 20

			' Only the new password carries length bounds. The confirmation just needs a value,
			' because the caller then requires it to equal the new password.
			Dim vItems() As IValidationItem = {
				New ValidationItemSingleValue(FilledInNewPassword, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL _
				, New Dictionary(Of ValidationItemSingleValue.eExtraParam, Object) _
				From {{ValidationItemSingleValue.eExtraParam.MIN_VALUE, minChar},
						{ValidationItemSingleValue.eExtraParam.MAX_VALUE, maxChar}} _
				, String.Format(Application.InteractionLayer.getResource("1078"), minChar, maxChar), Application.InteractionLayer.getResource("152")) _
				,
				New ValidationItemSingleValue(FilledInConfirmNewPassword, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL _
				, Nothing, Application.InteractionLayer.getResource("20030"), Application.InteractionLayer.getResource("20031"))
			}

			' The handler evaluates the two rules. Its result and message are copied out before
			' returning.
			handler = New ValidationHandler(vItems)

			res = handler.validationResult
			errorMessage = handler.errorMessage

			Return res

		Catch ex As Exception
			_log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
			Return False
		End Try
	End Function
#End Region
End Class
