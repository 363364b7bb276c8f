' MessageModbusRTU / ASCII / TCP: the self-contained framers. Expected frames follow the Modbus
' specification (see ProtocolModbusTests).
Public Class FramerTests
    Private Const F03 As Constants.MODBUS_FUNCTION = Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03
    Private Const F06 As Constants.MODBUS_FUNCTION = Constants.MODBUS_FUNCTION.PRESET_SINGLE_REGISTER

    <Fact>
    Public Sub Rtu_BuildsReadAndParsesReply()
        ' The register argument is 1-based: register 1 goes out as start address 00 00.
        Dim m As New MessageModbusRTU(1, F03, 1, 10, "UI")
        Assert.Equal("01 03 00 00 00 0A C5 CD", X(m.Buffer))
        ' 25 = address + function + byte count + 20 data bytes (10 registers × 2) + 2 CRC bytes.
        Assert.Equal(25, m.getExpectedLen())
        ' With SL, the four data bytes FF FF FF FE read as a signed 32-bit value, -2.
        Assert.Equal(-2L, New MessageModbusRTU(H("01 03 04 FF FF FF FE 3A 67"), "SL").Data)
    End Sub

    <Fact>
    Public Sub Ascii_BuildsReadAndParsesReply()
        ' LRC: 01+03+00+00+00+0A = 0E, and its two's complement is F2.
        Assert.Equal(":01030000000AF2" & vbCrLf, New MessageModbusASCII(1, F03, 1, 10, "UI").Message)
        Assert.Equal(-2L, New MessageModbusASCII(A("010302FFFEFD"), "SI").Data)
    End Sub

    <Fact>
    Public Sub Tcp_BuildsReadAndParsesReply()
        Dim m As New MessageModbusTCP(1, F03, 1, 1, "UI")
        ' The identifier is set after construction, and Buffer is still expected to carry it as 00
        ' 05.
        m.TransactionIdentifier = 5
        ' The MBAP length 00 06 counts unit, function, start (2) and quantity (2).
        Assert.Equal("00 05 00 00 00 06 01 03 00 00 00 01", X(m.Buffer))
        ' 11 = 7 MBAP bytes + function + byte count + 2 data bytes.
        Assert.Equal(11, m.getExpectedLen())
        Assert.Equal(-2L, New MessageModbusTCP(H("00 05 00 00 00 05 01 03 02 FF FE"), "SI").Data)
    End Sub

    ' ---- mended slips ----

    <Fact>
    Public Sub Ascii_LrcIsTheTwosComplementOfTheSum()
        ' 01+11 = 12, two's complement EE.
        Assert.Equal(":0111EE" & vbCrLf, New MessageModbusASCII(1, Constants.MODBUS_FUNCTION.REPORT_SLAVE_ID).Message)
    End Sub

    <Fact>
    Public Sub Ascii_06Lrc_AddsBothValueBytes()
        ' The value &H107 goes out as 01 07; 01+06+00+01+01+07 = 10, so the LRC is F0.
        Assert.Equal(":010600010107F0" & vbCrLf, New MessageModbusASCII(1, F06, 2, 1, &H107L, "UI").Message)
    End Sub

    <Fact>
    Public Sub Ascii_06StringLrc_CoversTheData()
        Assert.Equal(":01060001414275" & vbCrLf, New MessageModbusASCII(1, F06, 2, 1, "AB", "STR").Message)
    End Sub

    <Fact>
    Public Sub Ascii_06NegativeValue_SendsItsLow16Bits()
        ' -2 goes out as FF FE; the sum 205 keeps its low byte 05, giving the LRC FB.
        Assert.Equal(":01060001FFFEFB" & vbCrLf, New MessageModbusASCII(1, F06, 2, 1, -2L, "SI").Message)
    End Sub

    <Fact>
    Public Sub Ascii_16StringFrame_CarriesTheDataAsHex()
        ' Start 0001, quantity 0001, byte count 02, then "AB" as 41 42; the byte sum 98 gives the
        ' LRC 68.
        Assert.Equal(":01100001000102414268" & vbCrLf, New MessageModbusASCII(1, Constants.MODBUS_FUNCTION.PRESET_MULTIPLE_REGISTER, 2, 1, "AB", "STR").Message)
    End Sub

    <Fact>
    Public Sub Ascii_StrReply_ReadsTheData()
        ' The byte count is 04 and the data are 41 42 43 20; the trailing space is not part of
        ' StrData.
        Assert.Equal("ABC", New MessageModbusASCII(A("0103044142432012"), "STR").StrData)
    End Sub

    <Fact>
    Public Sub Ascii_06Echo_ValueFollowsTheRegisterAddress()
        ' In a 06 echo the value is read from the two bytes after the register address 00 01, not
        ' from a byte-count field.
        Assert.Equal(7L, New MessageModbusASCII(A("010600010007F1"), "UI").Data)
        Assert.Equal("AB", New MessageModbusASCII(A("01060001414275"), "STR").StrData)
    End Sub

    <Fact>
    Public Sub Tcp_16FrameHasQuantityAndByteCount()
        Dim m As New MessageModbusTCP(1, Constants.MODBUS_FUNCTION.PRESET_MULTIPLE_REGISTER, 1, 1, "AB", "STR")
        m.TransactionIdentifier = 1
        ' The length 09 = unit + function + start 2 + quantity 2 + byte count + 2 data bytes.
        Assert.Equal("00 01 00 00 00 09 01 10 00 00 00 01 02 41 42", X(m.Buffer))
    End Sub

    <Fact>
    Public Sub Tcp_11MbapLengthCountsUnitAndFunction()
        Dim m As New MessageModbusTCP(1, Constants.MODBUS_FUNCTION.REPORT_SLAVE_ID)
        m.TransactionIdentifier = 1
        ' With no data, the MBAP length counts only unit and function.
        Assert.Equal("00 01 00 00 00 02 01 11", X(m.Buffer))
    End Sub

    <Fact>
    Public Sub Tcp_StrReply_ReadsTheData()
        Assert.Equal("ABC", New MessageModbusTCP(H("00 01 00 00 00 07 01 03 04 41 42 43 20"), "STR").StrData)
    End Sub

    <Fact>
    Public Sub Tcp_06Echo_ValueFollowsTheRegisterAddress()
        Assert.Equal(7L, New MessageModbusTCP(H("00 01 00 00 00 06 01 06 00 01 00 07"), "UI").Data)
        Assert.Equal("AB", New MessageModbusTCP(H("00 01 00 00 00 06 01 06 00 01 41 42"), "STR").StrData)
    End Sub

    <Fact>
    Public Sub Rtu_06Echo_ValueFollowsTheRegisterAddress()
        ' The RTU echo follows the same rule: the value 00 07 comes after the register address.
        Assert.Equal(7L, New MessageModbusRTU(H("01 06 00 01 00 07 99 C8"), "UI").Data)
    End Sub
End Class
