''' <summary>
''' Builds Modbus TCP request frames and parses response frames for a small set of function codes. A
''' request comes from one of the field-setting constructors, followed by setting
''' TransactionIdentifier. That setter assembles the frame as a character string in _message
''' (header, unit, function, address, then quantity or data) and copies it into _buffer byte by
''' byte. A response comes from the constructor taking a byte array, which keeps the raw bytes,
''' reads the function code at offset 7 and decodes the value into Data or StrData according to the
''' data type text. getExpectedLen gives the response size a caller should wait for, and ToString
''' renders the frame as hex.
''' </summary>
Public Class MessageModbusTCP
    Inherits MessageModbus

    Private _node As Integer
    Private _modbusFunction As Constants.MODBUS_FUNCTION
    Private _address As Integer
    Private _length As Integer
    Private _transactionIdentifier As Integer
    Private _message As String
    Private _buffer() As Byte
    ''' <summary>
    ''' Holds the value written by PRESET_SINGLE_REGISTER requests, or the decoded numeric value of
    ''' an answer.
    ''' </summary>
    Private _data As Long
    Private _type As Constants.MODBUS_MESSAGE_TYPE
    ''' <summary>
    ''' Holds the text written by PRESET_MULTIPLE_REGISTER requests, or the decoded text of an
    ''' answer whose data type is "STR" or "STROFF".
    ''' </summary>
    Private _strData As String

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

    Public ReadOnly Property Data() As Long
        Get
            Return _data
        End Get
    End Property

    ''' <summary>
    ''' Setting this property is what builds the request, so node, function, address, length and
    ''' data must already be set by a constructor.
    ''' </summary>
    Public Property TransactionIdentifier() As Integer
        Get
            Return _transactionIdentifier
        End Get

        Set(value As Integer)
            Try
                _transactionIdentifier = value

                ' Each case starts with the Modbus TCP header: transaction id, protocol id 0, and
                ' the count of bytes that follow, then unit and function. For reads that count is
                ' 6: unit, function, two address bytes and two quantity bytes.
                Select Case _modbusFunction
                    Case Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03, Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04

                        _message = MsbLsb(_transactionIdentifier)
                        _message += MsbLsb(0)
                        _message += MsbLsb(6)
                        _message += getChr(Integer.Parse(_node)) + getChr(Integer.Parse(_modbusFunction))
                        ' Subtracting 1 turns the caller's 1-based address into the zero-based
                        ' wire address, so address 1 goes out as 00 00.
                        _message += MsbLsb(_address - 1)
                        _message += MsbLsb(_length)

                    Case Constants.MODBUS_FUNCTION.PRESET_SINGLE_REGISTER

                        _message = MsbLsb(_transactionIdentifier)
                        _message += MsbLsb(0)
                        ' Four bytes cover unit, function and address, and each register adds two.
                        ' Length 1 gives 6 and length 2 gives 8, matching the 2 or 4 value bytes
                        ' MsbLsb6 writes.
                        _message += MsbLsb(4 + (_length * 2))
                        _message += getChr(Integer.Parse(_node)) + getChr(Integer.Parse(_modbusFunction))
                        _message += MsbLsb(_address - 1)
                        _message += MsbLsb6(Data, _length)

                    Case Constants.MODBUS_FUNCTION.PRESET_MULTIPLE_REGISTER

                        _message = MsbLsb(_transactionIdentifier)
                        _message += MsbLsb(0)
                        ' Seven adds the two quantity bytes and the one byte-count byte. Three
                        ' registers give 7 + 6 = 13.
                        _message += MsbLsb(7 + (_length * 2))
                        _message += getChr(Integer.Parse(_node)) + getChr(Integer.Parse(_modbusFunction))
                        _message += MsbLsb(_address - 1)
                        _message += MsbLsb(_length) + getChr(_length * 2)

                        ' The constructor pads this text with spaces to length * 2 characters, and
                        ' each character becomes one data byte, which fills the registers.
                        Dim strData As String = _strData
                        Dim hexValue As String
                        For Each c As Char In strData
                            'convierto a hex
                            hexValue = Hex(getAsciiCode(_dataType, c)).PadLeft(2, "0")
                            _message += getChr(Val("&H" & hexValue))
                        Next

                    Case Constants.MODBUS_FUNCTION.REPORT_SLAVE_ID

                        _message = MsbLsb(_transactionIdentifier)
                        _message += MsbLsb(0)
                        _message += MsbLsb(2)
                        _message += getChr(Integer.Parse(_node)) + getChr(Integer.Parse(_modbusFunction))
                End Select

                ' Each character of _message stands for one frame byte, so the buffer has the same
                ' length as the string.
                ReDim _buffer(_message.Length - 1)
                Dim chars() As Char = _message.ToCharArray()
                For c As Integer = 0 To (chars.Count - 1)
                    _buffer(c) = getAsc(chars(c))
                Next

                _type = Constants.MODBUS_MESSAGE_TYPE.REQUEST
            Catch ex As Exception
                Throw ex
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Chooses how answers are decoded: "SL" and "SI" give signed values, "STR" and "STROFF" give
    ''' text, and any other value gives the unsigned number.
    ''' </summary>
    Private _dataType As String = String.Empty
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

    ''' <summary>
    ''' Suits REPORT_SLAVE_ID, the one request built from only node and function.
    ''' </summary>
    Public Sub New(node As Integer, modbusFunction As Constants.MODBUS_FUNCTION)
        MyBase.New()

        _node = node
        _modbusFunction = modbusFunction
    End Sub

    Public Sub New(node As Integer, modbusFunction As Constants.MODBUS_FUNCTION, address As Integer, length As Integer, dataType As String)
        MyBase.New()

        _node = node
        _modbusFunction = modbusFunction
        _address = address
        _length = length
        _dataType = dataType
    End Sub

    Public Sub New(node As Integer, modbusFunction As Constants.MODBUS_FUNCTION, address As Integer, length As Integer,
                   data As Long, dataType As String)
        MyBase.New()

        _node = node
        _modbusFunction = modbusFunction
        _address = address
        _length = length
        _data = data
        _dataType = dataType
    End Sub

    ''' <summary>
    ''' PadRight only lengthens the text. For example, "AB" with length 2 becomes "AB" plus two
    ''' spaces.
    ''' </summary>
    Public Sub New(node As Integer, modbusFunction As Constants.MODBUS_FUNCTION, address As Integer, length As Integer,
                   strData As String, dataType As String)
        MyBase.New()

        _node = node
        _modbusFunction = modbusFunction
        _address = address
        _length = length
        _strData = strData.PadRight(length * 2, Space(1))
        _dataType = dataType
    End Sub

    ''' <summary>
    ''' Parses a received frame. An empty or Nothing array skips decoding but is still stored and
    ''' marked as an answer.
    ''' </summary>
    Public Sub New(message() As Byte, dataType As String)
        MyBase.New()

        Try
            If message IsNot Nothing AndAlso message.Count > 0 Then
                _dataType = dataType
                For c As Integer = 0 To (message.Length - 1)
                    _message += getChr(message(c))
                Next

                ' Bytes 0 to 6 are the Modbus TCP header, so the function code is at offset 7.
                Dim modbusFunction As Constants.MODBUS_FUNCTION = message(7)
                Select Case modbusFunction
                    Case Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03, Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04
                        ' In a read response, byte 8 is the data byte count and the register data
                        ' starts at byte 9.
                        Dim byteCount As Integer = message(8)
                        If _dataType = "SL" Then
                            _data = convertToLong(9, message, byteCount)
                            ' Padding to 32 bits and parsing as Int32 turns the top bit into a
                            ' sign. For example, FFFFFFFE (4294967294) becomes -2.
                            Dim b As String = Convert.ToString(_data, 2).PadLeft(32, "0")
                            _data = Convert.ToInt32(b, 2)
                        ElseIf _dataType = "SI" Then
                            _data = convertToLong(9, message, byteCount)
                            ' This is the same idea with 16 bits, so FFFE (65534) becomes -2.
                            Dim b As String = Convert.ToString(_data, 2).PadLeft(16, "0")
                            _data = Convert.ToInt16(b, 2)
                        ElseIf _dataType = "STR" Or _dataType = "STROFF" Then
                            _strData = convertToString(9, message, byteCount).Trim()
                        Else
                            _data = convertToLong(9, message, byteCount)
                        End If
                    Case (Constants.MODBUS_FUNCTION.PRESET_SINGLE_REGISTER)
                        ' The write response echoes the address in bytes 8 and 9, so the two value
                        ' bytes start at offset 10.
                        Dim byteCount As Integer = 2
                        If _dataType = "SL" Then
                            _data = convertToLong(10, message, byteCount)
                            Dim b As String = Convert.ToString(_data, 2).PadLeft(32, "0")
                            _data = Convert.ToInt32(b, 2)
                        ElseIf _dataType = "SI" Then
                            _data = convertToLong(10, message, byteCount)
                            Dim b As String = Convert.ToString(_data, 2).PadLeft(16, "0")
                            _data = Convert.ToInt16(b, 2)
                        ElseIf _dataType = "STR" Or _dataType = "STROFF" Then
                            _strData = convertToString(10, message, byteCount).Trim()
                        Else
                            _data = convertToLong(10, message, byteCount)
                        End If
                End Select
            End If

            _buffer = message
            _type = Constants.MODBUS_MESSAGE_TYPE.ANSWER
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes the low 16 bits of v as two characters, high byte first. For 300, Hex gives "12C",
    ''' which pads to "012C" and yields bytes 01 2C. For -1, the last four digits are "FFFF".
    ''' </summary>
    Private Function MsbLsb(v As Integer) As String
        Dim l As Text.StringBuilder
        Try
            l = New Text.StringBuilder
            Dim hexValue As String = Right("0000" & Hex(v), 4)
            l.Append(getChr(Val("&H" & Left(hexValue, 2))))
            l.Append(getChr(Val("&H" & Right(hexValue, 2))))
        Catch ex As Exception
            l = Nothing
        End Try
        Return l.ToString
    End Function

    ''' <summary>
    ''' With length 1 it writes two bytes, like MsbLsb. Otherwise it writes four bytes, high word
    ''' first: 70000 becomes "00011170", which gives 00 01 11 70.
    ''' </summary>
    Private Function MsbLsb6(v As Integer, length As Integer) As String
        Dim l As Text.StringBuilder
        Try
            l = New Text.StringBuilder
            If (length = 1) Then
                Dim hexValue As String = Right("0000" & Hex(v), 4)
                l.Append(getChr(Val("&H" & Left(hexValue, 2))))
                l.Append(getChr(Val("&H" & Right(hexValue, 2))))
            Else
                Dim hexValue As String = Right("00000000" & Hex(v), 8)
                l.Append(getChr(Val("&H" & hexValue.Substring(0, 2))))
                l.Append(getChr(Val("&H" & hexValue.Substring(2, 2))))
                l.Append(getChr(Val("&H" & hexValue.Substring(4, 2))))
                l.Append(getChr(Val("&H" & hexValue.Substring(6, 2))))
            End If
        Catch ex As Exception
            l = Nothing
        End Try
        Return l.ToString
    End Function

    ''' <summary>
    ''' Writes the same two bytes as MsbLsb but in reverse order, low byte first: 300 gives 2C 01.
    ''' </summary>
    Private Function LsbMsb(v As Integer) As String
        Dim l As Text.StringBuilder
        Try
            l = New Text.StringBuilder
            Dim hexValue As String = Right("0000" & Hex(v), 4)
            l.Append(getChr(Val("&H" & Right(hexValue, 2))))
            l.Append(getChr(Val("&H" & Left(hexValue, 2))))
        Catch ex As Exception
            l = Nothing
        End Try
        Return l.ToString
    End Function

    ''' <summary>
    ''' Prints each frame character as two hex digits followed by a space. For example, bytes 0 and
    ''' 1 give "00 01 ".
    ''' </summary>
    Private Function DataToString() As String
        Dim s As New Text.StringBuilder
        Try
            Dim c() As Char = _message.ToCharArray
            For Each x As Char In c
                s.Append(Hex(getAsc(x)).PadLeft(2, "0"))
                s.Append(" ")
            Next
        Catch ex As Exception
            Return Nothing
        End Try

        Return s.ToString()
    End Function

    Public Overrides Function ToString() As String
        If _type = Constants.MODBUS_MESSAGE_TYPE.REQUEST Then
            Return "[Request] " & DataToString()
        Else
            Return "[Answer] " & DataToString()
        End If
    End Function

    ''' <summary>
    ''' Returns the byte size of the expected response. Reads expect 9 header bytes (header,
    ''' function, byte count) plus two per register. Single-register writes expect 10 bytes (header,
    ''' function, address) plus two per register.
    ''' </summary>
    Public Overrides Function getExpectedLen() As Byte
        Select Case _modbusFunction
            Case Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03,
                 Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04
                ' The result is converted to Byte, so a total above 255 (more than 123 registers
                ' here) raises an overflow.
                Return 9 + (2 * _length)

            Case Constants.MODBUS_FUNCTION.PRESET_SINGLE_REGISTER
                Return 10 + (2 * _length)

            Case Constants.MODBUS_FUNCTION.REPORT_SLAVE_ID
                Return 13

            ' Any other function gives 0, meaning the expected size is not known from this class.
            Case Else
                Return 0
        End Select
    End Function

End Class
