Public Class Constants

    ''' <summary>
    ''' Members take values 0 to 4 in declaration order, so inserting one shifts every later value.
    ''' </summary>
    Public Enum PASSWORD_LEVEL
        DEVICE_USER_AND_ADVANCED
        DEVICE_USER
        DEVICE_ADVANCED
        APPLICATION
        NO_PASSWORD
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
