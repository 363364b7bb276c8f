' This code-behind drives a window for editing one channel. On Loaded it creates a
' ViewModelChannel, makes it the DataContext, and ticks the radio button that matches the stored
' channel type. It then fills every label and button with localized text. Each setUI method owns
' one channel type: it writes that type into the channel, points the Modbus protocol list at a
' type-specific view-model collection, and shows only the inputs that type uses. The inputs it
' hides have their channel values wiped, so a type switch never carries over old settings.
' `_viewModel` must be assigned before any setUI method runs, because they all dereference it.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data

''' <summary>
''' Logica di interazione per ViewChannel.xaml
''' </summary>
Public Class ViewChannel
    ''' <summary>
    ''' Logger keyed to this class; only the catch block of the Loaded handler writes to it.
    ''' </summary>
    Private _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    ''' <summary>
    ''' Assigned once in the Loaded handler; every setUI method reads and mutates its Channel, so
    ''' none of them may run earlier.
    ''' </summary>
    Dim _viewModel As ViewModelChannel
    Dim _isNew As Boolean = True

    Private Sub ViewChannel_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            ' The view model is created before it becomes the DataContext, so the relative
            ' Bindings built later in the setUI methods resolve against this instance.
            _viewModel = New ViewModelChannel
            Me.DataContext = _viewModel
            ' Setting IsChecked to True raises that button's Checked event, which applies the
            ' matching layout and defaults. UNDEFINED has no button, so it calls setUIUnknown
            ' directly. A type matching none of these branches leaves the inputs as declared in
            ' the markup.
            If _viewModel.Channel.Type = Channel.CHANNEL_TYPE.CX01 Then
                Me.RadioButtonCX01.IsChecked = True
            ElseIf _viewModel.Channel.Type = Channel.CHANNEL_TYPE.CX02 Then
                Me.RadioButtonCX02.IsChecked = True
            ElseIf _viewModel.Channel.Type = Channel.CHANNEL_TYPE.ETHERNET_CLIENT Then
                Me.RadioButtonEthernetClient.IsChecked = True
            ElseIf _viewModel.Channel.Type = Channel.CHANNEL_TYPE.ETHERNET_SERVER Then
                Me.RadioButtonEthernetServer.IsChecked = True
            ElseIf _viewModel.Channel.Type = Channel.CHANNEL_TYPE.MODEM Then
                Me.RadioButtonModem.IsChecked = True
            ElseIf _viewModel.Channel.Type = Channel.CHANNEL_TYPE.SERIAL Then
                Me.RadioButtonSerial.IsChecked = True
            ElseIf _viewModel.Channel.Type = Channel.CHANNEL_TYPE.UNDEFINED Then
                setUIUnknown()
            End If

            ' Localized texts are fetched by resource key after the layout is chosen. An exception
            ' anywhere above skips every remaining assignment, so some labels can stay at their
            ' markup values.
            LabelTitle.Content = Application.InteractionLayer.getResource("1058")
            RadioButtonEthernetClient.Content = Application.InteractionLayer.getResource("974")
            RadioButtonEthernetServer.Content = Application.InteractionLayer.getResource("975")
            RadioButtonSerial.Content = Application.InteractionLayer.getResource("176")
            RadioButtonCX02.Content = Application.InteractionLayer.getResource("947")
            RadioButtonCX01.Content = Application.InteractionLayer.getResource("976")
            RadioButtonModem.Content = Application.InteractionLayer.getResource("543")
            LabelChannelId.Content = Application.InteractionLayer.getResource("218") '"ID Canale"
            LabelDescription.Content = Application.InteractionLayer.getResource("186") '"Descrizione"
            LabelIpAddress.Content = Application.InteractionLayer.getResource("177") '"Indirizzo IP"
            LabelPort.Content = Application.InteractionLayer.getResource("178") '"Porta"

            LabelSerial.Content = Application.InteractionLayer.getResource("176") '"Seriale"
            LabelSpeed.Content = Application.InteractionLayer.getResource("181") '"Velocità"
            LabelFormat.Content = Application.InteractionLayer.getResource("182") '"Formato"
            LabelParity.Content = Application.InteractionLayer.getResource("183") '"Parity"
            LabelStopBit.Content = Application.InteractionLayer.getResource("184") '"Stop bit"
            LabelModbusProtocol.Content = Application.InteractionLayer.getResource("185") '"Modbus"

            LabelTelephoneNumber.Content = Application.InteractionLayer.getResource("544") '"Numero di telefono"
            LabelKeepAlive.Content = Application.InteractionLayer.getResource("768") '"Keep Alive"
            LabelModemInitString.Content = Application.InteractionLayer.getResource("20056") '"Stringa init modem"

            ButtonCancel.Content = Application.InteractionLayer.getResource("191") ' "Annulla"
            ButtonSave.Content = Application.InteractionLayer.getResource("187") '"Salva"

        Catch ex As Exception
            ' The error is logged with the method identity, message and stack trace, then
            ' swallowed, so the window still opens even if it is only partly initialized.
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try

    End Sub

    ''' <summary>
    ''' Each Checked handler only delegates to its setUI method. The layout therefore follows the
    ''' selection in the same way whether the user clicks or the Loaded handler sets IsChecked.
    ''' </summary>
    Private Sub RadioButtonEthernetClient_Checked(sender As Object, e As RoutedEventArgs)
        setUIEthernetClient()
    End Sub

    Private Sub RadioButtonEthernetServer_Checked(sender As Object, e As RoutedEventArgs)
        setUIEthernetServer()
    End Sub

    Private Sub RadioButtonSerial_Checked(sender As Object, e As RoutedEventArgs)
        setUISerial()
    End Sub

    Private Sub RadioButtonCX02_Checked(sender As Object, e As RoutedEventArgs)
        setUICX02()
    End Sub

    Private Sub RadioButtonCX01_Checked(sender As Object, e As RoutedEventArgs)
        setUICX01()
    End Sub

    Private Sub RadioButtonModem_Checked(sender As Object, e As RoutedEventArgs)
        setUIModem()
    End Sub

    ''' <summary>
    ''' Hides every input and clears every channel field. Unlike the other setUI methods, it neither
    ''' sets Type nor rebinds the protocol list. The modem init string becomes String.Empty rather
    ''' than Nothing, matching how the other methods reset it.
    ''' </summary>
    Private Sub setUIUnknown()
        TextboxDescription.Visibility = Visibility.Hidden
        _viewModel.Channel.Descrizione = Nothing


        TextboxIpAddress.Visibility = Visibility.Hidden
        _viewModel.Channel.IndirizzoIp = Nothing
        TextboxPort.Visibility = Visibility.Hidden
        _viewModel.Channel.Porta = Nothing

        ComboBoxSerial.Visibility = Visibility.Hidden
        _viewModel.Channel.Seriale = Nothing

        ComboBoxSpeed.Visibility = Visibility.Hidden
        _viewModel.Channel.Velocita = Nothing

        ComboBoxFormat.Visibility = Visibility.Hidden
        _viewModel.Channel.Formato = Nothing

        ComboBoxParity.Visibility = Visibility.Hidden
        _viewModel.Channel.Parita = Nothing

        ComboBoxStopBit.Visibility = Visibility.Hidden
        _viewModel.Channel.StopBit = Nothing

        ComboBoxModbusProtocol.Visibility = Visibility.Hidden
        _viewModel.Channel.ProtocolloModbus = Nothing

        TextboxTelephoneNumber.Visibility = Visibility.Hidden
        _viewModel.Channel.NumeroTelefono = Nothing

        ComboBoxKeepAlive.Visibility = Visibility.Hidden
        _viewModel.Channel.KeepAlive = Nothing

        TextboxModemInitString.Visibility = Visibility.Hidden
        _viewModel.Channel.StringaInitModem = String.Empty
    End Sub

    ''' <summary>
    ''' Keeps description, port, Modbus protocol and keep-alive. It clears the IP address, serial
    ''' port, line settings, phone number and init string. The serial port is reset to String.Empty
    ''' while the line settings are reset to Nothing.
    ''' </summary>
    Private Sub setUIEthernetServer()
        _viewModel.Channel.Type = Channel.CHANNEL_TYPE.ETHERNET_SERVER
        ' A new Binding replaces any earlier ItemsSource binding, so the protocol choices always
        ' match the selected type. Its path is resolved against the DataContext, which is the view
        ' model.
        ComboBoxModbusProtocol.SetBinding(ComboBox.ItemsSourceProperty, New Binding("ModbusProtocolEth"))

        TextboxDescription.Visibility = Visibility.Visible

        TextboxIpAddress.Visibility = Visibility.Hidden
        _viewModel.Channel.IndirizzoIp = Nothing

        TextboxPort.Visibility = Visibility.Visible

        ComboBoxSerial.Visibility = Visibility.Hidden
        _viewModel.Channel.Seriale = String.Empty

        ComboBoxSpeed.Visibility = Visibility.Hidden
        _viewModel.Channel.Velocita = Nothing

        ComboBoxFormat.Visibility = Visibility.Hidden
        _viewModel.Channel.Formato = Nothing

        ComboBoxParity.Visibility = Visibility.Hidden
        _viewModel.Channel.Parita = Nothing

        ComboBoxStopBit.Visibility = Visibility.Hidden
        _viewModel.Channel.StopBit = Nothing

        ComboBoxModbusProtocol.Visibility = Visibility.Visible


        TextboxTelephoneNumber.Visibility = Visibility.Hidden
        _viewModel.Channel.NumeroTelefono = Nothing
        ComboBoxKeepAlive.Visibility = Visibility.Visible
        TextboxModemInitString.Visibility = Visibility.Hidden
        _viewModel.Channel.StringaInitModem = String.Empty

        ' Moves focus to the description box, the first field the user fills in after switching
        ' type.
        TextboxDescription.Focus()
    End Sub

    ''' <summary>
    ''' Identical to the server layout, except that the IP address stays visible and its value is
    ''' kept.
    ''' </summary>
    Private Sub setUIEthernetClient()
        _viewModel.Channel.Type = Channel.CHANNEL_TYPE.ETHERNET_CLIENT

        ComboBoxModbusProtocol.SetBinding(ComboBox.ItemsSourceProperty, New Binding("ModbusProtocolEth"))

        TextboxDescription.Visibility = Visibility.Visible

        TextboxIpAddress.Visibility = Visibility.Visible

        TextboxPort.Visibility = Visibility.Visible

        ComboBoxSerial.Visibility = Visibility.Hidden
        _viewModel.Channel.Seriale = String.Empty

        ComboBoxSpeed.Visibility = Visibility.Hidden
        _viewModel.Channel.Velocita = Nothing

        ComboBoxFormat.Visibility = Visibility.Hidden
        _viewModel.Channel.Formato = Nothing

        ComboBoxParity.Visibility = Visibility.Hidden
        _viewModel.Channel.Parita = Nothing

        ComboBoxStopBit.Visibility = Visibility.Hidden
        _viewModel.Channel.StopBit = Nothing

        ComboBoxModbusProtocol.Visibility = Visibility.Visible

        TextboxTelephoneNumber.Visibility = Visibility.Hidden
        _viewModel.Channel.NumeroTelefono = Nothing
        ComboBoxKeepAlive.Visibility = Visibility.Visible
        TextboxModemInitString.Visibility = Visibility.Hidden
        _viewModel.Channel.StringaInitModem = String.Empty

        TextboxDescription.Focus()
    End Sub


    ''' <summary>
    ''' Same visible fields as the Ethernet client, but the protocol list uses the
    ''' ModbusProtocolCX01 collection. New channels also get a preset address, port and protocol.
    ''' </summary>
    Private Sub setUICX02()
        _viewModel.Channel.Type = Channel.CHANNEL_TYPE.CX02

        ComboBoxModbusProtocol.SetBinding(ComboBox.ItemsSourceProperty, New Binding("ModbusProtocolCX01"))

        TextboxDescription.Visibility = Visibility.Visible

        TextboxIpAddress.Visibility = Visibility.Visible
        If _viewModel.Channel.IsNew Then
            ' The default is written into the text box, not the channel property; an existing
            ' channel keeps whatever address it already has.
            TextboxIpAddress.Text = Constants.CX02IpAddress
        End If

        TextboxPort.Visibility = Visibility.Visible
        If _viewModel.Channel.IsNew Then
            ' The constant port is converted to text because it goes into the text box rather than
            ' into Porta.
            TextboxPort.Text = Constants.CX02Port.ToString
        End If

        ComboBoxSerial.Visibility = Visibility.Hidden
        _viewModel.Channel.Seriale = String.Empty

        ComboBoxSpeed.Visibility = Visibility.Hidden
        _viewModel.Channel.Velocita = Nothing

        ComboBoxFormat.Visibility = Visibility.Hidden
        _viewModel.Channel.Formato = Nothing

        ComboBoxParity.Visibility = Visibility.Hidden
        _viewModel.Channel.Parita = Nothing

        ComboBoxStopBit.Visibility = Visibility.Hidden
        _viewModel.Channel.StopBit = Nothing

        ComboBoxModbusProtocol.Visibility = Visibility.Visible
        If _viewModel.Channel.IsNew Then
            ' Only new channels are forced to protocol 1. An existing channel switched to this
            ' type keeps its stored protocol.
            _viewModel.Channel.ProtocolloModbus = 1
        End If

        TextboxTelephoneNumber.Visibility = Visibility.Hidden
        _viewModel.Channel.NumeroTelefono = Nothing
        ComboBoxKeepAlive.Visibility = Visibility.Visible
        TextboxModemInitString.Visibility = Visibility.Hidden
        _viewModel.Channel.StringaInitModem = String.Empty

        TextboxDescription.Focus()
    End Sub

    ''' <summary>
    ''' Only description, Modbus protocol and keep-alive remain. Both IP address and port are
    ''' cleared, unlike the network types. The protocol list is rebound before Type is set, the
    ''' reverse of the order used in the Ethernet methods.
    ''' </summary>
    Private Sub setUICX01()
        ComboBoxModbusProtocol.SetBinding(ComboBox.ItemsSourceProperty, New Binding("ModbusProtocolCX01"))


        _viewModel.Channel.Type = Channel.CHANNEL_TYPE.CX01

        TextboxDescription.Visibility = Visibility.Visible


        TextboxIpAddress.Visibility = Visibility.Hidden
        _viewModel.Channel.IndirizzoIp = Nothing

        TextboxPort.Visibility = Visibility.Hidden
        _viewModel.Channel.Porta = Nothing


        ComboBoxSerial.Visibility = Visibility.Hidden
        _viewModel.Channel.Seriale = String.Empty


        ComboBoxSpeed.Visibility = Visibility.Hidden
        _viewModel.Channel.Velocita = Nothing

        ComboBoxFormat.Visibility = Visibility.Hidden
        _viewModel.Channel.Formato = Nothing

        ComboBoxParity.Visibility = Visibility.Hidden
        _viewModel.Channel.Parita = Nothing

        ComboBoxStopBit.Visibility = Visibility.Hidden
        _viewModel.Channel.StopBit = Nothing

        ComboBoxModbusProtocol.Visibility = Visibility.Visible
        If _viewModel.Channel.IsNew Then
            _viewModel.Channel.ProtocolloModbus = 1
        End If

        TextboxTelephoneNumber.Visibility = Visibility.Hidden
        _viewModel.Channel.NumeroTelefono = Nothing
        ComboBoxKeepAlive.Visibility = Visibility.Visible
        TextboxModemInitString.Visibility = Visibility.Hidden
        _viewModel.Channel.StringaInitModem = String.Empty

        TextboxDescription.Focus()
    End Sub

    ''' <summary>
    ''' Shows the serial port and all line settings and hides the network fields. Unlike most other
    ''' layouts, it does not move focus to the description box at the end.
    ''' </summary>
    Private Sub setUISerial()
        ComboBoxModbusProtocol.SetBinding(ComboBox.ItemsSourceProperty, New Binding("ModbusProtocolSerial"))

        _viewModel.Channel.Type = Channel.CHANNEL_TYPE.SERIAL

        TextboxDescription.Visibility = Visibility.Visible


        TextboxIpAddress.Visibility = Visibility.Hidden
        _viewModel.Channel.IndirizzoIp = Nothing
        TextboxPort.Visibility = Visibility.Hidden
        _viewModel.Channel.Porta = Nothing

        ComboBoxSerial.Visibility = Visibility.Visible

        ComboBoxSpeed.Visibility = Visibility.Visible
        ' Defaults apply when IsNew is set, or when another type has cleared the value to Nothing
        ' on a stored channel, so speed, format, parity and stop bit are never left empty.
        If _viewModel.Channel.IsNew OrElse IsNothing(_viewModel.Channel.Velocita) Then
            ' Example: a stored Ethernet channel switched to serial had its speed, format, parity
            ' and stop bit wiped to Nothing. It now gets 9600, 8, 0 and 1, while its Modbus
            ' protocol is left unchanged.
            _viewModel.Channel.Velocita = 9600
        End If

        ComboBoxFormat.Visibility = Visibility.Visible
        If _viewModel.Channel.IsNew OrElse IsNothing(_viewModel.Channel.Formato) Then
            _viewModel.Channel.Formato = 8
        End If

        ComboBoxParity.Visibility = Visibility.Visible
        If _viewModel.Channel.IsNew OrElse IsNothing(_viewModel.Channel.Parita) Then
            _viewModel.Channel.Parita = 0
        End If

        ComboBoxStopBit.Visibility = Visibility.Visible
        If _viewModel.Channel.IsNew OrElse IsNothing(_viewModel.Channel.StopBit) Then
            _viewModel.Channel.StopBit = 1
        End If

        ComboBoxModbusProtocol.Visibility = Visibility.Visible
        ' The protocol default depends only on IsNew. A Nothing protocol on a stored channel is
        ' not refilled, unlike the line settings above.
        If _viewModel.Channel.IsNew Then
            _viewModel.Channel.ProtocolloModbus = 1
        End If

        TextboxTelephoneNumber.Visibility = Visibility.Hidden
        ' Serial channels have no phone number or init string, so both are cleared. The keep-alive
        ' choice below stays visible and keeps its value.
        _viewModel.Channel.NumeroTelefono = Nothing


        ComboBoxKeepAlive.Visibility = Visibility.Visible

        TextboxModemInitString.Visibility = Visibility.Hidden
        _viewModel.Channel.StringaInitModem = String.Empty

    End Sub

    ''' <summary>
    ''' Shows the serial port, line settings, phone number and init string, and clears only the IP
    ''' address and port. It assigns no defaults to speed, format, parity or stop bit. Values wiped
    ''' by an earlier Ethernet or CX layout therefore stay Nothing here.
    ''' </summary>
    Private Sub setUIModem()
        ComboBoxModbusProtocol.SetBinding(ComboBox.ItemsSourceProperty, New Binding("ModbusProtocolModem"))


        _viewModel.Channel.Type = Channel.CHANNEL_TYPE.MODEM

        TextboxDescription.Visibility = Visibility.Visible

        TextboxIpAddress.Visibility = Visibility.Hidden
        _viewModel.Channel.IndirizzoIp = Nothing
        TextboxPort.Visibility = Visibility.Hidden
        _viewModel.Channel.Porta = Nothing

        ComboBoxSerial.Visibility = Visibility.Visible

        ComboBoxSpeed.Visibility = Visibility.Visible

        ComboBoxFormat.Visibility = Visibility.Visible

        ComboBoxParity.Visibility = Visibility.Visible

        ComboBoxStopBit.Visibility = Visibility.Visible

        ComboBoxModbusProtocol.Visibility = Visibility.Visible
        If _viewModel.Channel.IsNew Then
            ' New modem channels default to protocol 2, where the CX and serial layouts use 1.
            _viewModel.Channel.ProtocolloModbus = 2
        End If

        TextboxTelephoneNumber.Visibility = Visibility.Visible
        ComboBoxKeepAlive.Visibility = Visibility.Visible

        TextboxModemInitString.Visibility = Visibility.Visible
        If _viewModel.Channel.IsNew Then
            ' This init string is applied only when IsNew is set. On a stored channel, switching
            ' to another type and back to modem leaves it as the String.Empty written by that
            ' other layout.
            _viewModel.Channel.StringaInitModem = "AT&F;ATE0;AT&D0;AT&K0;ATX0;AT&S0;AT&W0"
        End If
    End Sub

End Class
