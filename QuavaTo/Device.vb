' Holds the state of one field device for offline reading: its identity, channel and node, model
' capabilities, measurement full-scale limits, event and reboot settings, Modbus address and
' length configuration, passwords and authentication flags. Setting IdModello or IdCanale queries
' Model and derives the panel visibilities, the DatalogIntegrato flag and the node, so those
' setters read from the data layer as a side effect. Read-only properties compute image paths,
' model-match checks and enablement flags from the stored fields on every read. Only some setters
' raise PropertyChanged for bindings. Copy and isObjectDifferent work on the same six fields, so a
' fresh copy compares as not different until one of those fields is edited.
Imports log4net
Imports System.ComponentModel
Imports QuavaTo.Constants

''' <summary>
''' Dispositivo unentify per gestione lettura offline
''' </summary>
Public Class Device
    Implements INotifyPropertyChanged


#Region "Variabili"

    Private _idModello As Long
    Private _idDispositivo As Long
    Private _idCanale As Long
    Private _codiceModello As String
    Private _stato As Long
    Private _descrizione As String
    ''' <summary>
    ''' Stays Nothing until the IdCanale setter picks a fixed node for a CX01 or CX02 channel or a
    ''' caller assigns one; Copy and isObjectDifferent treat Nothing as a distinct value.
    ''' </summary>
    Private _nodo As Long? = Nothing
    Private _formeOnda As Long = 0
    Private _nodoVisibility As Windows.Visibility = Windows.Visibility.Visible
    Private _logVisibility As Windows.Visibility = Windows.Visibility.Collapsed
    Private _formeOndaVisibility As Windows.Visibility = Windows.Visibility.Collapsed
    Private _datalogIntegratoVisibility As Windows.Visibility = Windows.Visibility.Collapsed
    ''' <summary>
    ''' Starts at UNDETERMINED, so IsConnected is False and EsitoUltimaLetturaImage points at that
    ''' status's image until a reading result is assigned.
    ''' </summary>
    Private _esitoUltimaLettura As Common.Constants.COMMUNICATION_STATUS = Common.Constants.COMMUNICATION_STATUS.UNDETERMINED
    Private _isChannelOpen As Boolean = False
    ''' <summary>
    ''' Initial value of -1 before any revision or serial number is assigned; the class itself never
    ''' checks for it.
    ''' </summary>
    Private _numeroRevisione As Long = -1
    Private _numeroSeriale As Long = -1
    Private _isDeviceRecognized As Boolean = True
    Private _isResetDeviceModel As Boolean = False

    Private _idModelloMisuraParAuth As String
    ''' <summary>
    ''' Derived fields filled only by the IdModelloMisuraParAuth setter: a leading integer and the
    ''' remaining ';'-separated parts. Until that setter runs the list is Nothing, not empty.
    ''' </summary>
    Private _idMMParAuth As Integer = 0
    Private _listParAuthValues As List(Of String) = Nothing


    ''' <summary>
    ''' Full-scale limits, seeded from Constants defaults; getMaxValue reads only the _Max ones, and
    ''' the _NV ones are not read anywhere in this class.
    ''' </summary>
    Private _V_Max As Long? = Constants.DefaultV_Max
    Private _V_NV As Long? = Constants.DefaultV_NV
    Private _A_Max As Long? = Constants.DefaultA_Max
    Private _A_NV As Long? = Constants.DefaultA_NV
    Private _W_Max As Long? = Constants.DefaultW_Max
    Private _W_NV As Long? = Constants.DefaultW_NV
    Private _KVA_Max As Long? = Constants.DefaultkVA_Max
    Private _KVA_NV As Long? = Constants.DefaultkVA_NV
    Private _KVAR_Max As Long? = Constants.DefaultkVAr_Max
    Private _KVAR_NV As Long? = Constants.DefaultkVAr_NV
    Private _IdModelloReale As Long? = Nothing
    Private _ContatoriEventi As Long? = Nothing
    Private _Allarme As Long? = Nothing
    Private _NumeroEventi As Long? = Nothing
    Private _NumeroEventiDaScaricare As Long? = Nothing
    Private _FunzioneLettura As Short? = Nothing
    Private _PuntatoriEventi As String = Nothing
    Private _ModelloContatoriEventi As String = Nothing
    Private _ComandoReboot As String = Nothing
    Private _ValoreReboot As Long? = Nothing
    Private _EventiLen As String = Nothing
    Private _EventiMax As String = Nothing
    Private _IdComandoResetEventi As Long? = Nothing
    Private _Codice As String = Nothing
    Private _Log As Long = 0
    Private _DatalogIntegrato As Long = 0
    Private _FwUpdateParametri As String = String.Empty


    Private _LogoModbusAddressCfg As String = Nothing
    Private _PressSensorNameModbusAddressCfg As String = Nothing
    Private _TempSensorNameModbusAddressCfg As String = Nothing
    Private _OilSensorNameModbusAddressCfg As String = Nothing
    Private _FuelSensorNameModbusAddressCfg As String = Nothing
    Private _AuxSensorNameModbusAddressCfg As String = Nothing
    Private _Aux2SensorNameModbusAddressCfg As String = Nothing
    Private _PressSensorTableModbusAddressCfg As String = Nothing
    Private _TempSensorTableModbusAddressCfg As String = Nothing
    Private _OilSensorTableModbusAddressCfg As String = Nothing
    Private _FuelSensorTableModbusAddressCfg As String = Nothing
    Private _AuxSensorTableModbusAddressCfg As String = Nothing
    Private _Aux2SensorTableModbusAddressCfg As String = Nothing
    Private _TextModbusAddressCfg As String = Nothing
    Private _LogoLenCfg As Long? = Nothing
    Private _PressSensorNameLenCfg As Long? = Nothing
    Private _TempSensorNameLenCfg As Long? = Nothing
    Private _OilSensorNameLenCfg As Long? = Nothing
    Private _FuelSensorNameLenCfg As Long? = Nothing
    Private _AuxSensorNameLenCfg As Long? = Nothing
    Private _Aux2SensorNameLenCfg As Long? = Nothing
    Private _PressSensorTableLenCfg As Long? = Nothing
    Private _TempSensorTableLenCfg As Long? = Nothing
    Private _OilSensorTableLenCfg As Long? = Nothing
    Private _FuelSensorTableLenCfg As Long? = Nothing
    Private _AuxSensorTableLenCfg As Long? = Nothing
    Private _Aux2SensorTableLenCfg As Long? = Nothing
    Private _TextLenCfg As Long? = Nothing
    ''' <summary>
    ''' Defaults to String.Empty rather than Nothing, so IsModbusAddressMemoryConfig is False until
    ''' a value is assigned.
    ''' </summary>
    Private _ModbusAddressMemoryConfig As String = String.Empty

    Private _PswEn As String = Nothing
    Private _PswUser As String = Nothing
    Private _PswAdv As String = Nothing
    Private _CCPosPayload As Long? = Nothing
    Private _FCPosPayload As Long? = Nothing
    Private _CustomerCode As Long? = Nothing
    Private _CodiceFamiglia As Long? = Nothing
    Private _PswEnValue As Integer = -1
    Private _PswUserValue As String = Nothing
    Private _PswAdvValue As String = Nothing
    Private _IsPswUserAuthenticated As Boolean = False
    Private _isPswAdvAuthenticated As Boolean = False

    Private _DescrizioneModello As String = Nothing
    Private _DescrizioneModelloReale As String = Nothing
    Private _DescrizioneCanale As String = Nothing
    ''' <summary>
    ''' Filled as a side effect each time IsSetClockEnabled is read, not by any loader in this
    ''' class.
    ''' </summary>
    Private _MeasureSetClock As Measure = Nothing
    Private _MeasureSerialNumber As Measure = Nothing
    Private _TrendMeasureSettingsList As List(Of TrendMeasureSettings) = Nothing
    Private _CanWriteParams As Boolean = False

#End Region

#Region "Proprieta"
    ''' <summary>
    ''' Sole key used by Equals and the number shown by ToString.
    ''' </summary>
    Public Property IdDispositivo As Long
        Get
            Return _idDispositivo
        End Get
        Set(value As Long)
            _idDispositivo = value
            RaisePropertyChanged("IdDispositivo")
        End Set
    End Property

    ''' <summary>
    ''' Besides storing the id, this setter asks Model which offline measure types the model has and
    ''' turns the log, waveform and integrated datalog panels on or off accordingly.
    ''' </summary>
    Public Property IdModello As Long
        Get
            Return _idModello
        End Get
        Set(value As Long)
            _idModello = value
            ' Any exception from the Model queries is swallowed: the id is still stored and
            ' announced, but the visibilities set before the failure stay updated and the later
            ' ones keep their previous values.
            Try
                Dim bExistModelloMisuraFullMemory As Boolean = Model.existModelloMisuraOffline(_idModello)
                If bExistModelloMisuraFullMemory Then
                    LogVisibility = Windows.Visibility.Visible
                Else
                    LogVisibility = Windows.Visibility.Collapsed
                End If

                Dim bExistModelloMisuraWaveformsBuffer As Boolean = Model.existModelloMisuraOfflineByTipo(_idModello, Common.Constants.OFFLINE_MEASURE_TYPE.WAVEFORMS_BUFFER)
                If bExistModelloMisuraWaveformsBuffer Then
                    FormeOndaVisibility = Windows.Visibility.Visible
                Else
                    FormeOndaVisibility = Windows.Visibility.Collapsed
                End If
                Dim bExistModelloMisuraDataLogIntegrato As Boolean = Model.existModelloMisuraOfflineByTipo(_idModello, Common.Constants.OFFLINE_MEASURE_TYPE.DATALOG_INTEGRATO)
                If bExistModelloMisuraDataLogIntegrato Then
                    DatalogIntegratoVisibility = Windows.Visibility.Visible
                    ' DatalogIntegrato mirrors the panel visibility as 1 or 0, and its setter
                    ' raises no PropertyChanged, so only the visibility change reaches bindings.
                    DatalogIntegrato = 1
                Else
                    DatalogIntegratoVisibility = Windows.Visibility.Collapsed
                    DatalogIntegrato = 0
                End If
            Catch ex As Exception

            End Try
            RaisePropertyChanged("IdModello")
        End Set
    End Property

    Public Property CodiceModello As String
        Get
            Return _codiceModello
        End Get
        Set(value As String)
            _codiceModello = value
            RaisePropertyChanged("CodiceModello")
        End Set
    End Property

    Public Property Stato As Long
        Get
            Return _stato
        End Get
        Set(value As Long)
            _stato = value
            RaisePropertyChanged("Stato")
        End Set
    End Property

    Public Property Descrizione As String
        Get
            Return _descrizione
        End Get
        Set(value As String)
            _descrizione = value
            RaisePropertyChanged("Descrizione")
        End Set
    End Property


    ''' <summary>
    ''' Looks up the channel through Model and, for the two serial-adapter types, forces a fixed
    ''' node and hides the node field, since the user has no choice to make there.
    ''' </summary>
    Public Property IdCanale As Long
        Get
            Return _idCanale
        End Get
        Set(value As Long)
            _idCanale = value

            Try
                Dim canale As Channel = Model.selectCanaleByIdCanale(_idCanale)
                ' An unknown channel id (Nothing result) or a lookup exception leaves Nodo and
                ' NodoVisibility exactly as they were.
                If (canale IsNot Nothing) Then
                    Select Case canale.Type
                        Case Channel.CHANNEL_TYPE.CX01
                            Nodo = Constants.CX01Node
                            NodoVisibility = Windows.Visibility.Collapsed
                        Case Channel.CHANNEL_TYPE.CX02
                            Nodo = Constants.CX02Node
                            NodoVisibility = Windows.Visibility.Collapsed
                        ' For any other channel type the node field is shown again, but Nodo keeps
                        ' whatever value it had, including a fixed node left over from a previous
                        ' CX01 or CX02 channel.
                        Case Else
                            NodoVisibility = Windows.Visibility.Visible
                    End Select
                End If
            Catch ex As Exception
            End Try

            RaisePropertyChanged("IdCanale")
        End Set
    End Property

    Public Property Nodo As Long?
        Get
            Return _nodo
        End Get
        Set(value As Long?)
            _nodo = value
            RaisePropertyChanged("Nodo")
        End Set
    End Property

    ''' <summary>
    ''' This setter and the other plain ones that follow raise no PropertyChanged, so a bound view
    ''' shows the new value only when it reads the property again.
    ''' </summary>
    Public Property V_Max As Long?
        Get
            Return _V_Max
        End Get
        Set(ByVal value As Long?)
            _V_Max = value
        End Set
    End Property

    Public Property V_NV As Long?
        Get
            Return _V_NV
        End Get
        Set(ByVal value As Long?)
            _V_NV = value
        End Set
    End Property

    Public Property A_Max As Long?
        Get
            Return _A_Max
        End Get
        Set(ByVal value As Long?)
            _A_Max = value
        End Set
    End Property

    Public Property A_NV As Long?
        Get
            Return _A_NV
        End Get
        Set(ByVal value As Long?)
            _A_NV = value
        End Set
    End Property

    Public Property W_Max As Long?
        Get
            Return _W_Max
        End Get
        Set(ByVal value As Long?)
            _W_Max = value
        End Set
    End Property

    Public Property W_NV As Long?
        Get
            Return _W_NV
        End Get
        Set(ByVal value As Long?)
            _W_NV = value
        End Set
    End Property

    Public Property KVA_Max As Long?
        Get
            Return _KVA_Max
        End Get
        Set(ByVal value As Long?)
            _KVA_Max = value
        End Set
    End Property

    Public Property KVA_NV As Long?
        Get
            Return _KVA_NV
        End Get
        Set(ByVal value As Long?)
            _KVA_NV = value
        End Set
    End Property

    Public Property KVAR_Max As Long?
        Get
            Return _KVAR_Max
        End Get
        Set(ByVal value As Long?)
            _KVAR_Max = value
        End Set
    End Property

    Public Property KVAR_NV As Long?
        Get
            Return _KVAR_NV
        End Get
        Set(ByVal value As Long?)
            _KVAR_NV = value
        End Set
    End Property

    Public Property IdModelloReale As Long?
        Get
            Return _IdModelloReale
        End Get
        Set(ByVal value As Long?)
            _IdModelloReale = value
        End Set
    End Property

    Public Property ContatoriEventi As Long?
        Get
            Return _ContatoriEventi
        End Get
        Set(ByVal value As Long?)
            _ContatoriEventi = value
        End Set
    End Property


    Public Property Allarme As Long?
        Get
            Return _Allarme
        End Get
        Set(ByVal value As Long?)
            _Allarme = value
        End Set
    End Property


    Public Property NumeroEventi As Long?
        Get
            Return _NumeroEventi
        End Get
        Set(ByVal value As Long?)
            _NumeroEventi = value
        End Set
    End Property

    Public Property NumeroEventiDaScaricare As Long?
        Get
            Return _NumeroEventiDaScaricare
        End Get
        Set(ByVal value As Long?)
            _NumeroEventiDaScaricare = value
        End Set
    End Property

    Public Property EsitoUltimaLettura As Common.Constants.COMMUNICATION_STATUS
        Get
            Return _esitoUltimaLettura
        End Get
        Set(value As Common.Constants.COMMUNICATION_STATUS)
            ' EsitoUltimaLetturaImage is computed from this status, so its change is announced
            ' here as well; without the second event the status icon would not refresh.
            _esitoUltimaLettura = value
            RaisePropertyChanged("EsitoUltimaLettura")
            RaisePropertyChanged("EsitoUltimaLetturaImage")
        End Set
    End Property

    Public Property FunzioneLettura As Short?
        Get
            Return _FunzioneLettura
        End Get
        Set(ByVal value As Short?)
            _FunzioneLettura = value
        End Set
    End Property

    Public Property PuntatoriEventi As String
        Get
            Return _PuntatoriEventi
        End Get
        Set(ByVal value As String)
            _PuntatoriEventi = value
        End Set
    End Property

    Public Property ModelloContatoriEventi As String
        Get
            Return _ModelloContatoriEventi
        End Get
        Set(ByVal value As String)
            _ModelloContatoriEventi = value
        End Set
    End Property

    Public Property ComandoReboot As String
        Get
            Return _ComandoReboot
        End Get
        Set(ByVal value As String)
            _ComandoReboot = value
        End Set
    End Property

    Public Property ValoreReboot As Long?
        Get
            Return _ValoreReboot
        End Get
        Set(ByVal value As Long?)
            _ValoreReboot = value
        End Set
    End Property

    Public Property EventiLen As String
        Get
            Return _EventiLen
        End Get
        Set(ByVal value As String)
            _EventiLen = value
        End Set
    End Property

    Public Property EventiMax As String
        Get
            Return _EventiMax
        End Get
        Set(ByVal value As String)
            _EventiMax = value
        End Set
    End Property


    Public Property IdComandoResetEventi As Long?
        Get
            Return _IdComandoResetEventi
        End Get
        Set(ByVal value As Long?)
            _IdComandoResetEventi = value
        End Set
    End Property

    Public Property Codice As String
        Get
            Return _Codice
        End Get
        Set(ByVal value As String)
            _Codice = value
        End Set
    End Property

    Public Property Log As Long
        Get
            Return _Log
        End Get
        Set(ByVal value As Long)
            _Log = value
        End Set
    End Property

    Public Property DatalogIntegrato As Long
        Get
            Return _DatalogIntegrato
        End Get
        Set(ByVal value As Long)
            _DatalogIntegrato = value
        End Set
    End Property

    Public Property FwUpdateParametri As String
        Get
            Return _FwUpdateParametri
        End Get
        Set(ByVal value As String)
            _FwUpdateParametri = value
        End Set
    End Property

    Public Property LogoModbusAddressCfg As String
        Get
            Return _LogoModbusAddressCfg
        End Get
        Set(value As String)
            _LogoModbusAddressCfg = value
        End Set
    End Property

    Public Property PressSensorNameModbusAddressCfg As String
        Get
            Return _PressSensorNameModbusAddressCfg
        End Get
        Set(value As String)
            _PressSensorNameModbusAddressCfg = value
        End Set
    End Property

    Public Property TempSensorNameModbusAddressCfg As String
        Get
            Return _TempSensorNameModbusAddressCfg
        End Get
        Set(value As String)
            _TempSensorNameModbusAddressCfg = value
        End Set
    End Property

    Public Property OilSensorNameModbusAddressCfg As String
        Get
            Return _OilSensorNameModbusAddressCfg
        End Get
        Set(value As String)
            _OilSensorNameModbusAddressCfg = value
        End Set
    End Property

    Public Property FuelSensorNameModbusAddressCfg As String
        Get
            Return _FuelSensorNameModbusAddressCfg
        End Get
        Set(value As String)
            _FuelSensorNameModbusAddressCfg = value
        End Set
    End Property

    Public Property AuxSensorNameModbusAddressCfg As String
        Get
            Return _AuxSensorNameModbusAddressCfg
        End Get
        Set(value As String)
            _AuxSensorNameModbusAddressCfg = value
        End Set
    End Property

    Public Property Aux2SensorNameModbusAddressCfg As String
        Get
            Return _Aux2SensorNameModbusAddressCfg
        End Get
        Set(value As String)
            _Aux2SensorNameModbusAddressCfg = value
        End Set
    End Property

    Public Property PressSensorTableModbusAddressCfg As String
        Get
            Return _PressSensorTableModbusAddressCfg
        End Get
        Set(value As String)
            _PressSensorTableModbusAddressCfg = value
        End Set
    End Property

    Public Property TempSensorTableModbusAddressCfg As String
        Get
            Return _TempSensorTableModbusAddressCfg
        End Get
        Set(value As String)
            _TempSensorTableModbusAddressCfg = value
        End Set
    End Property

    Public Property OilSensorTableModbusAddressCfg As String
        Get
            Return _OilSensorTableModbusAddressCfg
        End Get
        Set(value As String)
            _OilSensorTableModbusAddressCfg = value
        End Set
    End Property

    Public Property FuelSensorTableModbusAddressCfg As String
        Get
            Return _FuelSensorTableModbusAddressCfg
        End Get
        Set(value As String)
            _FuelSensorTableModbusAddressCfg = value
        End Set
    End Property

    Public Property AuxSensorTableModbusAddressCfg As String
        Get
            Return _AuxSensorTableModbusAddressCfg
        End Get
        Set(value As String)
            _AuxSensorTableModbusAddressCfg = value
        End Set
    End Property

    Public Property Aux2SensorTableModbusAddressCfg As String
        Get
            Return _Aux2SensorTableModbusAddressCfg
        End Get
        Set(value As String)
            _Aux2SensorTableModbusAddressCfg = value
        End Set
    End Property

    Public Property TextModbusAddressCfg As String
        Get
            Return _TextModbusAddressCfg
        End Get
        Set(value As String)
            _TextModbusAddressCfg = value
        End Set
    End Property

    Public Property LogoLenCfg As Long?
        Get
            Return _LogoLenCfg
        End Get
        Set(value As Long?)
            _LogoLenCfg = value
        End Set
    End Property

    Public Property PressSensorNameLenCfg As Long?
        Get
            Return _PressSensorNameLenCfg
        End Get
        Set(value As Long?)
            _PressSensorNameLenCfg = value
        End Set
    End Property

    Public Property TempSensorNameLenCfg As Long?
        Get
            Return _TempSensorNameLenCfg
        End Get
        Set(value As Long?)
            _TempSensorNameLenCfg = value
        End Set
    End Property

    Public Property OilSensorNameLenCfg As Long?
        Get
            Return _OilSensorNameLenCfg
        End Get
        Set(value As Long?)
            _OilSensorNameLenCfg = value
        End Set
    End Property

    Public Property FuelSensorNameLenCfg As Long?
        Get
            Return _FuelSensorNameLenCfg
        End Get
        Set(value As Long?)
            _FuelSensorNameLenCfg = value
        End Set
    End Property

    Public Property AuxSensorNameLenCfg As Long?
        Get
            Return _AuxSensorNameLenCfg
        End Get
        Set(value As Long?)
            _AuxSensorNameLenCfg = value
        End Set
    End Property

    Public Property Aux2SensorNameLenCfg As Long?
        Get
            Return _Aux2SensorNameLenCfg
        End Get
        Set(value As Long?)
            _Aux2SensorNameLenCfg = value
        End Set
    End Property

    Public Property PressSensorTableLenCfg As Long?
        Get
            Return _PressSensorTableLenCfg
        End Get
        Set(value As Long?)
            _PressSensorTableLenCfg = value
        End Set
    End Property

    Public Property TempSensorTableLenCfg As Long?
        Get
            Return _TempSensorTableLenCfg
        End Get
        Set(value As Long?)
            _TempSensorTableLenCfg = value
        End Set
    End Property

    Public Property OilSensorTableLenCfg As Long?
        Get
            Return _OilSensorTableLenCfg
        End Get
        Set(value As Long?)
            _OilSensorTableLenCfg = value
        End Set
    End Property

    Public Property FuelSensorTableLenCfg As Long?
        Get
            Return _FuelSensorTableLenCfg
        End Get
        Set(value As Long?)
            _FuelSensorTableLenCfg = value
        End Set
    End Property

    Public Property AuxSensorTableLenCfg As Long?
        Get
            Return _AuxSensorTableLenCfg
        End Get
        Set(value As Long?)
            _AuxSensorTableLenCfg = value
        End Set
    End Property

    Public Property Aux2SensorTableLenCfg As Long?
        Get
            Return _Aux2SensorTableLenCfg
        End Get
        Set(value As Long?)
            _Aux2SensorTableLenCfg = value
        End Set
    End Property

    Public Property TextLenCfg As Long?
        Get
            Return _TextLenCfg
        End Get
        Set(value As Long?)
            _TextLenCfg = value
        End Set
    End Property

    Public Property ModbusAddressMemoryConfig As String
        Get
            Return _ModbusAddressMemoryConfig
        End Get
        Set(value As String)
            _ModbusAddressMemoryConfig = value
        End Set
    End Property

    Public Property PswEn As String
        Get
            Return _PswEn
        End Get
        Set(value As String)
            _PswEn = value
        End Set
    End Property

    Public Property PswUser As String
        Get
            Return _PswUser
        End Get
        Set(value As String)
            _PswUser = value
        End Set
    End Property

    Public Property PswAdv As String
        Get
            Return _PswAdv
        End Get
        Set(value As String)
            _PswAdv = value
        End Set
    End Property

    Public ReadOnly Property IsPswAvailable As Boolean
        Get
            ' All three password settings must be present; VB string equality treats Nothing as
            ' equal to String.Empty, so a Nothing value simply counts as missing instead of
            ' throwing.
            If PswEn Is Nothing Or PswEn = String.Empty Or
                (PswUser Is Nothing Or PswUser = String.Empty) Or
                (PswAdv Is Nothing Or PswAdv = String.Empty) Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public Property CCPosPayload As Long?
        Get
            Return _CCPosPayload
        End Get
        Set(value As Long?)
            _CCPosPayload = value
        End Set
    End Property

    Public Property FCPosPayload As Long?
        Get
            Return _FCPosPayload
        End Get
        Set(value As Long?)
            _FCPosPayload = value
        End Set
    End Property

    Public Property CustomerCode As Long?
        Get
            Return _CustomerCode
        End Get
        Set(value As Long?)
            _CustomerCode = value
        End Set
    End Property

    Public Property CodiceFamiglia As Long?
        Get
            Return _CodiceFamiglia
        End Get
        Set(value As Long?)
            _CodiceFamiglia = value
        End Set
    End Property

    Public Property PswEnValue As Integer
        Get
            Return _PswEnValue
        End Get
        Set(value As Integer)
            _PswEnValue = value
        End Set
    End Property

    Public Property PswUserValue As String
        Get
            Return _PswUserValue
        End Get
        Set(value As String)
            _PswUserValue = value
        End Set
    End Property

    Public Property PswAdvValue As String
        Get
            Return _PswAdvValue
        End Get
        Set(value As String)
            _PswAdvValue = value
        End Set
    End Property

    Public Property IsPswUserAuthenticated As Boolean
        Get
            Return _IsPswUserAuthenticated
        End Get
        Set(value As Boolean)
            _IsPswUserAuthenticated = value
        End Set
    End Property

    Public Property isPswAdvAuthenticated As Boolean
        Get
            Return _isPswAdvAuthenticated
        End Get
        Set(value As Boolean)
            _isPswAdvAuthenticated = value
        End Set
    End Property

    Public Property NodoVisibility As Windows.Visibility
        Get
            Return _nodoVisibility
        End Get
        Set(ByVal value As Windows.Visibility)
            _nodoVisibility = value
            RaisePropertyChanged("NodoVisibility")
        End Set
    End Property

    Public Property LogVisibility As Windows.Visibility
        Get
            Return _logVisibility
        End Get
        Set(ByVal value As Windows.Visibility)
            _logVisibility = value
            RaisePropertyChanged("LogVisibility")
        End Set
    End Property

    Public Property FormeOnda As Long
        Get
            Return _formeOnda
        End Get
        Set(ByVal value As Long)
            _formeOnda = value
            RaisePropertyChanged("FormeOnda")
        End Set
    End Property

    Public Property FormeOndaVisibility As Windows.Visibility
        Get
            Return _formeOndaVisibility
        End Get
        Set(ByVal value As Windows.Visibility)
            _formeOndaVisibility = value
            RaisePropertyChanged("FormeOndaVisibility")
        End Set
    End Property

    Public Property DatalogIntegratoVisibility As Windows.Visibility
        Get
            Return _datalogIntegratoVisibility
        End Get
        Set(ByVal value As Windows.Visibility)
            _datalogIntegratoVisibility = value
            RaisePropertyChanged("DatalogIntegratoVisibility")
        End Set
    End Property

    Public Property DescrizioneModello As String
        Get
            Return _DescrizioneModello
        End Get
        Set(ByVal value As String)
            _DescrizioneModello = value
        End Set
    End Property

    Public Property DescrizioneModelloReale As String
        Get
            Return _DescrizioneModelloReale
        End Get
        Set(ByVal value As String)
            _DescrizioneModelloReale = value
        End Set
    End Property

    Public Property DescrizioneCanale As String
        Get
            Return _DescrizioneCanale
        End Get
        Set(ByVal value As String)
            _DescrizioneCanale = value
        End Set
    End Property

    Public ReadOnly Property EsitoUltimaLetturaImage As String
        Get
            ' The status is converted to its numeric value and used as the file name, e.g. a
            ' status whose value is 2 gives BaseDirectory\Images\2.png; CByte throws
            ' OverflowException for a value outside 0 to 255.
            Return String.Format("{0}Images\{1}.png", System.AppDomain.CurrentDomain.BaseDirectory, CStr(CByte(EsitoUltimaLettura)))
        End Get
    End Property

    Public ReadOnly Property Image As String
        Get
            ' A model mismatch or a missing image code both fall back to void.gif, so the path
            ' always names some image file under Repository\Images.
            If (IsModelCorrect AndAlso Not String.IsNullOrEmpty(CodiceImmagineModello)) Then
                Return String.Format("{0}Repository\Images\{1}.gif", System.AppDomain.CurrentDomain.BaseDirectory, CodiceImmagineModello)
            End If
            Return String.Format("{0}Repository\Images\void.gif", System.AppDomain.CurrentDomain.BaseDirectory)
        End Get
    End Property

    Public ReadOnly Property IsModbusAddressMemoryConfig As Boolean
        Get
            ' Because VB compares a Nothing string as equal to String.Empty, this is False both
            ' for Nothing and for an empty value.
            If (ModbusAddressMemoryConfig <> String.Empty) Then Return True
            Return False
        End Get
    End Property

    Public ReadOnly Property IsConnected As Boolean
        Get
            ' Only CONNECTED counts. The initial UNDETERMINED status and any failure give False.
            If (EsitoUltimaLettura = Common.Constants.COMMUNICATION_STATUS.CONNECTED) Then Return True
            Return False
        End Get
    End Property

    Public Property IsChannelOpen As Boolean
        Get
            Return _isChannelOpen
        End Get
        Set(ByVal value As Boolean)
            _isChannelOpen = value
            RaisePropertyChanged("IsChannelOpen")
        End Set
    End Property

    ''' <summary>
    ''' Determina se il pulsante di aggiornamento del FW deve essere attivo o meno
    ''' </summary>
    Public ReadOnly Property IsButtonFwUpdateEnabled As Boolean
        Get
            ' IsNullOrWhiteSpace already covers the null and empty cases, so the button is enabled
            ' only when the parameter string has at least one non-whitespace character.
            If (String.IsNullOrEmpty(_FwUpdateParametri) Or String.IsNullOrWhiteSpace(_FwUpdateParametri)) Then
                Return False
            End If
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Determina se è presente una misura di rtc
    ''' </summary>
    Public ReadOnly Property IsSetClockEnabled As Boolean
        Get
            Try
                ' Every read queries Model again with the device id, the fixed measure id 3339 and
                ' the current user's culture, and overwrites MeasureSetClock, so callers must read
                ' this property before using MeasureSetClock.
                MeasureSetClock = Model.selectMisura(Me.IdDispositivo, 3339, Application.InteractionLayer.User.Culture)
                ' A row only counts when it has a non-zero IdMisura and a Modbus address; a result
                ' with either missing is treated like no measure at all.
                If (MeasureSetClock IsNot Nothing AndAlso MeasureSetClock.IdMisura <> 0 AndAlso MeasureSetClock.IndirizzoModbus IsNot Nothing) Then
                    Return True
                End If

                ' Cleared on a negative answer so a stale measure from an earlier read cannot be
                ' used; if selectMisura throws, the assignment never happens and the previous
                ' MeasureSetClock is kept.
                MeasureSetClock = Nothing
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    Public Property MeasureSetClock As Measure
        Get
            Return _MeasureSetClock
        End Get
        Set(ByVal value As Measure)
            _MeasureSetClock = value
        End Set
    End Property

    Public Property MeasureSerialNumber As Measure
        Get
            Return _MeasureSerialNumber
        End Get
        Set(ByVal value As Measure)
            _MeasureSerialNumber = value
        End Set
    End Property

    ' Hex Modbus addresses of the trend archive's index (4 registers) and record count (2 registers).
    Public Property ArchiveTrendIndexAddress As String
    Public Property ArchiveTrendCountAddress As String

    ''' <summary>
    ''' Ottiene la descrizione senza spazi
    ''' </summary>
    Public ReadOnly Property DescrizioneNormalizzata As String
        Get
            If (Me.Descrizione Is Nothing) Then
                Return String.Empty
            End If

            Dim descrizioneSenzaSpazi As String = Me.Descrizione
            ' Spaces become underscores and lowercase Italian accented vowels lose their accent,
            ' e.g. "Quadro Più" becomes "Quadro_Piu"; uppercase accented letters and other
            ' characters pass through unchanged.
            descrizioneSenzaSpazi = descrizioneSenzaSpazi.Replace(" ", "_")
            descrizioneSenzaSpazi = descrizioneSenzaSpazi.Replace("à", "a")
            descrizioneSenzaSpazi = descrizioneSenzaSpazi.Replace("è", "e")
            descrizioneSenzaSpazi = descrizioneSenzaSpazi.Replace("é", "e")
            descrizioneSenzaSpazi = descrizioneSenzaSpazi.Replace("ì", "i")
            descrizioneSenzaSpazi = descrizioneSenzaSpazi.Replace("ò", "o")
            descrizioneSenzaSpazi = descrizioneSenzaSpazi.Replace("ù", "u")

            Return descrizioneSenzaSpazi
        End Get
    End Property

    ''' <summary>
    ''' Determina se il dispositivo è corretto oppure se è stato scambiato un dispositivo con un altro
    ''' </summary>
    Public ReadOnly Property IsModelCorrect As Boolean
        Get
            ' The check is lenient: with no code, or no valid model id, the device is assumed
            ' correct rather than flagged.
            If (Me.Codice Is Nothing) Then Return True
            If (String.IsNullOrEmpty(Codice)) Then Return True
            If (Me.IdModello <= 0) Then Return True

            ' Only a known IdModelloReale can prove a swap, e.g. IdModello 5 with IdModelloReale 7
            ' gives False, while 5 and 5 or an unset IdModelloReale gives True.
            If (Me.IdModelloReale IsNot Nothing) Then
                Return (Me.IdModello = Me.IdModelloReale)
            End If

            Return True

        End Get
    End Property

    ''' <summary>
    ''' Determina il codice immagine del dispositivo per l'upload dinamico delle immagini
    ''' </summary>
    Public ReadOnly Property CodiceImmagineModello As String
        Get
            If (Not String.IsNullOrEmpty(Me._Codice)) Then
                If (Me.CodiceFamiglia.HasValue) Then
                    If (Me.CustomerCode.HasValue) Then
                        ' The family and customer codes are appended in uppercase hexadecimal
                        ' padded to two digits, e.g. Codice "ABC", CodiceFamiglia 10 and
                        ' CustomerCode 3 give "ABC0A03"; a value above 255 yields more than two
                        ' digits since PadLeft never truncates.
                        Return Me._Codice & Hex(Me.CodiceFamiglia).ToString.PadLeft(2, "0"c) & Hex(Me.CustomerCode).ToString.PadLeft(2, "0"c)
                    End If
                End If
            End If

            ' With neither code known the image name uses the literal suffix "xxxx" instead of the
            ' hex digits.
            If (Not String.IsNullOrEmpty(Me._Codice)) Then
                If (Not Me.CodiceFamiglia.HasValue) Then
                    If (Not Me.CustomerCode.HasValue) Then
                        Return Me._Codice & "xxxx"
                    End If
                End If
            End If

            ' Reached when Codice is empty or when exactly one of CodiceFamiglia and CustomerCode
            ' has a value; Image then falls back to void.gif.
            Return String.Empty

        End Get
    End Property


    Public Property TrendMeasureSettingsList As List(Of TrendMeasureSettings)
        Get
            Return _TrendMeasureSettingsList
        End Get
        Set(ByVal value As List(Of TrendMeasureSettings))
            _TrendMeasureSettingsList = value
        End Set
    End Property

    Public Property NumeroRevisione As Long
        Get
            Return _numeroRevisione
        End Get
        Set(value As Long)
            _numeroRevisione = value
            RaisePropertyChanged("NumeroRevisione")
        End Set
    End Property

    Public Property NumeroSeriale As Long
        Get
            Return _numeroSeriale
        End Get
        Set(ByVal value As Long)
            _numeroSeriale = value
            RaisePropertyChanged("NumeroSeriale")
        End Set
    End Property

    Public Property IsDeviceRecognized As Boolean
        Get
            Return _isDeviceRecognized
        End Get
        Set(value As Boolean)
            _isDeviceRecognized = value
            RaisePropertyChanged("IsDeviceRecognized")
        End Set
    End Property

#End Region

    Public Property IsResetDeviceModel As Boolean
        Get
            Return _isResetDeviceModel
        End Get
        Set(value As Boolean)
            _isResetDeviceModel = value
        End Set
    End Property

    Public Property CanWriteParams As Boolean
        Get
            Return _CanWriteParams
        End Get
        Set(ByVal value As Boolean)
            _CanWriteParams = value
        End Set
    End Property

    Public Property IdModelloMisuraParAuth As String
        Get
            Return _idModelloMisuraParAuth
        End Get
        Set(ByVal value As String)
            _idModelloMisuraParAuth = value

            ' The derived fields are reset on every assignment, so a value without ';' leaves
            ' IdMMParAuth at 0 and an empty list rather than keeping older results.
            _idMMParAuth = 0
            _listParAuthValues = New List(Of String)
            If Not String.IsNullOrEmpty(_idModelloMisuraParAuth) AndAlso _idModelloMisuraParAuth.Contains(";") Then
                ' The part before the first ';' must be an integer (surrounding spaces are
                ' trimmed); otherwise CType throws to the caller after the raw string has been
                ' stored and the derived fields have been reset.
                _idMMParAuth = CType(_idModelloMisuraParAuth.Split(";"c)(0).Trim, Integer)
                ' Only the first part is trimmed; the remaining parts keep their spacing, and
                ' empty parts from consecutive or trailing ';' are kept, e.g. "12;a;;b" gives
                ' IdMMParAuth 12 and the list "a", "", "b".
                _listParAuthValues = _idModelloMisuraParAuth.Split(";"c).ToList
                _listParAuthValues.RemoveAt(0)
            End If
        End Set
    End Property

    Public ReadOnly Property IdMMParAuth As Integer
        Get
            Return _idMMParAuth
        End Get
    End Property

    ''' <summary>
    ''' Returns the internal list itself, so changes made by a caller show up here until
    ''' IdModelloMisuraParAuth is assigned again.
    ''' </summary>
    Public ReadOnly Property ListParAuthValues As List(Of String)
        Get
            Return _listParAuthValues
        End Get
    End Property

#Region "Metodi"

    Public Overrides Function ToString() As String
        ' A Nothing description is shown as empty text, e.g. id 42 with description "Pompa" gives
        ' "Device [42] Pompa".
        Return String.Format("Device [{0}] {1}", Me.IdDispositivo.ToString, IIf(Me.Descrizione IsNot Nothing, Me.Descrizione, String.Empty))
    End Function

    Public Overrides Function Equals(obj As Object) As Boolean

        If (obj Is Nothing) Then Return False
        ' Requires the exact Device type, so an instance of a derived class never equals a Device
        ' even with the same id.
        If (Not obj.GetType() Is GetType(Device)) Then Return False

        ' Identity is the device id alone; two devices with different descriptions, channels or
        ' models but the same IdDispositivo are equal.
        Return (CType(obj, Device).IdDispositivo = Me.IdDispositivo)

    End Function

    ''' <summary>
    ''' Picks the full-scale limit for a unit-of-measure string by substring match, falling back to
    ''' 100 when the unit matches none of the five cases.
    ''' </summary>
    Public Function getMaxValue(ByVal um As String) As Long

        Dim max As Long = 100
        Try
            ' The order matters because the shorter tokens are contained in longer ones: "kVAR"
            ' must hit VAR before VA, and "kVA" must hit VA before A or V, e.g. "kW" gives W_Max
            ' and "mA" gives A_Max; the match is case-sensitive, so "kVAr" falls to KVA_Max.
            If um.Contains("VAR") Then
                max = KVAR_Max
            ElseIf um.Contains("VA") Then
                max = KVA_Max
            ElseIf um.Contains("W") Then
                max = W_Max
            ElseIf um.Contains("A") Then
                max = A_Max
            ElseIf um.Contains("V") Then
                max = V_Max
            End If
        Catch ex As Exception
            ' Reached when um is Nothing or when the chosen limit is Nothing, because converting
            ' an empty Long? to Long throws; either way the result is 100.
            max = 100
        End Try
        Return max

    End Function

#End Region

#Region "Interfaccia Indotta"

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' The event is raised synchronously on the caller's thread, and RaiseEvent does nothing when
    ''' no handler is attached.
    ''' </summary>
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

#End Region

#Region "Copy"

    ''' <summary>
    ''' Copies only the fields that isObjectDifferent compares; the limits, passwords, configuration
    ''' strings and model id keep their defaults in the copy.
    ''' </summary>
    Public Function Copy() As Device
        Dim res As New Device
        ' IdCanale is set first because its setter may assign a fixed node; setting Nodo
        ' afterwards makes the source's node win over the one the channel lookup chose.
        res.IdCanale = Me.IdCanale
        res.IdDispositivo = Me.IdDispositivo
        res.CodiceModello = Me.CodiceModello
        res.Descrizione = Me.Descrizione
        res.Nodo = Me.Nodo
        res.NumeroRevisione = Me.NumeroRevisione
        Return res
    End Function

    Public Function isObjectDifferent(ByVal dtemp As Device) As Boolean

        ' Strings are compared with VB's <>, so Nothing and an empty description or model code
        ' count as equal, while Nodo uses Nullable.Equals so Nothing differs from any value; a
        ' Nothing argument throws NullReferenceException.
        Return (Me.IdCanale <> dtemp.IdCanale OrElse
        Me.IdDispositivo <> dtemp.IdDispositivo OrElse
        Me.CodiceModello <> dtemp.CodiceModello OrElse
        Me.Descrizione <> dtemp.Descrizione OrElse
        Not Nullable.Equals(Me.Nodo, dtemp.Nodo) OrElse
        Me.NumeroRevisione <> dtemp.NumeroRevisione)

    End Function

#End Region

End Class
