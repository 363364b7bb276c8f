' Builds and parses Modbus ASCII frames. A request is assembled as text: a colon, hex fields, a
' two-digit checksum and CR LF. That text is then copied into a byte buffer, one byte per
' character. An answer is taken from received bytes, and its node, function and register value are
' decoded. Each request constructor fills _message through a Select on the function, then calls a
' buildCRC overload that adds up the same field bytes and negates the sum. The answer constructor
' reads fields at fixed character offsets and lets the data type string choose signed, unsigned or
' text decoding, while ToString renders the stored text as hex codes labelled by message type.
Imports System.Text

Public Class MessageModbusASCII
    Inherits MessageModbus

    ''' <summary>
    ''' Holds the whole negated sum from buildCRC, not reduced to a byte; only its last two hex
    ''' digits are written into a request frame.
    ''' </summary>
    Private _crc As Integer
    ''' <summary>
    ''' Starts as Nothing and grows by concatenation, which treats Nothing as empty text, so a
    ''' function not handled by a constructor's Select leaves a frame of only the colon, checksum
    ''' and CR LF.
    ''' </summary>
    Private _message As String
    ''' <summary>
    ''' For requests, one byte per character of _message; for answers, the received array itself.
    ''' </summary>
    Private _buffer() As Byte
    ''' <summary>
    ''' Numeric value decoded from an answer; for the SL and SI types it is already sign-extended.
    ''' </summary>
    Private _data As Long
    Private _type As Constants.MODBUS_MESSAGE_TYPE
    Private _modbusFunction As Constants.MODBUS_FUNCTION
    Private _signed As Boolean
    ''' <summary>
    ''' Text decoded from an answer when the data type is STR or STROFF, with surrounding spaces
    ''' trimmed.
    ''' </summary>
    Private _strData As String
    ''' <summary>
    ''' Type code such as SL, SI, STR or STROFF; it steers answer decoding and the character
    ''' conversion of string writes.
    ''' </summary>
    Private _dataType As String = String.Empty

    Public ReadOnly Property Message As String
        Get
            Return _message
        End Get
    End Property

    Public ReadOnly Property Buffer As Byte()
        Get
            Return _buffer
        End Get
    End Property

    Public ReadOnly Property Type As Constants.MODBUS_MESSAGE_TYPE
        Get
            Return _type
        End Get
    End Property

    Public ReadOnly Property CRC As Integer
        Get
            Return _crc
        End Get
    End Property

    Public ReadOnly Property Data As Long
        Get
            Return _data
        End Get
    End Property

    Public ReadOnly Property DataType As String
        Get
            Return _dataType
        End Get
    End Property

    Public ReadOnly Property StrData As String
        Get
            Return _strData
        End Get
    End Property

    ''' <summary>
    ''' Field initializers run before any constructor body, so these delimiters are set by the time
    ''' a frame is assembled.
    ''' </summary>
    Public START_CHAR As String = ":"
    Public END_CHARS As String = Chr(13) & Chr(10)

    ''' <summary>
    ''' Report-slave-ID request: the body is node and function as two hex digits each. With node 1
    ''' and a function value of 3, the sum is 4, Not 4 + 1 gives -4, and the checksum digits are FC.
    ''' </summary>
    Public Sub New(node As Integer, modbusFunction As Constants.MODBUS_FUNCTION)
        Try
            Dim charMessage() As Char
            Dim i As Integer
            _modbusFunction = modbusFunction

            Select Case modbusFunction
                Case Constants.MODBUS_FUNCTION.REPORT_SLAVE_ID
                    _message += Convert.ToString(node, 16).PadLeft(2, "0").ToUpper
                    _message += Convert.ToString(modbusFunction, 16).PadLeft(2, "0").ToUpper
            End Select

            _crc = buildCRC(node, modbusFunction)
            ' Convert.ToString of a negative Integer gives eight hex digits, so Right keeps the
            ' low byte; a zero checksum gives "0", which PadLeft turns into "00".
            _message = START_CHAR + _message + Right(Convert.ToString(_crc, 16), 2).PadLeft(2, "0").ToUpper + END_CHARS
            ReDim _buffer(_message.Length - 1)
            charMessage = _message.ToCharArray
            For i = 0 To charMessage.Count - 1
                _buffer(i) = Utility.getAsc(charMessage(i))
            Next
            _type = Constants.MODBUS_MESSAGE_TYPE.REQUEST
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Read-registers request. The address is 1-based, so address - 1 is sent: address 1 goes out
    ''' as 0000. Length is the register count in four hex digits.
    ''' </summary>
    Public Sub New(node As Integer, modbusFunction As Constants.MODBUS_FUNCTION, address As Integer, length As Integer, dataType As String)
        Try
            Dim charMessage() As Char
            Dim i As Integer
            _dataType = dataType
            _modbusFunction = modbusFunction

            Select Case modbusFunction
                Case Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03, Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04
                    _message += Convert.ToString(node, 16).PadLeft(2, "0").ToUpper
                    _message += Convert.ToString(modbusFunction, 16).PadLeft(2, "0").ToUpper
                    _message += Convert.ToString(address - 1, 16).PadLeft(4, "0").ToUpper
                    _message += Convert.ToString(length, 16).PadLeft(4, "0").ToUpper
            End Select

            ' The four-argument overload adds length as one number, which matches the sum of its
            ' two bytes only while length is below 256.
            _crc = buildCRC(node, modbusFunction, address, length)
            _message = START_CHAR + _message + Right(Convert.ToString(_crc, 16), 2).PadLeft(2, "0").ToUpper + END_CHARS
            ' The buffer holds exactly one byte per character, with the colon and CR LF included.
            ReDim _buffer(_message.Length - 1)
            charMessage = _message.ToCharArray
            For i = 0 To charMessage.Count - 1
                _buffer(i) = Utility.getAsc(charMessage(i))
            Next
            _type = Constants.MODBUS_MESSAGE_TYPE.REQUEST
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub New(node As Integer, modbusFunction As Constants.MODBUS_FUNCTION, address As Integer, length As Integer, data As Long, dataType As String)
        Try
            Dim charMessage() As Char
            Dim i As Integer
            _dataType = dataType
            _modbusFunction = modbusFunction

            Select Case modbusFunction
                Case Constants.MODBUS_FUNCTION.PRESET_SINGLE_REGISTER
                    _message += Convert.ToString(node, 16).PadLeft(2, "0").ToUpper
                    _message += Convert.ToString(modbusFunction, 16).PadLeft(2, "0").ToUpper
                    _message += Convert.ToString(address - 1, 16).PadLeft(4, "0").ToUpper
                    ' Data is written as four hex digits, its low 16 bits: -2 is sent as FFFE.
                    _message += Convert.ToString(data And &HFFFFL, 16).PadLeft(4, "0").ToUpper
            End Select

            ' The fourth argument is the high byte plus the low byte of the written value: data
            ' &H1234 gives &H12 + &H34 = &H46.
            _crc = buildCRC(node, modbusFunction, address, CInt((data >> 8 And 255) + (data And 255)))
            _message = START_CHAR + _message + Right(Convert.ToString(_crc, 16), 2).PadLeft(2, "0").ToUpper + END_CHARS
            ReDim _buffer(_message.Length - 1)
            charMessage = _message.ToCharArray
            For i = 0 To charMessage.Count - 1
                _buffer(i) = Utility.getAsc(charMessage(i))
            Next
            _type = Constants.MODBUS_MESSAGE_TYPE.REQUEST
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' String write. Each register takes two characters. For a single register, each character's
    ''' code from Utility.getAsciiCode is written directly. For multiple registers, the text is
    ''' first converted by Utility.getAsciiString and then written.
    ''' </summary>
    Public Sub New(node As Integer, modbusFunction As Constants.MODBUS_FUNCTION, address As Integer, length As Integer, data As String, dataType As String)
        Dim charMessage() As Char = Nothing
        Dim i As Integer
        Dim asciiData As String = String.Empty
        Try
            _dataType = dataType
            _modbusFunction = modbusFunction

            Select Case modbusFunction
                Case Constants.MODBUS_FUNCTION.PRESET_SINGLE_REGISTER
                    _message += Convert.ToString(node, 16).PadLeft(2, "0").ToUpper
                    _message += Convert.ToString(modbusFunction, 16).PadLeft(2, "0").ToUpper()
                    _message += Convert.ToString(address - 1, 16).PadLeft(4, "0").ToUpper
                    ' Pads with spaces to two characters per register, so with length 2 the text
                    ' "AB" becomes "AB  "; PadRight never shortens longer text.
                    data = data.PadRight(length * 2, Space(1))

                    For Each c As Char In data
                        _message += Hex(Utility.getAsciiCode(_dataType, c)).PadLeft(2, "0")
                    Next
                Case Constants.MODBUS_FUNCTION.PRESET_MULTIPLE_REGISTER
                    _message += Convert.ToString(node, 16).PadLeft(2, "0").ToUpper
                    _message += Convert.ToString(modbusFunction, 16).PadLeft(2, "0").ToUpper
                    _message += Convert.ToString(address - 1, 16).PadLeft(4, "0").ToUpper
                    _message += Convert.ToString(length, 16).PadLeft(4, "0").ToUpper
                    ' The byte count is length * 2, one byte per character, written in two hex
                    ' digits.
                    _message += Convert.ToString(length * 2, 16).PadLeft(2, "0").ToUpper

                    asciiData = Utility.getAsciiString(_dataType, data.PadRight(length * 2, Space(1)))
                    ' Each character goes into the frame as two hex digits, as in the single-register case.
                    For Each c As Char In asciiData
                        _message += Hex(Utility.getAsc(c)).PadLeft(2, "0")
                    Next
            End Select

            ' A single-register frame has no quantity or byte count: address and data feed the sum.
            _crc = If(modbusFunction = Constants.MODBUS_FUNCTION.PRESET_SINGLE_REGISTER, buildCRC(node, modbusFunction, address, 0, 0, Utility.getAsciiString(_dataType, data)), buildCRC(node, modbusFunction, address, length, length * 2, asciiData))
            _message = START_CHAR + _message + Right(Convert.ToString(_crc, 16), 2).PadLeft(2, "0").ToUpper + END_CHARS
            ReDim _buffer(_message.Length - 1)
            charMessage = _message.ToCharArray
            ' Stops before the last two characters, because the CR and LF bytes are assigned
            ' directly after the loop.
            For i = 0 To charMessage.Length - 3
                _buffer(i) = Utility.getAsc(charMessage(i))
            Next
            _buffer(_buffer.Length - 2) = Utility.getAsc(Chr(13))
            _buffer(_buffer.Length - 1) = Utility.getAsc(Chr(10))
            _type = Constants.MODBUS_MESSAGE_TYPE.REQUEST
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Answer parsing. After the colon, the node is read from characters 1–2 and the function from
    ''' characters 3–4, each as two hex digits.
    ''' </summary>
    Public Sub New(message As Byte(), dataType As String)
        Try
            If Not message Is Nothing AndAlso message.Count > 0 Then
                Dim i As Integer
                Dim node As Integer
                Dim modbusFunction As Constants.MODBUS_FUNCTION
                Dim numRegister As Integer
                Dim length As Integer
                _dataType = dataType

                For i = 0 To message.Length - 1
                    _message += Utility.getChr(message(i))
                Next

                node = Utility.convertAsciiToInteger(1, message, 2)
                modbusFunction = Utility.convertAsciiToInteger(3 + numRegister, message, 2)

                Select Case modbusFunction
                    Case Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03, Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04
                        ' For a read answer, characters 5–6 give a count; the value spans that
                        ' count times two characters, starting at offset 7.
                        numRegister = Utility.convertAsciiToInteger(5, message, 2)
                        length = Utility.convertAsciiToInteger(7, message, 2) + 1
                        If _dataType = "SL" Then
                            _data = Utility.convertAsciiToLong(7, message, numRegister * 2)

                            ' SL rewrites the value as 32 binary digits and parses them as Int32,
                            ' so the top bit becomes the sign: &HFFFFFFFE becomes -2.
                            Dim v As String = Convert.ToString(_data, 2).PadLeft(32, "0")
                            _data = Convert.ToInt32(v, 2)
                        ElseIf _dataType = "SI" Then
                            _data = Utility.convertAsciiToLong(7, message, numRegister * 2)

                            ' SI does the same over 16 bits, so &HFFFE becomes -2.
                            Dim v As String = Convert.ToString(_data, 2).PadLeft(16, "0")
                            _data = Convert.ToInt16(v, 2)
                        ElseIf _dataType = "STR" Or _dataType = "STROFF" Then
                            _strData = Utility.convertAsciiToString(7, message, numRegister).Trim()
                        Else
                            _data = Utility.convertAsciiToLong(7, message, numRegister * 2)
                        End If
                    Case Constants.MODBUS_FUNCTION.PRESET_SINGLE_REGISTER
                        ' A preset-single-register echo carries the address at offsets 5–8 and the
                        ' value in four characters from offset 9.
                        numRegister = 2
                        length = 0

                        If _dataType = "SL" Then
                            _data = Utility.convertAsciiToLong(9, message, numRegister * 2)
                            Dim v As String = Convert.ToString(_data, 2).PadLeft(32, "0")
                            _data = Convert.ToInt32(v, 2)
                        ElseIf _dataType = "SI" Then
                            _data = Utility.convertAsciiToLong(9, message, numRegister * 2)
                            Dim v As String = Convert.ToString(_data, 2).PadLeft(16, "0")
                            _data = Convert.ToInt16(v, 2)
                        ElseIf _dataType = "STR" Or _dataType = "STROFF" Then
                            _strData = Utility.convertAsciiToString(9, message, numRegister).Trim()
                        Else
                            _data = Utility.convertAsciiToLong(9, message, numRegister * 2)
                        End If
                End Select

                ' CRC keeps a checksum recomputed from the parsed fields through the four-argument
                ' overload.
                _crc = buildCRC(node, modbusFunction, length, numRegister)
            End If

            ' Runs even when message is Nothing or empty; in that case only Buffer and Type are
            ' set.
            _buffer = message
            _type = Constants.MODBUS_MESSAGE_TYPE.ANSWER
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Sums character codes, keeps the sum modulo 256 and subtracts it from 256: a sum of 260 gives
    ''' 4, then 252. A sum that is a multiple of 256 yields 256, not 0.
    ''' </summary>
    Public Function buildCRC(message As String) As Integer
        Dim crc As Integer = 0
        For i As Integer = 0 To message.Length - 1
            crc += Utility.getAsc(message(i))
        Next
        crc = crc Mod 256
        crc = 256 - crc

        Return crc
    End Function

    ''' <summary>
    ''' Adds the node, the function, both bytes of address - 1 and of length, the byte count and
    ''' each character code. Not crc + 1 then negates the total in two's complement, and callers
    ''' keep only its low byte.
    ''' </summary>
    Public Function buildCRC(node As Integer, modbusFunction As Constants.MODBUS_FUNCTION, address As Integer, length As Integer, nBytes As Integer, message As String) As Integer
        Dim crc As Integer = 0
        Dim CrcAddress As Integer = address - 1
        ' Right of "0000" & Hex keeps four hex digits, which Left and Right then split into high
        ' and low byte for Val.
        Dim stringAddress As String = Right("0000" & Hex(CrcAddress), 4)
        Dim stringLength As String = Right("0000" & Hex(length), 4)
        crc += node
        crc += CInt(modbusFunction)
        crc += Val("&H" & Left(stringAddress, 2))
        crc += Val("&H" & Right(stringAddress, 2))
        crc += Val("&H" & Left(stringLength, 2))
        crc += Val("&H" & Right(stringLength, 2))
        crc += nBytes

        For i As Integer = 0 To message.Length - 1
            crc += Utility.getAsc(message(i))
        Next

        crc = Not crc
        crc += 1

        Return crc
    End Function

    ''' <summary>
    ''' Same negated sum, but without a byte count or text; length is added as one number instead of
    ''' two bytes.
    ''' </summary>
    Public Function buildCRC(node As Integer, modbusFunction As Constants.MODBUS_FUNCTION, address As Integer, length As Integer) As Integer
        Dim crc As Integer = 0
        Dim CrcAddress As Integer = address - 1
        Dim stringAddress As String = Right("0000" & Hex(CrcAddress), 4)

        Return (Not (CInt(crc + node + modbusFunction + Val("&H" & Left(stringAddress, 2)) + Val("&H" & Right(stringAddress, 2))) + length)) + 1
    End Function

    ''' <summary>
    ''' Negated sum of node and function only.
    ''' </summary>
    Public Function buildCRC(node As Integer, modbusFunction As Constants.MODBUS_FUNCTION) As Integer
        Dim crc As Integer = 0
        Return (Not (crc + node + modbusFunction)) + 1
    End Function

    ''' <summary>
    ''' Writes each character of _message as two hex digits followed by a space. If _message is
    ''' Nothing, ToCharArray throws, Nothing is returned, and ToString shows only its label.
    ''' </summary>
    Private Function DataToString() As String
        Dim charMessage() As Char
        Dim stringBuilder As StringBuilder = New StringBuilder
        Try
            charMessage = _message.ToCharArray
            For Each c As Char In charMessage
                stringBuilder.Append(Hex(Utility.getAsc(c)).PadLeft(2, "0"))
                stringBuilder.Append(" ")
            Next
        Catch ex As Exception
            Return Nothing
        End Try

        Return stringBuilder.ToString
    End Function

    Public Overrides Function ToString() As String
        ' Any type other than REQUEST is labelled as an answer.
        If _type = Constants.MODBUS_MESSAGE_TYPE.REQUEST Then
            Return "[Request] " & DataToString()
        Else
            Return "[Answer] " & DataToString()
        End If
    End Function

End Class
