' Runs a per-channel worker loop that moves Modbus-style traffic between a request queue and an
' answer queue over a serial port, socket or HID device. Each pass of run opens the connection
' when one has been requested, then lets loadMessages fill _messages and _requestQueueItem. Once
' the resend interval has elapsed, it calls sendMessages. It reports progress as READ_STATUS items
' and builds an answer QueueItem whose type mirrors the last message type and whose fields are
' copied from the originating request. Shared fields such as _messages, _interval, _lastTxDate and
' _lastMessageType carry state from one pass to the next.
Imports Common.Constants
Imports System.Threading
Imports Common
Imports ModbusProtocol
Imports log4net
Imports System.Reflection
Imports HidLibrary
Imports System.Linq
Imports System.Net.Sockets
Imports System.Collections.Generic

Partial Public Class ChannelClass
    ''' <summary>
    ''' The logger is keyed on the declaring type, so every entry from this class shares one logger
    ''' name.
    ''' </summary>
    Private _log As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)
    Private _device As Device = Nothing
    Private _channel As Channel = Nothing
    Private _user As User = Nothing
    Private _serialPort As IO.Ports.SerialPort = Nothing
    Private _socket As Net.Sockets.Socket = Nothing
    Private _hidDevice As HidDevice = Nothing
    ''' <summary>
    ''' WithEvents lets handlers in this class subscribe to the queues' events through Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents _requestQueue As ObservableQueue
    Private WithEvents _answerQueue As ObservableQueue
    Private _serverSocket As TcpListener = Nothing
    Private _isConnected As Boolean = False
    Private _requestConnection As Boolean = False
    Private _isPendingCancelByManualOrCommError As Boolean = False
    Private _connectionClosedReason As CONNECTION_CLOSED_REASON = CONNECTION_CLOSED_REASON.CLOSED_BY_USER_OR_ON_ERROR
    Private _toExit As Boolean = False
    Private _transactionIdentifier As Integer = 0
    ''' <summary>
    ''' The value is passed straight to sendMessages by run on each send cycle.
    ''' </summary>
    Private _numAttempts As Integer = 3 'numero di tentativi da effettuare prima di restituire il messaggio di errore

    Private _requestQueueItem As QueueItem
    Private _answerQueueItem As QueueItem
    Private _messages As List(Of Message)
    Private _tmpMessages As List(Of Message)
    ''' <summary>
    ''' The interval is in seconds: run multiplies it by 1000 before comparing it with a millisecond
    ''' difference, so the default of 20 waits 20000 ms between sends. A send failure sets it to 0,
    ''' which turns each request into a one-shot send.
    ''' </summary>
    Private _interval As Decimal = 20
    ''' <summary>
    ''' Holds milliseconds since 1970 and is updated only after a successful send, so the next
    ''' periodic send waits a full interval from that moment.
    ''' </summary>
    Private _lastTxDate As Long? = Nothing
    Private _lastTxSpecialDate As Double = 0
    ''' <summary>
    ''' Sets both the type of the answer item built after a send and which request fields get copied
    ''' into it. MODEL_READ also suppresses the keep-alive load.
    ''' </summary>
    Private _lastMessageType As QueueItem.ITEM_TYPE
    ''' <summary>
    ''' Used only when no current request item exists and the interval is positive, to restore the
    ''' menu and page ids on periodic PAGE_LOAD_MENU answers.
    ''' </summary>
    Private _lastRequestQueueItem As QueueItem
    Private _messageIndex As Byte = 1
    Private _usbAttached2PC As Boolean
    Dim _lockThis As New Object()
    Private _inputUsbBuffer As New List(Of Byte)
    Private _isMultiPacketMessage As Boolean = False
    Private _errorOnReceivingMessages As Boolean = False

    Private _cx01ReadRequest As Boolean = False
    Private _cx01ReadDataCorrectly As Boolean = False
    Private _cx01ConnectionSettings As CX01_CONNECTION_SETTING = CX01_CONNECTION_SETTING.DEFAULT_CONNECTION
    Private _neverConnectedToDevice As Boolean = True

    Property SerialPort() As IO.Ports.SerialPort
        Get
            Return _serialPort
        End Get
        Set(ByVal value As IO.Ports.SerialPort)
            _serialPort = value
        End Set
    End Property

    Property Socket() As Net.Sockets.Socket
        Get
            Return _socket
        End Get
        Set(ByVal value As Net.Sockets.Socket)
            _socket = value
        End Set
    End Property


    Property HIDevice() As HidDevice
        Get
            Return _hidDevice
        End Get
        Set(ByVal value As HidDevice)
            _hidDevice = value
        End Set
    End Property

    Property Channel() As Channel
        Get
            Return _channel
        End Get
        Set(ByVal value As Channel)
            _channel = value
        End Set
    End Property

    Property Device() As Device
        Get
            Return _device
        End Get
        Set(ByVal value As Device)
            _device = value
        End Set
    End Property

    Property User() As User
        Get
            Return _user
        End Get
        Set(ByVal value As User)
            _user = value
        End Set
    End Property

    Property RequestQueue() As ObservableQueue
        Get
            Return _requestQueue

        End Get
        Set(ByVal value As ObservableQueue)
            _requestQueue = value
        End Set
    End Property

    Property AnswerQueue() As ObservableQueue
        Get
            Return _answerQueue

        End Get
        Set(ByVal value As ObservableQueue)
            _answerQueue = value
        End Set
    End Property

    Property Messages() As List(Of Message)
        Get
            Return _messages
        End Get
        Set(ByVal value As List(Of Message))
            _messages = value
        End Set
    End Property

    ReadOnly Property UsbAttached2PC() As Boolean
        Get
            Return _usbAttached2PC
        End Get
    End Property

    ''' <summary>
    ''' Reports the flag that run sets to True when a send fails, just before it closes the
    ''' connection.
    ''' </summary>
    ReadOnly Property IsCloseConnectionRequestedOrOccurred() As Boolean
        Get
            Return _isPendingCancelByManualOrCommError
        End Get
    End Property

    ReadOnly Property IsConnectionRequested() As Boolean
        Get
            Return _requestConnection
        End Get
    End Property

    Public Property [Cx01ConnectionSettings]() As CX01_CONNECTION_SETTING
        Get
            Return _cx01ConnectionSettings
        End Get
        Set(ByVal value As CX01_CONNECTION_SETTING)
            _cx01ConnectionSettings = value
        End Set
    End Property


    Property ConnectionClosedReason() As CONNECTION_CLOSED_REASON
        Get
            Return _connectionClosedReason
        End Get
        Set(ByVal value As CONNECTION_CLOSED_REASON)
            _connectionClosedReason = value
        End Set
    End Property

    Public Event ConnectionClosed As EventHandler(Of ConnectionClosedEventArgs)

    Public Event UsbInserted As InsertedEventHandler

    Public Event UsbRemoved As RemovedEventHandler

    Public Event MultiAdapterFound As EventHandler

    ''' <summary>
    ''' With this constructor every reference stays Nothing, so the channel and both queues must be
    ''' assigned through the properties before run reaches a send.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Stores the given references as they are, and run then reads and updates these same objects.
    ''' The HID device parameter is stored in _hidDevice.
    ''' </summary>
    Public Sub New(ByVal channel As Channel, ByVal device As Device, ByVal user As User, ByVal serialPort As IO.Ports.SerialPort, ByVal socket As Net.Sockets.Socket, hdiDevice As HidDevice, requestQueue As ObservableQueue, answerQueue As ObservableQueue)
        _channel = channel
        _device = device
        _user = user
        _serialPort = serialPort
        _socket = socket
        _hidDevice = hdiDevice
        _requestQueue = requestQueue
        _answerQueue = answerQueue
    End Sub

    ''' <summary>
    ''' Worker body, meant to run on its own thread. It never returns, because the loop has no exit
    ''' and every exception is caught inside each pass.
    ''' </summary>
    Sub run()

        While (True)
            Try
                Dim _ret As Boolean
                Dim statusQueueItem As QueueItem
                ' Cleared first so an answer built in the previous pass is never enqueued a second
                ' time.
                _answerQueueItem = Nothing
                ' The connection is opened lazily, only while a connection is requested and not
                ' yet established.
                If _requestConnection AndAlso Not _isConnected Then
                    openConnection(False)
                End If
                'errore in fase di ricezione dei messaggi: lo sniffer ha perso il pacchettino, sul db va i error solo nella talbella di io_report !!
                If _errorOnReceivingMessages Then
                    _errorOnReceivingMessages = False
                End If
                ' A True result queues a CANCEL answer. If a send runs later in the same pass, its
                ' success or failure answer replaces the CANCEL. The CANCEL survives only when no
                ' send happens or the exit flag interrupts the send.
                If loadMessages() Then
                    _answerQueueItem = New QueueItem(QueueItem.ITEM_TYPE.CANCEL)
                End If
                ' A send runs only when messages exist and the interval has elapsed. Example: with
                ' _interval 20 and _lastTxDate 1,000,000, a clock of 1,020,001 gives 20001 >
                ' 20000, so the send goes ahead. With _interval 0, any positive elapsed time sends
                ' at once.
                If Not _messages Is Nothing AndAlso _messages.Count > 0 AndAlso ModbusProtocol.Utility.getMsFrom1970() - _lastTxDate.Value > _interval * 1000 Then
                    ' A keep-alive model check is loaded before each send unless the previous
                    ' message type was MODEL_READ.
                    If _lastMessageType <> QueueItem.ITEM_TYPE.MODEL_READ Then
                        loadKeepAliveToCheckModel()
                    End If
                    ' SYNC_OPERATION_STARTED is queued before the send. SYNC_OPERATION_DONE
                    ' follows only on success; a failure produces a COMMUNICATION_STATUS_CHANGE
                    ' item instead.
                    statusQueueItem = New QueueItem(QueueItem.ITEM_TYPE.READ_STATUS)
                    statusQueueItem.ReadStatus = STATUS.SYNC_OPERATION_STARTED
                    _answerQueue.enqueue(statusQueueItem)

                    _errorOnReceivingMessages = False

                    ' On CX01 channels the read-request flag is raised just before each send.
                    If _channel.Type = Channel.CHANNEL_TYPE.CX01 Then
                        _cx01ReadRequest = True
                    End If
                    _ret = sendMessages(_numAttempts)
                    ' The exit flag is checked before the send result. When set, it discards the
                    ' messages and the request without building an answer, and it resets itself
                    ' for the next pass.
                    If _toExit Then
                        _log.Info(String.Format("{0} Exiting from sending messages block", Common.Utility.whoIAm(MethodBase.GetCurrentMethod())))
                        _toExit = False
                        _messages = Nothing
                        _requestQueueItem = Nothing
                    ElseIf _ret Then
                        statusQueueItem = New QueueItem(QueueItem.ITEM_TYPE.READ_STATUS)
                        statusQueueItem.ReadStatus = STATUS.SYNC_OPERATION_DONE
                        _answerQueue.enqueue(statusQueueItem)

                        ' The timestamp is taken after the DONE status is queued, and the periodic
                        ' interval is measured from here.
                        _lastTxDate = ModbusProtocol.Utility.getMsFrom1970()
                        ' The answer carries the type of the last message sent. Fields are copied
                        ' from the request below so the consumer can match the answer to what was
                        ' asked.
                        _answerQueueItem = New QueueItem(_lastMessageType)
                        If Not _requestQueueItem Is Nothing Then
                            ' Case arms with no body copy nothing type-specific. Those types still
                            ' receive NextItem and ProjectItems after the Select.
                            Select Case _lastMessageType
                                Case QueueItem.ITEM_TYPE.PAGE_LOAD_MENU
                                    _answerQueueItem.IdMenuMeasure = _requestQueueItem.IdMenuMeasure
                                    _answerQueueItem.IdPageIndicators = _requestQueueItem.IdPageIndicators
                                Case QueueItem.ITEM_TYPE.COMMAND, QueueItem.ITEM_TYPE.READ_STATUS
                                    _answerQueueItem.Command = _requestQueueItem.Command
                                    _answerQueueItem.IsCommandFromMonitoring = _requestQueueItem.IsCommandFromMonitoring
                                Case QueueItem.ITEM_TYPE.PAGE_LOAD
                                Case QueueItem.ITEM_TYPE.EVENT_READ_PROPERTIES
                                    _answerQueueItem.NumEvents = _requestQueueItem.NumEvents
                                    _answerQueueItem.NumMeasures = _requestQueueItem.NumMeasures
                                Case QueueItem.ITEM_TYPE.MEASURE_READ_PROPERTIES
                                Case QueueItem.ITEM_TYPE.MEASURES_OFFLINE_READ_PROPERTIES
                                Case QueueItem.ITEM_TYPE.EVENT_READ
                                Case QueueItem.ITEM_TYPE.MEASURES_OFFLINE_READ
                                Case QueueItem.ITEM_TYPE.DATA_LOADER_READ
                                Case QueueItem.ITEM_TYPE.MEASURE_READ, QueueItem.ITEM_TYPE.LOG_OFFLINE_SETTING_READING
                                    _answerQueueItem.DateFrom = _requestQueueItem.DateFrom
                                    _answerQueueItem.DateTo = _requestQueueItem.DateTo
                                    _answerQueueItem.ActionType = _requestQueueItem.ActionType
                                    _answerQueueItem.NumMeasures = _requestQueueItem.NumMeasures
                                Case QueueItem.ITEM_TYPE.MEASURE_SNIFFER, QueueItem.ITEM_TYPE.LOG_OFFLINE_READING
                                    _answerQueueItem.Index1 = _requestQueueItem.Index1
                                    _answerQueueItem.Index2 = _requestQueueItem.Index2
                                    _answerQueueItem.DateFrom = _requestQueueItem.DateFrom
                                    _answerQueueItem.DateTo = _requestQueueItem.DateTo
                                    _answerQueueItem.ActionType = _requestQueueItem.ActionType
                                    _answerQueueItem.NumMeasures = _requestQueueItem.NumMeasures
                                Case QueueItem.ITEM_TYPE.EVENT_SNIFFER
                                Case QueueItem.ITEM_TYPE.MODEL_READ
                                    _answerQueueItem.Measure = _requestQueueItem.Measure
                                Case QueueItem.ITEM_TYPE.PARAMETER_READ, QueueItem.ITEM_TYPE.PARAMETER_CHECK_MODIFICATIONS, QueueItem.ITEM_TYPE.PARAMETER_WRITE
                                    _answerQueueItem.ParameterMenuCode = _requestQueueItem.ParameterMenuCode
                                Case QueueItem.ITEM_TYPE.ALARM_SETPOINT_WRITE, QueueItem.ITEM_TYPE.PARAMETER_READ_ALL
                                    _answerQueueItem.ActionType = _requestQueueItem.ActionType
                                Case QueueItem.ITEM_TYPE.PARAMETER_SETUP_TO_DEFAULT
                                    _answerQueueItem.ParameterMenuCode = _requestQueueItem.ParameterMenuCode
                                    _answerQueueItem.Command = _requestQueueItem.Command
                                Case QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS, QueueItem.ITEM_TYPE.PARAMETER_WRITE_CHECK_PASSWORDS,
                                     QueueItem.ITEM_TYPE.PARAMETER_WRITE_ALL_CHECK_PASSWORDS
                                    _answerQueueItem.Parameters = _requestQueueItem.Parameters
                                    _answerQueueItem.ParameterMenuCode = _requestQueueItem.ParameterMenuCode
                                    _answerQueueItem.ParametersAll = _requestQueueItem.ParametersAll
                                Case QueueItem.ITEM_TYPE.STORAGE_WRITE
                                Case QueueItem.ITEM_TYPE.FILE_TO_EEPROM_WRITE
                                Case QueueItem.ITEM_TYPE.MODEL_WRITE
                                    _answerQueueItem.ChosenIdModel = _requestQueueItem.ChosenIdModel
                                    _answerQueueItem.Measure = _requestQueueItem.Measure
                                Case QueueItem.ITEM_TYPE.MODBUS_TRANSLATION
                                Case QueueItem.ITEM_TYPE.WAVEFORM_READ_AND_SAVE
                                    _answerQueueItem.FileName = _requestQueueItem.FileName
                                Case QueueItem.ITEM_TYPE.CIRCLE_DAC1_AMPLITUDE
                                Case QueueItem.ITEM_TYPE.CIRCLE_DAC2_AMPLITUDE
                                Case QueueItem.ITEM_TYPE.CIRCLE_DAC3_AMPLITUDE
                                Case QueueItem.ITEM_TYPE.CIRCLE_DAC4_AMPLITUDE
                                Case QueueItem.ITEM_TYPE.DRIFT_DAC1_AMPLITUDE
                                Case QueueItem.ITEM_TYPE.DRIFT_DAC2_AMPLITUDE
                                Case QueueItem.ITEM_TYPE.DRIFT_DAC3_AMPLITUDE
                                Case QueueItem.ITEM_TYPE.DRIFT_DAC4_AMPLITUDE
                                Case QueueItem.ITEM_TYPE.PAGE_READ
                                Case QueueItem.ITEM_TYPE.SAVE_PARAMETER_AS_DEFAULT
                                    _answerQueueItem.Parameters = _requestQueueItem.Parameters
                                    _answerQueueItem.ParameterMenuCode = _requestQueueItem.ParameterMenuCode
                                Case QueueItem.ITEM_TYPE.SAVE_PARAMETERS_ALL_AS_DEFAULT
                                    _answerQueueItem.ParametersAll = _requestQueueItem.ParametersAll
                                Case QueueItem.ITEM_TYPE.TREND_MEASURE_READ_PROPERTIES
                                Case QueueItem.ITEM_TYPE.WAVEFORM_READ_PROPERTIES
                                Case QueueItem.ITEM_TYPE.TREND_MEASURES_READ
                                    _answerQueueItem.TrendingMeasures = _requestQueueItem.TrendingMeasures
                                Case QueueItem.ITEM_TYPE.MEASURE_UPDATE_SENSOR_CIRCUIT
                                Case QueueItem.ITEM_TYPE.MEASURE_UPDATE_DRIFT_CORRECTION
                                Case QueueItem.ITEM_TYPE.IM_ALIVE, QueueItem.ITEM_TYPE.SET_CLOCK_DEVICE
                                    _answerQueueItem.Measure = _requestQueueItem.Measure
                                    _answerQueueItem.DateFrom = _requestQueueItem.DateFrom
                                    ' Counts retries: a request with no retry count gives 0, and
                                    ' one with a count of 2 gives 3.
                                    _answerQueueItem.NumAttemptsRetry = If(_requestQueueItem.NumAttemptsRetry.HasValue, _requestQueueItem.NumAttemptsRetry + 1, 0)
                                Case QueueItem.ITEM_TYPE.WAVEFORM_READ_AND_SAVE_RANGE
                                    _answerQueueItem.Measure = _requestQueueItem.Measure
                                Case QueueItem.ITEM_TYPE.WAVEFORM_READ_SINGLE_ELEM
                                    _answerQueueItem.NumWaveFormToRead = _requestQueueItem.NumWaveFormToRead
                                    _answerQueueItem.ComplexMeasure = _requestQueueItem.ComplexMeasure
                                Case QueueItem.ITEM_TYPE.WAVEFORM_READ_MULTI_ELEM
                                    _answerQueueItem.NumWaveFormToRead = _requestQueueItem.NumWaveFormToRead
                                    _answerQueueItem.ComplexMeasure = _requestQueueItem.ComplexMeasure
                                Case QueueItem.ITEM_TYPE.WAVEFORM_READ_RMS, QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_BASE_ADDRESS_WAVEFORM,
                                     QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_HEADER_DATE_WAVEFORM, QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_WAVEFORM
                                    _answerQueueItem.NumWaveFormToRead = _requestQueueItem.NumWaveFormToRead
                                    _answerQueueItem.BaseWaveFormAddress = _requestQueueItem.BaseWaveFormAddress
                                    _answerQueueItem.ComplexMeasure = _requestQueueItem.ComplexMeasure
                                Case QueueItem.ITEM_TYPE.MEASURES_OFFLINE_SETUP
                                Case QueueItem.ITEM_TYPE.RESET_DATE_ON_INSTRUMENT
                                Case QueueItem.ITEM_TYPE.MEASURES_OFFLINE_WRITE, QueueItem.ITEM_TYPE.LOG_OFFLINE_BUILTIN_MEM_READING
                                    _answerQueueItem.MeasuresOffline = _requestQueueItem.MeasuresOffline
                                    _answerQueueItem.ActionType = _requestQueueItem.ActionType
                                Case QueueItem.ITEM_TYPE.PARAMETER_SETPOINT_READ, QueueItem.ITEM_TYPE.READ_PAR_AUTH
                                    _answerQueueItem.Measure = _requestQueueItem.Measure
                                    _answerQueueItem.Parameters = _requestQueueItem.Parameters
                                    _answerQueueItem.ParameterMenuCode = _requestQueueItem.ParameterMenuCode
                                    _answerQueueItem.ParametersAll = _requestQueueItem.ParametersAll
                                    _answerQueueItem.IsSingleMenuParameterSent = _requestQueueItem.IsSingleMenuParameterSent
                                Case Else
                            End Select
                            ' These two fields are copied for every message type, including Case
                            ' Else.
                            _answerQueueItem.NextItem = _requestQueueItem.NextItem
                            _answerQueueItem.ProjectItems = _requestQueueItem.ProjectItems
                        ElseIf _interval > 0 AndAlso Not _lastRequestQueueItem Is Nothing Then
                            Select Case _lastMessageType
                                Case QueueItem.ITEM_TYPE.PAGE_LOAD_MENU
                                    _answerQueueItem.IdMenuMeasure = _lastRequestQueueItem.IdMenuMeasure
                                    _answerQueueItem.IdPageIndicators = _lastRequestQueueItem.IdPageIndicators
                                Case Else

                            End Select
                        End If

                    ElseIf Not _ret Then
                        _messages = Nothing
                        _interval = 0
                        _isPendingCancelByManualOrCommError = True
                        _answerQueueItem = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                        _answerQueueItem.CommunicationStatus = COMMUNICATION_STATUS.COMMUNICATION_ERROR
                        closeConnection(_isPendingCancelByManualOrCommError)
                    End If
                End If
                If Not _answerQueueItem Is Nothing Then
                    _answerQueueItem.Messages = _messages
                    ' Command is read without a null check, so COMMAND and
                    ' PARAMETER_SETUP_TO_DEFAULT answers need a Command copied from the request.
                    ' When a reboot is requested, _tmpMessages is attached instead of _messages.
                    If (_answerQueueItem.Type = QueueItem.ITEM_TYPE.COMMAND OrElse _answerQueueItem.Type = QueueItem.ITEM_TYPE.PARAMETER_SETUP_TO_DEFAULT) Then
                        If _answerQueueItem.Command.RebootRequest Then
                            'backup dei messaggi analogamente a quello che faccio con i messages altrimenti va in exception
                            _answerQueueItem.Messages = _tmpMessages
                        End If
                    End If
                    _answerQueue.enqueue(_answerQueueItem)
                End If
                ' With a zero interval, messages and request are cleared after every pass, so each
                ' request is sent once. A positive interval keeps them so they are resent when it
                ' next elapses.
                If _interval = 0 Then
                    _messages = Nothing
                    _requestQueueItem = Nothing
                End If

            Catch ex As DisconnectedException
                _log.Info(String.Format("{0} Disconnected", Common.Utility.whoIAm(MethodBase.GetCurrentMethod())))

            Catch ex As Exception
                _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))

            Finally
                ' Only intervals strictly between 0 and 0.5 s use the short 20 ms pause. For
                ' example, 0.2 sleeps 20 ms, while 0, 0.5 and 20 all sleep 500 ms.
                If _interval > 0 AndAlso _interval < 1 / 2 Then 'meno di mezzo secondo (non tengo conto delle vibrazioni)
                    Thread.Sleep(20)
                Else
                    Thread.Sleep(500)
                End If
            End Try
        End While

    End Sub

End Class
