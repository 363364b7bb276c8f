' View model for the language selector window; it exposes four commands whose Execute methods edit
' or check the shared DeviceLanguages state. Add and Remove change
' DeviceLanguages.SelectedLanguages together with its font code list, using DeviceLanguage and
' DeviceLanguageSelected as the current picks. OK accepts only when the selected count equals
' DeviceLanguages.MaxDeviceLanguages, then loads the translations and closes the window. Cancel
' only closes the window, so edits already made by Add or Remove stay in DeviceLanguages.
Imports System.Windows

Partial Public Class ViewModelLanguageSelector
    Inherits BaseViewModel

    ''' <summary>
    ''' The base class gets a name and the title resource "20100". If building a command throws, the
    ''' error is logged and that command and the ones after it stay Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New("ViewModelLanguageSelector", Application.InteractionLayer.getResource("20100"))

        Try
            ' CALLED WHEN PRESS BUTTON ADD
            _add = New Common.DelegateCommand(AddressOf Add_Execute, AddressOf Add_CanExecute)
            ' CALLED WHEN PRESS BUTTON REMOVE
            _remove = New Common.DelegateCommand(AddressOf Remove_Execute, AddressOf Remove_CanExecute)
            'CALLED WHEN PRESS BUTTON CANCEL
            _cancel = New Common.DelegateCommand(AddressOf CancelCommand_Execute, AddressOf CancelCommand_CanExecute)
            'CALLED WHEN PRESS BUTTON OK
            _ok = New Common.DelegateCommand(AddressOf Ok_Execute, AddressOf Ok_CanExecute)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Backing field for the available-list pick; setting the property raises change notification
    ''' so bound controls update.
    ''' </summary>
    Private _deviceLanguage As DeviceLanguage
    ''' <summary>
    ''' The language picked in the list of the available ones, which Add adds.
    ''' </summary>
    Public Property DeviceLanguage As DeviceLanguage
        Get
            Return _deviceLanguage
        End Get
        Set(value As DeviceLanguage)
            _deviceLanguage = value
            RaisePropertyChanged("DeviceLanguage")
        End Set
    End Property

    ''' <summary>
    ''' Backing field for the selected-list pick; it is only read by Remove_Execute.
    ''' </summary>
    Private _deviceLanguageSelected As DeviceLanguage
    ''' <summary>
    ''' The language picked in the list of the selected ones, which Remove removes.
    ''' </summary>
    Public Property DeviceLanguageSelected As DeviceLanguage
        Get
            Return _deviceLanguageSelected
        End Get
        Set(value As DeviceLanguage)
            _deviceLanguageSelected = value
            RaisePropertyChanged("DeviceLanguageSelected")
        End Set
    End Property

    ''' <summary>
    ''' Each command field is assigned only in the constructor and exposed through a read-only
    ''' property.
    ''' </summary>
    Private _add As Common.DelegateCommand
    Public ReadOnly Property Add As Common.DelegateCommand
        Get
            Return _add
        End Get
    End Property

    Private _remove As Common.DelegateCommand
    Public ReadOnly Property Remove As Common.DelegateCommand
        Get
            Return _remove
        End Get
    End Property


    Private _cancel As Common.DelegateCommand
    Public ReadOnly Property CancelCommand As Common.DelegateCommand
        Get
            Return _cancel
        End Get
    End Property

    Private _ok As Common.DelegateCommand
    Public ReadOnly Property OK As Common.DelegateCommand
        Get
            Return _ok
        End Get
    End Property

#Region "DelegateCommand_logic"


    '    Use the following:
    '     DelegateCommand(AddressOf Execute, AddressOf CanExecute)
    '    or
    '     DelegateCommand(AddressOf Execute) or  DelegateCommand(AddressOf Execute, Nothing)
    '    which causes CanExecute to always evaluate as true.

    ' CALLED WHEN PRESS BUTTON ADD
    Public Function Add_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Nothing happens when no language is picked or canAddMoreLanguages is False; a message is
    ''' shown only when the font code limit is hit.
    ''' </summary>
    Public Sub Add_Execute()
        Try
            If Not DeviceLanguage Is Nothing Then
                If DeviceLanguages.canAddMoreLanguages Then
                    If DeviceLanguages.canAddMoreFontCodes(DeviceLanguage.FontCode) = True Then
                        Dim exist As Boolean = False
                        ' CHECK IF ALREADY ADDED THE LANGUAGE
                        For Each lang As DeviceLanguage In DeviceLanguages.SelectedLanguages
                            ' Duplicates are matched by Descrizione, not by object. For example,
                            ' if a language with the same Descrizione is already selected, a
                            ' second object with that Descrizione is not added, and its font code
                            ' is not counted again.
                            If lang.Descrizione = DeviceLanguage.Descrizione Then
                                exist = True
                                Exit For
                            End If
                        Next

                        ' ADD IT ONLY IF NOT ALREADY ADDED
                        If exist = False Then
                            ' The language and its font code are added together, keeping the font
                            ' code list in step with SelectedLanguages.
                            DeviceLanguages.SelectedLanguages.Add(DeviceLanguage)
                            DeviceLanguages.addFontCode(DeviceLanguage.FontCode)
                        End If
                    Else
                        MessageBox.Show(Application.InteractionLayer.getResource("20103"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
                    End If
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ' CALLED WHEN PRESS BUTTON REMOVE
    Public Function Remove_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The default language cannot be removed, and no message is shown when removal is refused.
    ''' </summary>
    Public Sub Remove_Execute()
        Try
            If Not DeviceLanguageSelected Is Nothing Then
                If DeviceLanguages.isDefaultLanguage(DeviceLanguageSelected) = False Then
                    For Each lang As DeviceLanguage In DeviceLanguages.SelectedLanguages
                        ' The entry to remove is found by Descrizione, so the removed object is
                        ' the one stored in SelectedLanguages, and its font code is removed with
                        ' it.
                        If lang.Descrizione = DeviceLanguageSelected.Descrizione Then
                            ' REMOVE THE LANGUAGE
                            DeviceLanguages.SelectedLanguages.Remove(lang)
                            ' REMOVE FONTCODE OF THE LANGUAGE IN LIST OF FONTCODES
                            DeviceLanguages.removeFontCode(lang.FontCode)
                            ' The loop stops right after Remove, so it never steps further over a
                            ' collection that has just changed.
                            Exit For
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ' CALLED WHEN PRESS BUTTON CANCEL
    Public Function CancelCommand_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' No rollback is done here. Languages added or removed before Cancel remain in
    ''' DeviceLanguages.SelectedLanguages.
    ''' </summary>
    Public Sub CancelCommand_Execute()
        Try
            Application.InteractionLayer.closeWindows(GetType(ViewLanguageSelector))
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ' CALLED WHEN PRESS BUTTON OK
    Public Function Ok_CanExecute() As Boolean
        Return True
    End Function

    Public Sub Ok_Execute()
        Try
            Dim language_selected As Integer = DeviceLanguages.SelectedLanguages.Count
            ' Both too few and too many are rejected. For example, with MaxDeviceLanguages 4 and 3
            ' languages selected, resource "20101" is shown with 4 formatted in, and the window
            ' stays open.
            If language_selected <> DeviceLanguages.MaxDeviceLanguages Then
                MessageBox.Show(String.Format(Application.InteractionLayer.getResource("20101"), DeviceLanguages.MaxDeviceLanguages), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Stop)
                Exit Sub
            End If

            _log.Info(String.Format("Selected Languages: {0}", DeviceLanguages.ToString))

            ' ADD AND LOADS TRANSLATIONS OF LANGUAGE TO DATAGRID
            _log.Info(String.Format("Loading translations to UI grid"))
            ' Translations load before the window closes. If loading throws, the close is skipped,
            ' the error is logged and the window stays open.
            DeviceLanguages.loadMeasureToDatagrid()

            Application.InteractionLayer.closeWindows(GetType(ViewLanguageSelector))

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

#End Region
End Class
