''' <summary>
''' Holds one device language's name, font code, font file and encoding code, plus an optional id
''' and default/hidden flags, and joins them into labels.
''' </summary>
Public Class DeviceLanguage
    Public ReadOnly Property Name As String = "English"
    Public ReadOnly Property FontCode As String = "WE"
    Public ReadOnly Property FontFile As String = "WE_Font.font"
    Public ReadOnly Property EncodingCode As String = "1252"

    Public Property IdLanguage As Integer? = Nothing
    Public Property IsDefault As Boolean = False
    Public Property IsHidden As Boolean = False

    Public ReadOnly Property Descrizione As String
        Get
            ' With the defaults this gives "English - WE".
            Return Name & " - " & FontCode
        End Get
    End Property

    Public ReadOnly Property HeaderLinguaExcel As String
        Get
            ' With the defaults this gives "English - WE - 1252".
            Return Name & " - " & FontCode & " - " & EncodingCode
        End Get
    End Property

    ''' <summary>
    ''' Keeps the English defaults and marks this language as the default.
    ''' </summary>
    Sub New()
        _IsDefault = True
        _IsHidden = False
    End Sub

    ''' <summary>
    ''' IsDefault stays False from its initializer.
    ''' </summary>
    Sub New(name As String, fontCode As String, fontFile As String, encodingCode As String)
        _Name = Name
        _FontCode = fontCode
        _FontFile = FontFile
        _EncodingCode = encodingCode
    End Sub

End Class
