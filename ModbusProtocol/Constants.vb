''' <summary>
''' Shared constants: framing selectors for RTU, ASCII and TCP, Modbus function codes paired with
''' their exception codes, and message direction flags. It also holds text codes for value and
''' parameter types, the mask separator, and enumerations for how a parameter is decoded and whether
''' it belongs to the device or the modem. Every member is a constant or an enum, so there is no
''' state and no call order.
''' </summary>
Public Class Constants
    ''' <history>
    ''' add new protocol TCP for modbus
    ''' </history>
    Public Enum MODBUS_PROTOCOL As Byte
        ''' <summary>
        ''' Numbering starts at 1, so a zero byte matches no protocol member.
        ''' </summary>
        RTU = 1
        ASCII = 2
        TCP = 3
    End Enum

    Public Enum MODBUS_FUNCTION As Byte
        READ_INPUT_REGISTER_03 = &H3
        READ_INPUT_REGISTER_04 = &H4
        PRESET_SINGLE_REGISTER = &H6
        READ_EXCEPTION = &H7
        PRESET_MULTIPLE_REGISTER = &H10
        REPORT_SLAVE_ID = &H11
        READ_OR_WRITE_REGISTER = &H17

        ''' <summary>
        ''' Each error code is its request code plus &amp;H80, the high bit a device sets on the
        ''' function byte of an exception answer: &amp;H03 becomes &amp;H83 and &amp;H10 becomes
        ''' &amp;H90.
        ''' </summary>
        ERROR_READ_INPUT_REGISTER_03 = &H83
        ERROR_READ_INPUT_REGISTER_04 = &H84
        ERROR_PRESET_SINGLE_REGISTER = &H86
        ERROR_READ_EXCEPTION = &H87
        ERROR_PRESET_MULTIPLE_REGISTER = &H90
        ERROR_REPORT_SLAVE_ID = &H91
    End Enum

    Public Enum MODBUS_MESSAGE_TYPE As Byte
        REQUEST = &H1
        ANSWER = &H2
    End Enum

    Public Const SIGNED_INT As String = "SI"
    Public Const SIGNED_LONG As String = "SL"
    Public Const UNSIGNED_INT As String = "UI"
    Public Const UNSIGNED_LONG As String = "UL"
    Public Const STRING_TYPE As String = "STR"
    Public Const STRING_OFFSET_TYPE As String = "STROFF"
    Public Const IP_TYPE As String = "IP"

    Public Const PARAM_VALUE_AUT As String = "AUT"
    Public Const PARAM_VALUE_OFF As String = "OFF"
    Public Const PARAM_VALUE_ON As String = "ON"
    Public Const AUTL_TYPE As String = "AUTL"
    Public Const OFFL_TYPE As String = "OFFL"
    Public Const ONH_TYPE As String = "ONH"
    Public Const ENU_TYPE As String = "ENU"
    Public Const CKB_TYPE As String = "CKB"
    Public Const BUFFER As String = "BUFFER"
    Public Const NUM_TYPE As String = "NUM"
    Public Const OFFH_TYPE As String = "OFFH"
    Public Const OFFLONH_TYPE As String = "OFFLONH"

    'famiglia 12
    Public Const COS_TYPE As String = "COS"
    Public Const OFFLCOS_TYPE As String = "OFFLCOS"

    '/*|  gestione maschere, separatore maschera  |*/
    Public Const MASK_SEP As String = ","

    'definizione algoritmo di decodifica parametro 
    Public Enum PARAMETER_ALGORITHM As Byte
        ''' <summary>
        ''' UNKNOWN is 0, the value an unset field of this type holds; Message starts its own field
        ''' at DIRECT instead.
        ''' </summary>
        UNKNOWN = 0
        DIRECT = 1
        WITH_MODBUS_ADDRESS = 2
        MODEM = 3
    End Enum

    'gestione parametro modem
    Public Enum PARAMETER_GROUP As Byte
        DEVICE = 0  'parametro device
        MODEM = 1   'parametro modem
    End Enum
End Class
