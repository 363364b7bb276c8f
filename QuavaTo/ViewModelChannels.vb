' Backs the sensor list window. The constructor loads all channels from the model and reconnects
' to the device when the base class already holds a serial, socket or HID link. It then exposes
' New, Delete and Edit commands. New and Edit pass the current channel to the interaction layer
' and open ViewChannel, while Delete asks for confirmation before removing the channel through the
' model.
Imports System.Collections.ObjectModel
Imports System.Windows
Imports QuavaTo.ChannelClass
Imports Common

''' <summary>
''' Contesto di visualizzazione della lista dei sensori
''' </summary>
Public Class ViewModelChannels
    Inherits BaseViewModel

    Private _channels As ObservableCollection(Of Channel) = Nothing

    Private _channelNew As DelegateCommand
    Private _channelDelete As DelegateCommand
    Private _channelEdit As DelegateCommand

    Public Property Channels() As ObservableCollection(Of Channel)
        Get
            Return _channels
        End Get
        Set(ByVal value As ObservableCollection(Of Channel))
            _channels = value
            ' Raising the notification lets bindings pick up a wholly replaced collection;
            ' additions and removals inside the collection are reported by ObservableCollection
            ' itself.
            RaisePropertyChanged("Channels")
        End Set
    End Property

    Public ReadOnly Property ChannelNew() As DelegateCommand
        Get
            Return _channelNew
        End Get
    End Property

    Public ReadOnly Property ChannelDelete() As DelegateCommand
        Get
            Return _channelDelete
        End Get
    End Property

    Public ReadOnly Property ChannelEdit() As DelegateCommand
        Get
            Return _channelEdit
        End Get
    End Property

    Public Sub New()
        MyBase.New("ViewModelChannels", Application.InteractionLayer.getResource("1059"))

        Try
            ' If loading or connecting throws, the catch below skips command creation, so all
            ' three command properties return Nothing.
            _channels = Model.selectAllCanale()

            ' Or evaluates all three checks; any one existing transport is enough to reconnect
            ' with the default connection setting.
            If _serialPort Is Nothing = False Or _socket Is Nothing = False Or _hidDevice Is Nothing = False Then
                Me.connect(ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)
            End If

            _channelNew = New DelegateCommand(AddressOf ChannelNew_Execute, AddressOf ChannelNew_CanExecute)
            _channelDelete = New DelegateCommand(AddressOf ChannelDelete_Execute, AddressOf ChannelDelete_CanExecute)
            _channelEdit = New DelegateCommand(AddressOf ChannelEdit_Execute, AddressOf ChannelEdit_CanExecute)

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message(), vbNewLine, ex.StackTrace))
        End Try
    End Sub

    Public Function ChannelNew_CanExecute() As Boolean
        Return True
    End Function

    Public Sub ChannelNew_Execute()
        ' The inherited selection is cleared first, and only then are _channel and _device handed
        ' to the interaction layer for the ViewChannel window.
        Channel = Nothing
        Device = Nothing

        Application.InteractionLayer.Channel = _channel
        Application.InteractionLayer.Device = _device
        Application.InteractionLayer.openWindow(GetType(ViewChannel))
    End Sub

    Public Function ChannelDelete_CanExecute() As Boolean
        Return True
    End Function

    Public Sub ChannelDelete_Execute()
        Try
            If System.Windows.MessageBox.Show(Application.InteractionLayer.getResource("207"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                ' With no channel selected, _channel is Nothing, so this access throws and the
                ' error is only logged. The Channels list is not reloaded here after a deletion.
                Model.deleteCanale(CInt(_channel.IdCanale))
                System.Windows.MessageBox.Show(Application.InteractionLayer.getResource("208"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Information)
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message(), vbNewLine, ex.StackTrace))
        End Try
    End Sub

    Public Function ChannelEdit_CanExecute() As Boolean
        Return True
    End Function

    Public Sub ChannelEdit_Execute()
        ' Only Channel is handed over, so InteractionLayer.Device keeps whatever value it held
        ' before.
        Application.InteractionLayer.Channel = _channel
        Application.InteractionLayer.openWindow(GetType(ViewChannel))
    End Sub

End Class
