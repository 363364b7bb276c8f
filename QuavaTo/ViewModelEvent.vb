' Backs the device event screen. The constructor reloads _devices and, when any connection object
' exists or a channel connection is requested, clears cached ContatoriEventi and queues an
' EVENT_CHECK. Commands toggle the connection, clear events on the device, and export _events to
' text or Excel. No device work is done directly here: each device action builds a QueueItem for
' the shared _requestQueue.
Imports System.Windows

Public Class ViewModelEvent
    Inherits BaseViewModel

#Region "Parameters"
    ''' <summary>
    ''' Command fields are assigned only at the end of the constructor's Try, so if loading devices
    ''' throws they stay Nothing and the bound properties return Nothing.
    ''' </summary>
    Private _deviceSelect As Common.DelegateCommand
    Private _eventsClear As Common.DelegateCommand
    Private _downloadTxt As Common.DelegateCommand
    Private _downloadXls As Common.DelegateCommand
#End Region

    Public ReadOnly Property DeviceSelect As Common.DelegateCommand
        Get
            Return Me._deviceSelect
        End Get
    End Property
    Public ReadOnly Property EventsClear As Common.DelegateCommand
        Get
            Return Me._eventsClear
        End Get
    End Property
    Public ReadOnly Property DownloadTxt As Common.DelegateCommand
        Get
            Return Me._downloadTxt
        End Get
    End Property
    Public ReadOnly Property DownloadXls As Common.DelegateCommand
        Get
            Return Me._downloadXls
        End Get
    End Property

    Public Sub New()
        ' The base receives this type's name and a title looked up by resource key.
        MyBase.New("ViewModelEvent", Application.InteractionLayer.getResource("1068"))
        Try
            _devices = Model.selectAllDispositivoWithEvents()
            'Se è connesso, esegue aggiornamento
            If _serialPort IsNot Nothing Or _socket IsNot Nothing Or _hidDevice IsNot Nothing Or (ChannelClass IsNot Nothing AndAlso ChannelClass.IsConnectionRequested) Then
                ' Resets ContatoriEventi to Nothing so no earlier counter value remains when the
                ' queued EVENT_CHECK is handled.
                If _device IsNot Nothing Then
                    If _device.ContatoriEventi.HasValue Then
                        _device.ContatoriEventi = Nothing
                    End If
                End If
                ' The check is only enqueued; the constructor returns without waiting for the
                ' device.
                Dim queueItem As New QueueItem(QueueItem.ITEM_TYPE.EVENT_CHECK)
                _requestQueue.enqueue(queueItem)
            End If
            'Inizializza comandi
            Me._deviceSelect = New Common.DelegateCommand(AddressOf Me.DeviceSelect_Execute, AddressOf Me.DeviceSelect_CanExecute)
            ' Every CanExecute returns True, so the view never disables these commands; the
            ' Execute methods do their own guarding.
            Me._eventsClear = New Common.DelegateCommand(AddressOf Me.EventsClear_Execute, AddressOf Me.EventsClear_CanExecute)
            Me._downloadTxt = New Common.DelegateCommand(AddressOf Me.DownloadTxt_Execute, AddressOf Me.DownloadTxt_CanExecute)
            Me._downloadXls = New Common.DelegateCommand(AddressOf Me.DownloadXls_Execute, AddressOf Me.DownloadXls_CanExecute)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

#Region "Device"
    Public Function DeviceSelect_CanExecute() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Toggles the connection: a device whose last read is LOST or WAITING_RECOVERY is disconnected
    ''' and nothing more happens; otherwise it connects with the default setting and queues a
    ''' refresh. If Me.Device is Nothing, reading its status throws and the error is only logged.
    ''' </summary>
    Public Sub DeviceSelect_Execute()
        Try
            'Disconnette
            If Me.Device.EsitoUltimaLettura = Common.Constants.COMMUNICATION_STATUS.LOST Or Me.Device.EsitoUltimaLettura = Common.Constants.COMMUNICATION_STATUS.WAITING_RECOVERY Then
                Me.disconnect(False)
                Exit Sub
            End If
            'Connette
            Me.connect(Global.QuavaTo.ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)
            'Eseguo aggiornamento
            If _device IsNot Nothing Then
                ' Same counter reset as in the constructor, done after connect so the refresh
                ' starts clean.
                If _device.ContatoriEventi.HasValue Then
                    _device.ContatoriEventi = Nothing
                End If
            End If
            ' KEEP_ALIVE is enqueued ahead of EVENT_CHECK, so it sits first in the queue.
            Dim queueItem As New QueueItem(QueueItem.ITEM_TYPE.KEEP_ALIVE)
            _requestQueue.enqueue(queueItem)

            queueItem = New QueueItem(QueueItem.ITEM_TYPE.EVENT_CHECK)
            _requestQueue.enqueue(queueItem)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub
#End Region

#Region "Events Clear"
    Public Function EventsClear_CanExecute() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' With no _device this does nothing; otherwise the user must answer Yes before anything is
    ''' queued.
    ''' </summary>
    Public Sub EventsClear_Execute()
        Try
            'E' necessario un modello e devo essere connesso
            If _device IsNot Nothing Then
                'Chiedo conferma
                If MessageBox.Show(Application.InteractionLayer.getResource("833"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                    Dim queueItem As New QueueItem(QueueItem.ITEM_TYPE.EVENTS_CLEAR)
                    ' The reset command is resolved from the device's IdComandoResetEventi in the
                    ' user's culture and carried by the queue item.
                    queueItem.Command = Model.selectComandoByIdComando(_device.IdDispositivo, _device.IdComandoResetEventi, _user.Culture)
                    _requestQueue.enqueue(queueItem)
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub
#End Region

#Region "Download"
    Public Function DownloadTxt_CanExecute() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' No _device means a silent no-op; a device with Nothing or zero events gets a warning instead
    ''' of a dialog, so an empty file is never written here.
    ''' </summary>
    Public Sub DownloadTxt_Execute()
        Try
            'E' necessario un modello e devo essere connesso
            If _device IsNot Nothing Then
                If _events Is Nothing OrElse _events.Count = 0 Then
                    MessageBox.Show(Application.InteractionLayer.getResource("20032"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                Else
                    Dim dlg As New Microsoft.Win32.SaveFileDialog()
                    With dlg
                        .InitialDirectory = UserDefaultSaveFolder
                        ' Default name is a 14-digit local timestamp down to the second, an
                        ' underscore, the model code, then _events.txt, so exports made in
                        ' different seconds get different names.
                        .FileName = String.Format("{0}_{1}_events.txt", String.Format("{0:yyyyMMddHHmmss}", DateTime.Now), _device.CodiceModello)
                        .DefaultExt = ".txt"
                        .Filter = "Text documents (*.txt)|*.txt"
                    End With

                    ' GetValueOrDefault maps a Nothing result to False, so cancelling writes
                    ' nothing and keeps the old save folder.
                    If dlg.ShowDialog().GetValueOrDefault() Then
                        ' The chosen directory is remembered before writing, so it is kept even if
                        ' the download then throws.
                        UserDefaultSaveFolder = IO.Path.GetDirectoryName(dlg.FileName)
                        Downloader.downloadEventsTxt(_events, dlg.FileName)
                    End If
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub
    Public Function DownloadXls_CanExecute() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Mirrors DownloadTxt_Execute with the same guards and naming, differing only in the .xlsx
    ''' extension, filter and Excel downloader.
    ''' </summary>
    Public Sub DownloadXls_Execute()
        Try
            'E' necessario un modello e devo essere connesso
            If _device IsNot Nothing Then
                If _events Is Nothing OrElse _events.Count = 0 Then
                    MessageBox.Show(Application.InteractionLayer.getResource("20032"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                Else
                    Dim dlg As New Microsoft.Win32.SaveFileDialog()
                    With dlg
                        .InitialDirectory = UserDefaultSaveFolder
                        .FileName = String.Format("{0}_{1}_events.xlsx", String.Format("{0:yyyyMMddHHmmss}", DateTime.Now), _device.CodiceModello)
                        .DefaultExt = ".xlsx"
                        .Filter = "Excel files (*.xlsx)|*.xlsx"
                    End With

                    If dlg.ShowDialog().GetValueOrDefault() Then
                        UserDefaultSaveFolder = IO.Path.GetDirectoryName(dlg.FileName)
                        Downloader.downloadEventsXls(_events, dlg.FileName)
                    End If
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub
#End Region

End Class
