' Backs the device parameter screen by exposing the commands the view binds to. Each command
' either queues a QueueItem on _requestQueue for work against the device, or rebuilds
' ParametersAll locally from the database or an imported file. ParametersAll is the hashtable that
' maps each menu key to an ObservableCollection of Parameter. Editing goes through
' ParameterSelected: the Set Min/Max/Default/Previous commands fill a value, OK checks it and
' flags IsChanged, and Cancel restores it. Device-bound commands set IsBusy to True.
' HandlePropertyChange watches for IsBusy falling back to False and, if Compare set
' _comparingRequest, runs loadAndCompareParameters on the UI thread.
Imports System.Globalization

Imports System.Text

Imports System.IO
Imports System.Linq
Imports System.Collections.ObjectModel
Imports System.Windows
Imports System.Windows.Data
Imports Common
Imports log4net
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Reflection
Imports System.Net
Imports QuavaTo.Model
Imports QuavaTo.BaseViewModel
Imports QuavaTo.ChannelClass

Partial Public Class ViewModelParameter
    Inherits BaseViewModel

#Region "Fields and properties"

    ''' <summary>
    ''' Set to True by ParametersCompare_Execute before the read-all request is queued. While it
    ''' stays True, every change of IsBusy back to False makes HandlePropertyChange start
    ''' loadAndCompareParameters. It is cleared here only when there is no connection, when the user
    ''' cancelled, or when device recognition failed.
    ''' </summary>
    Private _comparingRequest As Boolean = False

    ''' <summary>
    ''' Backing fields for the bound commands. Each is created once in the constructor and exposed
    ''' through a read-only property, so a binding always gets the same DelegateCommand instance.
    ''' </summary>
    Private _deviceSelect As DelegateCommand
    Private _parametersSend As DelegateCommand
    Private _parametersSendAll As DelegateCommand
    Private _parametersSave As DelegateCommand
    Private _parametersImport As DelegateCommand
    Private _parametersCompare As DelegateCommand
    Private _parametersResetToDefault As DelegateCommand
    Private _parametersSavePrint As DelegateCommand
    Private _setMin As DelegateCommand
    Private _setMax As DelegateCommand
    Private _setPreviousValue As DelegateCommand
    Private _setDefault As DelegateCommand
    Private _cancelCommand As DelegateCommand
    Private _okCommand As DelegateCommand
    Private _capacitiveInductiveCommand As DelegateCommand
    Private _parametersSetToMax As DelegateCommand
    Private _parametersSetToMaxSingle As DelegateCommand

    ''' <summary>
    ''' Only the getter exists: views can run these commands but can never swap them out.
    ''' </summary>
    Public ReadOnly Property DeviceSelect As DelegateCommand
        Get
            Return _deviceSelect
        End Get
    End Property

    Public ReadOnly Property ParametersSave As DelegateCommand
        Get
            Return _parametersSave
        End Get
    End Property
    Public ReadOnly Property ParametersImport As DelegateCommand
        Get
            Return _parametersImport
        End Get
    End Property
    Public ReadOnly Property ParametersCompare As DelegateCommand
        Get
            Return _parametersCompare
        End Get
    End Property
    Public ReadOnly Property ParametersResetToDefault As DelegateCommand
        Get
            Return _parametersResetToDefault
        End Get
    End Property
    Public ReadOnly Property ParametersSavePrint As DelegateCommand
        Get
            Return _parametersSavePrint
        End Get
    End Property
    Public ReadOnly Property ParametersSend As DelegateCommand
        Get
            Return _parametersSend
        End Get
    End Property
    Public ReadOnly Property ParametersSendAll As DelegateCommand
        Get
            Return _parametersSendAll
        End Get
    End Property

    Public ReadOnly Property SetMin As DelegateCommand
        Get
            Return _setMin
        End Get
    End Property

    Public ReadOnly Property SetMax As DelegateCommand
        Get
            Return _setMax
        End Get
    End Property

    Public ReadOnly Property SetPreviousValue As DelegateCommand
        Get
            Return _setPreviousValue
        End Get
    End Property

    Public ReadOnly Property SetDefault As DelegateCommand
        Get
            Return _setDefault
        End Get
    End Property

    Public ReadOnly Property CancelCommand As DelegateCommand
        Get
            Return _cancelCommand
        End Get
    End Property

    Public ReadOnly Property OkCommand As DelegateCommand
        Get
            Return _okCommand
        End Get
    End Property

    Public ReadOnly Property CapacitiveInductiveCommand As DelegateCommand
        Get
            Return _capacitiveInductiveCommand
        End Get
    End Property

    Public ReadOnly Property ParametersSetToMax As DelegateCommand
        Get
            Return _parametersSetToMax
        End Get
    End Property
    Public ReadOnly Property ParametersSetToMaxSingle As DelegateCommand
        Get
            Return _parametersSetToMaxSingle
        End Get
    End Property

    ''' <summary>
    ''' Result of GetParameterFileType. OLD is the fallback whenever the header has no valid "FS n"
    ''' marker in its eighth field; NEW needs that marker with n of at least 1.
    ''' </summary>
    Public Enum PARAMETER_FILE_TYPE As Byte
        OLD_FILE_WITH_VALUE_SCALED = 0
        NEW_FILE_WITH_VALUE_NOTSCALED = 1
    End Enum

    ''' <summary>
    ''' Result of comparing _device.IdModello with the revision number read from the second header
    ''' field of an imported file. ParametersImport_Execute computes it and hands it to
    ''' loadParameterWriteAllFile; GetDifferentRevisionImportErrors uses it to pick which mismatch
    ''' lists to report.
    ''' </summary>
    Public Enum DEVICE_SW_REVISION_VS_FILE_SW_REVISION As Byte
        SAME_DEVICE_AND_FILE_SW_REV = 0 ' Connected device revision and revision on selected file 
        ''' <summary>
        ''' GREATER means _device.IdModello is above the file's number and LOWER means it is below.
        ''' For example, 5 against 3 gives GREATER and 5 against 7 gives LOWER.
        ''' </summary>
        DEVICE_SW_REV_GREATER = 1
        DEVICE_SW_REV_LOWER = 2
    End Enum

    ''' <summary>
    ''' The parameter most recently confirmed with OK, and a flag that is True when two OKs in a row
    ''' confirmed the very same object. The check is a reference comparison made before this field
    ''' is overwritten.
    ''' </summary>
    Private _lastParameterChangedSelected As Parameter = Nothing
    Private _isSameLastParameterChanged As Boolean = False
    Public ReadOnly Property LastParameterChangedSelected() As Parameter
        Get
            Return _lastParameterChangedSelected
        End Get
    End Property
    ''' <summary>
    ''' OkCommand_Execute writes the backing field directly. Neither that path nor this setter
    ''' raises PropertyChanged, so no change notification is sent for the flag here.
    ''' </summary>
    Public Property IsSameLastParameterChanged() As Boolean
        Get
            Return _isSameLastParameterChanged
        End Get
        Set(ByVal value As Boolean)
            _isSameLastParameterChanged = value
        End Set
    End Property

#End Region

#Region "Constructor"


    ''' <summary>
    ''' Connection state is checked before anything else, so menus and a password read are loaded at
    ''' once only when a channel already exists. The commands are created after those device steps.
    ''' </summary>
    Public Sub New()
        ' The base class receives the view-model name and the localized window title resource.
        MyBase.New("ViewModelParameter", InteractionLayer.getResource("1073"))

        ' An exception here is logged and swallowed. Because command creation comes after the menu
        ' load, a failure in the device-dependent part leaves every command field Nothing.
        Try

            _devices = InteractionLayer.Devices

            _parametersAll = New Hashtable

            ' The non-short-circuit Or evaluates each connection check. The ChannelClass test sits
            ' inside AndAlso, so IsConnectionRequested is read only when ChannelClass exists.
            If Not _serialPort Is Nothing Or Not _socket Is Nothing Or Not _hidDevice Is Nothing Or
            (Not ChannelClass Is Nothing AndAlso ChannelClass.IsConnectionRequested) Then

                ' Menus come from the database, keyed by device id and the user's culture.
                ' ParametersAll stays as the empty Hashtable created above until parameters are
                ' loaded.
                MenusParameters = Model.selectMenuParametro(_device.IdDispositivo, User.Culture)

                'load current device passwords
                If _device.IsPswAvailable Then
                    ' The password read is only queued and is not awaited. It is skipped for
                    ' devices that report no password support.
                    Dim item = New QueueItem(QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS)
                    _requestQueue.enqueue(item)
                End If
            End If

            ' Each command pairs an Execute method with a CanExecute method. Every CanExecute here
            ' returns True, so each Execute method does its own checks for device, connection and
            ' selection.
            _deviceSelect = New DelegateCommand(AddressOf DeviceSelect_Execute, AddressOf DeviceSelect_CanExecute)
            _parametersSave = New DelegateCommand(AddressOf ParametersSave_Execute, AddressOf ParametersSave_CanExecute)
            _parametersImport = New DelegateCommand(AddressOf ParametersImport_Execute, AddressOf ParametersImport_CanExecute)
            _parametersCompare = New DelegateCommand(AddressOf ParametersCompare_Execute, AddressOf ParametersCompare_CanExecute)
            _parametersResetToDefault = New DelegateCommand(AddressOf ParametersResetToDefault_Execute, AddressOf ParametersResetToDefault_CanExecute)
            _parametersSavePrint = New DelegateCommand(AddressOf ParametersSavePrint_Execute, AddressOf ParametersSavePrint_CanExecute)

            _parametersSend = New DelegateCommand(AddressOf ParametersSend_Execute, AddressOf ParametersSend_CanExecute)
            _parametersSendAll = New DelegateCommand(AddressOf ParametersSendAll_Execute, AddressOf ParametersSendAll_CanExecute)


            _setMin = New DelegateCommand(AddressOf SetMin_Execute, AddressOf SetMin_CanExecute)
            _setMax = New DelegateCommand(AddressOf SetMax_Execute, AddressOf SetMax_CanExecute)
            _setPreviousValue = New DelegateCommand(AddressOf SetPreviousValue_Execute, AddressOf SetPreviousValue_CanExecute)
            _setDefault = New DelegateCommand(AddressOf SetDefault_Execute, AddressOf SetDefault_CanExecute)
            _cancelCommand = New DelegateCommand(AddressOf CancelCommand_Execute, AddressOf CancelCommand_CanExecute)
            _okCommand = New DelegateCommand(AddressOf OkCommand_Execute, AddressOf OkCommand_CanExecute)
            _capacitiveInductiveCommand = New DelegateCommand(AddressOf CapacitiveInductiveCommand_Execute, AddressOf CapacitiveInductiveCommand_CanExecute)
            _parametersSetToMax = New DelegateCommand(AddressOf ParametersSetToMax_Execute, AddressOf ParametersSetToMax_CanExecute)
            _parametersSetToMaxSingle = New DelegateCommand(AddressOf ParametersSetToMaxSingle_Execute, AddressOf ParametersSetToMaxSingle_CanExecute)

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

#End Region

#Region "Methods"


    ''' <summary>
    ''' The command is always enabled. DeviceSelect_Execute decides at run time between connecting
    ''' and disconnecting.
    ''' </summary>
    Public Function DeviceSelect_CanExecute() As Boolean
        Return True

    End Function

    ''' <summary>
    ''' Toggles the device connection. If the last read ended disconnected or was cancelled by the
    ''' user, it treats the click as a disconnect and discards loaded data after a warning about
    ''' unsent edits. Otherwise it optionally reloads the menus, connects, and queues a password
    ''' read or a keep-alive.
    ''' </summary>
    Public Sub DeviceSelect_Execute()
        Dim isParameterChanged As Boolean = False

        Try

            If _device IsNot Nothing Then

                ' Both comparisons are evaluated because Or does not short-circuit. The Device
                ' property is read here, while the rest of the method uses the _device field.
                If Device.EsitoUltimaLettura = Common.Constants.COMMUNICATION_STATUS.DISCONNECTED_FROM_DEVICE Or Device.EsitoUltimaLettura = Common.Constants.COMMUNICATION_STATUS.CANCELLED_BY_USER Then

                    'Parameter isChanged = parameter that is different from the previous one
                    'and that must be sent to the device
                    For Each key As String In ParametersAll.Keys
                        ' Exit For leaves only the inner loop. After a change is found, the outer
                        ' loop still visits every key, and each later key stops at its first
                        ' parameter through the Else test. The final flag is the same either way.
                        For Each param As Parameter In ParametersAll(key)
                            If param.IsChanged Then
                                isParameterChanged = True
                                Exit For
                            Else
                                If isParameterChanged Then Exit For
                            End If
                        Next
                    Next

                    If isParameterChanged Then
                        ' Answering No keeps the loaded parameters and leaves the connection
                        ' untouched. The prompt appears only when at least one parameter is
                        ' flagged IsChanged.
                        If MessageBox.Show(InteractionLayer.getResource("20106"), InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.No Then
                            Return
                        End If
                    End If

                    ' On disconnect, unsent edits are dropped by replacing the hashtable and
                    ' clearing the current menu's list before disconnect(False) runs.
                    ParametersAll = New Hashtable()

                    Parameters = Nothing

                    disconnect(False)

                Else

                    ' When menus and parameters are already loaded, the user chooses with prompt
                    ' 20105. Yes has an empty branch, so the loaded values are kept and only the
                    ' connection proceeds. No reloads menus from the database and empties every
                    ' parameter list.
                    If MenusParameters IsNot Nothing AndAlso ParametersAll IsNot Nothing Then
                        If MessageBox.Show(InteractionLayer.getResource("20105"), InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then

                        Else
                            MenusParameters = Nothing


                            MenusParameters = Model.selectMenuParametro(_device.IdDispositivo, User.Culture)

                            ParametersAll = New Hashtable()

                            Parameters = Nothing
                        End If
                    Else

                        ' With nothing loaded there is no choice to offer: menus are always
                        ' reloaded and the parameter data emptied.
                        MenusParameters = Nothing
                        MenusParameters = Model.selectMenuParametro(_device.IdDispositivo, User.Culture)
                        ParametersAll = New Hashtable()
                        Parameters = Nothing
                    End If

                    ' The connection is opened after the menu state is settled, whichever branch
                    ' ran above.
                    connect(CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)

                    ' Devices with password support get a password read queued. All others get a
                    ' KEEP_ALIVE item, so each connect queues exactly one follow-up request.
                    If _device.IsPswAvailable Then
                        Dim item = New QueueItem(QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS)
                        _requestQueue.enqueue(item)
                    Else
                        Dim item = New QueueItem(QueueItem.ITEM_TYPE.KEEP_ALIVE)
                        _requestQueue.enqueue(item)
                    End If
                End If
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub


    ''' <summary>
    ''' Always enabled. ParametersSend_Execute checks for a device, and the user confirms in a
    ''' dialog.
    ''' </summary>
    Public Function ParametersSend_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Writes only the currently shown menu (Parameters) after the user confirms. If the device has
    ''' an authorization measure (IdMMParAuth), a READ_PAR_AUTH request carrying the write data is
    ''' queued first. Otherwise a plain write is queued, or a password-checked write when PswEnValue
    ''' is 1.
    ''' </summary>
    Public Sub ParametersSend_Execute()
        Dim measure As Measure

        Try

            If _device IsNot Nothing Then

                ' Style for the Xceed message box: 14-point text and a 400-unit minimum width. The
                ' same style is built in SendAll and Import.
                Dim style As New Style
                style.Setters.Add(New Setter(Xceed.Wpf.Toolkit.MessageBox.FontSizeProperty, 14.0R))
                style.Setters.Add(New Setter(Xceed.Wpf.Toolkit.MessageBox.MinWidthProperty, 400.0R))

                ' The prompt begins with the selected menu's description. If _menuSelected is
                ' Nothing, the exception is logged by the catch and nothing is sent.
                If Xceed.Wpf.Toolkit.MessageBox.Show(_menuSelected.Description & ".  " & InteractionLayer.getResource("207"), InteractionLayer.getResource("451"), MessageBoxButton.YesNo, MessageBoxImage.Question, style) = MessageBoxResult.Yes Then

                    ' Any parameter set read earlier from the device is dropped before the new
                    ' request goes out.
                    _parametersAllFromDevice = Nothing
                    IsBusy = True

                    ' IdMMParAuth is compared with Nothing, that is, with its type's default
                    ' value. Only a non-default id takes the authorization path.
                    If _device.IdMMParAuth <> Nothing Then

                        measure = Model.selectMisuraByModelloMisura(_device.IdDispositivo, _device.IdMMParAuth, _user.Culture)

                        If measure Is Nothing Then
                            ' Nothing is queued on this path, so IsBusy must be cleared here or
                            ' the screen would stay busy.
                            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), "Error: no measure found with ModelMeasureID: ", _device.IdMMParAuth, " for checking parameter write authorization"))
                            IsBusy = False
                        Else
                            ' The READ_PAR_AUTH item carries everything the later write needs: the
                            ' measure, IsSingleMenuParameterSent set to True, the current menu's
                            ' collection and the menu code.
                            Dim item = New QueueItem(QueueItem.ITEM_TYPE.READ_PAR_AUTH)
                            item.IsSingleMenuParameterSent = True
                            item.Measure = measure
                            item.Parameters = Parameters
                            item.ParameterMenuCode = _menuSelected.IdMenuParameter
                            _requestQueue.enqueue(item)
                        End If

                    Else

                        Dim item As QueueItem
                        ' The password-checked write is used only when the device supports
                        ' passwords and its PswEnValue is 1. Any other PswEnValue gives a plain
                        ' write.
                        If _device.IsPswAvailable AndAlso _device.PswEnValue = 1 Then
                            item = New QueueItem(QueueItem.ITEM_TYPE.PARAMETER_WRITE_CHECK_PASSWORDS)
                        Else
                            item = New QueueItem(QueueItem.ITEM_TYPE.PARAMETER_WRITE)
                        End If

                        ' The item holds a reference to the current menu's collection together
                        ' with its menu code.
                        item.Parameters = Parameters

                        item.ParameterMenuCode = _menuSelected.IdMenuParameter
                        _requestQueue.enqueue(item)
                    End If


                End If
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub


    ''' <summary>
    ''' Always enabled. ParametersSendAll_Execute does its own device check and confirmation.
    ''' </summary>
    Public Function ParametersSendAll_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Same flow as ParametersSend_Execute, but for every menu at once. The queued item carries the
    ''' whole ParametersAll hashtable, IsSingleMenuParameterSent stays False, and no menu code is
    ''' set.
    ''' </summary>
    Public Sub ParametersSendAll_Execute()
        Dim measure As Measure

        Try

            If _device IsNot Nothing Then

                Dim style As New Style
                style.Setters.Add(New Setter(Xceed.Wpf.Toolkit.MessageBox.FontSizeProperty, 14.0R))
                style.Setters.Add(New Setter(Xceed.Wpf.Toolkit.MessageBox.MinWidthProperty, 400.0R))

                If Xceed.Wpf.Toolkit.MessageBox.Show(InteractionLayer.getResource("207"), InteractionLayer.getResource("1018"), MessageBoxButton.YesNo, MessageBoxImage.Question, style) = MessageBoxResult.Yes Then
                    'update UI elements
                    _parametersAllFromDevice = Nothing
                    IsBusy = True

                    ' The authorization path is chosen by the same IdMMParAuth test as the
                    ' single-menu send.
                    If _device.IdMMParAuth <> Nothing Then

                        measure = Model.selectMisuraByModelloMisura(_device.IdDispositivo, _device.IdMMParAuth, _user.Culture)

                        If measure Is Nothing Then
                            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), "Error: no measure found with ModelMeasureID: ", _device.IdMMParAuth, " for checking parameter write authorization"))
                            ' No request was queued, so the busy state set above is reset here.
                            IsBusy = False
                        Else
                            Dim item = New QueueItem(QueueItem.ITEM_TYPE.READ_PAR_AUTH)
                            item.IsSingleMenuParameterSent = False
                            item.Measure = measure
                            item.ParametersAll = ParametersAll

                            _requestQueue.enqueue(item)
                        End If

                    Else


                        Dim item As QueueItem
                        If _device.IsPswAvailable AndAlso _device.PswEnValue = 1 Then
                            ' The check-passwords variant follows the same PswEnValue = 1 rule as
                            ' the single-menu send.
                            item = New QueueItem(QueueItem.ITEM_TYPE.PARAMETER_WRITE_ALL_CHECK_PASSWORDS)
                        Else
                            item = New QueueItem(QueueItem.ITEM_TYPE.PARAMETER_WRITE_ALL)
                        End If

                        item.ParametersAll = ParametersAll
                        _requestQueue.enqueue(item)

                    End If

                End If
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub


    ''' <summary>
    ''' Always enabled. ParametersSave_Execute picks the source of the data at run time.
    ''' </summary>
    Public Function ParametersSave_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Saves parameters to a text file. When the device is connected, it queues a
    ''' PARAMETER_READ_ALL tagged DOWNLOAD_TXT, so the file is written from values read from the
    ''' device. When offline, it asks for a file name and writes the values held in ParametersAll,
    ''' flattened and sorted.
    ''' </summary>
    Public Sub ParametersSave_Execute()

        Dim filesfd As SaveFileDialog
        Dim paramList As List(Of Parameter)
        Dim paramListUnOrdered As ObservableCollection(Of Parameter)
        Dim itemActionQueue As QueueItem
        Dim paramNew As Parameter
        Dim key As String


        Try
            If _device IsNot Nothing AndAlso _device IsNot Nothing Then

                If _device.IsConnected Then
                    'update UI elements
                    IsBusy = True

                    'Save Parameter As Text File

                    itemActionQueue = New QueueItem(QueueItem.ITEM_TYPE.PARAMETER_READ_ALL)
                    ' ACTION_TYPE tells the queued read-all what to do with the data it reads,
                    ' here a plain text download.
                    itemActionQueue.ActionType = QueueItem.ACTION_TYPE.DOWNLOAD_TXT
                    _requestQueue.enqueue(itemActionQueue)
                Else
                    filesfd = New SaveFileDialog()

                    With filesfd
                        ' The file name is timestamp_model plus an optional _revision plus an
                        ' optional _serial, then _setting.txt. A value of -1 omits its part: model
                        ' M1, revision 3 and serial -1 give "<timestamp>_M1_3_setting.txt", and
                        ' serial 42 gives "<timestamp>_M1_3_42_setting.txt".
                        .FileName = String.Format("{0}_{1}{2}{3}_setting.txt", String.Format("{0:yyyyMMddHHmmss}", DateTime.Now), _device.CodiceModello, CStr(If(_device.NumeroRevisione <> -1, String.Format("_{0}", _device.NumeroRevisione), "")), CStr(If(_device.NumeroSeriale <> -1, String.Format("_{0}", _device.NumeroSeriale), "")))
                        .DefaultExt = ".txt"
                        .Filter = "Text documents (*.txt)|*.txt"
                    End With


                    ' ShowDialog returns a nullable Boolean. Cancel or close gives False, and then
                    ' nothing is written.
                    If filesfd.ShowDialog() Then

                        paramListUnOrdered = New ObservableCollection(Of Parameter)

                        ' All menus are merged into one flat collection, so the file lists every
                        ' loaded parameter regardless of which menu is shown.
                        For Each key In ParametersAll.Keys
                            For Each paramNew In ParametersAll(key)
                                paramListUnOrdered.Add(paramNew)
                            Next
                        Next

                        ' Parameters are sorted by the string value of CodiceParametro across all
                        ' menus, not in menu order.
                        Dim query = From parameter In paramListUnOrdered Order By parameter.CodiceParametro Select parameter


                        paramList = query.ToList

                        ' Model code and IdModello are passed along with the list, so the written
                        ' file carries them with the values.
                        Downloader.downloadParametersTxt(paramList, _device.CodiceModello, _device.IdModello, filesfd.FileName)
                    End If
                End If
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Always enabled. The password and confirmation gates are inside ParametersImport_Execute.
    ''' </summary>
    Public Function ParametersImport_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Imports a parameter file after authentication and, if edits are pending, a discard
    ''' confirmation. If the device is not recognized and the user agrees, defaults from the
    ''' database are loaded instead. Otherwise the file header is checked for field count, model
    ''' code and revision, and loadParameterWriteAllFile loads the values with the revision
    ''' comparison result.
    ''' </summary>
    Public Sub ParametersImport_Execute()

        Dim openfd As OpenFileDialog
        Dim oldFileSWRev As Long
        Dim filename As String = String.Empty
        Dim line As String
        Dim reader As StreamReader = Nothing
        Dim list As String()
        Dim modelCode As String

        line = String.Empty
        modelCode = Nothing
        Dim isChanged As Boolean = False
        ' The comparison defaults to SAME and changes only when the device has an id and its
        ' IdModello differs from the file's number.
        Dim swRevisionType As DEVICE_SW_REVISION_VS_FILE_SW_REVISION = DEVICE_SW_REVISION_VS_FILE_SW_REVISION.SAME_DEVICE_AND_FILE_SW_REV

        Try
            If _device IsNot Nothing Then

                'check password
                If _device.IsPswAvailable AndAlso _device.PswEnValue = 1 AndAlso _device.PswAdv IsNot Nothing AndAlso _device.PswAdv <> String.Empty AndAlso Not _device.isPswAdvAuthenticated Then

                    ' The requested password level is published on InteractionLayer before the
                    ' password window is opened.
                    InteractionLayer.LastPasswordLevel = Common.Constants.PASSWORD_LEVEL.DEVICE_ADVANCED

                    InteractionLayer.openWindow(GetType(ViewUserPassword))

                    ' Authentication is checked again after the window call, and an import that is
                    ' still unauthenticated stops here.
                    If Not _device.isPswAdvAuthenticated Then
                        Return
                    End If

                ElseIf _device.IsPswAvailable AndAlso _device.PswEnValue = 1 AndAlso _device.PswUser IsNot Nothing AndAlso _device.PswUser <> String.Empty AndAlso Not _device.IsPswUserAuthenticated Then

                    InteractionLayer.LastPasswordLevel = Common.Constants.PASSWORD_LEVEL.DEVICE_USER
                    InteractionLayer.openWindow(GetType(ViewUserPassword))

                    If Not _device.IsPswUserAuthenticated Then
                        Return
                    End If
                Else
                    ' The application login (APPLICATION level) is asked for only when neither device
                    ' password applies.
                    If Not _user.IsAuthenticated Then

                        InteractionLayer.LastPasswordLevel = Common.Constants.PASSWORD_LEVEL.APPLICATION
                        InteractionLayer.openWindow(GetType(ViewUserPassword))

                        If Not _user.IsAuthenticated Then
                            Return
                        End If
                    End If
                End If


                ' Unlike the scan in DeviceSelect_Execute, this one leaves both loops as soon as a
                ' changed parameter is found.
                For Each key As String In ParametersAll.Keys
                    For Each param As Parameter In ParametersAll(key)
                        If param.IsChanged Then
                            isChanged = True
                            Exit For
                        End If
                    Next
                    If isChanged Then Exit For
                Next

                If isChanged Then
                    Dim style As New Style
                    style.Setters.Add(New Setter(Xceed.Wpf.Toolkit.MessageBox.FontSizeProperty, 14.0R))
                    style.Setters.Add(New Setter(Xceed.Wpf.Toolkit.MessageBox.MinWidthProperty, 400.0R))

                    ' No is the default button, so pressing Enter keeps the pending edits and
                    ' cancels the import.
                    If Xceed.Wpf.Toolkit.MessageBox.Show(InteractionLayer.getResource("20046"), InteractionLayer.getResource("453"), MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No, style) = MessageBoxResult.No Then
                        Return
                    End If
                End If

                ' Updates Device.IsDeviceRecognized, which the next condition reads.
                CheckDeviceConnectedAndRecognized(True, True, False)

                ' AndAlso shows prompt 20083 only for an unrecognized device. Yes loads database
                ' defaults instead of a file. No, or a recognized device, opens the file picker.
                If Not Me.Device.IsDeviceRecognized AndAlso MessageBox.Show(InteractionLayer.getResource("20083"), InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then

                    MenusParameters = Nothing

                    MenusParameters = Model.selectMenuParametro(_device.IdDispositivo, User.Culture)

                    ParametersAll = New Hashtable

                    Parameters = Nothing

                    loadParameterToDefault(_device.IdModello)
                Else

                    ' The picker starts in UserDefaultSaveFolder, which is then set to the chosen
                    ' file's folder, so the next import opens where the last one did.
                    openfd = New OpenFileDialog() With {
                                .InitialDirectory = UserDefaultSaveFolder,
                                .DefaultExt = ".txt",
                                .Filter = "Text documents (*.txt)|*.txt"
                            }

                    If openfd.ShowDialog() Then

                        UserDefaultSaveFolder = Path.GetDirectoryName(openfd.FileName)

                        filename = openfd.FileName

                        If File.Exists(filename) Then

                            ' The reader is closed by hand on each exit path rather than with
                            ' Using. Any new early Return added below must close it too.
                            reader = New StreamReader(filename)

                            line = reader.ReadLine()

                            ' In Visual Basic, a Nothing string compares equal to String.Empty, so
                            ' an empty file skips this block. modelCode then stays Nothing, and
                            ' the model check below rejects the file with message 763 for any
                            ' device with a non-empty model code.
                            If (line <> String.Empty) Then
                                ' The header is semicolon-separated: field 0 is the model code and
                                ' field 1 the revision number compared with IdModello.
                                list = line.Split(";"c)

                                'Minimum required information to check that the file selected is the correct one is to have 6 datas at least. 
                                If list.Length < 6 Then
                                    If reader IsNot Nothing Then reader.Close()
                                    MessageBox.Show(InteractionLayer.getResource("20004"), InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                                    Return
                                End If

                                'Here we have a valid file selected check Model and SWRev
                                If list(1) <> String.Empty Then
                                    ' A revision field that cannot be parsed closes the reader and
                                    ' rethrows. The outer catch only logs it, so the user sees no
                                    ' message.
                                    Try
                                        ' An empty revision field leaves oldFileSWRev at 0, and
                                        ' the check below then treats any device IdModello above 0
                                        ' as GREATER.
                                        oldFileSWRev = Long.Parse(list(1))
                                    Catch
                                        reader.Close()
                                        Throw
                                    End Try
                                End If

                                If list(0) <> String.Empty Then
                                    modelCode = list(0)
                                End If
                            End If

                            'Check model number
                            If _device IsNot Nothing AndAlso _device.IdDispositivo > 0 AndAlso _device.CodiceModello <> modelCode Then
                                If reader IsNot Nothing Then reader.Close()
                                MessageBox.Show(InteractionLayer.getResource("763"), InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                                Return
                            End If

                            'Notify the user when device and file imported have different revision number, we still proceed 
                            If _device IsNot Nothing AndAlso _device.IdDispositivo > 0 AndAlso _device.IdModello <> oldFileSWRev Then
                                swRevisionType = If(_device.IdModello > oldFileSWRev, DEVICE_SW_REVISION_VS_FILE_SW_REVISION.DEVICE_SW_REV_GREATER, DEVICE_SW_REVISION_VS_FILE_SW_REVISION.DEVICE_SW_REV_LOWER)
                                Dim message As String = If(_device.IdModello > oldFileSWRev, InteractionLayer.getResource("764"), InteractionLayer.getResource("764") + Environment.NewLine + Environment.NewLine + InteractionLayer.getResource("20052"))

                                If MessageBox.Show(message, InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.No Then
                                    If reader IsNot Nothing Then reader.Close()
                                    Return
                                End If
                            End If


                            If reader IsNot Nothing Then reader.Close()

                            'Get Menus for Device
                            MenusParameters = Model.selectMenuParametroByIdModello(_device.IdModello, User.Culture)

                            ' swRevisionType is passed on so the loader can take revision
                            ' differences into account.
                            loadParameterWriteAllFile(_device.IdModello, filename, swRevisionType)

                            'load current max to Max SubMenu
                            Dim appMenuParameter As New ObservableCollection(Of MenuParameter)
                            ' Selecting the first menu throws if the list is empty. The outer
                            ' catch only logs that.
                            MenusParameters(0).IsSelected = True

                            ' The collection created just above is discarded. The current menu
                            ' list is reassigned through Nothing so that views bound to
                            ' MenusParameters are refreshed.
                            appMenuParameter = MenusParameters
                            MenusParameters = Nothing
                            MenusParameters = appMenuParameter

                            ' Marks that a menu is selected after the list is reassigned.
                            IsMenuParametersSelected = True

                        End If
                    End If

                End If
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Always enabled. ParametersCompare_Execute checks the connection itself.
    ''' </summary>
    Public Function ParametersCompare_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Starts a compare by queuing a full read from the device. The comparison itself runs later,
    ''' from HandlePropertyChange, when IsBusy returns to False.
    ''' </summary>
    Public Sub ParametersCompare_Execute()

        Try
            ' The flag must be set before IsBusy goes True and back to False. Otherwise
            ' HandlePropertyChange ignores the completed read.
            _comparingRequest = True

            If _device IsNot Nothing AndAlso _device IsNot Nothing AndAlso _device.IsConnected Then

                ' Clears earlier device data so the compare uses only the result of this read.
                _parametersAllFromDevice = Nothing

                Dim item = New QueueItem(QueueItem.ITEM_TYPE.PARAMETER_READ_ALL)
                _requestQueue.enqueue(item)

                'update ui elements
                IsBusy = True
            Else
                ' No connection means no read is queued, so the pending compare flag is dropped at
                ' once.
                _comparingRequest = False
                MessageBox.Show(InteractionLayer.getResource("20002"), InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Information)
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Always enabled. ParametersSavePrint_Execute requires an open connection.
    ''' </summary>
    Public Function ParametersSavePrint_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Like the connected branch of ParametersSave_Execute, but tagged DOWNLOAD_TXT_PRINTABLE.
    ''' There is no offline fallback.
    ''' </summary>
    Public Sub ParametersSavePrint_Execute()
        Dim itemActionQueue As QueueItem

        Try

            If _device IsNot Nothing AndAlso _device IsNot Nothing AndAlso _device.IsConnected Then

                itemActionQueue = New QueueItem(QueueItem.ITEM_TYPE.PARAMETER_READ_ALL)
                itemActionQueue.ActionType = QueueItem.ACTION_TYPE.DOWNLOAD_TXT_PRINTABLE
                _requestQueue.enqueue(itemActionQueue)

                'update UI elements
                IsBusy = True

            Else
                ' se la connessione complessiva non è aperta si mostra il messaggio seguente
                MessageBox.Show(InteractionLayer.getResource("20036"), InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Information)
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub


    ''' <summary>
    ''' Always enabled. ParametersResetToDefault_Execute applies the password gate itself.
    ''' </summary>
    Public Function ParametersResetToDefault_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Uses the same three-level password gate as Import. With an open channel, it queues a
    ''' device-side reset after a confirmation. Offline, with parameters loaded, it loads database
    ''' defaults into the screen and flags them as changed. With neither, it warns with message
    ''' 20034.
    ''' </summary>
    Public Sub ParametersResetToDefault_Execute()

        Dim itemCommandQueue As QueueItem
        Dim appMenuParameter As ObservableCollection(Of MenuParameter)

        Try

            If _device IsNot Nothing Then

                'check password
                If _device.IsPswAvailable AndAlso _device.PswEnValue = 1 AndAlso _device.PswAdv IsNot Nothing AndAlso _device.PswAdv <> String.Empty AndAlso Not _device.isPswAdvAuthenticated Then

                    InteractionLayer.LastPasswordLevel = Common.Constants.PASSWORD_LEVEL.DEVICE_ADVANCED
                    InteractionLayer.openWindow(GetType(ViewUserPassword))

                    If Not _device.isPswAdvAuthenticated Then
                        Return
                    End If

                ElseIf _device.IsPswAvailable AndAlso _device.PswEnValue = 1 AndAlso _device.PswUser IsNot Nothing AndAlso _device.PswUser <> String.Empty AndAlso Not _device.IsPswUserAuthenticated Then

                    InteractionLayer.LastPasswordLevel = Common.Constants.PASSWORD_LEVEL.DEVICE_USER
                    InteractionLayer.openWindow(GetType(ViewUserPassword))

                    If Not _device.IsPswUserAuthenticated Then
                        Return
                    End If
                Else

                    If Not _user.IsAuthenticated Then

                        InteractionLayer.LastPasswordLevel = Common.Constants.PASSWORD_LEVEL.APPLICATION
                        InteractionLayer.openWindow(GetType(ViewUserPassword))

                        If Not _user.IsAuthenticated Then
                            Return
                        End If
                    End If
                End If

                'Modifica FW831a43 - Se il dispositivo è connesso si effettua il Reset to default sul dispositivo
                If _device.IsChannelOpen Then

                    If MessageBox.Show(InteractionLayer.getResource("20042"), InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                        'update UI elements
                        IsBusy = True

                        itemCommandQueue = New QueueItem(QueueItem.ITEM_TYPE.PARAMETER_SETUP_TO_DEFAULT)

                        ' The reset command is read from the database by device id and a fixed
                        ' command id. The error log below names it
                        ' ID_COMANDO_SETUP_TO_DEFAULT.SETUP_DEFAULT_329.
                        itemCommandQueue.Command = Model.selectComandoByIdComando(_device.IdDispositivo, 329, _user.Culture)

                        ' A command without a Modbus address or value is not sent. IsBusy, set
                        ' just above, is cleared and error 20044 is shown.
                        If String.IsNullOrEmpty(itemCommandQueue.Command.IndirizzoModbus) OrElse itemCommandQueue.Command.Valore Is Nothing Then
                            _log.Error(String.Format("{0} Error while retrieving command to send a reset to default, Command {1} not found for connected device", Utility.whoIAm([MethodBase].GetCurrentMethod), ID_COMANDO_SETUP_TO_DEFAULT.SETUP_DEFAULT_329.ToString))
                            IsBusy = False
                            MessageBox.Show(InteractionLayer.getResource("20044"), InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
                            Return
                        End If

                        _requestQueue.enqueue(itemCommandQueue)

                    Else
                        ' Declining the confirmation leaves the device and the loaded values
                        ' untouched.
                        Return
                    End If
                ElseIf ParametersAll IsNot Nothing AndAlso ParametersAll.Count > 0 Then
                    'get Menus for Device     
                    MenusParameters = Model.selectMenuParametroByIdModello(_device.IdModello, User.Culture)
                    loadParameterToDefault(_device.IdModello)
                    ' As Import does, the values the defaults set are marked changed, so Send All
                    ' writes them.
                    For Each p As Parameter In loadedParameters().Where(Function(x) x.Value.HasValue OrElse x.Formato = "STR" OrElse x.Formato = "STROFF")
                        p.IsChanged = True
                    Next

                    'load current max to Max SubMenu
                    appMenuParameter = New ObservableCollection(Of MenuParameter)

                    ' The first menu is selected and the list reassigned through Nothing, the same
                    ' refresh used after Import.
                    MenusParameters(0).IsSelected = True

                    appMenuParameter = MenusParameters
                    MenusParameters = Nothing
                    MenusParameters = appMenuParameter

                    IsMenuParametersSelected = True
                Else
                    MessageBox.Show(InteractionLayer.getResource("20034"), InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Warning)
                    Return
                End If
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Reads only the first line of the file. The eighth field (index 7) must be a space-separated
    ''' pair starting with "FS", case-insensitive. A number of at least 1 after it means NEW: "fs
    ''' 50" gives NEW, "fs 0" gives OLD. A missing or invalid marker gives OLD and is logged.
    ''' </summary>
    Private Function GetParameterFileType(ByVal filename As String) As PARAMETER_FILE_TYPE

        Dim reader As StreamReader = Nothing
        Dim line As String = String.Empty
        Dim list As String() = Nothing
        Dim fs As Double = 0.0
        Dim paramType As PARAMETER_FILE_TYPE = PARAMETER_FILE_TYPE.OLD_FILE_WITH_VALUE_SCALED

        Try

            Try
                reader = New StreamReader(filename)

                line = reader.ReadLine()

                If line IsNot Nothing AndAlso line <> String.Empty Then
                    list = line.Split(";"c)
                    'Va controllato il byte 7 che contiene l'info in formato: "fs 50" se il formato gestito è CX00
                    'x cui il file è nuovo o vecchio. Il controllo è stringa e numerico
                    If list.Count > 7 AndAlso list(7).Split(CChar(" "))(0).ToUpper().Equals("FS") Then
                        ' An "FS" token with no space-separated second part throws IndexOutOfRange
                        ' here. The inner catch turns that into the generic exception below.
                        If Int32.TryParse(list(7).Split(CChar(" "))(1), NumberStyles.Integer, NumberFormatInfo.InvariantInfo, fs) Then
                            ' A number that does not parse also leaves the result OLD.
                            If fs >= 1 Then paramType = PARAMETER_FILE_TYPE.NEW_FILE_WITH_VALUE_NOTSCALED
                        End If
                    Else
                        _log.Error(String.Format("{0} Marker not found or invalid {1}, file will be treated like an old file", Utility.whoIAm([MethodBase].GetCurrentMethod), If(list.Count > 6, list(6), "")))
                    End If
                End If
            Catch ex As Exception
                _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
                ' Every read or parse error is logged with its details, then replaced by a generic
                ' exception for the caller. The Finally still closes the reader.
                Throw New Exception("Error during checking Parameter file Type")
            End Try
        Finally
            If reader IsNot Nothing Then
                reader.Close()
                reader.Dispose()
            End If
            reader = Nothing
        End Try

        Return paramType
    End Function

    ''' <summary>
    ''' Returns value unchanged when it lies inside the closed range from ValoreMinDouble to
    ''' ValoreMaxDouble. Otherwise returns the parameter's default and appends a report line to
    ''' importErrorList. For example, with min 0, max 100 and default 10, the value 150 returns 10
    ''' and adds one line.
    ''' </summary>
    Private Function GetValidParameterValue(ByVal value As Double, ByVal param As Parameter, ByRef importErrorList As StringBuilder) As Double
        Dim fixedValue As Double = value

        Try

            ' Both bounds are inclusive. A NaN value fails both comparisons and falls through to
            ' the default.
            If (value <= param.ValoreMaxDouble) AndAlso (value >= param.ValoreMinDouble) Then Return fixedValue

            'Use Default value
            fixedValue = CDbl(param.ValoreDefaultDouble)
            _log.Error(String.Format("Parameter code: {0} has not valid value {1}, param will be fitted with the default value: {2}", param.CodiceParametro, value, fixedValue))
            ' The heading (resource 20045) is written only while the builder is empty, so it
            ' appears once above all rejected parameters.
            If importErrorList.Length = 0 Then importErrorList.AppendLine(String.Concat(InteractionLayer.getResource("20045"), Environment.NewLine))
            ' Each report row holds the code padded to 15 characters, the description padded or
            ' cut to 30, and then the rejected value.
            importErrorList.AppendLine($"{param.CodiceParametro.PadRight(15)}{If(param.Descrizione.Length <= 30, param.Descrizione.PadRight(30), param.Descrizione.Substring(0, 30))} {value.ToString()}")

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try

        Return fixedValue
    End Function

    ''' <summary>
    ''' Appends revision-mismatch notes to importErrorList, with a blank line first when earlier
    ''' errors exist. Parameters found only in the file are reported with 20053 when the device
    ''' revision is lower, and with 20054 otherwise, including SAME. Parameters found only on the
    ''' device are reported with 20055, and only when the device revision is greater.
    ''' </summary>
    Private Sub GetDifferentRevisionImportErrors(ByVal swRevisionType As DEVICE_SW_REVISION_VS_FILE_SW_REVISION, ByVal deviceListCheck As List(Of String), ByVal fileListCheck As List(Of String), ByRef importErrorList As StringBuilder)

        Try
            If importErrorList.Length > 0 Then importErrorList.Append(Environment.NewLine)

            If fileListCheck.Count > 0 Then
                If swRevisionType = DEVICE_SW_REVISION_VS_FILE_SW_REVISION.DEVICE_SW_REV_LOWER Then
                    ' Each list is joined with commas and placed under its heading after a blank
                    ' line.
                    importErrorList.AppendLine($"{InteractionLayer.getResource("20053")}{Environment.NewLine}{Environment.NewLine}{String.Join(", ", fileListCheck)}")
                Else
                    importErrorList.AppendLine($"{InteractionLayer.getResource("20054")}{Environment.NewLine}{Environment.NewLine}{String.Join(", ", fileListCheck)}")
                End If
            End If
            If deviceListCheck.Count > 0 AndAlso swRevisionType = DEVICE_SW_REVISION_VS_FILE_SW_REVISION.DEVICE_SW_REV_GREATER Then
                importErrorList.AppendLine($"{InteractionLayer.getResource("20055")}{Environment.NewLine}{Environment.NewLine}{String.Join(", ", deviceListCheck)}")
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

    ''' <summary>
    ''' Always enabled. SetMin_Execute does nothing without a selection.
    ''' </summary>
    Public Function SetMin_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Fills the selected parameter with its minimum converted to display units by dividing by
    ''' Scala. For example, ValoreMin 500 with Scala 10 gives Value 50. A parameter without a
    ''' minimum is left untouched.
    ''' </summary>
    Public Sub SetMin_Execute()


        Try

            If _parameterSelected IsNot Nothing Then

                If _parameterSelected.ValoreMin IsNot Nothing Then
                    ParameterSelected.Value = ParameterSelected.ValoreMin / ParameterSelected.Scala

                    ' Both notifications are raised, so the editor and the list showing Parameters
                    ' both read the new value.
                    RaisePropertyChanged("ParameterSelected")
                    RaisePropertyChanged("Parameters")
                End If

            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

    Public Function SetMax_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Same as SetMin_Execute with the maximum. For example, ValoreMax 1000 with Scala 10 gives
    ''' 100.
    ''' </summary>
    Public Sub SetMax_Execute()


        Try

            If _parameterSelected IsNot Nothing Then
                If _parameterSelected.ValoreMax IsNot Nothing Then
                    ParameterSelected.Value = ParameterSelected.ValoreMax / ParameterSelected.Scala
                    RaisePropertyChanged("ParameterSelected")
                    RaisePropertyChanged("Parameters")
                End If

            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

    Public Function SetPreviousValue_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Restores both the numeric and the string value saved as previous, and does not change
    ''' IsChanged. Only ParameterSelected is notified, unlike SetMin, SetMax and SetDefault.
    ''' </summary>
    Public Sub SetPreviousValue_Execute()

        Try

            If _parameterSelected IsNot Nothing Then

                ParameterSelected.Value = _parameterSelected.PreviousValue
                ParameterSelected.ValueStr = _parameterSelected.PreviousValueStr
                RaisePropertyChanged("ParameterSelected")

            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    Public Function SetDefault_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' A numeric default is divided by Scala like the min and max paths: default "230" with Scala
    ''' 10 gives 23. A non-numeric default goes into ValueStr as it is. An empty or missing default
    ''' does nothing.
    ''' </summary>
    Public Sub SetDefault_Execute()


        Try
            If _parameterSelected IsNot Nothing AndAlso Not String.IsNullOrEmpty(_parameterSelected.ValoreDefault) Then

                If IsNumeric(_parameterSelected.ValoreDefault) Then
                    ParameterSelected.Value = CDbl(ParameterSelected.ValoreDefault) / ParameterSelected.Scala
                Else
                    ParameterSelected.ValueStr = ParameterSelected.ValoreDefault
                End If

                RaisePropertyChanged("ParameterSelected")
                RaisePropertyChanged("Parameters")
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

    Public Function CancelCommand_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Undoes the edit in progress: it restores the previous values, clears the selection,
    ''' collapses every editor panel and refreshes the list. IsChanged is left as it was.
    ''' </summary>
    Public Sub CancelCommand_Execute()


        Try

            If _parameterSelected IsNot Nothing Then

                ParameterSelected.Value = _parameterSelected.PreviousValue
                ParameterSelected.ValueStr = _parameterSelected.PreviousValueStr
                ' The notification is raised while the parameter is still selected, so the editor
                ' shows the restored value before the selection is cleared.
                RaisePropertyChanged("ParameterSelected")
                ParameterSelected = Nothing

                ParameterSelectedNumVisibility = Visibility.Collapsed
                ParameterSelectedNumExtVisibility = Visibility.Collapsed
                ParameterSelectedStrVisibility = Visibility.Collapsed
                ParameterSelectedIpVisibility = Visibility.Collapsed
                ParameterSelectedEnumVisibility = Visibility.Collapsed
                ParameterSelectedCosVisibility = Visibility.Collapsed
                ParameterSelectedCkbVisibility = Visibility.Collapsed

                ' Refreshing the default collection view redraws the rows of the current menu with
                ' the restored value.
                CollectionViewSource.GetDefaultView(Parameters).Refresh()
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

    Public Function OkCommand_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Confirms the selected parameter's edit after checks that depend on its Tipo. A failed check
    ''' returns early and leaves the editor open. A passed check flags IsChanged, closes every
    ''' editor panel, records the last changed parameter and clears the selection.
    ''' </summary>
    Public Sub OkCommand_Execute()
        Dim ip As IPAddress = Nothing
        Dim min As Nullable(Of Boolean)
        Dim max As Nullable(Of Boolean)

        Try

            If _parameterSelected IsNot Nothing Then
                Select Case _parameterSelected.Tipo
                    Case "NUM", "AUTL", "OFFL", "ONH", "OFFH", "OFFLONH", "OFFLCOS"
                        ' An empty numeric value is not accepted, and the editor simply stays
                        ' open.
                        If _parameterSelected.Value Is Nothing Then Return
                        ' A missing bound counts as not exceeded. Value is compared directly with
                        ' ValoreMinDouble and ValoreMaxDouble.
                        min = If(_parameterSelected.ValoreMin IsNot Nothing, _parameterSelected.Value < _parameterSelected.ValoreMinDouble, False)
                        max = If(_parameterSelected.ValoreMax IsNot Nothing, _parameterSelected.Value > _parameterSelected.ValoreMaxDouble, False)

                        ' An out-of-range entry is erased rather than clamped. The user sees an
                        ' empty field and must enter a new value.
                        If min OrElse max Then
                            ParameterSelected.Value = Nothing
                            RaisePropertyChanged("ParameterSelected")
                            Return
                        Else
                            'Added in case of OFFLONH function
                            'ParameterSelected also with OFFLONH function can have more decimals of Scala depending on PP of measure
                            _parameterSelected.Value = Convert.ToDouble(Math.Round(Decimal.Parse(_parameterSelected.Value), If(_parameterSelected.Scala, 1).ToString.Length - 1))
                        End If

                    Case "STR", "STROFF"
                    Case "IP"
                        ' An IP parameter stores its address as a number. The Value is turned into
                        ' dotted text and parsed back, and a result that does not parse keeps the
                        ' editor open.
                        If Not IPAddress.TryParse(Utility.fromLongToIp(CLng(_parameterSelected.Value)), ip) Then
                            Return
                        End If
                    ' ENU, CKB, COS and the string types are accepted without checks. Any Tipo not
                    ' listed also skips validation and goes on to be marked changed.
                    Case "ENU"
                    Case "CKB"
                    Case "COS"

                End Select

                _parameterSelected.IsChanged = True
                ParameterSelectedNumVisibility = Visibility.Collapsed
                ParameterSelectedNumExtVisibility = Visibility.Collapsed
                ParameterSelectedStrVisibility = Visibility.Collapsed
                ParameterSelectedIpVisibility = Visibility.Collapsed
                ParameterSelectedEnumVisibility = Visibility.Collapsed
                ParameterSelectedCosVisibility = Visibility.Collapsed
                ParameterSelectedCkbVisibility = Visibility.Collapsed

                ' The comparison is made before the field is overwritten, so it is True only when
                ' the same object is confirmed twice in a row.
                _isSameLastParameterChanged = (_lastParameterChangedSelected Is ParameterSelected)
                _lastParameterChangedSelected = ParameterSelected
                ParameterSelected = Nothing

                CollectionViewSource.GetDefaultView(Parameters).Refresh()
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

    Public Function CapacitiveInductiveCommand_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Only raises PropertyChanged for ParameterSelected, so bindings read the capacitive or
    ''' inductive state of the selected parameter again.
    ''' </summary>
    Public Sub CapacitiveInductiveCommand_Execute()
        Try

            RaisePropertyChanged("ParameterSelected")

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

    Public Function ParametersSetToMax_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Needs an open channel. It then replaces every menu's values with database maxima through the
    ''' IdModello overload of loadCurrentMenuToMax. Without a device it does nothing.
    ''' </summary>
    Public Sub ParametersSetToMax_Execute()

        Try
            If _device IsNot Nothing Then

                If _device.IsChannelOpen Then

                    loadCurrentMenuToMax(_device.IdModello)

                Else
                    ' se la connessione complessiva non è aperta si mostra il messaggio seguente
                    MessageBox.Show("Nessun dispositivo connesso, connettere prima un dispositivo", InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Warning)
                    Return
                End If
            End If


        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

    Public Function ParametersSetToMaxSingle_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Needs an open channel, a non-empty menu list and a selected menu, and then sets only that
    ''' menu to its maxima. A Nothing menu list throws, and the exception is logged.
    ''' </summary>
    Public Sub ParametersSetToMaxSingle_Execute()

        Try
            If _device IsNot Nothing Then

                If _device.IsChannelOpen AndAlso _menusParameters.Count > 0 AndAlso _menuSelected IsNot Nothing Then

                    loadCurrentMenuToMax(_menuSelected)

                Else
                    ' se la connessione complessiva non è aperta si mostra il messaggio seguente
                    MessageBox.Show("Nessun dispositivo connesso e/o nessun menu selezionato", InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Warning)
                    Return
                End If
            End If


        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

    ''' <summary>
    ''' Loads every parameter of the model from the database and sets each to its default. A numeric
    ''' default is divided by Scala, or by 1 when Scala is missing. String formats get the default
    ''' text or an empty string. The list is then grouped into menus and installed as ParametersAll.
    ''' </summary>
    Private Sub loadParameterToDefault(ByVal idModello As Long)

        Dim currentSWRev As String
        Dim parameterList As ObservableCollection(Of Parameter) = Nothing
        Dim parameterTempSubMenu As ObservableCollection(Of Parameter) = Nothing
        Dim parametersInternal As Hashtable = Nothing
        Dim currentParamRev As Parameter = Nothing

        currentSWRev = String.Empty

        Try
            _log.Info(String.Format("{0}", Utility.whoIAm([MethodBase].GetCurrentMethod)))

            parameterList = Model.selectParametroByIdModello(idModello, String.Empty, _user.Culture)

            For Each parameterCurrent In parameterList
                If Not String.IsNullOrEmpty(parameterCurrent.ValoreDefault) AndAlso IsNumeric(parameterCurrent.ValoreDefault) Then
                    ' Only numeric defaults set Value. A non-numeric default leaves Value as the
                    ' database gave it.
                    parameterCurrent.Value = CDbl(parameterCurrent.ValoreDefault) / If(parameterCurrent.Scala, 1)
                End If

                If parameterCurrent.Formato = "STR" Or parameterCurrent.Formato = "STROFF" Then
                    parameterCurrent.ValueStr = If(Not String.IsNullOrEmpty(parameterCurrent.ValoreDefault), parameterCurrent.ValoreDefault, "")
                End If
            Next

            parametersInternal = New Hashtable

            For Each currentParamRev In parameterList
                ' The menu key is CodiceParametro without its first character and its last three,
                ' so "P12001" gives key "12". Codes shorter than four characters make Substring
                ' throw.
                If currentSWRev <> currentParamRev.CodiceParametro.Substring(1, currentParamRev.CodiceParametro.Length - 4) Then
                    ' A group is closed when the key changes. The list must therefore keep each
                    ' key's parameters together: a key that comes back later makes Hashtable.Add
                    ' throw, and ParametersAll is not replaced.
                    If currentSWRev <> String.Empty And Not parameterTempSubMenu Is Nothing Then
                        parametersInternal.Add(currentSWRev, parameterTempSubMenu)
                    End If
                    currentSWRev = currentParamRev.CodiceParametro.Substring(1, currentParamRev.CodiceParametro.Length - 4)
                    parameterTempSubMenu = New ObservableCollection(Of Parameter)
                End If
                If Not parameterTempSubMenu Is Nothing Then
                    parameterTempSubMenu.Add(currentParamRev)
                End If

            Next
            ' The last group never meets a key change inside the loop, so it is added here after
            ' the loop ends.
            parametersInternal.Add(currentSWRev, parameterTempSubMenu)

            ' The whole hashtable is replaced, so edits held in the old ParametersAll are
            ' discarded.
            ParametersAll = parametersInternal

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

    ''' <summary>
    ''' Returns whichever bound is closer to targetValue. The test is strict, so a tie returns
    ''' maxValue: with min 0 and max 10, target 3 gives 0 and target 5 gives 10.
    ''' </summary>
    Private Function GetClosestNumber(ByVal minValue As Double, ByVal maxValue As Double, ByVal targetValue As Double) As Double
        Dim numbers As List(Of Double) = New List(Of Double) From {minValue, maxValue}

        Return numbers.Aggregate(Function(x, y) If(Math.Abs(x - targetValue) < Math.Abs(y - targetValue), x, y))
    End Function

    ''' <summary>
    ''' Rebuilds every menu from the database with each parameter set to its maximum divided by
    ''' Scala and flagged IsChanged. Parameters with no maximum keep their database value and are
    ''' not flagged. The grouping and install steps match loadParameterToDefault, followed by the
    ''' menu refresh used after Import.
    ''' </summary>
    Private Sub loadCurrentMenuToMax(ByVal idModello As Long)

        Dim currentSWRev As String
        Dim parameterList As ObservableCollection(Of Parameter) = Nothing
        Dim parameterTempSubMenu As ObservableCollection(Of Parameter) = Nothing
        Dim parametersInternal As Hashtable = Nothing
        Dim currentParamRev As Parameter = Nothing
        Dim appMenuParameter As ObservableCollection(Of MenuParameter)

        currentSWRev = String.Empty

        Try
            _log.Info(String.Format("{0}", Utility.whoIAm([MethodBase].GetCurrentMethod)))

            parameterList = Model.selectParametroByIdModello(idModello, String.Empty, _user.Culture)

            'Aggiorno i max di TUTTI i parameters in memoria
            For Each parameterCurrent In parameterList
                If parameterCurrent.ValoreMax.HasValue Then
                    parameterCurrent.Value = parameterCurrent.ValoreMax / If(parameterCurrent.Scala, 1)
                    ' As Import does, a value set here is marked changed, so Send All writes it.
                    parameterCurrent.IsChanged = True

                End If

                If parameterCurrent.Formato = "STR" Or parameterCurrent.Formato = "STROFF" Then
                    ' String-format parameters get the maximum as text, or an empty string when no
                    ' maximum exists.
                    parameterCurrent.ValueStr = If(parameterCurrent.ValoreMax.HasValue, CStr(parameterCurrent.ValoreMax), "")
                End If
            Next

            parametersInternal = New Hashtable
            'Costruisco il parametro da visualizzare sullo schermo corrente
            For Each currentParamRev In parameterList
                If currentSWRev <> currentParamRev.CodiceParametro.Substring(1, currentParamRev.CodiceParametro.Length - 4) Then
                    If currentSWRev <> String.Empty And Not parameterTempSubMenu Is Nothing Then
                        parametersInternal.Add(currentSWRev, parameterTempSubMenu)
                    End If
                    currentSWRev = currentParamRev.CodiceParametro.Substring(1, currentParamRev.CodiceParametro.Length - 4)
                    parameterTempSubMenu = New ObservableCollection(Of Parameter)
                End If
                If Not parameterTempSubMenu Is Nothing Then
                    parameterTempSubMenu.Add(currentParamRev)
                End If

            Next
            parametersInternal.Add(currentSWRev, parameterTempSubMenu)

            ' Replacing ParametersAll here discards edits held in the previous hashtable for every
            ' menu, not only the visible one.
            ParametersAll = parametersInternal

            ' Throws if no menus are loaded. The exception is caught and logged, with
            ' ParametersAll already replaced.
            MenusParameters(0).IsSelected = True

            appMenuParameter = MenusParameters
            MenusParameters = Nothing
            MenusParameters = appMenuParameter

            IsMenuParametersSelected = True

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

    ''' <summary>
    ''' Sets only the selected menu's shown parameters to their database maxima. It requires
    ''' ParametersAll to hold the key of _menuSelected. Each shown parameter in that group that has
    ''' a maximum gets the maximum-scaled value and is flagged IsChanged, and the other menus stay
    ''' as they were.
    ''' </summary>
    Private Sub loadCurrentMenuToMax(ByVal _currentMenu As MenuParameter)

        Dim currentSWRev As String
        Dim param As Parameter
        Dim parameterListDb As ObservableCollection(Of Parameter) = Nothing

        currentSWRev = ""
        param = Nothing

        Try
            ' The guard and the lookup below use _menuSelected.IdMenuParameter as the hashtable
            ' key.
            If Not _parametersAll Is Nothing AndAlso _parametersAll.Count > 0 AndAlso _parametersAll.ContainsKey(_menuSelected.IdMenuParameter) Then
                _log.Info(String.Format("{0}", Utility.whoIAm([MethodBase].GetCurrentMethod)))
                'Ottengo i max dei parameters di tutti i menù
                parameterListDb = Model.selectParametroByIdModello(_device.IdModello, String.Empty, _user.Culture)

                'Aggiorno i max di TUTTI i parameters in memoria
                For Each parameterCurrent In parameterListDb
                    ' Maxima are computed for the whole model, but only parameters of the selected
                    ' group are copied to the screen below.
                    If parameterCurrent.ValoreMax.HasValue Then
                        parameterCurrent.Value = parameterCurrent.ValoreMax / If(parameterCurrent.Scala, 1)
                    End If

                    If parameterCurrent.Formato = "STR" Or parameterCurrent.Formato = "STROFF" Then
                        parameterCurrent.ValueStr = If(parameterCurrent.ValoreMax.HasValue, CStr(parameterCurrent.ValoreMax), "")
                    End If
                Next

                'Set Parameters equal to the menu selected parameters
                Parameters = CType(_parametersAll.Item(_menuSelected.IdMenuParameter), ObservableCollection(Of Parameter))

                'Get the subtitle from the first record
                param = Parameters.FirstOrDefault
                ' The group key comes from the first shown parameter's code, cut the same way as
                ' in the grouping loops. An empty menu leaves param Nothing and throws here.
                currentSWRev = param.CodiceParametro.Substring(1, param.CodiceParametro.Length - 4)
                'Modify the parameters displayed modifying the max with the data stored in database
                If Not String.IsNullOrEmpty(currentSWRev) Then
                    For Each _paramDb In parameterListDb
                        ' A parameter with no maximum keeps its value.
                        If currentSWRev = _paramDb.CodiceParametro.Substring(1, _paramDb.CodiceParametro.Length - 4) AndAlso _paramDb.ValoreMax.HasValue Then
                            ' The shown parameter is matched by code. A database code missing from
                            ' the shown menu leaves shown Nothing, and the loop stops with a
                            ' logged exception after updating only some parameters.
                            Dim shown As Parameter = Parameters.FirstOrDefault(Function(p) p.CodiceParametro = _paramDb.CodiceParametro)
                            shown.Value = _paramDb.Value
                            shown.ValueStr = _paramDb.ValueStr
                            ' As Import does, a value set here is marked changed, so Send writes it.
                            shown.IsChanged = True
                        End If
                    Next
                End If
                'In order to visualize changes on the screen!
                parameterListDb = Parameters
                ' Parameters is reassigned through Nothing, as the note above says, so views bound
                ' to it display the changed values.
                Parameters = Nothing
                Parameters = parameterListDb
            Else
                ' Reached when nothing is loaded or the selected menu's key is absent from
                ' ParametersAll.
                MessageBox.Show("Nessun menu caricato e/o nessun menu selezionato", InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Warning)
            End If



        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

    ''' <summary>
    ''' Runs for every PropertyChanged event of this view model, but acts only when IsBusy turns
    ''' False while a compare is pending and a device exists. That moment marks the end of the
    ''' read-all request queued by ParametersCompare_Execute.
    ''' </summary>
    Private Sub HandlePropertyChange(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Handles Me.PropertyChanged

        Try

            If e.PropertyName = "IsBusy" AndAlso _comparingRequest AndAlso _device IsNot Nothing AndAlso Not IsBusy Then

                'Device.ReadDeviceStatus is completed
                'So you can check if device is recognized or not

                'If the operation is not cancelled by user start comparing the device Parameter with file parameters
                If Not _isOperationCancelledByUser AndAlso _device.EsitoUltimaLettura <> Common.Constants.COMMUNICATION_STATUS.ERROR_ON_DEVICE_RECOGNITION Then

                    'This part is managing also the case when the parameters data are not readable by the device
                    'and then ParametersAll is returning Nothing
                    Dim dispatcher As System.Windows.Threading.Dispatcher = System.Windows.Application.Current.Dispatcher
                    ' BeginInvoke queues the compare to run later on the UI thread and does not
                    ' wait. A call already made on the UI thread runs it at once instead.
                    If Not dispatcher.CheckAccess Then
                        'This code is executed from a background thread 
                        'and calls something on the UI thread. 
                        dispatcher.BeginInvoke(New System.Action(AddressOf loadAndCompareParameters))
                    Else
                        loadAndCompareParameters()
                    End If
                Else
                    'If operation is cancelled by user turn off the starting of compare
                    _comparingRequest = False
                End If

            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm([MethodBase].GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub
#End Region

End Class
