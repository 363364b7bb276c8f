Imports System.Collections.ObjectModel
Imports System.Windows
Imports Common

Imports Common.Utility.FileLogger

Public Class ViewModelUser
    Inherits BaseViewModel

#Region "Members"
	Private _listCultures As ObservableCollection(Of ComboboxListValue)
	
	''' <summary>
	''' Culture at the time the window opened. UserSave_Execute compares it with User.Culture after
	''' saving to decide whether the application must restart.
	''' </summary>
	Private _currentUserCulture As String = ""
#End Region

#Region "Properties"
	Public Property ListCultures As ObservableCollection(Of ComboboxListValue)
		Get
			Return _listCultures
		End Get
		Set(value As ObservableCollection(Of ComboboxListValue))
			_listCultures = value
			' Raising the change lets a binding follow a replacement of the whole list, not only
			' changes to items inside the observable collection.
			RaisePropertyChanged("ListCultures")
		End Set
	End Property
#End Region

    Public Sub New()
        ' The window title passed to the base class is a localized resource looked up by key.
        MyBase.New("ViewModelUser", Application.InteractionLayer.getResource("1075"))

        ' Any failure here is only logged. If selectElenco throws, the commands after it are never
        ' created and stay Nothing.
        Try
			
			_listCultures = Model.selectElenco(User.Culture, "Cultura")
			
            _userCancel = New DelegateCommand(AddressOf UserCancel_Execute, AddressOf UserCancel_CanExecute)
			_userSave = New DelegateCommand(AddressOf UserSave_Execute, AddressOf UserSave_CanExecute)
			_editPassword = New DelegateCommand(AddressOf EditPassword_Execute, AddressOf EditPassword_CanExecute)
			
			' This snapshot is taken before any edit through the bound User, so it holds the
			' culture that was in force when the window opened.
			_currentUserCulture = User.Culture
			
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

#Region "Command Interface"
    Private _userCancel As DelegateCommand
	Public ReadOnly Property UserCancel As DelegateCommand
		Get
			Return _userCancel
		End Get
	End Property
	''' <summary>
	''' Always returns True, so the DelegateCommand never disables the button.
	''' </summary>
	Public Function UserCancel_CanExecute() As Boolean
		Return True
	End Function

	''' <summary>
	''' Closes the user window without saving. Nothing here reloads User or rolls back its values.
	''' </summary>
	Public Sub UserCancel_Execute()
		Application.InteractionLayer.closeWindows(GetType(ViewUser))
	End Sub

	Private _userSave As DelegateCommand
	Public ReadOnly Property UserSave As DelegateCommand
		Get
			Return _userSave
		End Get
	End Property
	Public Function UserSave_CanExecute() As Boolean
		Return True
	End Function

	''' <summary>
	''' The flow is validate, ask for confirmation, save, reload, close, then restart if the culture
	''' changed. If validation fails, the message stays in ValidationErrorMessage and the flow stops
	''' before the dialog appears.
	''' </summary>
	Public Sub UserSave_Execute()
		ValidationErrorMessage = String.Empty
		' ValidationErrorMessage is passed ByRef, so the handler's message is written straight
		' into the bound property.
		If validationForUserSave(ValidationErrorMessage) Then
			Try
				If MessageBox.Show(Application.InteractionLayer.getResource("207"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
					Model.saveUtente(Me)
					
					' The user is reloaded after saving so that User reflects what was stored
					' before it is compared with the culture snapshot.
					loadUser()
					
					Application.InteractionLayer.closeWindows(GetType(ViewUser))
					
					' Example: the window opens with culture A and the user saves with culture B.
					' Because B differs from the snapshot, a new process is started with /Restart
					' and the current one shuts down. If the culture is unchanged, the app just
					' keeps running.
					If _currentUserCulture <> User.Culture Then
						' Application.ResourceAssembly.Location is the path of the running
						' executable, so the same program is launched again.
						Process.Start(Application.ResourceAssembly.Location, "/Restart")
						Application.Current.Shutdown()						
					End If
				End If
			Catch ex As Exception
				_log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
			End Try
		End If
	End Sub

	Private _editPassword As DelegateCommand
	Public ReadOnly Property EditPassword As DelegateCommand
		Get
			Return _editPassword
		End Get
	End Property
	Public Function EditPassword_CanExecute() As Boolean
		Return True
	End Function

	Public Sub EditPassword_Execute()
		Try
			Application.InteractionLayer.UserChangePassword = Constants.USER_CHANGE_PASSWORD.ON
			Application.InteractionLayer.openWindow(GetType(ViewUserPassword))
		Catch ex As Exception
			_log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
		End Try
	End Sub
#End Region

    ''' <summary>
    ''' Builds four single-value rules and lets ValidationHandler evaluate them. It returns the
    ''' handler's result and hands back the handler's message through errorMessage. Any exception is
    ''' logged and counts as a failure.
    ''' </summary>
    Public Function validationForUserSave(ByRef errorMessage As String) As Boolean

        Dim res As Boolean = False

        Dim handler As ValidationHandler = Nothing

        Try
            ValidationErrorMessage = String.Empty


            ' The same 4-to-20 bounds feed both the rule parameters and String.Format, so the
            ' shown text always names the limits the rule enforces.
            Dim minChar As Integer = 4
			Dim maxChar As Integer = 20

            ' The rules check username and password against the length bounds, the email as a
            ' valid address, and the culture as non-empty. Each rule carries its own error text
            ' and a second resource string.
            Dim vItems() As IValidationItem = {
				New ValidationItemSingleValue(User.Username, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL _
				, New Dictionary(Of ValidationItemSingleValue.eExtraParam, Object) _
				From {{ValidationItemSingleValue.eExtraParam.MIN_VALUE, minChar},
						{ValidationItemSingleValue.eExtraParam.MAX_VALUE, maxChar}} _
				, String.Format(Application.InteractionLayer.getResource("1078"), minChar, maxChar), Application.InteractionLayer.getResource("733")) _
				,
                New ValidationItemSingleValue(User.Password, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL _
				, New Dictionary(Of ValidationItemSingleValue.eExtraParam, Object) _
				From {{ValidationItemSingleValue.eExtraParam.MIN_VALUE, minChar},
						{ValidationItemSingleValue.eExtraParam.MAX_VALUE, maxChar}} _
				, String.Format(Application.InteractionLayer.getResource("1078"), minChar, maxChar), Application.InteractionLayer.getResource("152")) _
				,
				New ValidationItemSingleValue(User.Email, ValidationItemSingleValue.eValidationType.VALID_EMAIL_ADDRESS _
				, Nothing, Application.InteractionLayer.getResource("1079"), Application.InteractionLayer.getResource("729")) _
				,
				New ValidationItemSingleValue(User.Culture, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL _
				, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("728"))
			}

            handler = New ValidationHandler(vItems)

            res = handler.validationResult
            errorMessage = handler.errorMessage

            Return res

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
            Return False
        End Try
    End Function

End Class
