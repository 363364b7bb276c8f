' Drives the add/edit device window: it loads model and channel lists for the combo boxes and
' exposes cancel, save and read-model commands. Save validates the form, marks the serial number
' invalid if the device differs from the interaction layer's temporary copy, asks for
' confirmation, persists, reloads the device, renames any project folder with an _OLD suffix,
' raises ReloadDevices for the device list page and closes the window. Read-model validates the
' channel (and node for non-CX01/CX02 channels), closes any open connection, reconnects and
' enqueues a MODEL_READ request. Each command reports errors through ValidationErrorMessage or the
' log, not by exception.
Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Windows
Imports Common
Imports QuavaTo.Device
Imports System.ComponentModel
Imports System.Threading
Imports System.Diagnostics
Imports QuavaTo.ChannelClass

''' <summary>
''' <para>View model class for the device page (used both for insert and update).</para>
''' </summary>
Partial Public Class ViewModelDevice
    Inherits BaseViewModel

#Region "Properties"

    ''' <summary>
    ''' Model choices are loaded once in the constructor for the user's culture; the setter raises a
    ''' change notification, so assigning a new collection refreshes the combo.
    ''' </summary>
    Private _listModels As ObservableCollection(Of ComboboxListValue)
    Public Property ListModels As ObservableCollection(Of ComboboxListValue)
        Get
            Return _listModels
        End Get
        Set(value As ObservableCollection(Of ComboboxListValue))
            _listModels = value
            RaisePropertyChanged("ListModels")
        End Set
    End Property

    ''' <summary>
    ''' Channel choices are loaded once in the constructor; reassigning the collection through the
    ''' setter notifies the bound combo.
    ''' </summary>
    Private _listChannels As ObservableCollection(Of ComboboxListValue)
    Public Property ListChannels As ObservableCollection(Of ComboboxListValue)
        Get
            Return _listChannels
        End Get
        Set(value As ObservableCollection(Of ComboboxListValue))
            _listChannels = value
            RaisePropertyChanged("ListChannels")
        End Set
    End Property

    ''' <summary>
    ''' All three commands are created once in the constructor and never replaced, so these
    ''' read-only properties raise no change notification.
    ''' </summary>
    Private _deviceCancel As DelegateCommand
    ReadOnly Property DeviceCancel As DelegateCommand
        Get
            Return _deviceCancel
        End Get
    End Property

    Private _deviceSave As DelegateCommand
    ReadOnly Property DeviceSave As DelegateCommand
        Get
            Return _deviceSave
        End Get
    End Property

    Private _deviceReadModel As DelegateCommand
    ReadOnly Property DeviceReadModel As DelegateCommand
        Get
            Return _deviceReadModel
        End Get
    End Property

#End Region

#Region "Ctor"

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        'Call to the super class to give the class name
        MyBase.New("ViewModelDevice", Application.InteractionLayer.getResource("1065"))

        ' The lists are queried before the commands are built; if either query throws, the error
        ' is only logged and all three command properties stay Nothing.
        Try

            'Init lists
            _listModels = Model.selectModello(User.Culture)
            _listChannels = Model.selectCanale()

            'Init commands
            _deviceCancel = New DelegateCommand(AddressOf DeviceCancel_Execute, AddressOf DeviceCancel_CanExecute)
            _deviceSave = New DelegateCommand(AddressOf DeviceSave_Execute, AddressOf DeviceSave_CanExecute)
            _deviceReadModel = New DelegateCommand(AddressOf DeviceReadModel_Execute, AddressOf DeviceReadModel_CanExecute)

        Catch ex As Exception
            _log.Error($"{Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod)} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try

    End Sub

#End Region

#Region "DeviceCancel"

    ''' <summary>
    ''' Cancel is always available; it writes nothing to storage.
    ''' </summary>
    Public Function DeviceCancel_CanExecute() As Boolean
        Return True
    End Function

    Public Sub DeviceCancel_Execute()
        'Close window without save
        Application.InteractionLayer.closeWindows(GetType(ViewDevice))
    End Sub

#End Region

#Region "DeviceSave"
    ''' <summary>
    ''' Always enabled; the checks run inside DeviceSave_Execute, so failures surface as
    ''' ValidationErrorMessage text instead of a disabled button.
    ''' </summary>
    Public Function DeviceSave_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Saving happens only when validation passes and the user answers Yes; otherwise the window
    ''' stays open with the edits intact.
    ''' </summary>
    Public Sub DeviceSave_Execute()
        'Declaration zone
        Dim idDispositivo As Integer? = Nothing

        ''Init var
        ValidationErrorMessage = String.Empty

        'Validation call
        'Form validation
        If validationForDeviceSave(ValidationErrorMessage) Then
            Try
                ' With no temporary copy to compare against, the serial number is left unchanged.
                If Application.InteractionLayer.CurrentTmpDevice IsNot Nothing Then
                    If _device.isObjectDifferent(Application.InteractionLayer.CurrentTmpDevice) Then
                        ' This happens before the confirmation dialog, so the -1 stays on the
                        ' in-memory device even if the user then answers No.
                        _device.NumeroSeriale = -1 'must be set to invalid value
                    End If
                End If

                If MessageBox.Show(Application.InteractionLayer.getResource("207"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                    ' saveDispositivo returns the id or Nothing; _device is cleared so that the
                    ' assignment to Device below replaces it with a freshly read record.
                    idDispositivo = Model.saveDispositivo(Me)
                    _device = Nothing

                    ' With a returned id, the saved record is reloaded by that id; otherwise it is
                    ' reloaded by the id of the interaction layer's current device.
                    If idDispositivo IsNot Nothing Then
                        Device = Model.selectDispositivoByIdDispositivo(idDispositivo.Value)
                        'update project folder
                        If Directory.Exists(_projectFolder) Then
                            If Directory.Exists(_projectFolder & "_OLD") Then
                                Directory.Delete(_projectFolder & "_OLD", True)
                            End If
                            Directory.Move(_projectFolder, _projectFolder & "_OLD")
                        End If
                    Else
                        Device = Model.selectDispositivoByIdDispositivo(Application.InteractionLayer.Device.IdDispositivo)
                    End If

                    ' The flag is raised before the window closes so that ViewDevices_Activated
                    ' sees it when the list page is activated again.
                    Application.InteractionLayer.ReloadDevices = True
                    Application.InteractionLayer.closeWindows(GetType(ViewDevice))
                    Application.InteractionLayer.refreshCurrentMainWindowAfterDeviceAdd(GetType(ViewDevice))
                End If

            Catch ex As Exception
                ' An exception after confirmation leaves the window open and the reload flag
                ' possibly unset; it is only logged.
                _log.Error($"{Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod)} {ex.Message}{vbNewLine}{ex.StackTrace}")
            End Try
        End If
    End Sub
#End Region

#Region "DeviceReadModel"

    ''' <summary>
    ''' Unlike the other CanExecute methods, this one takes a sender parameter; it always allows the
    ''' command.
    ''' </summary>
    Public Function DeviceReadModel_CanExecute(sender As Object) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Validates, reconnects on the device's channel and queues a model read; the method returns
    ''' right after enqueueing, without waiting for the read.
    ''' </summary>
    Public Sub DeviceReadModel_Execute()
        Try

            Dim queueItem As QueueItem

            'Reset validation error message
            ValidationErrorMessage = String.Empty

            'Form validation
            If validationForDeviceReadModel(ValidationErrorMessage) Then

                'Reset device model read
                DeviceModelRead = Nothing

                ' The channel is reloaded from the device's current IdCanale, so a channel changed
                ' in the form is used for this connection.
                _channel = Model.selectCanaleByIdCanale(_device.IdCanale)

                'Verify if anything is open and close it before a connection try
                If (_serialPort IsNot Nothing OrElse _socket IsNot Nothing OrElse _hidDevice IsNot Nothing) Then
                    ' Any serial, socket or HID connection that is still open is closed before the
                    ' new connection attempt.
                    disconnect(False)
                End If

                'Connect
                If _channel.Type = Channel.CHANNEL_TYPE.CX01 Then
                    ' CX01 channels are forced to overlapped USB mode before connect reads the
                    ' channel settings.
                    _channel.UsbConnectionType = Channel.USB_CONNECTION_TYPE.OVERLAPPED
                End If
                connect(ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, False)

                ' Busy is raised only after connect returns; an exception from connect skips it
                ' and is logged.
                IsBusy = True

                ' The flag is set through the Device property, while the serial-number measure
                ' below goes through _device.
                Device.IsResetDeviceModel = True 'ask for reset flash to read correct model
                queueItem = New QueueItem(QueueItem.ITEM_TYPE.MODEL_READ)
                queueItem.ChosenIdModel = CInt(Me.Device.IdModello)
                'Add measure if device supports serial number
                _device.MeasureSerialNumber = Model.selectMisura(_device.IdDispositivo, QuavaTo.Measure.INDICATORS_ENUM.NUMERO_SERIALE, Application.InteractionLayer.User.Culture)
                ' The measure is attached to the request only when the device has a serial-number
                ' measure.
                If _device.MeasureSerialNumber IsNot Nothing Then
                    queueItem.Measure = _device.MeasureSerialNumber
                End If
                'Enqueue
                _requestQueue.enqueue(queueItem)
            End If
        Catch ex As Exception
            _log.Error($"{Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod)} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
    End Sub

#End Region

#Region "Validation"
    ''' <summary>
    ''' Builds fourteen checks: description length from 1 to 100, nonzero model and channel, a
    ''' Modbus node check, and integer checks on the ten V, A, W, KVA and KVAR maximum and NV
    ''' fields. Each field label is composed as "group - suffix" from two resources.
    ''' </summary>
    Public Function validationForDeviceSave(ByRef errorMessage As String) As Boolean

        'Errori di validazione
        Try
            ' When the caller passes ValidationErrorMessage as errorMessage, VB copies the
            ' property in and back out around a ByRef call, so this clearing is overwritten by the
            ' message assigned to errorMessage on return.
            ValidationErrorMessage = String.Empty

            Const MIN_VALUE_NAME As Integer = 1
            Const MAX_VALUE_NAME As Integer = 100
            Dim validationHandler As ValidationHandler = Nothing
            Dim validationResult As Boolean

            validationHandler = New ValidationHandler(New IValidationItem() {
                New ValidationItemSingleValue(Device.Descrizione, ValidationItemSingleValue.eValidationType.INTERVAL_LENGTH, New Dictionary(Of ValidationItemSingleValue.eExtraParam, Object) From {
                                        {ValidationItemSingleValue.eExtraParam.MIN_VALUE, MIN_VALUE_NAME},
                                        {ValidationItemSingleValue.eExtraParam.MAX_VALUE, MAX_VALUE_NAME}
                                    }, String.Format(Application.InteractionLayer.getResource("1078"), MIN_VALUE_NAME, MAX_VALUE_NAME), Application.InteractionLayer.getResource("186")),
                New ValidationItemSingleValue(Device.IdModello, ValidationItemSingleValue.eValidationType.NOT_ZERO, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("214")),
                New ValidationItemSingleValue(Device.IdCanale, ValidationItemSingleValue.eValidationType.NOT_ZERO, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("158")),
                New ValidationItemSingleValue(Device.Nodo, ValidationItemSingleValue.eValidationType.NODE_MODBUS, Nothing, Application.InteractionLayer.getResource("1082"), Application.InteractionLayer.getResource("215")),
                New ValidationItemSingleValue(Device.V_Max, ValidationItemSingleValue.eValidationType.IS_INTEGER, Nothing, Application.InteractionLayer.getResource("1083"), $"{Application.InteractionLayer.getResource("461")} - {Application.InteractionLayer.getResource("467")}"),
                New ValidationItemSingleValue(Device.V_NV, ValidationItemSingleValue.eValidationType.IS_INTEGER, Nothing, Application.InteractionLayer.getResource("1083"), $"{Application.InteractionLayer.getResource("461")} - {Application.InteractionLayer.getResource("466")}"),
                New ValidationItemSingleValue(Device.A_Max, ValidationItemSingleValue.eValidationType.IS_INTEGER, Nothing, Application.InteractionLayer.getResource("1083"), $"{Application.InteractionLayer.getResource("462")} - {Application.InteractionLayer.getResource("467")}"),
                New ValidationItemSingleValue(Device.A_NV, ValidationItemSingleValue.eValidationType.IS_INTEGER, Nothing, Application.InteractionLayer.getResource("1083"), $"{Application.InteractionLayer.getResource("462")} - {Application.InteractionLayer.getResource("466")}"),
                New ValidationItemSingleValue(Device.W_Max, ValidationItemSingleValue.eValidationType.IS_INTEGER, Nothing, Application.InteractionLayer.getResource("1083"), $"{Application.InteractionLayer.getResource("463")} - {Application.InteractionLayer.getResource("467")}"),
                New ValidationItemSingleValue(Device.W_NV, ValidationItemSingleValue.eValidationType.IS_INTEGER, Nothing, Application.InteractionLayer.getResource("1083"), $"{Application.InteractionLayer.getResource("463")} - {Application.InteractionLayer.getResource("466")}"),
                New ValidationItemSingleValue(Device.KVA_Max, ValidationItemSingleValue.eValidationType.IS_INTEGER, Nothing, Application.InteractionLayer.getResource("1083"), $"{Application.InteractionLayer.getResource("464")} - {Application.InteractionLayer.getResource("467")}"),
                New ValidationItemSingleValue(Device.KVA_NV, ValidationItemSingleValue.eValidationType.IS_INTEGER, Nothing, Application.InteractionLayer.getResource("1083"), $"{Application.InteractionLayer.getResource("464")} - {Application.InteractionLayer.getResource("466")}"),
                New ValidationItemSingleValue(Device.KVAR_Max, ValidationItemSingleValue.eValidationType.IS_INTEGER, Nothing, Application.InteractionLayer.getResource("1083"), $"{Application.InteractionLayer.getResource("465")} - {Application.InteractionLayer.getResource("467")}"),
                New ValidationItemSingleValue(Device.KVAR_NV, ValidationItemSingleValue.eValidationType.IS_INTEGER, Nothing, Application.InteractionLayer.getResource("1083"), $"{Application.InteractionLayer.getResource("465")} - {Application.InteractionLayer.getResource("466")}")
                })

            ' On success the handler's result and message are returned; on an exception the method
            ' returns False and leaves errorMessage as it was.
            validationResult = validationHandler.validationResult
            errorMessage = validationHandler.errorMessage

            Return validationResult

        Catch ex As Exception
            _log.Error($"{Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod)} {ex.Message}{vbNewLine}{ex.StackTrace}")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The channel must always be nonzero; the node is checked only for a found channel whose type
    ''' is neither CX01 nor CX02.
    ''' </summary>
    Public Function validationForDeviceReadModel(ByRef errorMessage As String) As Boolean
        Dim validationHandler As ValidationHandler = Nothing
        Dim validationResult As Boolean = True
        Dim selectedChannel As Channel

        Try
            errorMessage = String.Empty
            ValidationErrorMessage = String.Empty

            selectedChannel = Model.selectCanaleByIdCanale(Device.IdCanale)
            validationHandler = New ValidationHandler(New IValidationItem() {
                 New ValidationItemSingleValue(Device.IdCanale, ValidationItemSingleValue.eValidationType.NOT_ZERO, Nothing, Application.InteractionLayer.getResource("1081"), Application.InteractionLayer.getResource("158"))
             })
            ' When the channel lookup returns Nothing (for example with IdCanale 0), the node
            ' check is skipped, but the NOT_ZERO channel item still reports the error.
            If selectedChannel IsNot Nothing AndAlso selectedChannel.Type <> Channel.CHANNEL_TYPE.CX01 AndAlso selectedChannel.Type <> Channel.CHANNEL_TYPE.CX02 Then
                ' The node item is appended to the existing handler before its result is read
                ' below.
                validationHandler.validationItems.Add(New ValidationItemSingleValue(Device.Nodo, ValidationItemSingleValue.eValidationType.NODE_MODBUS, Nothing, Application.InteractionLayer.getResource("1082"), Application.InteractionLayer.getResource("215")))
            End If

            validationResult = validationHandler.validationResult
            errorMessage = validationHandler.errorMessage

            Return validationResult
        Catch ex As Exception
            _log.Error($"{Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod)} {ex.Message}{vbNewLine}{ex.StackTrace}")
            Return False
        End Try
    End Function
#End Region

End Class
