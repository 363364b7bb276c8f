''' <summary>
''' A communication channel as stored in Canale (Model.getChannel fills it from a Canale_CRUDRow,
''' Model.saveCanale writes it back). Nullable columns are Nothing when the row holds no value.
''' </summary>
Public Class Channel
    Public Enum CHANNEL_TYPE
        SERIAL
        ETHERNET_CLIENT
        ETHERNET_SERVER
        MODEM
        CX01
        CX02
        UNDEFINED
    End Enum

    Public Enum USB_CONNECTION_TYPE
        OVERLAPPED
        NON_OVERLAPPED
    End Enum

    ''' <summary>Who keeps the trend archive: the device itself, or an MBLOG logger.</summary>
    Public Enum HandlerId
        DEVICE
        MBLOG
    End Enum

    Public Property IdCanale As Long
    ' 1 (Active): the channel lists read Stato = 1 only.
    Public Property Stato As Long = 1
    Public Property StatoDescrizione As String
    Public Property Descrizione As String = String.Empty
    Public Property IndirizzoIp As String
    Public Property Porta As Long?
    Public Property Seriale As String
    Public Property Velocita As Long?
    Public Property VelocitaDescrizione As String
    Public Property Formato As Long?
    Public Property FormatoDescrizione As String
    Public Property Parita As Long?
    Public Property ParitaDescrizione As String
    Public Property StopBit As Long?
    Public Property StopBitDescrizione As String
    Public Property ProtocolloModbus As Long
    Public Property ProtocolloModbusDescrizione As String
    Public Property NumeroTelefono As String
    Public Property StringaInitModem As String
    Public Property UltimoIndirizzoIpIn As String
    Public Property KeepAlive As Long?
    Public Property Type As CHANNEL_TYPE = CHANNEL_TYPE.UNDEFINED
    Public Property UsbConnectionType As USB_CONNECTION_TYPE = USB_CONNECTION_TYPE.OVERLAPPED
    Public Property TipoArchivio As HandlerId = HandlerId.DEVICE

    ''' <summary>True until the channel has a database id.</summary>
    Public ReadOnly Property IsNew As Boolean
        Get
            Return IdCanale <= 0
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return $"Channel {IdCanale} '{Descrizione}' {Type}"
    End Function
End Class
