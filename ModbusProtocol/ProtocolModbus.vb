' Builds and decodes Modbus frames in three framings, RTU, ASCII and TCP, around one body string
' of node address, function code and data, where each character carries one byte. A request object
' comes from the protocol-only constructor and is then filled by one create method, which also
' records the expected answer length. Reading a Message or Buffer property of the matching framing
' then wraps the body in a CRC, in an LRC with start and end characters, or in an MBAP header, and
' does so again on every read. An answer object comes from the received bytes, the protocol and a
' format string; the constructor finds the function code at that framing's offset and stores a
' number in Data, text in StrData or a payload slice in Buffer. The _buffer field is shared by
' both roles: the Buffer* properties overwrite it, and getDataValue and Is21F7_02 read whatever it
' held last.
Imports log4net
Imports System.Text

Public Class ProtocolModbus

    ''' <summary>
    ''' These are public fields rather than constants, so a caller can change the ASCII frame
    ''' delimiters; MessageASCII reads them on every call.
    ''' </summary>
    Public START_CHAR As String = ":"
    Public END_CHARS As String = vbCrLf

    Public Event CRCEvent(ByVal message As String)

    Private _log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' _message holds the frame body without any framing, one character per byte. The create
    ''' methods rebuild it and the answer constructor fills it from the received bytes; every
    ''' Message property and DataToString start from it.
    ''' </summary>
    Private _message As String = String.Empty
    ''' <summary>
    ''' This field serves both roles. Each Buffer* property replaces it with the full framed
    ''' request. The answer constructor sets it to the received bytes or, for some functions and the
    ''' BUFFER format, to just the payload.
    ''' </summary>
    Private _buffer() As Byte
    ''' <summary>
    ''' _data and _strData are written only by the answer constructor, which fills one or the other
    ''' depending on the format string; the one not chosen keeps its earlier value.
    ''' </summary>
    Private _data As Long
    Private _strData As String

    Private _modbusProtocol As Constants.MODBUS_PROTOCOL
    Private _type As Constants.MODBUS_MESSAGE_TYPE
    Private _format As String = String.Empty

    Private _node As Integer

    Private _modbusFunction As Constants.MODBUS_FUNCTION

    Private _address As Integer
    Private _registerNumber As Integer

    Private _transactionIdentifier As Integer

    ''' <summary>
    ''' It stays 0 until a create method runs. No create method sets it for ASCII, so in that
    ''' framing it keeps its last value.
    ''' </summary>
    Private _expectedLen As Integer = 0

    '########################################
    'Proprieta
    '########################################
    Public ReadOnly Property MessageRTU() As String
        Get
            Dim msg As String = _message
            ' The CRC is computed over the unframed body on each read, so a later create call
            ' shows up on the next read. The two CRC bytes come from LsbMsb, which writes the
            ' bytes of Utility.fromUIToBytes in reverse index order.
            Dim crc As Integer = Me.buildCrc(msg)
            msg += Me.LsbMsb(crc)
            Return msg
        End Get
    End Property

    Public ReadOnly Property MessageASCII() As String
        Get
            Dim _asciiMessage As String = String.Empty
            Dim buffer As Char() = _message.ToCharArray
            Dim bufferbyte As Byte() = New Byte((buffer.Length) - 1) {}
            For i As Integer = 0 To buffer.Count() - 1

                ' Each body character becomes two lowercase hex digits, because Convert.ToString
                ' with base 16 yields lowercase; the bytes 01 03 become the text 0103.
                _asciiMessage += Convert.ToString(Utility.getAsc(buffer(i)), 16).PadLeft(2, "0")
                ' The raw byte values are kept alongside the hex text because the LRC is summed
                ' over the bytes, not over the text.
                bufferbyte(i) = Utility.getAsc(buffer(i))

            Next

            Dim lrc As Integer = Me.buildLrc(bufferbyte)
            ' Right keeps the last two hex digits of the LRC, which is its low byte even when the
            ' value is negative. For bytes 01 03 the sum is 4 and buildLrc returns -4, whose hex
            ' is fffffffc. That gives FC and the frame :0103FC followed by END_CHARS.
            _asciiMessage = Me.START_CHAR + _asciiMessage + Right((Convert.ToString(lrc, 16)), 2).PadLeft(2, "0").ToUpper + Me.END_CHARS
            Return _asciiMessage
        End Get
    End Property

    Public ReadOnly Property MessageTCP() As String
        Get
            ' Prepends the 6-byte MBAP header as three big-endian 16-bit fields:
            ' TransactionIdentifier, a zero protocol identifier, and the body length, which counts
            ' the node byte as the unit identifier. With TransactionIdentifier 5 and a 6-byte body
            ' the header is 00 05 00 00 00 06; no CRC is added.
            Dim msg As String = MsbLsb(TransactionIdentifier, 1) + Me.MsbLsb(0, 1) + MsbLsb(_message.Length, 1) + _message
            Return msg
        End Get
    End Property

    Public ReadOnly Property BufferRTU() As Byte()
        Get
            ' The three Buffer properties share one pattern. Each builds the framed string, copies
            ' it character by character into a new byte array, and stores that array in _buffer as
            ' well as returning it. Reading any of them therefore discards whatever _buffer held,
            ' including an answer's payload.
            Dim whole_spvp As String = Me.MessageRTU
            _buffer = Array.CreateInstance(GetType(Byte), whole_spvp.Length)
            Dim buffer_char As Char() = whole_spvp.ToCharArray
            For i = 0 To buffer_char.Count - 1
                _buffer(i) = Utility.getAsc(buffer_char(i))
            Next
            Return _buffer
        End Get
    End Property

    Public ReadOnly Property BufferASCII() As Byte()
        Get
            Dim whole_spvp As String = Me.MessageASCII
            _buffer = Array.CreateInstance(GetType(Byte), whole_spvp.Length)
            Dim buffer_char As Char() = whole_spvp.ToCharArray
            For i = 0 To buffer_char.Count - 1
                _buffer(i) = Utility.getAsc(buffer_char(i))
            Next
            Return _buffer
        End Get
    End Property

    Public ReadOnly Property BufferTCP() As Byte()
        Get
            Dim whole_spvp As String = Me.MessageTCP
            _buffer = Array.CreateInstance(GetType(Byte), whole_spvp.Length)
            Dim buffer_char As Char() = whole_spvp.ToCharArray
            For i = 0 To buffer_char.Count - 1
                _buffer(i) = Utility.getAsc(buffer_char(i))
            Next
            Return _buffer
        End Get
    End Property

    Public ReadOnly Property Data() As Long
        Get
            Return _data
        End Get
    End Property

    Public ReadOnly Property StrData() As String
        Get
            Return _strData
        End Get
    End Property

    ''' <summary>
    ''' Only MessageTCP reads this value and no create method sets it, so set it before reading
    ''' MessageTCP or BufferTCP.
    ''' </summary>
    Public Property TransactionIdentifier() As Integer
        Get
            Return _transactionIdentifier
        End Get
        Set(ByVal value As Integer)
            _transactionIdentifier = value
        End Set
    End Property

    Public ReadOnly Property Format() As String
        Get
            Return _format
        End Get
    End Property

    ''' <summary>
    ''' Returns _buffer as it stands. For an answer this is the raw received frame or the extracted
    ''' payload; after any Buffer* read it is the last framed request.
    ''' </summary>
    Public ReadOnly Property Buffer() As Byte()
        Get
            Return _buffer
        End Get
    End Property

    Public ReadOnly Property ModbusProtocol() As Constants.MODBUS_PROTOCOL
        Get
            Return _modbusProtocol
        End Get
    End Property

    Public ReadOnly Property ModbusFunction() As Constants.MODBUS_FUNCTION
        Get
            Return _modbusFunction
        End Get
    End Property

    ''' <summary>
    ''' The offsets point at the low byte of the first data register in each framing; 48 and 50 are
    ''' the ASCII codes of '0' and '2'. Any out-of-range index returns False.
    ''' </summary>
    Public ReadOnly Property Is21F7_02() As Boolean
        Get
            Dim rit As Boolean = False
            Try
                Select Case Me.ModbusProtocol
                    Case Constants.MODBUS_PROTOCOL.ASCII
                        ' And, not AndAlso, is used here, so both indices are read. A 10-byte
                        ' ASCII buffer therefore throws on index 10 and yields False even when
                        ' index 9 matches.
                        If _buffer(9) = 48 And _buffer(10) = 50 Then rit = True
                    Case Constants.MODBUS_PROTOCOL.RTU
                        If _buffer(4) = 2 Then rit = True
                    Case Constants.MODBUS_PROTOCOL.TCP
                        If _buffer(10) = 2 Then rit = True
                End Select
            Catch ex As Exception
                ' A _buffer that is Nothing also throws inside the Try, and this catch turns that
                ' into False as well.
                rit = False
            End Try
            Return rit
        End Get
    End Property

    '########################################
    'Costruttore
    '########################################
    Public Sub New(ByVal modbusProtocol As Constants.MODBUS_PROTOCOL)
        ' A request starts with an empty body, so one create method must run before any Message or
        ' Buffer property is read. Otherwise the RTU frame is just the CRC of an empty string.
        Me._modbusProtocol = modbusProtocol
        Me._type = Constants.MODBUS_MESSAGE_TYPE.REQUEST
    End Sub


    Public Sub New(ByVal message As Byte(), ByVal modbusProtocol As Constants.MODBUS_PROTOCOL, ByVal format As String)
        Try
            ' _buffer first refers to the caller's array, so Buffer returns the raw frame unless a
            ' branch below replaces it.
            Me._modbusProtocol = modbusProtocol
            Me._type = Constants.MODBUS_MESSAGE_TYPE.ANSWER
            Me._buffer = message
            Me._format = format
            'Converto il buffer in char e lo accodo per formare la stringa
            For i As Integer = 0 To message.Length - 1
                ' The whole frame, including CRC, LRC or MBAP header, is copied into _message so
                ' that ToString shows the received bytes.
                Me._message += Utility.getChr(message(i))
            Next
            If Me._modbusProtocol = Constants.MODBUS_PROTOCOL.RTU Then
                If message IsNot Nothing AndAlso message.Count > 0 Then
                    ' In RTU the node address is byte 0 and the function code is byte 1. The byte
                    ' goes into the enum without a range check, so an unknown code matches no Case
                    ' and leaves Data, StrData and the payload untouched.
                    Me._modbusFunction = message(1)

                    'Imposto i dati di risposta senza elaborarli
                    Select Case Me.ModbusFunction
                        Case Constants.MODBUS_FUNCTION.PRESET_MULTIPLE_REGISTER
                            'Questa risposta è vuota
                        Case Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03
                            ' Byte 2 is the byte count of a read answer and the registers start at
                            ' byte 3; two registers give count 4 with data at bytes 3 to 6.
                            Dim length As Integer = message(2)
                            If Me._format = "SL" Then
                                ' SL reads the value as a 32-bit two's complement number: it is
                                ' written out as 32 binary digits and parsed back with
                                ' Convert.ToInt32, so 0xFFFFFFFE becomes -2. A value wider than 32
                                ' bits gives more than 32 digits, and Convert.ToInt32 throws.
                                Me._data = Utility.convertToLong(3, message, length)
                                Dim buffer As String = Convert.ToString(Me._data, 2).PadLeft(32, "0")
                                Me._data = Convert.ToInt32(buffer, 2)
                            ElseIf Me._format = "SI" Then
                                ' SI does the same at 16 bits, so 0xFFFE becomes -2; a value above
                                ' 0xFFFF has 17 or more digits and makes Convert.ToInt16 throw.
                                Me._data = Utility.convertToLong(3, message, length)
                                Dim buffer As String = Convert.ToString(Me._data, 2).PadLeft(16, "0")
                                Me._data = Convert.ToInt16(buffer, 2)
                            ElseIf Me._format = "STR" Or Me._format = "STROFF" Then
                                Me._strData = Utility.convertToString(3, message, length).Trim
                            ElseIf format = "BUFFER" Then
                                ' The BUFFER payload drops the three leading bytes (node,
                                ' function, byte count) and the two trailing CRC bytes, so a
                                ' 9-byte answer to a two-register read leaves 4 bytes.
                                Me._buffer = New Byte((message.Count - 5) - 1) {}
                                Array.ConstrainedCopy(message, 3, Me._buffer, 0, message.Count - 5)
                            Else
                                ' Any other format string, including an empty one, yields the
                                ' unsigned value.
                                Me._data = Utility.convertToLong(3, message, length)
                            End If
                        Case Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04
                            ' This decoding matches function 03 exactly; the two cases differ only
                            ' in the function code.
                            Dim length As Integer = message(2)
                            If Me._format = "SL" Then
                                Me._data = Utility.convertToLong(3, message, length)
                                Dim buffer As String = Convert.ToString(Me._data, 2).PadLeft(32, "0")
                                Me._data = Convert.ToInt32(buffer, 2)
                            ElseIf Me._format = "SI" Then
                                Me._data = Utility.convertToLong(3, message, length)
                                Dim buffer As String = Convert.ToString(Me._data, 2).PadLeft(16, "0")
                                Me._data = Convert.ToInt16(buffer, 2)
                            ElseIf Me._format = "STR" Or Me._format = "STROFF" Then
                                Me._strData = Utility.convertToString(3, message, length).Trim
                            ElseIf format = "BUFFER" Then
                                Me._buffer = New Byte((message.Count - 5) - 1) {}
                                Array.ConstrainedCopy(message, 3, Me._buffer, 0, message.Count - 5)
                            Else
                                Me._data = Utility.convertToLong(3, message, length)
                            End If
                        Case Constants.MODBUS_FUNCTION.PRESET_SINGLE_REGISTER
                            ' The answer to a single-register write echoes the request. The
                            ' written value therefore sits after node, function and the two
                            ' address bytes, at byte 4, and is always read as two bytes.
                            Dim length As Integer = 2
                            If Me._format = "SL" Then
                                Me._data = Utility.convertToLong(4, message, length)
                                Dim buffer As String = Convert.ToString(Me._data, 2).PadLeft(32, "0")
                                Me._data = Convert.ToInt32(buffer, 2)
                            ElseIf Me._format = "SI" Then
                                Me._data = Utility.convertToLong(4, message, length)
                                Dim buffer As String = Convert.ToString(Me._data, 2).PadLeft(16, "0")
                                Me._data = Convert.ToInt16(buffer, 2)
                            ElseIf Me._format = "STR" Or Me._format = "STROFF" Then
                                Me._strData = Utility.convertToString(4, message, length).Trim
                            Else
                                Me._data = Utility.convertToLong(4, message, length)
                            End If
                        Case Constants.MODBUS_FUNCTION.READ_OR_WRITE_REGISTER
                            ' For functions 23 and 17 the byte count at index 2 gives the payload
                            ' length, and _buffer becomes exactly those bytes, without header or
                            ' CRC. A frame shorter than 3 plus the count makes ConstrainedCopy
                            ' throw.
                            Dim length As Integer = message(2)
                            Me._buffer = New Byte(length - 1) {}
                            Array.ConstrainedCopy(message, 3, Me._buffer, 0, length)
                        Case Constants.MODBUS_FUNCTION.REPORT_SLAVE_ID
                            Dim length As Integer = message(2)
                            Me._buffer = New Byte(length - 1) {}
                            Array.ConstrainedCopy(message, 3, Me._buffer, 0, length)
                    End Select
                End If
            ElseIf Me._modbusProtocol = Constants.MODBUS_PROTOCOL.ASCII Then
                If message IsNot Nothing AndAlso message.Count > 0 Then
                    ' Index 0 holds the ':' start character, so fields begin at index 1 and each
                    ' byte takes two hex characters: node at 1-2, function at 3-4, byte count at
                    ' 5-6, data from 7.
                    Dim startIndx As Integer = 1
                    Dim slave As Integer = Utility.convertAsciiToInteger(startIndx, message, 2)
                    Me._modbusFunction = Utility.convertAsciiToInteger(startIndx + 2, message, 2)
                    Select Case Me.ModbusFunction
                        Case Constants.MODBUS_FUNCTION.PRESET_MULTIPLE_REGISTER
                            'Questo è vuoto
                        Case Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03, Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04
                            'Elaborazione del messaggio
                            Dim length As Integer = Utility.convertAsciiToInteger(startIndx + 4, message, 2)
                            Dim contatore As Integer = Utility.convertAsciiToInteger(startIndx + 6, message, 2) + 1
                            ' For the numeric formats the byte count is doubled, because each data
                            ' byte is two hex characters in the frame.
                            If Me._format = "SL" Then
                                Me._data = Utility.convertAsciiToLong(7, message, length * 2)
                                Dim buffer As String = Convert.ToString(Me._data, 2).PadLeft(32, "0")
                                Me._data = Convert.ToInt32(buffer, 2)
                            ElseIf Me._format = "SI" Then
                                Me._data = Utility.convertAsciiToLong(7, message, length * 2)
                                Dim buffer As String = Convert.ToString(Me._data, 2).PadLeft(16, "0")
                                Me._data = Convert.ToInt16(buffer, 2)
                            ElseIf Me._format = "STR" Or Me._format = "STROFF" Then
                                Me._strData = Utility.convertAsciiToString(7, message, length).Trim
                            ElseIf format = "BUFFER" Then
                                ' 11 is the number of non-payload characters in an ASCII answer:
                                ' ':' (1), node, function and byte count (6), LRC (2) and CR LF
                                ' (2). A 19-character frame passes 8 characters to
                                ' convertAsciiToBuffer.
                                Me._buffer = Utility.convertAsciiToBuffer(message, 7, message.Count - 11)
                            Else
                                Me._data = Utility.convertAsciiToLong(7, message, length * 2)
                            End If
                        Case Constants.MODBUS_FUNCTION.PRESET_SINGLE_REGISTER
                            Dim length As Integer = 2
                            If Me._format = "SL" Then
                                ' The echoed value starts at character 9: the ':' plus node,
                                ' function and the two address bytes at two characters each.
                                Me._data = Utility.convertAsciiToLong(9, message, length * 2)
                                Dim buffer As String = Convert.ToString(Me._data, 2).PadLeft(32, "0")
                                Me._data = Convert.ToInt32(buffer, 2)
                            ElseIf Me._format = "SI" Then
                                Me._data = Utility.convertAsciiToLong(9, message, length * 2)
                                Dim buffer As String = Convert.ToString(Me._data, 2).PadLeft(16, "0")
                                Me._data = Convert.ToInt16(buffer, 2)
                            ElseIf Me._format = "STR" Or Me._format = "STROFF" Then
                                Me._strData = Utility.convertAsciiToString(9, message, length).Trim
                            Else
                                Me._data = Utility.convertAsciiToLong(9, message, length * 2)
                            End If
                        Case Constants.MODBUS_FUNCTION.READ_OR_WRITE_REGISTER
                            ' For function 23 the byte count is parsed from the hex pair at
                            ' characters 5 and 6; each following pair then becomes one payload
                            ' byte.
                            Dim length As Integer = Integer.Parse((Utility.getChr(message(5)) + Utility.getChr(message(6))), Globalization.NumberStyles.HexNumber)
                            Me._buffer = New Byte(length - 1) {}
                            'Per ogni registro
                            Dim pos As Integer = 6
                            ' pos starts at 6 and advances by 2, so iteration i reads characters 7
                            ' + 2i and 8 + 2i; a count of 04 reads characters 7 to 14.
                            For i As Integer = 0 To length - 1
                                Me._buffer(i) = Integer.Parse((Utility.getChr(message(pos + 1)) + Utility.getChr(message(pos + 2))), Globalization.NumberStyles.HexNumber)
                                pos = pos + 2
                            Next
                    End Select
                End If
            ElseIf Me._modbusProtocol = Constants.MODBUS_PROTOCOL.TCP Then
                If message IsNot Nothing AndAlso message.Count > 0 Then

                    ' In TCP the 6-byte MBAP header and the unit identifier fill bytes 0 to 6. The
                    ' function code is therefore byte 7, the byte count byte 8, and read data
                    ' starts at byte 9.
                    Me._modbusFunction = message(7)

                    'Imposto i dati di risposta senza elaborarli
                    Select Case Me.ModbusFunction
                        Case Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03, Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04
                            'Elaborazione del messaggio
                            Dim length As Integer = message(8)
                            If Me._format = "SL" Then
                                Me._data = Utility.convertToLong(9, message, length)
                                Dim buffer As String = Convert.ToString(Me._data, 2).PadLeft(32, "0")
                                Me._data = Convert.ToInt32(buffer, 2)
                            ElseIf Me._format = "SI" Then
                                Me._data = Utility.convertToLong(9, message, length)
                                Dim buffer As String = Convert.ToString(Me._data, 2).PadLeft(16, "0")
                                Me._data = Convert.ToInt16(buffer, 2)
                            ElseIf Me._format = "STR" Or Me._format = "STROFF" Then
                                Me._strData = Utility.convertToString(9, message, length).Trim
                            ElseIf format = "BUFFER" Then
                                ' No checksum follows TCP data, so BUFFER keeps every byte after
                                ' the byte count.
                                Me._buffer = New Byte((message.Count - 9) - 1) {}
                                Array.ConstrainedCopy(message, 9, Me._buffer, 0, message.Count - 9)
                            Else
                                Me._data = Utility.convertToLong(9, message, length)
                            End If
                        Case Constants.MODBUS_FUNCTION.PRESET_SINGLE_REGISTER
                            Dim length As Integer = 2
                            If Me._format = "SL" Then
                                ' The echoed single-register value sits at byte 10, after seven
                                ' header bytes, the function code and two address bytes.
                                Me._data = Utility.convertToLong(10, message, length)
                                Dim buffer As String = Convert.ToString(Me._data, 2).PadLeft(32, "0")
                                Me._data = Convert.ToInt32(buffer, 2)
                            ElseIf Me._format = "SI" Then
                                Me._data = Utility.convertToLong(10, message, length)
                                Dim buffer As String = Convert.ToString(Me._data, 2).PadLeft(16, "0")
                                Me._data = Convert.ToInt16(buffer, 2)
                            ElseIf Me._format = "STR" Or Me._format = "STROFF" Then
                                Me._strData = Utility.convertToString(10, message, length).Trim
                            Else
                                Me._data = Utility.convertToLong(10, message, length)
                            End If
                        Case Constants.MODBUS_FUNCTION.READ_OR_WRITE_REGISTER
                            Dim length As Integer = message(8)


                            ' The function 23 payload is copied as in RTU, but from byte 9.
                            ' Functions 16 and 17 have no TCP case here, so nothing is extracted
                            ' for them.
                            Me._buffer = New Byte(length - 1) {}
                            Array.ConstrainedCopy(message, 9, Me._buffer, 0, length)
                    End Select
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '########################################
    'Metodi
    '########################################
    Public Sub create03(ByVal node As Integer, ByVal address As Integer, ByVal registerNumber As Integer)
        ' Builds the six-byte read request: node, function 03, the zero-based start register and
        ' the register count, each count or address big-endian through MsbLsb. Address minus 1
        ' sends address 1 as 00 00, while address 0 becomes -1 and is sent as FF FF.
        Me._node = node
        Me._modbusFunction = Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03
        Me._address = address
        Me._registerNumber = registerNumber

        'Costruzione del messaggio
        'Indirizzo del nodo
        Me._message = Utility.getChr(Me._node)
        'Funzione richiesta
        Me._message += Utility.getChr(Me._modbusFunction)
        'Indirizzo del primo registro da leggere
        Me._message += Me.MsbLsb(Me._address - 1, 1)
        'Indirizzo dell'ultimo registro da leggere
        Me._message += Me.MsbLsb(Me._registerNumber, 1)
        'Calcolo della lunghezza del messaggio di risposta
        If Me._modbusProtocol = Constants.MODBUS_PROTOCOL.RTU Then
            ' An RTU answer wraps two bytes per register in node, function, byte count and a
            ' two-byte CRC, so 2 registers give 9 bytes.
            Me._expectedLen = 5 + (2 * Me._registerNumber)
        ElseIf Me._modbusProtocol = Constants.MODBUS_PROTOCOL.TCP Then
            ' TCP replaces the CRC with the 6-byte header plus unit identifier, hence 9 + 2n, so 2
            ' registers give 13 bytes.
            Me._expectedLen = 9 + (2 * Me._registerNumber)
        End If
    End Sub

    Public Sub create04(ByVal node As Integer, ByVal address As Integer, ByVal registerNumber As Integer)
        ' This builds the same frame and expected lengths as create03, with function code 04.
        Me._node = node
        Me._modbusFunction = Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04
        Me._address = address
        Me._registerNumber = registerNumber

        'Costruzione del messaggio
        'Indirizzo del nodo
        Me._message = Utility.getChr(Me._node)
        'Funzione richiesta
        Me._message += Utility.getChr(Me._modbusFunction)
        'Indirizzo del primo registro da leggere
        Me._message += Me.MsbLsb(Me._address - 1, 1)
        'Indirizzo dell'ultimo registro da leggere
        Me._message += Me.MsbLsb(Me._registerNumber, 1)
        'Calcolo della lunghezza del messaggio di risposta
        If Me._modbusProtocol = Constants.MODBUS_PROTOCOL.RTU Then
            Me._expectedLen = 5 + (2 * Me._registerNumber)
        ElseIf Me._modbusProtocol = Constants.MODBUS_PROTOCOL.TCP Then
            Me._expectedLen = 9 + (2 * Me._registerNumber)
        End If
    End Sub

    Public Sub create06(ByVal node As Integer, ByVal address As Integer, ByVal data As Long, ByVal len As Integer)
        ' Writes one value after the zero-based register address. len is the number of 16-bit
        ' registers the value fills, so len 1 sends two big-endian bytes and len 2 sends four.
        Me._node = node
        Me._modbusFunction = Constants.MODBUS_FUNCTION.PRESET_SINGLE_REGISTER
        Me._address = address

        'Costruzione del messaggio
        'Indirizzo del nodo
        Me._message = Utility.getChr(Me._node)
        'Funzione richiesta
        Me._message += Utility.getChr(Me._modbusFunction)
        'Indirizzo del registro
        Me._message += Me.MsbLsb(Me._address - 1, 1)
        'Dati da scrivere
        Me._message += Me.MsbLsb(data, len)
        'Calcolo della lunghezza del messaggio di risposta
        If Me._modbusProtocol = Constants.MODBUS_PROTOCOL.RTU Then
            ' The RTU echo length is node, function, two address bytes and CRC, making 6, plus 2
            ' bytes per register; len 1 gives 8.
            Me._expectedLen = 6 + 2 * len
        ElseIf Me._modbusProtocol = Constants.MODBUS_PROTOCOL.TCP Then
            ' For TCP, 6 header bytes, unit identifier, function and two address bytes make 10,
            ' plus the data.
            Me._expectedLen = 10 + 2 * len
        End If

    End Sub

    Public Sub create06_buffer(ByVal node As Integer, ByVal address As Integer, ByVal data As Byte())
        ' The frame matches create06, but the data bytes are appended as given, so their count is
        ' not tied to a register size.
        Me._node = node
        Me._modbusFunction = Constants.MODBUS_FUNCTION.PRESET_SINGLE_REGISTER
        Me._address = address

        'Costruzione del messaggio
        'Indirizzo del nodo
        Me._message = Utility.getChr(Me._node)
        'Funzione richiesta
        Me._message += Utility.getChr(Me._modbusFunction)
        'Indirizzo del registro
        Me._message += Me.MsbLsb(Me._address - 1, 1)
        'Dati da scrivere
        For j = 0 To data.Length - 1
            Me._message += Utility.getChr(data(j))
        Next
        'Calcolo della lunghezza del messaggio di risposta
        If Me._modbusProtocol = Constants.MODBUS_PROTOCOL.RTU Then
            ' Here the expected length follows the number of data bytes rather than a register
            ' count.
            Me._expectedLen = 6 + data.Count
        ElseIf Me._modbusProtocol = Constants.MODBUS_PROTOCOL.TCP Then
            Me._expectedLen = 10 + data.Count
        End If
    End Sub

    Public Sub create16_long(ByVal node As Integer, ByVal address As Integer, ByVal registerNumber As Integer, ByVal data As Long)
        ' Builds a write-multiple request: start register, register count, a one-byte byte count,
        ' then the value spread big-endian over registerNumber registers. The byte count is
        ' registerNumber * 2 in hex cut to its last two digits, so it wraps at 256: 2 registers
        ' send 04, while 200 give 0x190 and send 0x90.
        Me._node = node
        Me._modbusFunction = Constants.MODBUS_FUNCTION.PRESET_MULTIPLE_REGISTER
        Me._address = address
        Me._registerNumber = registerNumber

        'Costruzione del messaggio
        'Indirizzo del nodo
        Me._message = Utility.getChr(Me._node)
        'Funzione richiesta
        Me._message += Utility.getChr(Me._modbusFunction)
        'Indirizzo del primo registro da scrivere
        Me._message += Me.MsbLsb(Me._address - 1, 1)
        'Indirizzo dell'ultimo registro da scrivere
        Me._message += Me.MsbLsb(Me._registerNumber, 1)
        'Lunghezza dei dati da scrivere
        Me._message += Utility.getChr(Val("&H" + Right(Convert.ToString(Me._registerNumber * 2, 16), 2)))
        'Dati da scrivere
        Me._message += Me.MsbLsb(data, Me._registerNumber)
        'Lunghezza del messaggio di risposta
        If Me._modbusProtocol = Constants.MODBUS_PROTOCOL.RTU Then
            ' The answer to a multiple write is node, function, start address, count and CRC: 8
            ' bytes however many registers were written.
            Me._expectedLen = 8
        ElseIf Me._modbusProtocol = Constants.MODBUS_PROTOCOL.TCP Then
            ' For TCP, 6 header bytes, unit identifier, function, address and count give 12.
            Me._expectedLen = 8 + 4
        End If
    End Sub

    Public Sub create16_string(ByVal node As Integer, ByVal address As Integer, ByVal registerNumber As Integer, ByVal data As String, ByVal format As String)
        ' Each character of data becomes one byte through Utility.getAsciiCode with the given
        ' format, two characters per register. Data shorter than registerNumber * 2 is padded with
        ' spaces; PadRight never shortens, so longer data is sent whole.
        Me._node = node
        Me._modbusFunction = Constants.MODBUS_FUNCTION.PRESET_MULTIPLE_REGISTER
        Me._address = address
        Me._registerNumber = registerNumber
        Me._format = format

        'Costruzione del messaggio
        'Indirizzo del nodo
        Me._message = Utility.getChr(Me._node)
        'Funzione richiesta
        Me._message += Utility.getChr(Me._modbusFunction)
        'Indirizzo del primo registro da scrivere
        Me._message += Me.MsbLsb(Me._address - 1, 1)
        'Indirizzo dell'ultimo registro da scrivere
        Me._message += Me.MsbLsb(Me._registerNumber, 1)
        'Lunghezza dei dati da scrivere
        Me._message += Utility.getChr(Val("&H" + Right(Convert.ToString(Me._registerNumber * 2, 16), 2)))
        'Dati da scrivere
        data = data.PadRight(Me._registerNumber * 2, Space(1))
        ' The code from getAsciiCode goes through Hex and Val back to a number before getChr. For
        ' "AB" over 2 registers the data bytes are 'A', 'B' and two spaces.
        For Each c As Char In data
            Me._message += Utility.getChr(Val("&H" + Hex(Utility.getAsciiCode(format, c)).PadLeft(2, "0")))
        Next
        'Lunghezza del messaggio di risposta
        If Me._modbusProtocol = Constants.MODBUS_PROTOCOL.RTU Then
            Me._expectedLen = 8
        ElseIf Me._modbusProtocol = Constants.MODBUS_PROTOCOL.TCP Then
            Me._expectedLen = 8 + 4
        End If
    End Sub


    Public Sub create16_string_modem(ByVal node As Integer, ByVal address As Integer, ByVal registerNumber As Integer, ByVal data As String, ByVal format As String)
        ' This variant puts one character in each register. Data is padded with spaces to
        ' registerNumber characters, and each character is sent as a high byte 00 followed by its
        ' code, so "AB" over 3 registers becomes 00 'A' 00 'B' 00 ' '.
        Me._node = node
        Me._modbusFunction = Constants.MODBUS_FUNCTION.PRESET_MULTIPLE_REGISTER
        Me._address = address
        Me._registerNumber = registerNumber
        Me._format = format

        'Costruzione del messaggio
        'Indirizzo del nodo
        Me._message = Utility.getChr(Me._node)
        'Funzione richiesta
        Me._message += Utility.getChr(Me._modbusFunction)
        'Indirizzo del primo registro da scrivere
        Me._message += Me.MsbLsb(Me._address - 1, 1)
        'Indirizzo dell'ultimo registro da scrivere
        Me._message += Me.MsbLsb(Me._registerNumber, 1)
        'Lunghezza dei dati da scrivere
        Me._message += Utility.getChr(Val("&H" + Right(Convert.ToString(Me._registerNumber * 2, 16), 2)))
        'Dati da scrivere
        data = data.PadRight(Me._registerNumber, Space(1))
        For Each c As Char In data
            Me._message += Utility.getChr(Val("&H" + "00"))
            Me._message += Utility.getChr(Val("&H" + Hex(Utility.getAsciiCode(format, c)).PadLeft(2, "0")))
        Next
        'Lunghezza del messaggio di risposta
        If Me._modbusProtocol = Constants.MODBUS_PROTOCOL.RTU Then
            Me._expectedLen = 8
        ElseIf Me._modbusProtocol = Constants.MODBUS_PROTOCOL.TCP Then
            Me._expectedLen = 8 + 4
        End If
    End Sub

    Public Sub create16_buffer(ByVal node As Integer, ByVal address As Integer, ByVal registerNumber As Integer, ByVal data As Byte())
        Me._node = node
        Me._modbusFunction = Constants.MODBUS_FUNCTION.PRESET_MULTIPLE_REGISTER
        Me._address = address
        Me._registerNumber = registerNumber
        Me._format = Me.Format

        'Costruzione del messaggio
        'Indirizzo del nodo
        Me._message = Utility.getChr(Me._node)
        'Funzione richiesta
        Me._message += Utility.getChr(Me._modbusFunction)
        'Indirizzo del primo registro da scrivere
        Me._message += Me.MsbLsb(Me._address - 1, 1)
        'Indirizzo dell'ultimo registro da scrivere
        Me._message += Me.MsbLsb(Me._registerNumber, 1)
        'Lunghezza dei dati da scrivere
        Me._message += Utility.getChr(Val("&H" + Right(Convert.ToString(Me._registerNumber * 2, 16), 2)))
        'Dati da scrivere
        If data.Length = Me._registerNumber Then
            For j = 0 To Me._registerNumber - 1
                ' For example, data {5, 6} with 2 registers gives 00 05 00 06.
                Me._message += Me.MsbLsb(data(j), 1)
            Next
        Else
            For j = 0 To data.Length - 1
                Me._message += Utility.getChr(data(j))
            Next
        End If


        'Lunghezza del messaggio di risposta
        If Me._modbusProtocol = Constants.MODBUS_PROTOCOL.RTU Then
            Me._expectedLen = 8
        ElseIf Me._modbusProtocol = Constants.MODBUS_PROTOCOL.TCP Then
            Me._expectedLen = 8 + 4
        End If
    End Sub


    Public Sub create16_buffer_bis(ByVal node As Integer, ByVal address As Integer, ByVal registerNumber As Integer, ByVal data As Integer())
        ' Each Integer fills one register through MsbLsb, so negatives are sent as their low 16
        ' bits (-1 as FF FF). data needs at least registerNumber elements, and any extra ones are
        ' ignored.
        Me._node = node
        Me._modbusFunction = Constants.MODBUS_FUNCTION.PRESET_MULTIPLE_REGISTER
        Me._address = address
        Me._registerNumber = registerNumber
        Me._format = Me.Format

        'Costruzione del messaggio
        'Indirizzo del nodo
        Me._message = Utility.getChr(Me._node)
        'Funzione richiesta
        Me._message += Utility.getChr(Me._modbusFunction)
        'Indirizzo del primo registro da scrivere
        Me._message += Me.MsbLsb(Me._address - 1, 1)
        'Indirizzo dell'ultimo registro da scrivere
        Me._message += Me.MsbLsb(Me._registerNumber, 1)
        'Lunghezza dei dati da scrivere
        Me._message += Utility.getChr(Val("&H" + Right(Convert.ToString(Me._registerNumber * 2, 16), 2)))
        'Dati da scrivere

        For j = 0 To Me._registerNumber - 1
            Me._message += Me.MsbLsb(data(j), 1)
        Next

        'Lunghezza del messaggio di risposta
        If Me._modbusProtocol = Constants.MODBUS_PROTOCOL.RTU Then
            Me._expectedLen = 8
        ElseIf Me._modbusProtocol = Constants.MODBUS_PROTOCOL.TCP Then
            Me._expectedLen = 8 + 4
        End If
    End Sub


    'CREE MESSAGGIO 23 per LTQ nuova formula(leggi elenco Measure, sommi Measure attuale--> nuovo elenco Measure)

    Public Sub create23(ByVal node As Integer, ByVal numMeasures As Integer, ByVal index As Long) 'numMeasures 75 e 225 numero atteso di misure da mandare con un unico messaggio modbus 23
        ' Builds a function 23 read/write request. It holds the read start 0x0F7D and read count 2
        ' + 2 * numMeasures, then the write start 0x303F, write quantity 00 02 and byte count 04.
        ' Last comes index as two registers, four bytes big-endian.
        Me._node = node
        Me._modbusFunction = Constants.MODBUS_FUNCTION.READ_OR_WRITE_REGISTER

        'Costruzione del messaggio
        'Indirizzo del nodo   
        Me._message = Utility.getChr(Me._node)
        'Funzione richiesta
        Me._message += Utility.getChr(Me._modbusFunction)
        'indirizzo 0F7D hard coded in protocol
        Me._message += Me.MsbLsb(Convert.ToInt64("0x0F7D", 16), 1)
        'numero registri da scrivere (2 + 2 * N)
        Me._message += Me.MsbLsb(2 + 2 * numMeasures, 1)

        'indirizzo 303F hard coded in protocol
        Me._message += Me.MsbLsb(Convert.ToInt64("0x303F", 16), 1)
        'byte count 00, 02, 04
        Me._message += Utility.getChr(Val("&H" + "00")) + Utility.getChr(Val("&H" + "02")) + Utility.getChr(Val("&H" + "04"))
        'almeno per LTQ NUOVA formula, indirizzo dal quale volgio leggere MISURE
        Me._message += Me.MsbLsb(index, 2)

        'Calcolo della lunghezza del messaggio di risposta
        If Me._modbusProtocol = Constants.MODBUS_PROTOCOL.RTU Then
            ' The answer holds node, function, byte count, the 2 + 2N registers read at 2 bytes
            ' each, and the CRC: 3 + 4 + 4N + 2 = 9 + 4N, so 225 measures give 909.
            Me._expectedLen = 9 + (numMeasures * 2 * 2) 'classica + numero misure * 1 misura (unsigned long = int16) * 2(bytes)
        ElseIf Me._modbusProtocol = Constants.MODBUS_PROTOCOL.TCP Then
            ' TCP trades the 2-byte CRC for 7 header bytes, giving 13 + 4N.
            Me._expectedLen = 13 + (numMeasures * 2 * 2)
        End If
    End Sub


    Public Sub create17(ByVal node As Integer)
        ' Report slave ID carries no data, so the body is just node and function code; the
        ' expected answer length is fixed at 9 bytes for RTU and 13 for TCP.
        Me._node = node
        Me._modbusFunction = Constants.MODBUS_FUNCTION.REPORT_SLAVE_ID

        'Costruzione del messaggio
        'Indirizzo del nodo
        Me._message = Utility.getChr(Me._node)
        'Funzione richiesta
        Me._message += Utility.getChr(Me._modbusFunction)
        'Calcolo della lunghezza del messaggio di risposta
        If Me._modbusProtocol = Constants.MODBUS_PROTOCOL.RTU Then
            Me._expectedLen = 9
        ElseIf Me._modbusProtocol = Constants.MODBUS_PROTOCOL.TCP Then
            Me._expectedLen = 9 + 4
        End If
    End Sub

    Public Shared Function getData(ByVal data() As Byte, ByVal len As Integer, ByVal modbusProtocol As Constants.MODBUS_PROTOCOL, ByVal format As String) As Long
        ' Decodes a payload that starts at index 0, such as the Buffer of an answer built with the
        ' BUFFER format. The three framing branches run the same code, and SL and SI apply the
        ' same two's complement reading as the answer constructor. Nothing, an empty array or an
        ' unknown protocol returns 0, while a conversion error is rethrown.
        Dim rit As Long = 0
        Try
            If modbusProtocol = Constants.MODBUS_PROTOCOL.RTU Then
                If data IsNot Nothing AndAlso data.Count > 0 Then
                    If format = "SL" Then
                        rit = Utility.convertToLong(0, data, len)
                        rit = Convert.ToInt32(Convert.ToString(rit, 2).PadLeft(32, "0"), 2)
                    ElseIf format = "SI" Then
                        rit = Utility.convertToLong(0, data, len)
                        rit = Convert.ToInt16(Convert.ToString(rit, 2).PadLeft(16, "0"), 2)
                    Else
                        rit = Utility.convertToLong(0, data, len)
                    End If
                End If
            ElseIf modbusProtocol = Constants.MODBUS_PROTOCOL.ASCII Then
                If data IsNot Nothing AndAlso data.Count > 0 Then
                    If format = "SL" Then
                        rit = Utility.convertToLong(0, data, len)
                        rit = Convert.ToInt32(Convert.ToString(rit, 2).PadLeft(32, "0"), 2)
                    ElseIf format = "SI" Then
                        rit = Utility.convertToLong(0, data, len)
                        rit = Convert.ToInt16(Convert.ToString(rit, 2).PadLeft(16, "0"), 2)
                    Else
                        rit = Utility.convertToLong(0, data, len)
                    End If
                End If
            ElseIf modbusProtocol = Constants.MODBUS_PROTOCOL.TCP Then
                If data IsNot Nothing AndAlso data.Count > 0 Then
                    If format = "SL" Then
                        rit = Utility.convertToLong(0, data, len)
                        rit = Convert.ToInt32(Convert.ToString(rit, 2).PadLeft(32, "0"), 2)
                    ElseIf format = "SI" Then
                        rit = Utility.convertToLong(0, data, len)
                        rit = Convert.ToInt16(Convert.ToString(rit, 2).PadLeft(16, "0"), 2)
                    Else
                        rit = Utility.convertToLong(0, data, len)
                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return rit
    End Function

    '********************************************************
    'getDataValue. Permette di ottenere un valore dal buffer
    'del messaggio di risposta.
    '********************************************************
    Public Function getDataValue(ByVal startIndex As Integer, ByVal len As Integer) As Long
        ' Unlike getData, this reads from the instance's _buffer at startIndex, and only for RTU;
        ' ASCII, TCP and any error return 0. The offset is relative to whatever _buffer holds at
        ' call time, and a Buffer* read replaces that with the framed request.
        Dim rit As Long = 0

        Try
            Select Case _modbusProtocol
                Case Constants.MODBUS_PROTOCOL.RTU
                    rit = Utility.convertToLong(startIndex, _buffer, len)
                Case Constants.MODBUS_PROTOCOL.ASCII
                    'Non implementato
                Case Constants.MODBUS_PROTOCOL.TCP
                    'Non implementato
                Case Else
            End Select

        Catch ex As Exception
            rit = 0
        End Try

        Return rit
    End Function

    '########################################
    'Metodi privati
    '########################################
    Private Function MsbLsb(ByVal v As Long, ByVal length As Integer) As String
        Dim rit As String
        Dim bufferStr As StringBuilder
        Try
            bufferStr = New StringBuilder
            ' Writes v as 2 * length big-endian bytes: its hex is padded to 4 * length digits and
            ' each pair of digits becomes one character, so v = 0x0102 with length 1 gives 01 02.
            rit = Convert.ToString(v, 16).PadLeft(4 * length, "0")
            ' Convert.ToString of a negative Long gives 16 hex digits of two's complement, so only
            ' the last 4 * length are kept: -1 with length 1 becomes FF FF. A positive value with
            ' more digits is not trimmed, and the loop sends its leading digits, so 0x12345 with
            ' length 1 gives 12 34.
            If v < 0 Then
                rit = rit.Substring(rit.Length - (4 * length))
            End If
            For i As Integer = 0 To (4 * length) - 1 Step 2
                bufferStr.Append(Utility.getChr(Val("&H" + rit.Substring(i, 2))))
            Next i
        Catch ex As Exception
            bufferStr = Nothing
        End Try
        Return bufferStr.ToString
    End Function

    ''' <summary>
    ''' Emits the two bytes from Utility.fromUIToBytes in the order index 1, then index 0;
    ''' MessageRTU uses this for the CRC.
    ''' </summary>
    Private Function LsbMsb(ByVal v As Integer) As String
        Dim bufferStr As StringBuilder
        Try
            bufferStr = New StringBuilder
            Dim buffer As Byte() = Utility.fromUIToBytes(v)
            bufferStr.Append(Utility.getChr(buffer(1)))
            bufferStr.Append(Utility.getChr(buffer(0)))
        Catch ex As Exception
            bufferStr = Nothing
        End Try
        Return bufferStr.ToString
    End Function

    Public Function buildCrc(ByVal s As String) As Integer
        ' This is the Modbus CRC-16. It starts from 0xFFFF and XORs in each byte, then shifts
        ' right eight times, XORing 40961 (0xA001) whenever the bit shifted out was 1. An empty
        ' string returns 65535.
        Dim crc As Integer = 65535
        ' 1111 1111 1111 1111
        ' 8765 4321 8765 4321
        Dim crcLSB As Integer
        For i = 0 To s.Length - 1
            crc = crc Xor Utility.getAsc(s.Substring(i, 1))
            For crcLSB = 0 To 7
                Dim lsb As Boolean = (crc And 1) <> 0
                ' Clearing bit 0 first makes crc even, so the / 2 division, which VB performs in
                ' Double, is exact and storing it back into an Integer cannot round.
                crc = crc And 65534
                crc = crc / 2
                ' Keeps the shifted value within 15 bits before the conditional XOR.
                crc = crc And 32767
                If lsb = True Then
                    crc = crc Xor 40961
                End If
            Next crcLSB
        Next i
        Return crc
    End Function

    Public Function buildLrc(ByVal buffer As Byte()) As Integer
        Dim lrc As Integer
        ' The LRC is the two's complement of the byte sum: Not followed by + 1 negates it, so a
        ' sum of 4 gives -4. MessageASCII uses only its low byte.
        lrc = 0
        For Each b As Byte In buffer
            lrc = lrc + b
        Next
        lrc = Not lrc
        lrc = lrc + 1
        Return lrc
    End Function

    ''' <summary>
    ''' Integer, so lengths above 255 such as 309 from create23 with 75 measures fit.
    ''' </summary>
    Public Function getExpectedLen() As Integer
        Return Me._expectedLen
    End Function

    Private Function DataToString() As String
        Dim rit As String
        Dim bufferStr As New StringBuilder
        Try
            ' Renders the body as uppercase hex pairs, each followed by a space, for example 01 03
            ' 00 00 00 02 with a trailing space. For answers this includes the framing bytes
            ' copied in by the constructor; any exception returns Nothing.
            Dim lista As Char() = Me._message.ToCharArray
            For Each c As Char In lista
                bufferStr.Append(Hex(Utility.getAsc(c)).PadLeft(2, "0"))
                bufferStr.Append(" ")
            Next
        Catch ex As Exception
            rit = Nothing
            Return rit
        End Try
        rit = bufferStr.ToString
        Return rit
    End Function

    '########################################
    'Override
    '########################################
    Public Overrides Function ToString() As String
        ' _type is set only by the constructors, so the label tells which constructor built the
        ' object, not which create method last ran.
        If Me._type = Constants.MODBUS_MESSAGE_TYPE.REQUEST Then
            Return "[Request] " & Me.DataToString()
        Else
            Return "[Answer] " & Me.DataToString()
        End If
    End Function
End Class
