' Expected frames follow the Modbus specification: RTU = address, PDU, CRC-16 (poly A001, low byte
' first); ASCII = ':' + hex + LRC (two's complement of the byte sum) + CR LF; TCP = MBAP (transaction
' id, protocol 0, count of the bytes that follow, unit id) + PDU.
Public Class ProtocolModbusTests

    ''' <summary>
    ''' Each call builds a fresh instance in the chosen framing, RTU by default, so requests never
    ''' share state.
    ''' </summary>
    Private Shared Function P(Optional protocol As Constants.MODBUS_PROTOCOL = Constants.MODBUS_PROTOCOL.RTU) As ProtocolModbus
        Return New ProtocolModbus(protocol)
    End Function

    <Fact>
    Public Sub Read03_FramesInRtuAsciiAndTcp()
        ' Same arguments and frame as MessageModbusRTU: address, 1-based register, quantity.
        Dim r = P() : r.create03(1, 1, 10)
        Assert.Equal("01 03 00 00 00 0A C5 CD", X(r.BufferRTU))
        Assert.Equal(25, r.getExpectedLen()) ' address, function, count, 20 data bytes, CRC
        Dim a = P(Constants.MODBUS_PROTOCOL.ASCII) : a.create03(1, 1, 1)
        ' 01+03+00+00+00+01 = 05, so the LRC is FB.
        Assert.Equal(":010300000001FB" & vbCrLf, a.MessageASCII)
        Dim t = P(Constants.MODBUS_PROTOCOL.TCP) : t.create03(1, 1, 1)
        t.TransactionIdentifier = 5
        Assert.Equal("00 05 00 00 00 06 01 03 00 00 00 01", X(t.BufferTCP))
        Assert.Equal(11, t.getExpectedLen()) ' MBAP 7, function, count, 2 data bytes
    End Sub

    <Fact>
    Public Sub Read04_Frame()
        Dim r = P() : r.create04(17, 9, 2)
        ' Address 17 is 11 hex, register 9 goes out as 00 08, and 9 = address + function + count +
        ' 4 data bytes + CRC.
        Assert.Equal("11 04 00 08 00 02 F2 99", X(r.BufferRTU))
        Assert.Equal(9, r.getExpectedLen())
    End Sub

    <Fact>
    Public Sub Write06_ValueAndBufferForms()
        Dim r = P() : r.create06(1, 2, 3, 1)
        Assert.Equal("01 06 00 01 00 03 98 0B", X(r.BufferRTU))
        Assert.Equal(8, r.getExpectedLen()) ' the echo
        ' create06_buffer takes the value already as its two bytes and gives the same frame as
        ' create06 with value 3.
        Dim b = P() : b.create06_buffer(1, 2, H("00 03"))
        Assert.Equal("01 06 00 01 00 03 98 0B", X(b.BufferRTU))
        Dim t = P(Constants.MODBUS_PROTOCOL.TCP) : t.create06(1, 2, 3, 1)
        ' 12 = 7 MBAP bytes + function + address 2 + value 2.
        Assert.Equal(12, t.getExpectedLen())
    End Sub

    <Fact>
    Public Sub Write16_LongStringModemAndBufferForms()
        ' The 32-bit value fills two registers, high word first, behind byte count 04.
        Dim l = P() : l.create16_long(1, 1, 2, &H12345678)
        Assert.Equal("01 10 00 00 00 02 04 12 34 56 78 88 9B", X(l.BufferRTU))
        Assert.Equal(8, l.getExpectedLen()) ' address, function, start, quantity, CRC
        Dim s = P() : s.create16_string(1, 1, 2, "AB", "STR")
        ' The string is padded with spaces to quantity × 2 = 4 bytes.
        Assert.Equal("01 10 00 00 00 02 04 41 42 20 20 5F 9F", X(s.BufferRTU))
        Dim m = P() : m.create16_string_modem(1, 1, 2, "AB", "STR")
        ' The modem form puts each character in the low byte of its own register, with high byte
        ' 00.
        Assert.Equal("01 10 00 00 00 02 04 00 41 00 42 23 8A", X(m.BufferRTU))
        Dim b = P() : b.create16_buffer(1, 1, 2, H("01 02"))
        ' The two buffer bytes are spread one per register, like the modem form.
        Assert.Equal("01 10 00 00 00 02 04 00 01 00 02 23 AE", X(b.BufferRTU))
    End Sub

    <Fact>
    Public Sub LogRecord17_FrameAndReply()
        Dim r = P() : r.create23(1, 2, 5)
        ' read 0F7D x 6 registers, write 303F x 2 registers (4 bytes): the index 5
        Assert.Equal("01 17 0F 7D 00 06 30 3F 00 02 04 00 00 00 05 E9 60", X(r.BufferRTU))
        Assert.Equal(17, r.getExpectedLen()) ' address, function, count, 12 data bytes, CRC
        ' The empty format keeps the data raw; Buffer holds only the four bytes after the byte
        ' count, without the CRC.
        Dim a As New ProtocolModbus(H("01 17 04 00 00 00 09 39 21"), Constants.MODBUS_PROTOCOL.RTU, "")
        Assert.Equal("00 00 00 09", X(a.Buffer))
        ' The four bytes from offset 0 read high byte first give 9.
        Assert.Equal(9L, a.getDataValue(0, 4))
    End Sub

    <Fact>
    Public Sub SlaveId11_FrameAndReply()
        Dim r = P() : r.create17(1)
        ' Function 17 decimal goes out as 11 hex, with no data after it.
        Assert.Equal("01 11 C0 2C", X(r.BufferRTU))
        Assert.Equal(9, r.getExpectedLen())
        Dim a As New ProtocolModbus(H("01 11 02 AA 55 03 A3"), Constants.MODBUS_PROTOCOL.RTU, "")
        Assert.Equal(Constants.MODBUS_FUNCTION.REPORT_SLAVE_ID, a.ModbusFunction)
        ' Buffer again holds only the data bytes after the count 02.
        Assert.Equal("AA 55", X(a.Buffer))
    End Sub

    <Fact>
    Public Sub Replies_ParseIntoDataStrDataAndBuffer()
        Dim rtu = Constants.MODBUS_PROTOCOL.RTU
        Assert.Equal(-2L, New ProtocolModbus(H("01 03 02 FF FE 78 34"), rtu, "SI").Data)
        ' The same bytes FF FE give -2 as SI and 65534 as UI.
        Assert.Equal(65534L, New ProtocolModbus(H("01 03 02 FF FE 78 34"), rtu, "UI").Data)
        Assert.Equal(-2L, New ProtocolModbus(H("01 03 04 FF FF FF FE 3A 67"), rtu, "SL").Data)
        Assert.Equal("ABC", New ProtocolModbus(H("01 03 04 41 42 43 20 7E F3"), rtu, "STR").StrData)
        ' With BUFFER the data bytes stay unconverted.
        Assert.Equal("01 02 03 04", X(New ProtocolModbus(H("01 03 04 01 02 03 04 5B 3C"), rtu, "BUFFER").Buffer))
        ' The ASCII hex text is turned into bytes first; 00 FF gives 255.
        Assert.Equal(255L, New ProtocolModbus(A("01030200FFFB"), Constants.MODBUS_PROTOCOL.ASCII, "UI").Data)
        Dim t As New ProtocolModbus(H("00 01 00 00 00 05 01 04 02 00 07"), Constants.MODBUS_PROTOCOL.TCP, "UI")
        Assert.Equal(Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04, t.ModbusFunction)
        Assert.Equal(7L, t.Data)
        ' The shared getData decodes bare data bytes with no frame around them.
        Assert.Equal(-2L, ProtocolModbus.getData(H("FF FE"), 2, rtu, "SI"))
    End Sub

    ' ---- mended slips ----

    <Fact>
    Public Sub Is21F7_02_Tcp_TestsTheDataByte()
        Dim tcp = Constants.MODBUS_PROTOCOL.TCP
        ' The two TCP replies differ only in their last data byte, 01 against 02, and only 02
        ' makes Is21F7_02 true.
        Assert.False(New ProtocolModbus(H("00 01 00 00 00 05 01 03 02 00 01"), tcp, "").Is21F7_02)
        Assert.True(New ProtocolModbus(H("00 01 00 00 00 05 01 03 02 00 02"), tcp, "").Is21F7_02)
    End Sub

    <Fact>
    Public Sub Echo06_ValueFollowsTheRegisterAddress()
        ' Register address 00 05 is skipped, and the value 00 07 is read after it.
        Assert.Equal(7L, New ProtocolModbus(H("01 06 00 05 00 07 D8 09"), Constants.MODBUS_PROTOCOL.RTU, "UI").Data)
        Assert.Equal(7L, New ProtocolModbus(A("010600010007F1"), Constants.MODBUS_PROTOCOL.ASCII, "UI").Data)
        Assert.Equal(7L, New ProtocolModbus(H("00 01 00 00 00 06 01 06 00 01 00 07"), Constants.MODBUS_PROTOCOL.TCP, "UI").Data)
    End Sub

    <Fact>
    Public Sub Tcp16_ExpectedLengthIsMbapPlusEcho()
        Dim s = P(Constants.MODBUS_PROTOCOL.TCP) : s.create16_string(1, 1, 2, "AB", "STR")
        Dim m = P(Constants.MODBUS_PROTOCOL.TCP) : m.create16_string_modem(1, 1, 2, "AB", "STR")
        Dim b = P(Constants.MODBUS_PROTOCOL.TCP) : b.create16_buffer(1, 1, 2, H("01 02"))
        ' create16_buffer_bis takes register values rather than bytes.
        Dim bb = P(Constants.MODBUS_PROTOCOL.TCP) : bb.create16_buffer_bis(1, 1, 2, {1, 2})
        ' MBAP 7, function, start 2, quantity 2
        Assert.Equal("12 12 12 12", String.Join(" ", s.getExpectedLen(), m.getExpectedLen(), b.getExpectedLen(), bb.getExpectedLen()))
    End Sub

    <Fact>
    Public Sub Write16BufferBis_HeaderCountsTheRegistersWritten()
        Dim r = P() : r.create16_buffer_bis(1, 1, 3, {1, 2, 3})
        ' Quantity 3 and byte count 06, with each value written as two bytes.
        Assert.Equal("01 10 00 00 00 03 06 00 01 00 02 00 03 3A 81", X(r.BufferRTU))
    End Sub

    <Fact>
    Public Sub ExpectedLen_LogRecordOf75Measures()
        Dim r = P() : r.create23(1, 75, 0)
        Assert.Equal(309, r.getExpectedLen()) ' 9 + 4 * 75
    End Sub

    <Fact>
    Public Sub RequestAndAnswerEqual_ComparesUnitAndFunctionInEachFraming()
        Dim tcp = Constants.MODBUS_PROTOCOL.TCP, ascii = Constants.MODBUS_PROTOCOL.ASCII
        ' The identifier is set before BufferTCP is read, so the echo built from it carries the
        ' same identifier.
        Dim t = P(tcp) : t.create06(1, 2, 3, 1) : t.TransactionIdentifier = 1
        Dim tb = t.BufferTCP
        ' An answer parsed from the request's own bytes matches; function 86 (06 with the high bit
        ' set) and unit 02 do not.
        Assert.True(New Message With {.RequestP = t, .AnswerP = New ProtocolModbus(tb, tcp, "UI")}.isRequestAndAnswerEqual)
        Assert.False(New Message With {.RequestP = t, .AnswerP = New ProtocolModbus(H("00 01 00 00 00 03 01 86 02"), tcp, "")}.isRequestAndAnswerEqual)
        Assert.False(New Message With {.RequestP = t, .AnswerP = New ProtocolModbus(H("00 01 00 00 00 06 02 06 00 01 00 03"), tcp, "UI")}.isRequestAndAnswerEqual)
        Dim r = P(ascii) : r.create06(1, 2, 3, 1)
        Dim rb = r.BufferASCII
        Assert.True(New Message With {.RequestP = r, .AnswerP = New ProtocolModbus(rb, ascii, "UI")}.isRequestAndAnswerEqual)
        ' In ASCII too, an 86 answer to a 06 request does not match.
        Assert.False(New Message With {.RequestP = r, .AnswerP = New ProtocolModbus(A("01860277"), ascii, "")}.isRequestAndAnswerEqual)
    End Sub
End Class
