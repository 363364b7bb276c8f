Public Class Constants

    ''' <summary>
    ''' Members take values 0 to 5 in declaration order, so inserting one shifts every later value.
    ''' getPasswordLevel and getMenuPasswordLevel give the level an item asks for; the same value,
    ''' put in LastPasswordLevel, tells the password window which password to check.
    ''' </summary>
    Public Enum PASSWORD_LEVEL
        DEVICE_USER_AND_ADVANCED
        DEVICE_USER
        DEVICE_ADVANCED
        APPLICATION
        NO_PASSWORD
        ''' <summary>Any of the three passwords; the password window finds which one was typed.</summary>
        UNKNOW
    End Enum

    ''' <summary>
    ''' State of the link to the device (Device.EsitoUltimaLettura). The channel sets CONNECTED on
    ''' connect; the status image is Images\N.png, N being the value.
    ''' </summary>
    Public Enum COMMUNICATION_STATUS As Byte
        UNDETERMINED
        CONNECTING
        CONNECTED
        TENTATIVE_FAILURE
        COMMUNICATION_ERROR
        COMMUNICATION_TIMEOUT
        ERROR_COMMUNICATION_CRC
        ERROR_ON_DEVICE_RECOGNITION
        MACHINE_LIVE
        LOST
        WAITING_RECOVERY
        DEVICE_ADDRESS_CHANGED_OR_DEVICE_NOT_FOUND
        GUI_CONNECTION_REQUESTED
        DISCONNECTED_FROM_DEVICE
        CANCELLED_BY_USER
        CX01_SETTINGS_NOT_LOADED
    End Enum

    ''' <summary>Progress of a request batch, sent to the view as a READ_STATUS item.</summary>
    Public Enum STATUS As Byte
        EMPTY
        SYNC_OPERATION_STARTED
        SYNC_OPERATION_DONE
    End Enum

    ''' <summary>ModelloMisuraOffline.Tipo beyond the logged measures (0 to 3).</summary>
    Public Enum OFFLINE_MEASURE_TYPE
        WAVEFORMS_BUFFER = 4
        DATALOG_INTEGRATO = 5
    End Enum

    Public Enum MAX_TRIES
        MAX_DEVICE_CONNECTION_ATT = 3
        MAX_DEVICE_TRANSACTION_ATT = 2
        MAX_DEVICE_UTENTE_TRANSACTION_ATT = 1
    End Enum

    Public Enum DEVICE_RSP As Byte
        RSP_ACK = 0
        RSP_NACK = 1
        RSP_FAILED = 2
        RSP_REACH_LEVEL = 3
    End Enum

    Public Enum FLOW_TYPE
        FRAGMENT
        WHOLE_OBJECT
    End Enum


End Class
