''' <summary>
''' Carries one request/answer exchange for a device measure: the request and answer frames as
''' ProtocolModbus objects, plus the settings used to scale, mask, format and label the value read.
''' Nearly every member is plain get/set storage, with defaults set on the fields. The one computed
''' member, isRequestAndAnswerEqual, reads both frames and takes its byte offsets from the request's
''' ModbusProtocol. RequestP and its protocol must therefore be set, and an answer stored in
''' AnswerP, before it is called.
''' </summary>
Public Class Message

    Public Enum SPECIAL_TYPE As Byte
        NO = 0
        LOG_OFFLINE_READ_INDEX = 1
        CLOSE_CONNECTION = 2
    End Enum

    ''' <summary>
    ''' Sentinel for MaskBegin and MaskEnd meaning no mask byte; -1 lies below any valid index, so
    ''' it cannot be taken for a real byte position.
    ''' </summary>
    Public Const BYTE_NO_MASK As Short = -1

    Private _requestP As ProtocolModbus
    Private _answerP As ProtocolModbus

    Private _idDevice As Integer
    Private _measureId As Long

    Private _scalable As Boolean = False
    ''' <summary>
    ''' 1 is the neutral factor, so a value multiplied or divided by it stays unchanged until
    ''' another factor is set.
    ''' </summary>
    Private _scaleFactor As Integer = 1
    Private _delta As Boolean

    ''' <summary>
    ''' Nullable so that no reading yet (Nothing) stays distinct from a reading of 0.
    ''' </summary>
    Private _previousValue As Nullable(Of Double) = Nothing
    Private _value As Nullable(Of Double) = Nothing

    Private _format As String

    ''' <summary>
    ''' Nothing here and in _precision means no pause or precision was configured, which is distinct
    ''' from 0.
    ''' </summary>
    Private _pause As Nullable(Of Integer) = Nothing
    ''' <summary>
    ''' Both mask bounds start at BYTE_NO_MASK, so a new message carries no mask until they are set.
    ''' </summary>
    Private _maskBegin As Short = BYTE_NO_MASK
    Private _maskEnd As Short = BYTE_NO_MASK
    Private _precision As Nullable(Of Short) = Nothing
    'definizione algoritmo di decodifica parametro 
    Private _parameterAlgo As Constants.PARAMETER_ALGORITHM = Constants.PARAMETER_ALGORITHM.DIRECT

    ''' <summary>
    ''' Indicator settings default to type "L", order 1 and no new line; this class only stores
    ''' them.
    ''' </summary>
    Private _defaultIndicator As String = "L"
    Private _indicatorOrder As Integer = 1
    Private _indicatorType As String = "L"
    Private _indicatorNewLine As Boolean = False
    Private _fsIndicator As Nullable(Of Long) = Nothing
    Private _description As String = Nothing
    Private _descriptionShort As String = Nothing
    Private _um As String = Nothing
    Private _idMeasureEnumerator As Nullable(Of Long) = Nothing
    Private _idMeasureEnumeratorCkb As Nullable(Of Long) = Nothing

    ''' <summary>
    ''' True by default: a new message expects a reply unless a caller clears this.
    ''' </summary>
    Private _waitAnswer As Boolean = True

    'Proprieta relative all'uso della usb e non della messaggistica in report per il rilevamento
    Private _useUsbReadingOnReportForMessage As Boolean = False

    'serve al device per contenere un oggetto qualsiasi
    Private _tag As Object = Nothing
    ''' <summary>
    ''' NO is the default, so only messages that are explicitly flagged carry another SPECIAL_TYPE.
    ''' </summary>
    Private _specialType As SPECIAL_TYPE = SPECIAL_TYPE.NO


    ''' <summary>
    ''' The request's ModbusProtocol fixes the offsets isRequestAndAnswerEqual uses for both frames,
    ''' so the answer is read with the request's framing.
    ''' </summary>
    Public Property RequestP() As ProtocolModbus
        Get
            Return _requestP
        End Get
        Set(value As ProtocolModbus)
            _requestP = value
        End Set
    End Property

    Public Property AnswerP() As ProtocolModbus
        Get
            Return _answerP
        End Get
        Set(value As ProtocolModbus)
            _answerP = value
        End Set
    End Property

    Public Property IdDevice() As Integer
        Get
            Return _idDevice
        End Get
        Set(value As Integer)
            _idDevice = value
        End Set
    End Property

    Public Property MeasureId() As Long
        Get
            Return _measureId
        End Get
        Set(value As Long)
            _measureId = value
        End Set
    End Property

    Public Property Scalable() As Boolean
        Get
            Return _scalable
        End Get
        Set(value As Boolean)
            _scalable = value
        End Set
    End Property

    Public Property ScaleFactor() As Integer
        Get
            Return _scaleFactor
        End Get
        Set(value As Integer)
            _scaleFactor = value
        End Set
    End Property

    Public Property Delta() As Boolean
        Get
            Return _delta
        End Get
        Set(value As Boolean)
            _delta = value
        End Set
    End Property

    Public Property Value() As Nullable(Of Double)
        Get
            Return _value
        End Get
        Set(value As Nullable(Of Double))
            _value = value
        End Set
    End Property

    Public Property PreviousValue As Nullable(Of Double)
        Get
            Return _previousValue
        End Get
        Set(value As Nullable(Of Double))
            _previousValue = value
        End Set
    End Property

    Public Property Format() As String
        Get
            Return _format
        End Get
        Set(value As String)
            _format = value
        End Set
    End Property

    Public Property Pause() As Nullable(Of Integer)
        Get
            Return _pause
        End Get
        Set(value As Nullable(Of Integer))
            _pause = value
        End Set
    End Property

    Public Property MaskBegin() As Short
        Get
            Return _maskBegin
        End Get
        Set(value As Short)
            _maskBegin = value
        End Set
    End Property

    Public Property MaskEnd() As Short
        Get
            Return _maskEnd
        End Get
        Set(value As Short)
            _maskEnd = value
        End Set
    End Property


    Public Property Precision As Nullable(Of Short)
        Get
            Return _precision
        End Get
        Set(value As Nullable(Of Short))
            _precision = value
        End Set
    End Property

    'definizione algoritmo di decodifica parametro 
    Public Property ParameterAlgo As Constants.PARAMETER_ALGORITHM
        Get
            Return _parameterAlgo
        End Get
        Set(value As Constants.PARAMETER_ALGORITHM)
            _parameterAlgo = value
        End Set
    End Property

    Public Property DefaultIndicator As String
        Get
            Return _defaultIndicator
        End Get
        Set(value As String)
            _defaultIndicator = value
        End Set
    End Property

    Public Property IndicatorOrder As Integer
        Get
            Return _indicatorOrder
        End Get
        Set(value As Integer)
            _indicatorOrder = value
        End Set
    End Property

    Public Property IndicatorType As String
        Get
            Return _indicatorType
        End Get
        Set(value As String)
            _indicatorType = value
        End Set
    End Property

    Public Property IndicatorNewLine As Boolean
        Get
            Return _indicatorNewLine
        End Get
        Set(value As Boolean)
            _indicatorNewLine = value
        End Set
    End Property

    Public Property FsIndicator() As Nullable(Of Long)
        Get
            Return _fsIndicator
        End Get
        Set(value As Nullable(Of Long))
            _fsIndicator = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(value As String)
            _description = value
        End Set
    End Property

    Public Property DescriptionShort() As String
        Get
            Return _descriptionShort
        End Get
        Set(value As String)
            _descriptionShort = value
        End Set
    End Property

    Public Property UM() As String
        Get
            Return _um
        End Get
        Set(value As String)
            _um = value
        End Set
    End Property

    Public Property IdMeasureEnumerator() As Nullable(Of Long)
        Get
            Return _idMeasureEnumerator
        End Get
        Set(value As Nullable(Of Long))
            _idMeasureEnumerator = value
        End Set
    End Property

    Public Property IdMeasureEnumeratorCkb() As Nullable(Of Long)
        Get
            Return _idMeasureEnumeratorCkb
        End Get
        Set(value As Nullable(Of Long))
            _idMeasureEnumeratorCkb = value
        End Set
    End Property

    Public Property WaitAnswer() As Boolean
        Get
            Return _waitAnswer
        End Get
        Set(value As Boolean)
            _waitAnswer = value
        End Set
    End Property

    Public Property Tag() As Object
        Get
            Return _tag
        End Get
        Set(value As Object)
            _tag = value
        End Set
    End Property

    Public Property UseUsbReadingOnReportForMessage() As Boolean
        Get
            Return _useUsbReadingOnReportForMessage
        End Get
        Set(value As Boolean)
            _useUsbReadingOnReportForMessage = value
        End Set
    End Property

    Public Property SpecialType As SPECIAL_TYPE
        Get
            Return _specialType
        End Get
        Set(value As SPECIAL_TYPE)
            _specialType = value
        End Set
    End Property

    ''' <summary>
    ''' Mark the two reads of an archive request: TrendFrom the first index, TrendTo the count.
    ''' </summary>
    Public Property TrendFrom As Boolean = False
    Public Property TrendTo As Boolean = False

    ''' <summary>
    ''' True only when both messages and both buffers exist and the unit and function of the answer
    ''' match those of the request: bytes 0-1 on RTU, 6-7 on TCP (after the MBAP header), the four
    ''' hex characters after ':' on ASCII.
    ''' </summary>
    Public Function isRequestAndAnswerEqual() As Boolean
        ' Both branches of the If below return directly, so this variable is returned only after
        ' an exception, and it is then False.
        Dim result As Boolean = False
        Try
            ' Offset of the unit id: TCP skips the six MBAP bytes (transaction id, protocol id,
            ' length), ASCII skips the leading ':' and RTU starts at 0. RequestP is read here
            ' before the Nothing test, so a missing request throws and ends in the Catch, which
            ' returns False.
            Dim start As Integer = If(RequestP.ModbusProtocol = Constants.MODBUS_PROTOCOL.TCP, 6, If(RequestP.ModbusProtocol = Constants.MODBUS_PROTOCOL.ASCII, 1, 0))
            ' ASCII writes each byte as two hex characters, so unit id and function span four
            ' entries, while binary framings need two. For an ASCII frame ":0103..." the compared
            ' slice is "0103".
            Dim len As Integer = If(RequestP.ModbusProtocol = Constants.MODBUS_PROTOCOL.ASCII, 4, 2)
            ' The length tests keep Skip/Take from yielding a short slice: a TCP frame needs at
            ' least 8 entries, RTU 2 and ASCII 5. An exception reply sets the high bit of the
            ' function, so a request with function &H03 answered with &H83 compares unequal and
            ' yields False. A reply from another unit id yields False the same way.
            If Not RequestP Is Nothing AndAlso Not AnswerP Is Nothing _
                 AndAlso Not RequestP.Buffer Is Nothing AndAlso Not AnswerP.Buffer Is Nothing _
                AndAlso RequestP.Buffer.Length >= start + len AndAlso AnswerP.Buffer.Length >= start + len _
                AndAlso RequestP.Buffer.Skip(start).Take(len).SequenceEqual(AnswerP.Buffer.Skip(start).Take(len)) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Any failure, including a request that is Nothing, is treated as a mismatch.
            result = False
        End Try
        Return result
    End Function

End Class
