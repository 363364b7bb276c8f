' Shows device alarms. Once the view has loaded, it builds its view model, binds it as the
' DataContext and fills a column header and a label from resource strings. The view model queues
' an alarm read on construction when a transport or a requested channel connection already exists.
' Its DeviceSelect command disconnects or connects, depending on the last read status. Requests go
' through the inherited request queue, and Alarm wraps one description for display.
Imports log4net
Imports System.Windows
Imports System.Windows.Controls

Public Class ViewAlarm
    Private _log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    Private _viewModel As ViewModelAlarm

    Private Sub ViewAlarm_Loaded(
        ByVal sender As System.Object,
        ByVal e As System.Windows.RoutedEventArgs) _
    Handles MyBase.Loaded

        Try
            ' A failure here is only logged, which leaves the view without a DataContext.
            _viewModel = New ViewModelAlarm()
            Me.DataContext = _viewModel
            DataGridAlarms.Columns(0).Header = Application.InteractionLayer.getResource("186")
            LabelDevice.Content = Application.InteractionLayer.getResource("159")
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

End Class


Public Class ViewModelAlarm
    Inherits BaseViewModel

    Private _deviceSelect As Common.DelegateCommand
    Public ReadOnly Property DeviceSelect() As Common.DelegateCommand
        Get
            Return _deviceSelect
        End Get
    End Property

    Public Sub New()
        MyBase.New("ViewModelAlarm", Application.InteractionLayer.getResource("1057"))
        Try
            _devices = Application.InteractionLayer.Devices
            ' Or, unlike OrElse, evaluates all three transport checks; a read is queued if any
            ' transport object exists or the channel reports a requested connection.
            If (_serialPort IsNot Nothing Or _socket IsNot Nothing Or _hidDevice IsNot Nothing) Or (ChannelClass IsNot Nothing AndAlso ChannelClass.IsConnectionRequested) Then
                Dim qi As QueueItem
                qi = New QueueItem(QueueItem.ITEM_TYPE.ALARMS_READ) 'carico gli allarmi
                qi.IdMenuMeasure = Constants.IdMenuAlarms
                _requestQueue.enqueue(qi)
            End If

            _deviceSelect = New Common.DelegateCommand(AddressOf DeviceSelect_Execute, AddressOf DeviceSelect_CanExecute)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Always returning True means the command is never disabled.
    ''' </summary>
    Public Function DeviceSelect_CanExecute() As Boolean
        Return True
    End Function

    Public Sub DeviceSelect_Execute()
        Try
            ' Only these two statuses lead to a disconnect; every other status, including a failed
            ' read, goes to the connect branch.
            If Device.EsitoUltimaLettura = Common.Constants.COMMUNICATION_STATUS.DEVICE_ADDRESS_CHANGED_OR_DEVICE_NOT_FOUND Or Device.EsitoUltimaLettura = Common.Constants.COMMUNICATION_STATUS.GUI_CONNECTION_REQUESTED Then
                'se sto comunicando, eseguo il disconnect
                MyBase.disconnect(False)
            Else
                MyBase.connect(QuavaTo.ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)
                Dim qi As QueueItem
                ' The keep-alive is enqueued ahead of the alarm read, so it sits before the read
                ' in the queue.
                qi = New QueueItem(QueueItem.ITEM_TYPE.KEEP_ALIVE) 'keepalive
                _requestQueue.enqueue(qi)
                qi = New QueueItem(QueueItem.ITEM_TYPE.ALARMS_READ) 'carico gli allarmi
                qi.IdMenuMeasure = Constants.IdMenuAlarms
                _requestQueue.enqueue(qi)
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub


End Class

Public Class Alarm
    Public Sub New(description As String)
        Me.Description = description
    End Sub
    Public Property Description As String
    ''' <summary>
    ''' String.Format turns a Nothing Description into an empty string rather than throwing.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return String.Format("{0}", Description)
    End Function

End Class
