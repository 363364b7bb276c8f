Option Strict On
Option Explicit On
Option Infer Off

Imports System.Security.Cryptography
Imports log4net
Imports System.Reflection

Imports System.Windows
Imports QuavaTo.Common
Imports System.ComponentModel

''' <summary>
''' View model behind ViewCommand. It connects or disconnects the chosen device, loads its commands
''' and, after the password check for the command's level, queues the command on _requestQueue
''' instead of sending it here.
''' </summary>
Public Class ViewModelCommand

    Inherits BaseViewModel

    Private _deviceSelect As Common.DelegateCommand
    Private _commandExecute As Common.DelegateCommand


    Public ReadOnly Property DeviceSelect As Common.DelegateCommand
        Get
            Return Me._deviceSelect
        End Get
    End Property


    Public ReadOnly Property CommandExecute As Common.DelegateCommand
        Get
            Return Me._commandExecute
        End Get
    End Property

    Private _commands As ObjectModel.ObservableCollection(Of Command)
    ''' <summary>
    ''' The device's commands (Model.selectComando), loaded when the device is connected.
    ''' </summary>
    Public Property Commands As ObjectModel.ObservableCollection(Of Command)
        Get
            Return _commands
        End Get
        Set(value As ObjectModel.ObservableCollection(Of Command))
            _commands = value
            RaisePropertyChanged("Commands")
        End Set
    End Property

    Private _commandSelected As Command
    ''' <summary>
    ''' The command CommandExecute sends.
    ''' </summary>
    Public Property CommandSelected As Command
        Get
            Return _commandSelected
        End Get
        Set(value As Command)
            _commandSelected = value
            RaisePropertyChanged("CommandSelected")
        End Set
    End Property



    Public Sub New()
        MyBase.New("ViewModelCommand", Application.InteractionLayer.getResource("1063"))
        Try

            _devices = Application.InteractionLayer.Devices

            ' True when any channel object exists or a connection is requested; then the command
            ' list is reloaded and _device must already be set.
            Dim boolValue1 As Boolean = (Me._serialPort IsNot Nothing) Or (Me._socket IsNot Nothing) Or (Me._hidDevice IsNot Nothing)
            Dim boolValue2 As Boolean = ((Me.ChannelClass IsNot Nothing) AndAlso (Me.ChannelClass.IsConnectionRequested))
            If boolValue1 Or boolValue2 Then
                Me.Commands = Model.selectComando(Me._device.IdDispositivo, Me.User.Culture)
                ' Passwords are only queued for reading here, not read; the queue handles the
                ' request later.
                If Me._device.IsPswAvailable Then
                    ' chiedo le password
                    Dim item As QueueItem = New QueueItem(QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS)
                    Me._requestQueue.enqueue(item)
                End If
            End If

            ' Any exception above skips these two lines, leaving DeviceSelect and CommandExecute
            ' as Nothing.
            Me._deviceSelect = New Common.DelegateCommand(AddressOf Me.DeviceSelect_Execute, AddressOf Me.DeviceSelect_CanExecute)
            Me._commandExecute = New Common.DelegateCommand(AddressOf Me.CommandExecute_Execute, AddressOf Me.CommandExecute_CanExecute)

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodInfo.GetCurrentMethod),
                                    ex.Message, System.Environment.NewLine, ex.StackTrace))
        End Try

    End Sub

    ''' <summary>
    ''' Always enabled; the button toggles between connect and disconnect.
    ''' </summary>
    Public Function DeviceSelect_CanExecute() As Boolean
        Return True
    End Function


    Public Sub DeviceSelect_Execute()
        Try
            ' A last read that ended CONNECTED or with a CRC error counts as an open connection, so the
            ' button disconnects; any other status starts a new connection.
            If (Me.Device.EsitoUltimaLettura = Common.Constants.COMMUNICATION_STATUS.ERROR_COMMUNICATION_CRC) Or
                (Me.Device.EsitoUltimaLettura = Common.Constants.COMMUNICATION_STATUS.CONNECTED) Then
                ' se la comunicazione è attiva o è andata in errore 
                ' disconnetto
                Me.disconnect(False)
            Else

                ' The command list and result text are reset before connecting, so nothing from
                ' the previous device remains shown.
                Me.Commands = Model.selectComando(Me._device.IdDispositivo, Me.User.Culture)
                Me.HtmlString = String.Empty

                ' inizio la connessione 
                Me.connect(Global.QuavaTo.ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)

                ' Exactly one first request is queued: the password read when supported, otherwise
                ' a keep-alive.
                If Me._device.IsPswAvailable Then
                    ' chiedo le password
                    Dim item As QueueItem = New QueueItem(QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS)
                    Me._requestQueue.enqueue(item)
                Else
                    Dim item As QueueItem = New QueueItem(QueueItem.ITEM_TYPE.KEEP_ALIVE)
                    Me._requestQueue.enqueue(item)
                End If

            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodInfo.GetCurrentMethod),
                                     ex.Message, System.Environment.NewLine, ex.StackTrace))
        End Try

    End Sub

    ''' <summary>
    ''' Always enabled; all checks happen in CommandExecute_Execute.
    ''' </summary>
    Public Function CommandExecute_CanExecute() As Boolean
        Return True
    End Function


    Public Sub CommandExecute_Execute()
        Try
            ' The same warning is shown when no device or channel is set and when the last read
            ' did not end OK.
            If (Me._device Is Nothing) Or (Me._channelClass Is Nothing) Then
                ' non ho assegnato il canale al dispositivo 
                MessageBox.Show(Application.InteractionLayer.getResource("20035"),
                                Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Warning)
                Exit Sub

            ElseIf (Me._device.EsitoUltimaLettura <> Common.Constants.COMMUNICATION_STATUS.CONNECTED) Then
                ' l'ultima comunicazione con il dispositivo non è andata a buon fine 
                MessageBox.Show(Application.InteractionLayer.getResource("20035"),
                                Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Warning)
                Exit Sub

            ElseIf (Me._device.IsPswAvailable) AndAlso
                   (Me._device.PswEnValue = 1) AndAlso
                   (Common.Utility.getPasswordLevel(Me._commandSelected.Psw) = Common.Constants.PASSWORD_LEVEL.DEVICE_USER_AND_ADVANCED) Then
                ' se la password è supportata e abilitata 
                ' allora devo controllare se il comando richiede l'autenticazione
                ' se devo mostrare la view della password 
                If (Not Me._device.IsPswUserAuthenticated And Not Me._device.isPswAdvAuthenticated) Then
                    ' visualizzo la view di autenticazione
                    Application.InteractionLayer.LastPasswordLevel = Common.Constants.PASSWORD_LEVEL.DEVICE_USER_AND_ADVANCED
                    ' DEVICE_USER_AND_ADVANCED level: either user or advanced authentication is enough. The flags are
                    ' read again after openWindow; if both are still false, nothing is queued.
                    Application.InteractionLayer.openWindow(GetType(ViewUserPassword))
                    If (Not Me._device.IsPswUserAuthenticated And Not Me._device.isPswAdvAuthenticated) Then
                        Exit Sub
                    End If
                End If
            ElseIf (Me._device.IsPswAvailable) AndAlso
                   (Me._device.PswEnValue = 1) AndAlso
                   (Common.Utility.getPasswordLevel(Me._commandSelected.Psw) = Common.Constants.PASSWORD_LEVEL.DEVICE_USER) Then
                ' se la password è supportata e abilitata 
                If (Not Me._device.IsPswUserAuthenticated) Then
                    ' visualizzo la view di autenticazione
                    Application.InteractionLayer.LastPasswordLevel = Common.Constants.PASSWORD_LEVEL.DEVICE_USER
                    ' DEVICE_USER level accepts user authentication only.
                    Application.InteractionLayer.openWindow(GetType(ViewUserPassword))
                    If (Not Me._device.IsPswUserAuthenticated) Then
                        Exit Sub
                    End If
                End If

            ElseIf (Me._device.IsPswAvailable) AndAlso
                   (Me._device.PswEnValue = 1) AndAlso
                   (Common.Utility.getPasswordLevel(Me._commandSelected.Psw) = Common.Constants.PASSWORD_LEVEL.DEVICE_ADVANCED) Then
                ' se la password è supportata e abilitata 
                If (Not Me._device.isPswAdvAuthenticated) Then
                    ' visualizzo la view di autenticazione
                    Application.InteractionLayer.LastPasswordLevel = Common.Constants.PASSWORD_LEVEL.DEVICE_ADVANCED
                    ' DEVICE_ADVANCED level accepts advanced authentication only.
                    Application.InteractionLayer.openWindow(GetType(ViewUserPassword))
                    If (Not Me._device.isPswAdvAuthenticated) Then
                        Exit Sub
                    End If
                End If

            ElseIf (Me._device.IsPswAvailable) AndAlso
                (Me._device.PswEnValue = 1) AndAlso
                (Common.Utility.getPasswordLevel(Me._commandSelected.Psw) = Common.Constants.PASSWORD_LEVEL.APPLICATION) Then
                ' se la password è supportata e abilitata 
                If (Not Me._device.IsPswUserAuthenticated And Not Me._device.isPswAdvAuthenticated And Not Me._user.IsAuthenticated) Then
                    ' visualizzo la view di autenticazione
                    Application.InteractionLayer.LastPasswordLevel = Common.Constants.PASSWORD_LEVEL.APPLICATION
                    ' APPLICATION level: any device authentication or the application login skips the
                    ' prompt, but after the prompt only the application login lets the command go
                    ' on.
                    Application.InteractionLayer.LastRequestedView = String.Empty
                    Application.InteractionLayer.openWindow(GetType(ViewUserPassword))
                    If (Not Me._user.IsAuthenticated) Then
                        Exit Sub
                    End If
                End If
            Else
                ' Device passwords off, unsupported or at another level: the application login is
                ' required.
                If (Not Me._user.IsAuthenticated) Then
                    ' visualizzo la view di autenticazione
                    Application.InteractionLayer.LastPasswordLevel = Common.Constants.PASSWORD_LEVEL.APPLICATION
                    Application.InteractionLayer.openWindow(GetType(ViewUserPassword))
                    If (Not Me._user.IsAuthenticated) Then
                        Exit Sub
                    End If
                End If
            End If

            ' Reached only when the checks above passed. With no command selected nothing is
            ' queued and no message is shown.
            If (Not Me._device Is Nothing) AndAlso (Not Me._commandSelected Is Nothing) Then
                Dim item As QueueItem = New QueueItem(QueueItem.ITEM_TYPE.COMMAND)
                item.Command = Me._commandSelected
                Me._requestQueue.enqueue(item)
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodInfo.GetCurrentMethod),
                                      ex.Message, System.Environment.NewLine, ex.StackTrace))
        End Try

    End Sub


End Class
