Imports System.Configuration

''' <summary>
''' Holds fixed names and codes used across the application, plus read-only shared properties that
''' fetch settings from the application configuration on every access; it derives from
''' Common.Constants, so the base class's shared members can also be reached through this class
''' name.
''' </summary>
Public Class Constants
    Inherits Common.Constants
    ''' <summary>
    ''' Byte-backed with NO = 0 and YES = 1, so a stored 0/1 byte converts straight to and from this
    ''' enum.
    ''' </summary>
    Public Enum BOOLEAN_VALUES As Byte
        NO
        YES
    End Enum

    ''' <summary>
    ''' Members take 0, 1 and 2 in declaration order, so inserting or reordering members changes the
    ''' numeric value of every member after the change.
    ''' </summary>
    Public Enum INDICATOR_SIZE As Byte
        SMALL
        MEDIUM
        LARGE
    End Enum

    ''' <summary>
    ''' Whether the password window changes the user's password (ON) or only asks for it (OFF).
    ''' </summary>
    Public Enum USER_CHANGE_PASSWORD As Byte
        OFF
        [ON]
    End Enum

    ' Receive buffer size: the largest Modbus frame, a TCP reply of 125 registers (7-byte header,
    ' function, byte count, 250 data bytes = 259), within the 260-byte Modbus TCP frame limit.
    Public Const MaxBufferLen As Integer = 260

    Public Const DATA_TABLE_LOG_NAME As String = "DataLogTable"

    Public Const FIRST_MENU_MODEM As Integer = 95

    ''' <summary>
    ''' Keys of the configuration table; the string value is what the key holds, and for SENSORS and
    ''' PROTECTIONS that value differs from the constant's name, so search by value when tracing
    ''' where a key is used.
    ''' </summary>
    Public Const TABELLA_CONFIGURAZIONE_LOGO As String = "LOGO"
    Public Const TABELLA_CONFIGURAZIONE_ICONE As String = "ICONE"
    Public Const TABELLA_CONFIGURAZIONE_TEXT As String = "TEXT"
    Public Const TABELLA_CONFIGURAZIONE_SENSORS As String = "N_AUX"
    Public Const TABELLA_CONFIGURAZIONE_PROTECTIONS As String = "N_OLIO"
    Public Const TABELLA_CONFIGURAZIONE_PLC As String = "PLC"
    Public Const TABELLA_CONFIGURAZIONE_AVRGOV As String = "AVRGOV"
    Public Const TABELLA_CONFIGURAZIONE_PID As String = "PID"
    Public Const TABELLA_CONFIGURAZIONE_LANG_EDITING As String = "W_LANG_EDITING"
    Public Const TABELLA_CONFIGURAZIONE_DISPLAY As String = "DISPLAY"

    '*************************************************************************************************************
    'CODICI LINGUE da config file web
    Public Const DEVICE_LANGUAGE_ENGLISH As String = "English"     '<--da LIB.ini file [LANG]
    ''' <summary>
    ''' Two-letter language codes paired with the language name above; the WE code also selects the
    ''' encoding and font constants that follow.
    ''' </summary>
    Public Const DEVICE_LANGUAGE_CODE_WE As String = "WE"
    Public Const DEVICE_LANGUAGE_CODE_CY As String = "CY"
    Public Const DEVICE_LANGUAGE_CODE_CE As String = "CE"
    Public Const DEVICE_LANGUAGE_CODE_TK As String = "TK"

    ''' <summary>
    ''' A Windows code page number kept as text, so it must be converted to a number before it is
    ''' used as a code page.
    ''' </summary>
    Public Const DEVICE_LANGUAGE_ENCODING_CODE_WE As String = "1252"

    Public Const DEVICE_LANGUAGE_FIX_TEXT_LENGTH As Integer = 20 'lunghezza di default di ogni singolo campo lingua nel file [LANG0] di LIB.ini

    Public Const DEVICE_LANGUAGE_WE_FONT As String = "WE_Font.font"

    'Nome DataTable Lingue generata da file Excel
    Public Const DEVICE_LANGUAGE_DATATABLE_XLS As String = "XlsTableLanguages"

    'Nome DataTable Lingue generata da file Excel da Editare
    Public Const DEVICE_LANGUAGE_DATATABLE_EDIT_XLS As String = "XlsEditTableLanguages"

    'constanti colonne file Excel
    Public Const DEVICE_LANGUAGE_FIX_COL_ID As String = "ID"
    Public Const DEVICE_LANGUAGE_FIX_COL_MAX_LEN As String = "MAXLEN"
    Public Const DEVICE_LANGUAGE_FIX_COL_SPECIAL As String = "SPECIAL"
    Public Const DEVICE_LANGUAGE_FIX_COL_READONLY As String = "READONLY"

    ' colonne nel IIS non standard devono avere il seguente formato: LANG-<nome file iis>  e fare mapping
    Public Const DEVICE_LANGUAGE_COL_SPECIAL_LANG As String = "LANG"
    Public Const DEVICE_LANGUAGE_COL_SPECIAL_LPAD As String = "LPAD"

    '*************************************************************************************************************
    ' file html

    Public Const EMPTY_HTML As String = "empty.html"
    Public Const PAGE_HTML As String = "page.html"

    ' Chart
    Public Const CHART_HTML As String = "chart.html"
    ''' <summary>
    ''' Each chart page has a template file and numbered instance files; the sensor chart has five
    ''' instances (01 to 05), so a sixth sensor chart needs another constant here.
    ''' </summary>
    Public Const CHART_INSTANCE_HTML As String = "chart01.html"

    ' ChartSensor
    Public Const CHART_SENSOR_HTML As String = "chartSensor.html"
    Public Const CHART_SENSOR_INSTANCE_HTML_1 As String = "chartSensor01.html"
    Public Const CHART_SENSOR_INSTANCE_HTML_2 As String = "chartSensor02.html"
    Public Const CHART_SENSOR_INSTANCE_HTML_3 As String = "chartSensor03.html"
    Public Const CHART_SENSOR_INSTANCE_HTML_4 As String = "chartSensor04.html"
    Public Const CHART_SENSOR_INSTANCE_HTML_5 As String = "chartSensor05.html"

    ' Chart Protection
    Public Const CHART_PROTECTION_HTML As String = "chartProtection.html"
    Public Const CHART_PROTECTION_INSTANCE_HTML As String = "chartProtection01.html"

    'constanti grafici
    Public Const INDICATOR_PANEL_WIDTH_DEFAULT As Integer = 220
    Public Const INDICATOR_PANEL_HEIGHT_DEFAULT As Integer = 220
    Public Const INDICATOR_PANEL_BIG_WIDTH_DEFAULT As Integer = 270

    ''' <summary>
    ''' RefreshSection discards the cached appSettings section, so the next AppSettings read reloads
    ''' it from the configuration file; every property below calls this first, so edits to the file
    ''' take effect without restarting, at the cost of a reload on each property read.
    ''' </summary>
    Private Shared Sub refreshAppSettings()
        ConfigurationManager.RefreshSection("appSettings")
    End Sub

#Region "Serial, Usb and Socket"

    ' Tutti i seguenti valori vengono messi in constants poiche' vengono
    ' usati sia in quavaTo che in quavaToSetup

    Public Shared ReadOnly Property SerialPortReadTimeout() As Integer
        Get
            ' Each property of this kind starts from a local value, refreshes the section, and
            ' then lets Integer.TryParse write the parsed setting into that same variable before
            ' returning it.
            Dim appoValue As Integer = 500
            refreshAppSettings()
            Integer.TryParse(ConfigurationManager.AppSettings("serialPortReadTimeout"), appoValue)
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property SerialPortWriteTimeout() As Integer
        Get
            Dim appoValue As Integer = 500
            refreshAppSettings()
            Integer.TryParse(ConfigurationManager.AppSettings("serialPortWriteTimeout"), appoValue)
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property SocketReceiveTimeout() As Integer
        Get
            Dim appoValue As Integer = 500
            refreshAppSettings()
            Integer.TryParse(ConfigurationManager.AppSettings("socketReceiveTimeout"), appoValue)
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property SocketSendTimeout() As Integer
        Get
            Dim appoValue As Integer = 500
            refreshAppSettings()
            Integer.TryParse(ConfigurationManager.AppSettings("socketSendTimeout"), appoValue)
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property ListenerMaxWaitTime() As Integer
        Get
            Dim appoValue As Integer = 60
            refreshAppSettings()
            Integer.TryParse(ConfigurationManager.AppSettings("listenerMaxWaitTime"), appoValue)
            Return appoValue
        End Get
    End Property

#End Region

    Public Shared ReadOnly Property CX01Node() As Long
        Get
            Dim appoValue As Long = 1
            refreshAppSettings()
            ' Long.Parse throws ArgumentNullException when the key is absent and FormatException
            ' for non-numeric text, so this key must be present and numeric before the property is
            ' read.
            appoValue = Long.Parse(ConfigurationManager.AppSettings("cx01Node"))
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property CX01VID() As Short
        Get
            Dim appoValue As Short = 1155
            refreshAppSettings()
            ' The setting is read as hexadecimal text; Convert.ToInt16 with base 16 accepts up to
            ' four hex digits and reads them as a two's-complement Short, so "7FFF" gives 32767
            ' and "FFFF" gives -1.
            appoValue = Convert.ToInt16(ConfigurationManager.AppSettings("cx01VID"), 16)
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property CX01PID() As Short
        Get
            Dim appoValue As Short = 22352
            refreshAppSettings()
            ' Parsed as hexadecimal in the same way as the VID above; a value of 8000 hex or more
            ' comes back as a negative Short.
            appoValue = Convert.ToInt16(ConfigurationManager.AppSettings("cx01PID"), 16)
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property CX01ReceiveTimeout() As Long
        Get
            Dim appoValue As Long = 1000
            refreshAppSettings()
            Long.TryParse(ConfigurationManager.AppSettings("cx01ReceiveTimeout"), appoValue)
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property CX01IntercharInterval() As Long
        Get
            Dim appoValue As Long = 1
            refreshAppSettings()
            Long.TryParse(ConfigurationManager.AppSettings("cx01IntercharInterval"), appoValue)
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property CX01FastTransfer() As Boolean
        Get
            Dim appoValue As Boolean = False
            refreshAppSettings()
            Try
                ' Only the exact text "1" yields True. A missing key makes AppSettings return
                ' Nothing, so Equals throws, the empty Catch swallows the exception, and the
                ' property returns False.
                appoValue = ConfigurationManager.AppSettings("cx01FastTransfer").Equals("1")
            Catch ex As Exception

            End Try
            Return appoValue
        End Get
    End Property

    ''' <summary>
    ''' Read separately from the normal receive timeout and inter-character interval above, so the
    ''' two pairs can be tuned independently in the configuration file.
    ''' </summary>
    Public Shared ReadOnly Property CX01HighReceiveTimeout() As Long
        Get
            Dim appoValue As Long = 1000
            refreshAppSettings()
            Long.TryParse(ConfigurationManager.AppSettings("cx01HighReceiveTimeout"), appoValue)
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property CX01HighIntercharInterval() As Long
        Get
            Dim appoValue As Long = 20
            refreshAppSettings()
            Long.TryParse(ConfigurationManager.AppSettings("cx01HighIntercharInterval"), appoValue)
            Return appoValue
        End Get
    End Property


    Public Shared ReadOnly Property CX02IpAddress() As String
        Get
            Dim appoValue As String = "1.2.3.4"
            refreshAppSettings()
            ' The setting text is returned as it stands, with no address validation; AppSettings
            ' returns Nothing for a missing key, so callers receive Nothing in that case.
            appoValue = ConfigurationManager.AppSettings("cx02IpAddress")
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property CX02Port() As Long
        Get
            Dim appoValue As Long = 2000
            refreshAppSettings()
            ' CLng converts the setting text; text that is not numeric raises InvalidCastException
            ' here rather than falling back.
            appoValue = CLng(ConfigurationManager.AppSettings("cx02Port"))
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property CX02Node() As Long
        Get
            Dim appoValue As Long = 1
            refreshAppSettings()
            ' Converted with CLng like the port above, so the same conversion rules apply to the
            ' node setting.
            appoValue = CLng(ConfigurationManager.AppSettings("cx02Node"))
            Return appoValue
        End Get
    End Property


    Public Shared ReadOnly Property KeepAliveInterval() As Integer
        Get
            Dim appoValue As Long = 20
            refreshAppSettings()
            ' The value is held in a Long and returned through an Integer property, so it is
            ' narrowed on return; a setting beyond the Integer range overflows at that point.
            appoValue = CLng(ConfigurationManager.AppSettings("keepAliveInterval"))
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property PageInterval() As Integer
        Get
            Dim appoValue As Long = 20
            refreshAppSettings()
            ' Uses the same Long-to-Integer pattern as KeepAliveInterval; the page, events and
            ' alarms intervals are each read from their own key.
            appoValue = CLng(ConfigurationManager.AppSettings("pageInterval"))
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property EventsInterval() As Integer
        Get
            Dim appoValue As Long = 2
            refreshAppSettings()
            appoValue = CLng(ConfigurationManager.AppSettings("eventsInterval"))
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property AlarmsInterval() As Integer
        Get
            Dim appoValue As Long = 2
            refreshAppSettings()
            appoValue = CLng(ConfigurationManager.AppSettings("alarmsInterval"))
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property IoInterval() As Integer
        Get
            Dim appoValue As Integer = 50
            refreshAppSettings()
            ' Unlike the three intervals above, this one is parsed with Integer.TryParse, so
            ' non-numeric text does not raise an exception here.
            Integer.TryParse(ConfigurationManager.AppSettings("ioInterval"), appoValue)
            Return appoValue
        End Get
    End Property


    Public Shared ReadOnly Property IdMenuAlarms() As Integer
        Get
            ' The alarms menu identifier comes from configuration, so the menu it refers to can
            ' change without rebuilding; the value is reread on each access.
            Dim appoValue As Integer = 19
            refreshAppSettings()
            Integer.TryParse(ConfigurationManager.AppSettings("idMenuAlarms"), appoValue)
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property DefaultV_NV() As Long
        Get
            ' Each measured quantity (V, A, W, kVA, kVAr) has an _NV and a _Max property read from
            ' matching keys; the initial values of each pair keep _NV at or below _Max, while the
            ' configured values are not checked against each other.
            Dim appoValue As Long = 400
            refreshAppSettings()
            Long.TryParse(ConfigurationManager.AppSettings("defaultV_NV"), appoValue)
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property DefaultV_Max() As Long
        Get
            Dim appoValue As Long = 500
            refreshAppSettings()
            Long.TryParse(ConfigurationManager.AppSettings("defaultV_Max"), appoValue)
            Return appoValue
        End Get
    End Property


    Public Shared ReadOnly Property DefaultA_NV() As Long
        Get
            Dim appoValue As Long = 400
            refreshAppSettings()
            Long.TryParse(ConfigurationManager.AppSettings("defaultA_NV"), appoValue)
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property DefaultA_Max() As Long
        Get
            Dim appoValue As Long = 500
            refreshAppSettings()
            Long.TryParse(ConfigurationManager.AppSettings("defaultA_Max"), appoValue)
            Return appoValue
        End Get
    End Property


    Public Shared ReadOnly Property DefaultW_NV() As Long
        Get
            Dim appoValue As Long = 240
            refreshAppSettings()
            Long.TryParse(ConfigurationManager.AppSettings("defaultW_NV"), appoValue)
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property DefaultW_Max() As Long
        Get
            Dim appoValue As Long = 300
            refreshAppSettings()
            Long.TryParse(ConfigurationManager.AppSettings("defaultW_Max"), appoValue)
            Return appoValue
        End Get
    End Property


    Public Shared ReadOnly Property DefaultkVA_NV() As Long
        Get
            Dim appoValue As Long = 350
            refreshAppSettings()
            Long.TryParse(ConfigurationManager.AppSettings("defaultkVA_NV"), appoValue)
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property DefaultkVA_Max() As Long
        Get
            Dim appoValue As Long = 400
            refreshAppSettings()
            Long.TryParse(ConfigurationManager.AppSettings("defaultkVA_Max"), appoValue)
            Return appoValue
        End Get
    End Property


    Public Shared ReadOnly Property DefaultkVAr_NV() As Long
        Get
            Dim appoValue As Long = 250
            refreshAppSettings()
            Long.TryParse(ConfigurationManager.AppSettings("defaultkVAr_NV"), appoValue)
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property DefaultkVAr_Max() As Long
        Get
            Dim appoValue As Long = 300
            refreshAppSettings()
            Long.TryParse(ConfigurationManager.AppSettings("defaultkVAr_Max"), appoValue)
            Return appoValue
        End Get
    End Property

#Region "Command line parameters"

    Public Shared ReadOnly Property ExternalSetupFilename() As String
        Get
            ' Command-line related settings return the raw configuration text, with no path or
            ' existence check, so callers must handle empty or Nothing values themselves.
            Dim appoValue As String = "flashloader+plc_xpress_setup.exe"
            refreshAppSettings()
            appoValue = ConfigurationManager.AppSettings("externalSetupFilename")
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property FlashLoaderPath() As String
        Get
            Dim appoValue As String = String.Empty
            refreshAppSettings()
            appoValue = ConfigurationManager.AppSettings("flashLoaderPath")
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property PLCPath() As String
        Get
            Dim appoValue As String = String.Empty
            refreshAppSettings()
            appoValue = ConfigurationManager.AppSettings("PLCPath")
            Return appoValue
        End Get
    End Property

    Public Shared ReadOnly Property UrlDriver() As String
        Get
            Dim appoValue As String = String.Empty
            refreshAppSettings()
            appoValue = ConfigurationManager.AppSettings("urlDriver")
            Return appoValue
        End Get
    End Property

    ''' <summary>
    ''' Returned exactly as configured; nothing in this property checks the address format.
    ''' </summary>
    Public Shared ReadOnly Property DefaultEmail() As String
        Get
            Dim appoValue As String = "support@vendor.example"
            refreshAppSettings()
            appoValue = ConfigurationManager.AppSettings("defaultEmail")
            Return appoValue
        End Get
    End Property



#End Region

    ''' <summary>
    ''' Toggles the USB fast-transfer flag stored in the executable's configuration file: it reads
    ''' the current state through CX01FastTransfer, writes its opposite ("1" becomes "0", anything
    ''' else becomes "1"), saves the file, and refreshes the cached section so the next
    ''' CX01FastTransfer read returns the new state.
    ''' </summary>
    Public Shared Sub SwitchUsbFastTransferParameter()
        Dim conf As Configuration
        conf = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        ' Settings("cx01FastTransfer") returns Nothing when the key is absent, so setting Value
        ' needs that key to already exist in the file; the Save call only writes the file, and the
        ' refresh after it is what makes the new value visible to readers.
        conf.AppSettings.Settings("cx01FastTransfer").Value = If(CX01FastTransfer, "0", "1")
        conf.Save()
        refreshAppSettings()
    End Sub

End Class
