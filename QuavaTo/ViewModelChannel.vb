' Backs the single-channel edit window. The constructor loads localized drop-down lists for COM
' port, serial settings, Modbus protocol variants and a Boolean choice, then creates the Save and
' Cancel commands. Save runs validationForChannelSave, which picks a rule set from the channel's
' Type, hands the items to a ValidationHandler and returns its verdict and message. Only after
' that does the user confirm, Model.saveCanale persist the view model, and the ViewChannel window
' close. Cancel closes that window without saving, and the isNew flags are read only by the
' fallback rule used when Type matches none of the handled kinds.
Imports System.Collections.ObjectModel
Imports System.Windows
Imports Common

Public Class ViewModelChannel
    Inherits BaseViewModel

    ''' <summary>
    ''' Each list below is filled once in the constructor from Model.selectElenco or Model.selectCOM
    ''' and exposed unchanged through the matching property.
    ''' </summary>
    Private _com As ObservableCollection(Of ComboboxListValue)                  'comandi (drop down menu)
    Private _speed As ObservableCollection(Of ComboboxListValue)                'comandi (drop down menu)
    Private _format As ObservableCollection(Of ComboboxListValue)               'comandi (drop down menu)
    Private _parity As ObservableCollection(Of ComboboxListValue)               'comandi (drop down menu)
    Private _stopBits As ObservableCollection(Of ComboboxListValue)             'comandi (drop down menu)
    ''' <summary>
    ''' There are four separate protocol lists because Ethernet, serial, modem and CX01 channels
    ''' each load their own list key.
    ''' </summary>
    Private _modbusProtocolEth As ObservableCollection(Of ComboboxListValue)    'comandi (drop down menu)
    Private _modbusProtocolSerial As ObservableCollection(Of ComboboxListValue)    'comandi (drop down menu)
    Private _modbusProtocolModem As ObservableCollection(Of ComboboxListValue)    'comandi (drop down menu)
    Private _modbusProtocolCX01 As ObservableCollection(Of ComboboxListValue)    'comandi (drop down menu)
    Private _bool As ObservableCollection(Of ComboboxListValue)                 'boolean
    Private _channelCancel As DelegateCommand
    Private _channelSave As DelegateCommand
    ''' <summary>
    ''' These six flags are read only by the fallback branch of validationForChannelSave, where the
    ''' ONLY_ONE_TRUE rule is applied to them as a group.
    ''' </summary>
    Private _isNewEthernetClient As Boolean
    Private _isNewEthernetServer As Boolean
    Private _isNewSerial As Boolean
    Private _isNewCX02 As Boolean
    Private _isNewCX01 As Boolean
    Private _isNewModem As Boolean

#Region "Props"
    ''' <summary>
    ''' Every setter raises PropertyChanged with a literal name, so renaming a property means
    ''' updating its string too, or bindings stop refreshing.
    ''' </summary>
    Public Property Com As ObservableCollection(Of ComboboxListValue)
        Set(value As ObservableCollection(Of ComboboxListValue))
            _com = value
            RaisePropertyChanged("Com")
        End Set
        Get
            Return _com
        End Get
    End Property

    Public Property Speed As ObservableCollection(Of ComboboxListValue)
        Set(value As ObservableCollection(Of ComboboxListValue))
            _speed = value
            RaisePropertyChanged("Speed")
        End Set
        Get
            Return _speed
        End Get
    End Property

    Public Property Format As ObservableCollection(Of ComboboxListValue)
        Set(value As ObservableCollection(Of ComboboxListValue))
            _format = value
            RaisePropertyChanged("Format")
        End Set
        Get
            Return _format
        End Get
    End Property

    Public Property Parity As ObservableCollection(Of ComboboxListValue)
        Set(value As ObservableCollection(Of ComboboxListValue))
            _parity = value
            RaisePropertyChanged("Parity")
        End Set
        Get
            Return _parity
        End Get
    End Property

    Public Property StopBits As ObservableCollection(Of ComboboxListValue)
        Set(value As ObservableCollection(Of ComboboxListValue))
            _stopBits = value
            RaisePropertyChanged("StopBits")
        End Set
        Get
            Return _stopBits
        End Get
    End Property

    Public Property ModbusProtocolEth As ObservableCollection(Of ComboboxListValue)
        Set(value As ObservableCollection(Of ComboboxListValue))
            _modbusProtocolEth = value
            RaisePropertyChanged("ModbusProtocolEth")
        End Set
        Get
            Return _modbusProtocolEth
        End Get
    End Property

    Public Property ModbusProtocolSerial As ObservableCollection(Of ComboboxListValue)
        Set(value As ObservableCollection(Of ComboboxListValue))
            _modbusProtocolSerial = value
            RaisePropertyChanged("ModbusProtocolSerial")
        End Set
        Get
            Return _modbusProtocolSerial
        End Get
    End Property

    Public Property ModbusProtocolModem As ObservableCollection(Of ComboboxListValue)
        Set(value As ObservableCollection(Of ComboboxListValue))
            _modbusProtocolModem = value
            RaisePropertyChanged("ModbusProtocolModem")
        End Set
        Get
            Return _modbusProtocolModem
        End Get
    End Property

    Public Property ModbusProtocolCX01 As ObservableCollection(Of ComboboxListValue)
        Set(value As ObservableCollection(Of ComboboxListValue))
            _modbusProtocolCX01 = value
            RaisePropertyChanged("ModbusProtocolCX01")
        End Set
        Get
            Return _modbusProtocolCX01
        End Get
    End Property

    Public Property Bool As ObservableCollection(Of ComboboxListValue)
        Set(value As ObservableCollection(Of ComboboxListValue))
            _bool = value
            RaisePropertyChanged("Bool")
        End Set
        Get
            Return _bool
        End Get
    End Property

    ''' <summary>
    ''' Both commands are created once in the constructor and stay Nothing if the constructor failed
    ''' before reaching them.
    ''' </summary>
    Public ReadOnly Property ChannelCancel As Common.DelegateCommand
        Get
            Return _channelCancel
        End Get
    End Property

    Public ReadOnly Property ChannelSave As Common.DelegateCommand
        Get
            Return _channelSave
        End Get
    End Property

    ''' <summary>
    ''' Besides notifying bindings, these flags matter only in the fallback validation branch, which
    ''' is used when the channel's Type matches none of the five handled kinds.
    ''' </summary>
    Public Property isNewEthernetClient As Boolean
        Set(value As Boolean)
            _isNewEthernetClient = value
            RaisePropertyChanged("isNewEthernetClient")
        End Set
        Get
            Return _isNewEthernetClient
        End Get
    End Property

    Public Property isNewEthernetServer As Boolean
        Set(value As Boolean)
            _isNewEthernetServer = value
            RaisePropertyChanged("isNewEthernetServer")
        End Set
        Get
            Return _isNewEthernetServer
        End Get
    End Property

    Public Property isNewSerial As Boolean
        Set(value As Boolean)
            _isNewSerial = value
            RaisePropertyChanged("isNewSerial")
        End Set
        Get
            Return _isNewSerial
        End Get
    End Property

    Public Property isNewCX02 As Boolean
        Set(value As Boolean)
            _isNewCX02 = value
            RaisePropertyChanged("isNewCX02")
        End Set
        Get
            Return _isNewCX02
        End Get
    End Property

    Public Property isNewCX01 As Boolean
        Set(value As Boolean)
            _isNewCX01 = value
            RaisePropertyChanged("isNewCX01")
        End Set
        Get
            Return _isNewCX01
        End Get
    End Property

    Public Property isNewModem As Boolean
        Set(value As Boolean)
            _isNewModem = value
            RaisePropertyChanged("isNewModem")
        End Set
        Get
            Return _isNewModem
        End Get
    End Property
#End Region

#Region "Constructor"
    Public Sub New()
        ' The base constructor receives this view model's name and a localized title from resource
        ' 1065.
        MyBase.New("ViewModelChannel", Application.InteractionLayer.getResource("1065"))

        Try

            ' Passing String.Empty when Seriale is Nothing means selectCOM never gets Nothing from
            ' here; otherwise the current Seriale value is passed through.
            If (Channel.Seriale IsNot Nothing) Then
                _com = Model.selectCOM(Channel.Seriale)
            Else
                _com = Model.selectCOM(String.Empty)
            End If

            ' Each list is fetched by the user's culture and a fixed list key. The values go
            ' straight into the backing fields, so no PropertyChanged fires during construction.
            _speed = Model.selectElenco(User.Culture, "VelocitaSeriale")
            _format = Model.selectElenco(User.Culture, "DataSeriale")
            _parity = Model.selectElenco(User.Culture, "Parita")
            _stopBits = Model.selectElenco(User.Culture, "StopSeriale")
            _modbusProtocolEth = Model.selectElenco(User.Culture, "ModbusProtocol")
            _modbusProtocolSerial = Model.selectElenco(User.Culture, "ModbusProtocolCOM")
            _modbusProtocolModem = Model.selectElenco(User.Culture, "ModbusProtocolModem")
            _modbusProtocolCX01 = Model.selectElenco(User.Culture, "ModbusProtocolCX01")
            _bool = Model.selectElenco(User.Culture, "Boolean")

            ' The commands are built last, so an exception in any earlier load skips them and
            ' leaves ChannelSave and ChannelCancel as Nothing.
            _channelCancel = New Common.DelegateCommand(AddressOf ChannelCancel_Execute, AddressOf ChannelCancel_CanExecute)
            _channelSave = New Common.DelegateCommand(AddressOf ChannelSave_Execute, AddressOf ChannelSave_CanExecute)

        Catch ex As Exception
            ' The exception is logged and swallowed, and the object is still returned to its
            ' creator with whatever fields were set before the failure.
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub
#End Region

    Public Function ChannelCancel_CanExecute() As Boolean
        Return True
    End Function

    Public Sub ChannelCancel_Execute()
        ' Closes by window type through the interaction layer, without calling Model.saveCanale.
        Application.InteractionLayer.closeWindows(GetType(ViewChannel))
    End Sub

    ''' <summary>
    ''' This always returns True, so Save stays enabled even with invalid input, and invalid data is
    ''' caught only when the command runs.
    ''' </summary>
    Public Function ChannelSave_CanExecute(sender As Object) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The flow is validate, confirm, save, close. Each step runs only if the one before it
    ''' succeeded, and a validation failure never reaches the dialog.
    ''' </summary>
    Public Sub ChannelSave_Execute()

        ' Cleared first so a message from an earlier attempt does not linger; the ByRef call below
        ' then writes the new message back into this property.
        ValidationErrorMessage = String.Empty

        Dim dialogResult As MessageBoxResult

        'validation for channel save
        If (validationForChannelSave(ValidationErrorMessage)) Then
            ' When validation fails, nothing is shown here and the method ends; the reason is left
            ' only in ValidationErrorMessage.
            Try
                ' Resource 207 is the confirmation question; answering No leaves the window open
                ' and the edits unsaved.
                dialogResult = MessageBox.Show(Application.InteractionLayer.getResource("207"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question)
                ' Saving and closing happen only on Yes. If saveCanale throws, the close is
                ' skipped, the window stays open, and the failure is logged and shown to the user.
                If (dialogResult = MessageBoxResult.Yes) Then
                    'save
                    Model.saveCanale(Me)

                    'close view
                    Application.InteractionLayer.closeWindows(GetType(ViewChannel))
                End If
            Catch ex As Exception
                _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
                ' Only this generic localized message reaches the user; the exception detail goes
                ' to the log line above.
                MessageBox.Show(Application.InteractionLayer.getResource("952"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Builds validation items for the fields that the channel's Type requires, hands them to a
    ''' ValidationHandler and returns its validationResult, copying its errorMessage into the ByRef
    ''' parameter. The caller passes the ValidationErrorMessage property, which VB writes back on
    ''' return, so the clearing at the start is then overwritten by the handler's message.
    ''' </summary>
    Public Function validationForChannelSave(ByRef errorMessage As String) As Boolean

        Try

            ' The property is also cleared here because this Public method can be called on its
            ' own, not only from ChannelSave_Execute.
            ValidationErrorMessage = String.Empty
            Dim vh As ValidationHandler = Nothing                                                                                                                            'contenitore	
            ' These description length bounds, 1 to 255 characters, are shared by every typed
            ' branch.
            Dim minDescLen As Integer = 1
            Dim maxDescLen As Integer = 255
            Dim handlerOutput As Boolean
            ' The size is set per branch. VB array bounds are upper indexes, so New
            ' IValidationItem(4) {} holds five items, indexes 0 to 4.
            Dim vitArray() As IValidationItem
            ' Each dictionary maps MIN_VALUE and MAX_VALUE to the bounds for one item, and a fresh
            ' one is built in each branch.
            Dim dictExtraMinMax_string, dictExtraMinMax_number As Dictionary(Of ValidationItemSingleValue.eExtraParam, Object)

            'Description rule
            'ProtocolloModbus not null

            If (_channel.Type = QuavaTo.Channel.CHANNEL_TYPE.ETHERNET_CLIENT Or _channel.Type = QuavaTo.Channel.CHANNEL_TYPE.CX02) Then

                ' ETHERNET_CLIENT and CX02 share five rules: description length, IP address
                ' format, port from 1 to 65535, and STRING_NOT_NULL on ProtocolloModbus and
                ' KeepAlive.
                vitArray = New IValidationItem(4) {}
                dictExtraMinMax_string = New Dictionary(Of ValidationItemSingleValue.eExtraParam, Object)
                dictExtraMinMax_string.Add(ValidationItemSingleValue.eExtraParam.MIN_VALUE, minDescLen)
                dictExtraMinMax_string.Add(ValidationItemSingleValue.eExtraParam.MAX_VALUE, maxDescLen)
                ' Resource 1078 is a format string whose placeholders receive the same bounds as
                ' the dictionary, here 1 and 255, so message and rule agree only while both use
                ' these variables.
                vitArray(0) = New ValidationItemSingleValue(Me.Channel.Descrizione, ValidationItemSingleValue.eValidationType.STRING_MIN_MAX_LENGTH, dictExtraMinMax_string, String.Format(Application.InteractionLayer.getResource("1078"), minDescLen, maxDescLen), Application.InteractionLayer.getResource("186"))

                ' The IP format is checked only in this branch; the ETHERNET_SERVER branch has no
                ' address rule.
                vitArray(1) = New ValidationItemSingleValue(Me.Channel.IndirizzoIp, ValidationItemSingleValue.eValidationType.VALID_IP_ADDRESS, Nothing, Application.InteractionLayer.getResource("1080"), Application.InteractionLayer.getResource("177"))

                dictExtraMinMax_number = New Dictionary(Of ValidationItemSingleValue.eExtraParam, Object)
                dictExtraMinMax_number.Add(ValidationItemSingleValue.eExtraParam.MIN_VALUE, 1)
                dictExtraMinMax_number.Add(ValidationItemSingleValue.eExtraParam.MAX_VALUE, 65535)
                ' The port bounds appear twice, in the dictionary and in the message arguments, so
                ' change both together.
                vitArray(2) = New ValidationItemSingleValue(Me.Channel.Porta, ValidationItemSingleValue.eValidationType.NUMERIC_RANGE, dictExtraMinMax_number, String.Format(Application.InteractionLayer.getResource("1078"), 1, 65535), Application.InteractionLayer.getResource("178"))

                ' STRING_NOT_NULL items pass Nothing as extra parameters; only range and length
                ' items need bounds.
                vitArray(3) = New ValidationItemSingleValue(Me.Channel.ProtocolloModbus, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("185"))

                ' Every typed branch ends its array with the KeepAlive rule except MODEM, whose
                ' last slot holds the phone-number rule and which has no KeepAlive item.
                vitArray(4) = New ValidationItemSingleValue(Me.Channel.KeepAlive, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("768"))

                ' The handler receives the array in index order; which failing item's message it
                ' reports is decided inside ValidationHandler.
                vh = New ValidationHandler(vitArray)

            ElseIf (_channel.Type = QuavaTo.Channel.CHANNEL_TYPE.ETHERNET_SERVER) Then

                ' ETHERNET_SERVER has four items, the client rules minus the IP address, so the
                ' later indexes shift down by one.
                vitArray = New IValidationItem(3) {}
                dictExtraMinMax_string = New Dictionary(Of ValidationItemSingleValue.eExtraParam, Object)
                dictExtraMinMax_string.Add(ValidationItemSingleValue.eExtraParam.MIN_VALUE, minDescLen)
                dictExtraMinMax_string.Add(ValidationItemSingleValue.eExtraParam.MAX_VALUE, maxDescLen)
                vitArray(0) = New ValidationItemSingleValue(Me.Channel.Descrizione, ValidationItemSingleValue.eValidationType.STRING_MIN_MAX_LENGTH, dictExtraMinMax_string, String.Format(Application.InteractionLayer.getResource("1078"), minDescLen, maxDescLen), Application.InteractionLayer.getResource("186"))

                dictExtraMinMax_number = New Dictionary(Of ValidationItemSingleValue.eExtraParam, Object)
                dictExtraMinMax_number.Add(ValidationItemSingleValue.eExtraParam.MIN_VALUE, 1)
                dictExtraMinMax_number.Add(ValidationItemSingleValue.eExtraParam.MAX_VALUE, 65535)
                vitArray(1) = New ValidationItemSingleValue(Me.Channel.Porta, ValidationItemSingleValue.eValidationType.NUMERIC_RANGE, dictExtraMinMax_number, String.Format(Application.InteractionLayer.getResource("1078"), 1, 65535), Application.InteractionLayer.getResource("178"))

                vitArray(2) = New ValidationItemSingleValue(Me.Channel.ProtocolloModbus, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("185"))

                vitArray(3) = New ValidationItemSingleValue(Me.Channel.KeepAlive, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("768"))

                vh = New ValidationHandler(vitArray)

            ElseIf (_channel.Type = QuavaTo.Channel.CHANNEL_TYPE.SERIAL) Then

                ' SERIAL has eight items, indexes 0 to 7: the description, then STRING_NOT_NULL on
                ' Seriale, Velocita, Formato, Parita, StopBit, ProtocolloModbus and KeepAlive.
                vitArray = New IValidationItem(7) {}
                dictExtraMinMax_string = New Dictionary(Of ValidationItemSingleValue.eExtraParam, Object)
                dictExtraMinMax_string.Add(ValidationItemSingleValue.eExtraParam.MIN_VALUE, minDescLen)
                dictExtraMinMax_string.Add(ValidationItemSingleValue.eExtraParam.MAX_VALUE, maxDescLen)
                vitArray(0) = New ValidationItemSingleValue(Me.Channel.Descrizione, ValidationItemSingleValue.eValidationType.STRING_MIN_MAX_LENGTH, dictExtraMinMax_string, String.Format(Application.InteractionLayer.getResource("1078"), minDescLen, maxDescLen), Application.InteractionLayer.getResource("186"))

                vitArray(1) = New ValidationItemSingleValue(Me.Channel.Seriale, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("176"))

                vitArray(2) = New ValidationItemSingleValue(Me.Channel.Velocita, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("181"))

                vitArray(3) = New ValidationItemSingleValue(Me.Channel.Formato, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("182"))

                vitArray(4) = New ValidationItemSingleValue(Me.Channel.Parita, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("183"))

                vitArray(5) = New ValidationItemSingleValue(Me.Channel.StopBit, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("184"))

                vitArray(6) = New ValidationItemSingleValue(Me.Channel.ProtocolloModbus, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("185"))

                vitArray(7) = New ValidationItemSingleValue(Me.Channel.KeepAlive, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("768"))

                vh = New ValidationHandler(vitArray)

            ElseIf (_channel.Type = QuavaTo.Channel.CHANNEL_TYPE.CX01) Then

                ' CX01 has three items: description, ProtocolloModbus and KeepAlive. No port,
                ' address or serial setting is checked.
                vitArray = New IValidationItem(2) {}
                dictExtraMinMax_string = New Dictionary(Of ValidationItemSingleValue.eExtraParam, Object)
                dictExtraMinMax_string.Add(ValidationItemSingleValue.eExtraParam.MIN_VALUE, minDescLen)
                dictExtraMinMax_string.Add(ValidationItemSingleValue.eExtraParam.MAX_VALUE, maxDescLen)
                vitArray(0) = New ValidationItemSingleValue(Me.Channel.Descrizione, ValidationItemSingleValue.eValidationType.STRING_MIN_MAX_LENGTH, dictExtraMinMax_string, String.Format(Application.InteractionLayer.getResource("1078"), minDescLen, maxDescLen), Application.InteractionLayer.getResource("186"))

                vitArray(1) = New ValidationItemSingleValue(Me.Channel.ProtocolloModbus, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("185"))

                vitArray(2) = New ValidationItemSingleValue(Me.Channel.KeepAlive, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("768"))

                vh = New ValidationHandler(vitArray)

            ElseIf (_channel.Type = QuavaTo.Channel.CHANNEL_TYPE.MODEM) Then

                ' MODEM repeats the serial rules for indexes 0 to 6 and puts the phone number at
                ' index 7 instead of KeepAlive.
                vitArray = New IValidationItem(7) {}
                dictExtraMinMax_string = New Dictionary(Of ValidationItemSingleValue.eExtraParam, Object)
                dictExtraMinMax_string.Add(ValidationItemSingleValue.eExtraParam.MIN_VALUE, minDescLen)
                dictExtraMinMax_string.Add(ValidationItemSingleValue.eExtraParam.MAX_VALUE, maxDescLen)
                vitArray(0) = New ValidationItemSingleValue(Me.Channel.Descrizione, ValidationItemSingleValue.eValidationType.STRING_MIN_MAX_LENGTH, dictExtraMinMax_string, String.Format(Application.InteractionLayer.getResource("1078"), minDescLen, maxDescLen), Application.InteractionLayer.getResource("186"))

                vitArray(1) = New ValidationItemSingleValue(Me.Channel.Seriale, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("176"))

                vitArray(2) = New ValidationItemSingleValue(Me.Channel.Velocita, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("181"))

                vitArray(3) = New ValidationItemSingleValue(Me.Channel.Formato, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("182"))

                vitArray(4) = New ValidationItemSingleValue(Me.Channel.Parita, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("183"))

                vitArray(5) = New ValidationItemSingleValue(Me.Channel.StopBit, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("184"))

                vitArray(6) = New ValidationItemSingleValue(Me.Channel.ProtocolloModbus, ValidationItemSingleValue.eValidationType.STRING_NOT_NULL, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("185"))

                ' The name dictExtraMinMax_number is reused here, but the item type is
                ' STRING_MIN_MAX_LENGTH, so 1 and 20 bound the character count of NumeroTelefono;
                ' for example, a 21-character number falls outside the range.
                dictExtraMinMax_number = New Dictionary(Of ValidationItemSingleValue.eExtraParam, Object)
                dictExtraMinMax_number.Add(ValidationItemSingleValue.eExtraParam.MIN_VALUE, 1)
                dictExtraMinMax_number.Add(ValidationItemSingleValue.eExtraParam.MAX_VALUE, 20)
                vitArray(7) = New ValidationItemSingleValue(Me.Channel.NumeroTelefono, ValidationItemSingleValue.eValidationType.STRING_MIN_MAX_LENGTH, dictExtraMinMax_number, String.Format(Application.InteractionLayer.getResource("1078"), 1, 20), Application.InteractionLayer.getResource("544"))

                vh = New ValidationHandler(vitArray)

            Else

                ' Fallback when Type matches none of the five kinds: a single
                ' ValidationItemMultipleValues applies ONLY_ONE_TRUE to the six isNew flags, with
                ' message resource 1084 and an empty label argument.
                vitArray = New IValidationItem(0) {}
                vitArray(0) = New ValidationItemMultipleValues(New Object() {isNewEthernetClient, isNewEthernetServer, isNewSerial, isNewCX02, isNewCX01, isNewModem}, ValidationItemMultipleValues.eValidationType.ONLY_ONE_TRUE, Nothing, Application.InteractionLayer.getResource("1084"), "")
                vh = New ValidationHandler(vitArray)

            End If

            ' vh is assigned in every branch, including the fallback, so it is never Nothing here.
            handlerOutput = vh.validationResult
            ' The message is copied before returning, so the caller gets the handler's text on
            ' both success and failure.
            errorMessage = vh.errorMessage
            Return handlerOutput

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
            ' Returning False on any exception blocks the save, while errorMessage keeps whatever
            ' value the caller passed in.
            Return False
        End Try

    End Function
End Class
