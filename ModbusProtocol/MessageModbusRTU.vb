' Builds and parses Modbus RTU frames, keeping each frame both as a string of byte-valued
' characters and as a byte array. The request constructors put the node and function code first,
' then any address and data fields. They then append the CRC from buildCrc, low byte first, and
' copy the string into Buffer one byte per character. The answer constructor goes the other way:
' it rebuilds the string from received bytes and decodes the payload by DataType into Data or
' StrData. getExpectedLen uses the function and register count given to a request to tell the
' caller how many reply bytes to read.
Imports System.Text
Imports Common

Public Class MessageModbusRTU
    Inherits MessageModbus

    ''' <summary>
    ''' For a request, this is the CRC appended to the frame. For an answer, it is computed from the
    ''' received bytes minus the last two, and is not compared with them here.
    ''' </summary>
    Private _crc As Integer
    Private _message As String
    Private _buffer As Byte()
    Private _data As Long
    Private _type As Constants.MODBUS_MESSAGE_TYPE
    Private _modbusFunction As Constants.MODBUS_FUNCTION
    ''' <summary>
    ''' Register count. It sets the string padding width and the reply size from getExpectedLen. It
    ''' is fixed at 4 for the report-slave-id request.
    ''' </summary>
    Private _length As Int16
    Private _strData As String
    ''' <summary>
    ''' Selects how an answer payload is decoded: "SL" or "SI" for signed 32 or 16 bit, "STR" or
    ''' "STROFF" for text, anything else for an unsigned value.
    ''' </summary>
    Private _dataType As String = String.Empty

    Public ReadOnly Property Message() As String
        Get
            Return _message
        End Get
    End Property

    Public ReadOnly Property Buffer() As Byte()
        Get
            Return _buffer
        End Get
    End Property

    Public ReadOnly Property Type() As Constants.MODBUS_MESSAGE_TYPE
        Get
            Return _type
        End Get
    End Property

    Public ReadOnly Property CRC() As Integer
        Get
            Return _crc
        End Get
    End Property

    Public ReadOnly Property Data() As Long
        Get
            Return _data
        End Get
    End Property

    Public ReadOnly Property DataType() As String
        Get
            Return _dataType
        End Get
    End Property

    Public ReadOnly Property StrData() As String
        Get
            Return _strData
        End Get
    End Property

    Public Sub New(node As Integer, modbusFunction As Constants.MODBUS_FUNCTION)

        Try
            _modbusFunction = modbusFunction
            _length = 4
            Select Case modbusFunction
                Case Constants.MODBUS_FUNCTION.REPORT_SLAVE_ID
                    ' The frame for this function is only the node byte and the function code
                    ' byte; the CRC is added next.
                    _message = getChr(CByte(node)) & getChr(CByte(Integer.Parse(CByte(modbusFunction))))
            End Select

            _crc = buildCrc(_message)
            _message &= LsbMsb(_crc)

            ' The buffer is sized to the character count because each character of the frame
            ' stands for exactly one byte.
            _buffer = CType(Array.CreateInstance(GetType(Byte), _message.Length), Byte())

            Dim car() As Char
            Dim contat As Integer
            car = _message.ToCharArray()
            For contat = 0 To car.Count - 1
                _buffer(contat) = getAsc(car(contat))
            Next

            _type = Constants.MODBUS_MESSAGE_TYPE.REQUEST

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub New(node As Integer, modbusFunction As Constants.MODBUS_FUNCTION, address As Integer, length As Integer, dataType As String)

        Try
            _dataType = dataType
            _modbusFunction = modbusFunction
            _length = CShort(length)
            Select Case modbusFunction
                Case Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03, Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04
                    _message = getChr(CByte(node)) & getChr(CByte(Integer.Parse(CByte(modbusFunction))))
                    ' Addresses are taken as one-based and sent zero-based, high byte first. For
                    ' example, address 100 is sent as 00 63.
                    _message &= MsbLsb(address - 1)
                    _message &= MsbLsb(length)
            End Select

            _crc = buildCrc(_message)
            _message &= LsbMsb(_crc)

            _buffer = CType(Array.CreateInstance(GetType(Byte), _message.Length), Byte())

            Dim car() As Char = _message.ToCharArray()
            For contat = 0 To car.Count - 1
                _buffer(contat) = getAsc(car(contat))
            Next

            _type = Constants.MODBUS_MESSAGE_TYPE.REQUEST

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub New(node As Integer, modbusFunction As Constants.MODBUS_FUNCTION, address As Integer, length As Integer, data As Long, dataType As String)

        Try
            _dataType = dataType
            _modbusFunction = modbusFunction
            _length = CShort(length)
            Select Case modbusFunction
                Case Constants.MODBUS_FUNCTION.PRESET_SINGLE_REGISTER
                    _message = getChr(CByte(node)) & getChr(CByte(Integer.Parse(CByte(modbusFunction))))
                    _message &= MsbLsb(address - 1)
                    ' The value field is two bytes when length is 1 and four bytes otherwise, as
                    ' chosen in MsbLsb6.
                    _message &= MsbLsb6(CInt(data), length)
            End Select

            _crc = buildCrc(_message)
            _message &= LsbMsb(_crc)

            _buffer = CType(Array.CreateInstance(GetType(Byte), _message.Length), Byte())
            Dim car() As Char = _message.ToCharArray()
            For contat = 0 To car.Count - 1
                _buffer(contat) = getAsc(car(contat))
            Next

            _type = Constants.MODBUS_MESSAGE_TYPE.REQUEST

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub New(node As Integer, modbusFunction As Constants.MODBUS_FUNCTION, address As Integer, length As Integer, data As String, dataType As String)

        Try
            _dataType = dataType
            _modbusFunction = modbusFunction
            _length = CShort(length)
            Select Case modbusFunction
                Case Constants.MODBUS_FUNCTION.PRESET_SINGLE_REGISTER
                    _message = getChr(CByte(node)) & getChr(CByte(Integer.Parse(CByte(modbusFunction))))
                    _message &= MsbLsb(address - 1)
                    ' The text is padded with spaces to two characters per register, so length 3
                    ' gives 6 characters. Each character then becomes one byte through
                    ' getAsciiCode for the current data type.
                    data = data.PadRight(_length * 2, Space(1))
                    For Each c As Char In data
                        Dim h As String = Hex(getAsciiCode(_dataType, c)).PadLeft(2, "0")
                        _message &= getChr(CByte(Val("&H" & h)))
                    Next
            End Select

            _crc = buildCrc(_message)
            _message &= LsbMsb(_crc)

            _buffer = CType(Array.CreateInstance(GetType(Byte), _message.Length), Byte())
            Dim car() As Char = _message.ToCharArray()
            For contat = 0 To car.Count - 1
                _buffer(contat) = getAsc(car(contat))
            Next

            _type = Constants.MODBUS_MESSAGE_TYPE.REQUEST

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub New(message() As Byte, dataType As String)

        Try
            If message IsNot Nothing AndAlso message.Count > 0 Then
                Dim contat As Integer
                _dataType = dataType
                For contat = 0 To message.Length - 1
                    _message &= getChr(message(contat))
                Next

                ' The CRC covers everything except the two trailing CRC bytes, so the answer must
                ' be at least two bytes long.
                _crc = buildCrc(_message.Substring(0, _message.Length - 2))

                ' The second byte of the reply is the function code, which picks the payload
                ' layout.
                Select Case CType(message(1), Constants.MODBUS_FUNCTION)
                    Case Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03, Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04
                        ' A read reply carries its byte count at offset 2, and the data starts at
                        ' offset 3.
                        Dim lenData As Integer = message(2)

                        If _dataType = "SL" Then
                            _data = convertToLong(3, message, lenData)
                            Dim bin As String = Convert.ToString(_data, 2).PadLeft(32, "0")
                            ' Padding to 32 binary digits and parsing as Int32 reinterprets the
                            ' raw value as signed. For example, FFFFFFFE becomes -2.
                            _data = Convert.ToInt32(bin, 2)
                        ElseIf _dataType = "SI" Then
                            _data = convertToLong(3, message, lenData)
                            Dim bin As String = Convert.ToString(_data, 2).PadLeft(16, "0")
                            ' Does the same for 16 bits: FFFE becomes -2.
                            _data = Convert.ToInt16(bin, 2)
                        ElseIf _dataType = "STR" Or _dataType = "STROFF" Then
                            _strData = convertToString(3, message, lenData).Trim()
                        Else
                            _data = convertToLong(3, message, lenData)
                        End If

                    Case Constants.MODBUS_FUNCTION.PRESET_SINGLE_REGISTER
                        ' A preset-register reply echoes the two address bytes at offsets 2 and 3,
                        ' so the two value bytes are read from offset 4.
                        Dim lenData As Integer = 2
                        If _dataType = "SL" Then
                            _data = convertToLong(4, message, lenData)
                            Dim bin As String = Convert.ToString(_data, 2).PadLeft(32, "0")
                            _data = Convert.ToInt32(bin, 2)
                        ElseIf _dataType = "SI" Then
                            _data = convertToLong(4, message, lenData)
                            Dim bin As String = Convert.ToString(_data, 2).PadLeft(16, "0")
                            _data = Convert.ToInt16(bin, 2)
                        ElseIf _dataType = "STR" Or _dataType = "STROFF" Then
                            _strData = convertToString(4, message, lenData).Trim()
                        Else
                            _data = convertToLong(4, message, lenData)
                        End If

                End Select

            End If

            ' Even a null or empty message is stored and marked as an answer, with Data, StrData
            ' and CRC left at their defaults.
            _buffer = message
            _type = Constants.MODBUS_MESSAGE_TYPE.ANSWER
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Returns the low 16 bits of v as two characters, high byte first. Right keeps only the last
    ''' four hex digits, so -1 gives FF FF.
    ''' </summary>
    Private Function MsbLsb(v As Integer) As String
        Dim result As String
        Dim sb As StringBuilder

        Try
            sb = New StringBuilder()
            result = Right("0000" & Hex(v), 4)
            sb.Append(getChr(CByte(Val("&H" & Left(result, 2)))))
            sb.Append(getChr(CByte(Val("&H" & Right(result, 2)))))
        Catch ex As Exception
            sb = Nothing
        End Try

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Length 1 gives two bytes, as in MsbLsb. Any other length gives the low 32 bits as four
    ''' bytes, high first; for example, 12345678 hex gives 12 34 56 78.
    ''' </summary>
    Private Function MsbLsb6(v As Integer, length As Integer) As String
        Dim result As String
        Dim sb As StringBuilder

        Try
            sb = New StringBuilder()
            If length = 1 Then
                result = Right("0000" & Hex(v), 4)
                sb.Append(getChr(CByte(Val("&H" & Left(result, 2)))))
                sb.Append(getChr(CByte(Val("&H" & Right(result, 2)))))
            Else
                result = Right("00000000" & Hex(v), 8)
                sb.Append(getChr(CByte(Val("&H" & result.Substring(0, 2)))))
                sb.Append(getChr(CByte(Val("&H" & result.Substring(2, 2)))))
                sb.Append(getChr(CByte(Val("&H" & result.Substring(4, 2)))))
                sb.Append(getChr(CByte(Val("&H" & result.Substring(6, 2)))))
            End If
        Catch ex As Exception
            sb = Nothing
        End Try

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Byte order is reversed from MsbLsb, as the RTU CRC needs: a CRC of 1234 hex is sent as 34
    ''' then 12.
    ''' </summary>
    Private Function LsbMsb(v As Integer) As String
        Dim result As String
        Dim sb As StringBuilder

        Try
            sb = New StringBuilder()
            result = Right("0000" & Hex(v), 4)
            sb.Append(getChr(CByte(Val("&H" & Right(result, 2)))))
            sb.Append(getChr(CByte(Val("&H" & Left(result, 2)))))
        Catch ex As Exception
            sb = Nothing
        End Try

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Computes the Modbus CRC-16: the register starts at FFFF, and for each bit a set low bit
    ''' means shift right and then XOR with A001. An empty string returns FFFF.
    ''' </summary>
    Public Function buildCrc(s As String) As Integer
        Dim I As Integer
        Dim j As Integer
        Dim crc As Integer

        crc = &HFFFFI

        ' Mid$ is one-based, so the loop runs from 1 to Len(s).
        For I = 1 To Len(s)
            crc = crc Xor getAsc(CChar(Mid$(s, I, 1)))
            For j = 0 To 7
                Dim parity As Boolean = (crc And 1) <> 0
                ' Clearing bit 0 first makes the division by 2 exact, so the conversion back to
                ' Integer cannot round and the result is a true right shift.
                crc = crc And &HFFFE
                crc = crc / 2
                ' Masking to 15 bits leaves the top bit clear after the shift, as a logical shift
                ' of a 16-bit value would.
                crc = crc And &H7FFF
                If parity Then crc = crc Xor &HA001
            Next j
        Next I

        buildCrc = crc
    End Function

    ''' <summary>
    ''' Renders the frame as two-digit hex bytes, each followed by a space, for example "01 03 00 63
    ''' ".
    ''' </summary>
    Private Function DataToString() As String
        Dim sb As New StringBuilder()

        Try
            For Each c In _message.ToCharArray()
                sb.Append(Hex(getAsc(c)).PadLeft(2, "0"))
                sb.Append(" ")
            Next
        Catch ex As Exception
            Return Nothing
        End Try

        Return sb.ToString()
    End Function

    Public Overrides Function ToString() As String

        If _type = Constants.MODBUS_MESSAGE_TYPE.REQUEST Then
            Return "[Request] " & DataToString()
        Else
            Return "[Answer] " & DataToString()
        End If
    End Function

    ''' <summary>
    ''' Gives the reply length as slave address, function code, payload and a two-byte CRC. A read
    ''' of 2 registers expects 5 + 4 = 9 bytes: node, function, count, four data bytes and CRC. A
    ''' preset of 1 register expects 6 + 2 = 8. Unknown functions give 0.
    ''' </summary>
    Public Overrides Function getExpectedLen() As Byte

        Select Case _modbusFunction

            Case Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04, Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03
                Return CByte(5 + (2 * _length))
            Case Constants.MODBUS_FUNCTION.PRESET_SINGLE_REGISTER
                Return CByte(6 + (2 * _length))
            Case Constants.MODBUS_FUNCTION.REPORT_SLAVE_ID
                Return 9
            Case Else
                Return 0
        End Select
    End Function
End Class
