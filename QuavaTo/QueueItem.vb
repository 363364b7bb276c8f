''' <summary>
''' Holds the inputs and results of one piece of work, whose kind is given by an ITEM_TYPE fixed at
''' construction and changeable later through Type. Most state is independent optional properties;
''' nullable ones use Nothing to mean "not supplied", so that case is kept apart from a real zero.
''' Code that builds or handles an item reads and writes only the properties that matter for its
''' type; the class itself never checks which ones are filled. Two setters turn any nonzero flag
''' into 1. ToString picks a text layout from the item type and prints only the fields that type
''' uses.
''' </summary>
Public Class QueueItem

#Region "properties"
    ''' <summary>
    ''' Set by the constructor; ToString chooses its output format from this value.
    ''' </summary>
    Private _type As ITEM_TYPE
    Public Property Type() As ITEM_TYPE
        Get
            Return _type
        End Get
        Set(ByVal value As ITEM_TYPE)
            _type = value
        End Set
    End Property

    Private _communicationStatus As Common.Constants.COMMUNICATION_STATUS = Nothing
    Public Property CommunicationStatus() As Common.Constants.COMMUNICATION_STATUS
        Get
            Return _communicationStatus
        End Get
        Set(ByVal value As Common.Constants.COMMUNICATION_STATUS)
            _communicationStatus = value
        End Set
    End Property

    '-------------------------------------------
    Private _messages As List(Of ModbusProtocol.Message)
    ''' <summary>
    ''' Has no initializer, so it is Nothing until assigned; ToString checks for both Nothing and an
    ''' empty list before it reads element 0.
    ''' </summary>
    Public Property Messages() As List(Of ModbusProtocol.Message)
        Get
            Return _messages
        End Get
        Set(ByVal value As List(Of ModbusProtocol.Message))
            _messages = value
        End Set
    End Property

    ''' <summary>
    ''' IdMenuMeasure and IdPageIndicators default to 0 and are printed for PAGE_LOAD_MENU items, so
    ''' an item where they were never set shows 0 for both.
    ''' </summary>
    Private _idMenuMeasure As Long
    Public Property IdMenuMeasure() As Long
        Get
            Return _idMenuMeasure
        End Get
        Set(ByVal value As Long)
            _idMenuMeasure = value
        End Set
    End Property
    Private _idPageIndicators As Integer
    Public Property IdPageIndicators() As Integer
        Get
            Return _idPageIndicators
        End Get
        Set(ByVal value As Integer)
            _idPageIndicators = value
        End Set
    End Property

    ''' <summary>
    ''' ToString prints this command's Descrizione for COMMAND items, or empty text when no command
    ''' was assigned.
    ''' </summary>
    Private _command As Command = Nothing
    Public Property Command() As Command
        Get
            Return _command
        End Get
        Set(ByVal value As Command)
            _command = value
        End Set
    End Property

    ''' <summary>
    ''' ToString prints this measure for SET_CLOCK_DEVICE items, or empty text when it is Nothing.
    ''' </summary>
    Private _measure As Measure = Nothing
    Public Property Measure() As Measure
        Get
            Return _measure
        End Get
        Set(ByVal value As Measure)
            _measure = value
        End Set
    End Property

    ''' <summary>
    ''' NumEvents and NumEventsToDownload are plain Integers that start at 0, and nothing in this
    ''' class ties one to the other or checks either.
    ''' </summary>
    Private _numEvents As Integer
    Public Property NumEvents() As Integer
        Get
            Return _numEvents
        End Get
        Set(ByVal value As Integer)
            _numEvents = value
        End Set
    End Property

    Private _numEventsToDownload As Integer
    Public Property NumEventsToDownload() As Integer
        Get
            Return _numEventsToDownload
        End Get
        Set(ByVal value As Integer)
            _numEventsToDownload = value
        End Set
    End Property

    Private _readStatus As Common.Constants.STATUS = Nothing
    Public Property ReadStatus() As Common.Constants.STATUS
        Get
            Return _readStatus
        End Get
        Set(ByVal value As Common.Constants.STATUS)
            _readStatus = value
        End Set
    End Property

    ''' <summary>
    ''' DateFrom and DateTo are printed for LOG_OFFLINE_SETTING_READING items; a bound with no value
    ''' is shown as empty text.
    ''' </summary>
    Private _dateFrom As Nullable(Of Date) = Nothing
    Public Property DateFrom() As Nullable(Of Date)
        Get
            Return _dateFrom
        End Get
        Set(ByVal value As Nullable(Of Date))
            _dateFrom = value
        End Set
    End Property

    Private _dateTo As Nullable(Of Date) = Nothing
    Public Property DateTo() As Nullable(Of Date)
        Get
            Return _dateTo
        End Get
        Set(ByVal value As Nullable(Of Date))
            _dateTo = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as UNDEFINED (0), so an item whose action was never chosen does not look like one of
    ''' the download or chart actions.
    ''' </summary>
    Private _actionType As ACTION_TYPE = ACTION_TYPE.UNDEFINED
    Public Property ActionType() As ACTION_TYPE
        Get
            Return _actionType
        End Get
        Set(ByVal value As ACTION_TYPE)
            _actionType = value
        End Set
    End Property

    ''' <summary>
    ''' Index1 and Index2 are printed for LOG_OFFLINE_READING items; Nothing shows as empty text.
    ''' </summary>
    Private _index1 As Nullable(Of Long) = Nothing
    Public Property Index1() As Nullable(Of Long)
        Get
            Return _index1
        End Get
        Set(ByVal value As Nullable(Of Long))
            _index1 = value
        End Set
    End Property
    Private _index2 As Nullable(Of Long) = Nothing
    Public Property Index2() As Nullable(Of Long)
        Get
            Return _index2
        End Get
        Set(ByVal value As Nullable(Of Long))
            _index2 = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a nullable Long rather than a Boolean. Nothing means the option was not supplied
    ''' for this item. A flag set True (-1 as a Long) is kept as 1, the value the device takes for
    ''' on; 0 is off.
    ''' </summary>
    Private _dayLightSavingTime As Nullable(Of Long) = Nothing
    Public Property DayLightSavingTime() As Nullable(Of Long)
        Get
            Return _dayLightSavingTime
        End Get
        Set(ByVal value As Nullable(Of Long))
            ' Traced: 5 stores 1, -1 stores 1, and 0 stores 0. With Nothing, the lifted comparison
            ' value <> 0 is itself Nothing, which the If operator treats as False, so Nothing is
            ' stored unchanged.
            _dayLightSavingTime = If(value <> 0, 1, value)
        End Set
    End Property

    ''' <summary>
    ''' The same rule as DayLightSavingTime: any nonzero value becomes 1 (for example 2 or -1 gives
    ''' 1), 0 stays 0 and Nothing stays Nothing.
    ''' </summary>
    Private _syncWithClock As Nullable(Of Long) = Nothing
    Public Property SyncWithClock() As Nullable(Of Long)
        Get
            Return _syncWithClock
        End Get
        Set(ByVal value As Nullable(Of Long))
            _syncWithClock = If(value <> 0, 1, value)
        End Set
    End Property

    ''' <summary>
    ''' SamplesToRead, NumAttemptsRetry, NumMeasures and the two ValueInteger fields use nullable
    ''' Integers so that a value left unset (Nothing) is not mistaken for 0; none of them is
    ''' range-checked here.
    ''' </summary>
    Private _samplesToRead As Nullable(Of Integer) = Nothing
    Public Property SamplesToRead() As Nullable(Of Integer)
        Get
            Return _samplesToRead
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _samplesToRead = value
        End Set
    End Property
    Private _numAttemptsRetry As Nullable(Of Integer) = Nothing
    Public Property NumAttemptsRetry() As Nullable(Of Integer)
        Get
            Return _numAttemptsRetry
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _numAttemptsRetry = value
        End Set
    End Property

    Private _numMeasures As Nullable(Of Integer) = Nothing
    Public Property NumMeasures() As Nullable(Of Integer)
        Get
            Return _numMeasures
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _numMeasures = value
        End Set
    End Property
    Private _valueInteger As Nullable(Of Integer) = Nothing
    Public Property ValueInteger() As Nullable(Of Integer)
        Get
            Return _valueInteger
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _valueInteger = value
        End Set
    End Property
    Private _valueInteger2 As Nullable(Of Integer) = Nothing
    Public Property ValueInteger2() As Nullable(Of Integer)
        Get
            Return _valueInteger2
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _valueInteger2 = value
        End Set
    End Property

    ''' <summary>
    ''' The setter takes any Integer; nothing here keeps it between 0 and 100.
    ''' </summary>
    Private _taskPercentage As Nullable(Of Integer) = Nothing
    Public Property TaskPercentage() As Nullable(Of Integer)
        Get
            Return _taskPercentage
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _taskPercentage = value
        End Set
    End Property

    Private _parameterMenuCode As String = Nothing
    Public Property ParameterMenuCode() As String
        Get
            Return _parameterMenuCode
        End Get
        Set(ByVal value As String)
            _parameterMenuCode = value
        End Set
    End Property

    ''' <summary>
    ''' An ObservableCollection raises change notifications when items are added or removed. The
    ''' field has no initializer and is Nothing until a collection is assigned.
    ''' </summary>
    Private _parameters As ObjectModel.ObservableCollection(Of Parameter)
    Public Property Parameters() As ObjectModel.ObservableCollection(Of Parameter)
        Get
            Return _parameters
        End Get
        Set(ByVal value As ObjectModel.ObservableCollection(Of Parameter))
            _parameters = value
        End Set
    End Property

    Private _fileName As String = Nothing
    Public Property FileName() As String
        Get
            Return _fileName
        End Get
        Set(ByVal value As String)
            _fileName = value
        End Set
    End Property
    ''' <summary>
    ''' A non-generic Hashtable: keys and values are Object, so readers must cast entries back to
    ''' the types that the writer stored.
    ''' </summary>
    Private _parametersAll As Hashtable
    Public Property ParametersAll() As Hashtable
        Get
            Return _parametersAll
        End Get
        Set(ByVal value As Hashtable)
            _parametersAll = value
        End Set
    End Property
    ''' <summary>
    ''' Initialised to UNKNOWN (255) on purpose; a Byte enum field with no initializer would be 0,
    ''' which is COMMUNICATION_STATUS_CHANGE, a real item type.
    ''' </summary>
    Private _nextItem As ITEM_TYPE = ITEM_TYPE.UNKNOWN
    Public Property NextItem() As ITEM_TYPE
        Get
            Return _nextItem
        End Get
        Set(ByVal value As ITEM_TYPE)
            _nextItem = value
        End Set
    End Property
    ''' <summary>
    ''' The sampling interval is split into hour, minute and second parts that are set separately;
    ''' none is limited to a clock range, so for example 75 minutes is accepted as it is.
    ''' </summary>
    Private _samplingIntervalHour As Nullable(Of Integer) = Nothing
    Public Property SamplingIntervalHour() As Nullable(Of Integer)
        Get
            Return _samplingIntervalHour
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _samplingIntervalHour = value
        End Set
    End Property

    Private _samplingIntervalMinute As Nullable(Of Integer) = Nothing
    Public Property SamplingIntervalMinute() As Nullable(Of Integer)
        Get
            Return _samplingIntervalMinute
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _samplingIntervalMinute = value
        End Set
    End Property

    Private _samplingIntervalSecond As Nullable(Of Integer) = Nothing
    Public Property SamplingIntervalSecond() As Nullable(Of Integer)
        Get
            Return _samplingIntervalSecond
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _samplingIntervalSecond = value
        End Set
    End Property

    ''' <summary>
    ''' Explicitly Nothing until a caller supplies the collection of offline measures.
    ''' </summary>
    Private _measuresOffline As ObjectModel.ObservableCollection(Of MeasureOffline) = Nothing
    Public Property MeasuresOffline() As ObjectModel.ObservableCollection(Of MeasureOffline)
        Get
            Return _measuresOffline
        End Get
        Set(ByVal value As ObjectModel.ObservableCollection(Of MeasureOffline))
            _measuresOffline = value
        End Set
    End Property

    Private _projectItems As ProjectItems = Nothing
    Public Property ProjectItems() As ProjectItems
        Get
            Return _projectItems
        End Get
        Set(ByVal value As ProjectItems)
            _projectItems = value
        End Set
    End Property
    Private _chosenIdModel As Nullable(Of Integer) = Nothing
    Public Property ChosenIdModel() As Nullable(Of Integer)
        Get
            Return _chosenIdModel
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _chosenIdModel = value
        End Set
    End Property

    ''' <summary>
    ''' Has no initializer and stays Nothing until assigned.
    ''' </summary>
    Private _trendingMeasures As ObjectModel.ObservableCollection(Of Measure)
    Public Property TrendingMeasures() As ObjectModel.ObservableCollection(Of Measure)
        Get
            Return _trendingMeasures
        End Get
        Set(ByVal value As ObjectModel.ObservableCollection(Of Measure))
            _trendingMeasures = value
        End Set
    End Property

    ''' <summary>
    ''' Starts False; the class only stores this flag, and other code decides what it affects.
    ''' </summary>
    Private _stopChangeBusyStatus As Boolean = False
    Public Property StopChangeBusyStatus() As Boolean
        Get
            Return _stopChangeBusyStatus
        End Get
        Set(ByVal value As Boolean)
            _stopChangeBusyStatus = value
        End Set
    End Property

    ''' <summary>
    ''' DataComplexMeasure is a Structure, so this getter returns a copy. To change one field, read
    ''' it into a local, change the local, then assign it back; Visual Basic rejects assigning a
    ''' field straight through the property.
    ''' </summary>
    Private _complexMeasure As DataComplexMeasure
    Public Property ComplexMeasure() As DataComplexMeasure
        Get
            Return _complexMeasure
        End Get
        Set(ByVal value As DataComplexMeasure)
            _complexMeasure = value
        End Set
    End Property

    Private _isCommandFromMonitoring As Boolean = False
    Public Property IsCommandFromMonitoring() As Boolean
        Get
            Return _isCommandFromMonitoring
        End Get
        Set(ByVal value As Boolean)
            _isCommandFromMonitoring = value
        End Set
    End Property
    ''' <summary>
    ''' A Byte holds only 0 to 255. Converting a larger number such as 300 into it throws
    ''' OverflowException while integer overflow checks are on.
    ''' </summary>
    Private _NumWaveFormToRead As Byte
    Public Property NumWaveFormToRead() As Byte
        Get
            Return _NumWaveFormToRead
        End Get
        Set(ByVal value As Byte)
            _NumWaveFormToRead = value
        End Set
    End Property

    Private _BaseWaveFormAddress As Long
    Public Property BaseWaveFormAddress() As Long
        Get
            Return _BaseWaveFormAddress
        End Get
        Set(ByVal value As Long)
            _BaseWaveFormAddress = value
        End Set
    End Property

    ''' <summary>
    ''' The only Boolean property here that starts as True; StopChangeBusyStatus and
    ''' IsCommandFromMonitoring start as False.
    ''' </summary>
    Private _IsSingleMenuParameterSent As Boolean = True
    Public Property IsSingleMenuParameterSent() As Boolean
        Get
            Return _IsSingleMenuParameterSent
        End Get
        Set(ByVal value As Boolean)
            _IsSingleMenuParameterSent = value
        End Set
    End Property
#End Region


    ''' <summary>
    ''' Backed by Byte, so every member must lie between 0 and 255. Values are not declared in
    ''' numeric order, and 255 is taken by UNKNOWN, so a new member needs a number that no other
    ''' member uses.
    ''' </summary>
    Public Enum ITEM_TYPE As Byte
        COMMUNICATION_STATUS_CHANGE = 0
        KEEP_ALIVE = 1
        PAGE_LOAD_MENU = 2
        COMMAND = 3
        EVENT_CHECK = 4
        EVENT_READ = 5
        READ_STATUS = 6
        EVENTS_CLEAR = 7
        ALARMS_READ = 8
        LOG_OFFLINE_READ_CONFIGURATION = 9
        LOG_OFFLINE_SETTING_READING = 10
        LOG_OFFLINE_READING = 11
        LOG_OFFLINE_SET_CLOCK = 12
        LOG_OFFLINE_SET_TYPE = 13
        LOG_OFFLINE_SET_START_TYPE = 14
        LOG_OFFLINE_WRITE_CONFIGURATION = 15
        MESSAGE_RECEIVED = 16
        PARAMETER_READ = 17
        PARAMETER_READ_ALL = 18
        PARAMETER_WRITE = 19
        PARAMETER_WRITE_ALL = 20
        MODEL_READ = 22
        CANCEL = 23
        LOGO_READ = 24
        SENS_READ = 25
        THERM_PROT_READ = 26
        INFO_TEXT_READ = 27
        LOGO_WRITE = 28
        SENS_WRITE = 29
        THERM_PROT_WRITE = 30
        INFO_TEXT_WRITE = 31
        READ_DEVICE_PASSWORDS = 32 'lettura delle password dal device
        PARAMETER_WRITE_CHECK_PASSWORDS = 33
        PARAMETER_WRITE_ALL_CHECK_PASSWORDS = 34
        READ_DEVICE_PASSWORDS_PROJECT = 35 'lettura delle password dal device quando carico il progetto
        READ_DEVICE_PASSWORDS_FLASHLOADER = 36 'lettura delle password dal device quando devo fare un aggiornamento con flashloader
        TREND_LOAD_MEASURES = 37                 'Connection phase on trending page
        PARAMETER_SETUP_TO_DEFAULT = 38             'Parameter setup to default command
        SET_CLOCK_DEVICE = 39

        READ_CLOCK_DEVICE = 40
        LOG_OFFLINE_READ_BASE_ADDRESS_WAVEFORM = 41
        LOG_OFFLINE_READ_HEADER_DATE_WAVEFORM = 42
        LOG_OFFLINE_READ_WAVEFORM = 43
        LOG_OFFLINE_SET_DAYLIGHT_SAVINGTIME = 44 ' to enable or disable Automatic Daylight Saving Time (ADST)
        LOG_OFFLINE_SET_SYNC_WITH_CLOCK = 45  ' Bit---- Use synchronization between recorder measurement and clock setting instead
        LOG_OFFLINE_BUILTIN_MEM_READING = 46 'lettura dei dati registrati in memoria USER

        READ_PAR_AUTH = 47

        ' Used by ChannelClass and not declared before; 21 was free, the rest follow 47.
        COMMAND_EXTENDED = 21
        EVENT_READ_LAST_HUNDRED = 48
        PARAMETER_READ_ITEM = 49
        PARAMETER_READ_POINTED_ADDRESS = 50
        PARAMETER_WRITE_POINTED_ADDRSS = 51
        MODEL_WRITE = 52
        COMMAND_HEARTBEAT = 53
        COMMAND_STATUS = 54
        READ_ARCHIVES_DEVICE = 55
        PAGE_LOAD = 56
        EVENT_READ_PROPERTIES = 57
        MEASURE_READ_PROPERTIES = 58
        MEASURES_OFFLINE_READ_PROPERTIES = 59
        MEASURES_OFFLINE_READ = 60
        DATA_LOADER_READ = 61
        MEASURE_READ = 62
        MEASURE_SNIFFER = 63
        EVENT_SNIFFER = 64
        PARAMETER_CHECK_MODIFICATIONS = 65
        ALARM_SETPOINT_WRITE = 66
        STORAGE_WRITE = 67
        FILE_TO_EEPROM_WRITE = 68
        MODBUS_TRANSLATION = 69
        WAVEFORM_READ_AND_SAVE = 70
        CIRCLE_DAC1_AMPLITUDE = 71
        CIRCLE_DAC2_AMPLITUDE = 72
        CIRCLE_DAC3_AMPLITUDE = 73
        CIRCLE_DAC4_AMPLITUDE = 74
        DRIFT_DAC1_AMPLITUDE = 75
        DRIFT_DAC2_AMPLITUDE = 76
        DRIFT_DAC3_AMPLITUDE = 77
        DRIFT_DAC4_AMPLITUDE = 78
        PAGE_READ = 79
        SAVE_PARAMETER_AS_DEFAULT = 80
        SAVE_PARAMETERS_ALL_AS_DEFAULT = 81
        TREND_MEASURE_READ_PROPERTIES = 82
        WAVEFORM_READ_PROPERTIES = 83
        TREND_MEASURES_READ = 84
        MEASURE_UPDATE_SENSOR_CIRCUIT = 85
        MEASURE_UPDATE_DRIFT_CORRECTION = 86
        IM_ALIVE = 87
        WAVEFORM_READ_AND_SAVE_RANGE = 88
        WAVEFORM_READ_SINGLE_ELEM = 89
        WAVEFORM_READ_MULTI_ELEM = 90
        WAVEFORM_READ_RMS = 91
        MEASURES_OFFLINE_SETUP = 92
        RESET_DATE_ON_INSTRUMENT = 93
        MEASURES_OFFLINE_WRITE = 94
        PARAMETER_SETPOINT_READ = 95

        UNKNOWN = 255
    End Enum

    ''' <summary>
    ''' UNDEFINED (0) is the default of the ActionType field. DUMMY uses 255, the top of the Byte
    ''' range.
    ''' </summary>
    Public Enum ACTION_TYPE As Byte
        UNDEFINED = 0
        DOWNLOAD_TXT = 1
        DOWNLOAD_XLS = 2
        SHOW_CHART = 3
        DOWNLOAD_DATA = 4
        DOWNLOAD_TXT_PRINTABLE = 5
        DOWNLOAD_TXT_XLS = 6
        DUMMY = 255
    End Enum

    ''' <summary>
    ''' A value type: assigning it copies all four fields. BaseAddress is kept as text, and the
    ''' other three are Doubles.
    ''' </summary>
    Public Structure DataComplexMeasure
        Public BaseAddress As String
        Public RecordSlotMultipier As Double
        Public RecordSlotLength As Double
        Public AnswerReadingLength As Double
    End Structure

    ''' <summary>
    ''' There is no parameterless constructor, so every item must be given a type. All other fields
    ''' keep their declared initial values: nullables and references Nothing, numbers 0.
    ''' </summary>
    Public Sub New(ByVal type As ITEM_TYPE)
        _type = type
    End Sub

    ''' <summary>
    ''' dateFrom and dateTo serve as general text slots for whatever the chosen case prints. They
    ''' start empty, so any value that is missing appears as blank text and never as an exception.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim dateFrom As String = String.Empty
        Dim dateTo As String = String.Empty

        Select Case _type
            Case ITEM_TYPE.COMMUNICATION_STATUS_CHANGE
                ' Prints the communication status by its ToString, next to the item type.
                Return String.Format("QueueItem, Type {0}, Status {1}", _type.ToString, _communicationStatus.ToString)

            Case ITEM_TYPE.KEEP_ALIVE
                ' Only the first message's AnswerP is shown. For example, an empty or unset list
                ' gives "QueueItem, Type KEEP_ALIVE, Message " with nothing after the label.
                If (_messages IsNot Nothing AndAlso _messages.Count > 0) Then
                    If (_messages(0).AnswerP IsNot Nothing) Then dateFrom = _messages(0).AnswerP.ToString
                End If
                Return String.Format("QueueItem, Type {0}, Message {1}", _type.ToString, dateFrom)

            Case ITEM_TYPE.LOG_OFFLINE_SETTING_READING
                ' Dates are formatted with the default ToString of the current culture, so the
                ' text changes with regional settings.
                If _dateFrom.HasValue And _dateFrom.HasValue Then
                    dateFrom = _dateFrom.Value.ToString
                End If

                If _dateTo.HasValue And _dateTo.HasValue Then
                    dateTo = _dateTo.Value.ToString
                End If

                Return String.Format("QueueItem, Type {0}, DateFrom {1}, DateTo {2}", _type.ToString, dateFrom, dateTo)
            Case ITEM_TYPE.LOG_OFFLINE_READING
                ' ToString on a Nullable with a value gives the number's text. For example, Index1
                ' = 10 and Index2 = Nothing give "QueueItem, Type LOG_OFFLINE_READING, Index1 10,
                ' Index ".
                If _index1.HasValue AndAlso _index1.HasValue Then
                    dateFrom = _index1.ToString
                End If

                If _index2.HasValue AndAlso _index2.HasValue Then
                    dateTo = _index2.ToString
                End If
                Return String.Format("QueueItem, Type {0}, Index1 {1}, Index {2}", _type.ToString, dateFrom, dateTo)

            Case ITEM_TYPE.PAGE_LOAD_MENU
                ' Both ids are printed even if never set; an item created for PAGE_LOAD_MENU with
                ' no ids gives "IdMenuMeasure 0, IdPageIndicators 0".
                Return String.Format("QueueItem, Type {0}, IdMenuMeasure {1}, IdPageIndicators {2}", _type.ToString, _idMenuMeasure.ToString, _idPageIndicators.ToString)

            Case ITEM_TYPE.COMMAND
                If _command IsNot Nothing Then dateFrom = _command.Descrizione
                Return String.Format("QueueItem, Type {0}, Command {1}", _type.ToString, dateFrom)

            Case ITEM_TYPE.SET_CLOCK_DEVICE
                ' Joins IdMisura and Descrizione with " - "; for example, IdMisura 7 and
                ' Descrizione "Volt" give "7 - Volt".
                If (_measure IsNot Nothing) Then dateFrom = _measure.IdMisura & " - " & _measure.Descrizione
                Return String.Format("QueueItem, Type {0}, Set Clock starting from measure {1}", _type.ToString, dateFrom)
            Case Else
                ' Every other type, UNKNOWN included, prints only its name. Enum ToString gives
                ' the member name, or the bare number for a Byte value that no member declares.
                Return String.Format("QueueItem, Type {0}", _type.ToString)
        End Select

    End Function

End Class
