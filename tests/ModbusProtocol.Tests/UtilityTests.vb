''' <summary>
''' Checks ModbusProtocol.Utility conversions between values and register bytes: big-endian
''' integers, space-padded strings, modem layouts that put one byte in each register, counts of
''' seconds from 1 January 1990, bit masks and code page 1252 characters. It also checks the
''' UtilityCX01 packet builders: a payload is split into 64-byte packets with a 4-byte header, and
''' each command packet has fixed leading bytes. Byte arrays are written as hex text through Bytes.H
''' and compared through Bytes.X.
''' </summary>
Public Class UtilityTests

    <Fact>
    Public Sub ValuesToBytesAndBack()
        ' 258 = 01 02, high byte first.
        Assert.Equal("01 02", X(Utility.fromUIToBytes(258)))
        Assert.Equal("12 34 56 78", X(Utility.fromULToBytes(&H12345678)))
        Assert.Equal("FF FE", X(Utility.fromSIToBytes(-2)))
        Assert.Equal("FF FF FF FE", X(Utility.fromSLToBytes(-2)))
        ' "AB" is padded with spaces up to the requested 4 bytes.
        Assert.Equal("41 42 20 20", X(Utility.fromStringToBytes("AB", 4)))
        ' Each byte becomes the low byte of its own 2-byte register.
        Assert.Equal("00 41 00 42", X(Utility.getLSBArray(H("41 42"))))
        Dim b = H("00 12 34 56 78")
        ' Offset 1 skips the leading 00, so 12 34 56 78 is read.
        Assert.Equal(&H12345678L, Utility.convertToLong(1, b, 4))
        Assert.Equal(&H12345678UL, Utility.convertToULong(1, b, 4))
        Assert.Equal(&H1234, Utility.convertToInteger(1, b, 2))
        Assert.Equal(&H1234L, Utility.convertToLongModem(0, H("00 12 00 34"), 4)) ' low byte of each register
        Assert.Equal("AB", Utility.convertToString(0, H("41 42"), 2))
        Assert.Equal("AB", Utility.convertToStringModem(0, H("00 41 00 42"), 4))
        ' The ASCII hex text "1A" is 26.
        Assert.Equal(&H1AL, Utility.convertAsciiToLong(0, Text.Encoding.ASCII.GetBytes("1A"), 2))
    End Sub

    <Fact>
    Public Sub Dates_CountSecondsFrom1990()
        Dim t = New DateTime(1990, 1, 1, 0, 4, 16) ' 256 s
        Assert.Equal(t, Utility.fromS1990ToDate(H("00 00 01 00"), 0, 4))
        Assert.Equal(t, Utility.fromS1990ToDateWaveForm(H("00 00 00 00 00 01 00 00"), 0, 8))
        ' One day is 86400 seconds.
        Assert.Equal(86400L, Utility.getSFrom1990(New DateTime(1990, 1, 2)))
        ' Six registers hold year, month, day, hour, minute and second: 07E6 is 2022, then 3, 15,
        ' 12, 30 and 45.
        Assert.Equal(New DateTime(2022, 3, 15, 12, 30, 45), Utility.convertToDate(0, H("07 E6 00 03 00 0F 00 0C 00 1E 00 2D"), 12))
    End Sub

    <Fact>
    Public Sub ApplyMask_KeepsTheBitsAndShiftsThemDown()
        Assert.Equal(5L, Utility.applyMask(&H5A, 3, 1)) ' 0101 1010: bits 3..1 are 101
    End Sub

    <Fact>
    Public Sub CodePage1252Text()
        Assert.Equal(ChrW(&H20AC).ToString(), Utility.getChr(&H80)) ' euro sign
        Assert.Equal(CByte(&HE9), Utility.getAsc(ChrW(&HE9)))
        ' With STROFF, a space maps to 0, an offset of 32.
        Assert.Equal(0, Utility.getAsciiCode("STROFF", " "c))
        Assert.Equal("!", Utility.getAsciiString("STROFF", "A")) ' &H41 - 32
    End Sub

    <Fact>
    Public Sub ParameterLength_OddStringTakesAWholeLastRegister()
        ' Five characters take 2.5 registers, so the count rounds up to 3.
        Assert.Equal(3, Utility.getParameterLength("STR", 5))
    End Sub

    <Fact>
    Public Sub Cx01_Packets()
        Dim payload = Enumerable.Range(0, 130).Select(Function(i) CByte(i)).ToArray()
        Dim p = UtilityCX01.build_Send_Message(7, payload)
        ' String.Join prints the bytes in decimal: 60 + 60 + 10 = 130 payload bytes.
        Assert.Equal("60 60 10", String.Join(" ", p.Select(Function(b) b(1))))
        For Each b In p
            ' 64 = 4 header bytes + up to 60 payload bytes.
            Assert.Equal(64, b.Length)
            Assert.Equal("01 01 07", X({b(0), b(2), b(3)})) ' report 1, MULTIPLE, counter
        Next
        ' The third packet begins at payload byte 120 (78 hex), after two packets of 60.
        Assert.Equal("78 79 7A 7B", X(p(2).Skip(4).Take(4).ToArray())) ' bytes 120..
        ' Offset 14 = 4 header bytes + 10 payload bytes, and the rest of the packet is zero.
        Assert.Equal(0, p(2)(14)) ' after the 10 payload bytes
        Assert.Equal(10, UtilityCX01.GetNumBytesReadFromCX01(p(2)))
        Assert.Equal("01 05 02 02 09 01 02 03 04 00", X(UtilityCX01.build_Send_Command(2, 9, 1, 2, 3, 4).Take(10).ToArray()))
        Assert.Equal(7, UtilityCX01.build_Send_Status(3)(4))
        Assert.Equal(6, UtilityCX01.build_Reset(3)(4))
        Assert.Equal("03 00 00 12 34", X(UtilityCX01.build_ReceiveTimeout(3, &H1234).Skip(4).Take(5).ToArray()))
        Assert.Equal("04 00 00 00 05", X(UtilityCX01.build_IntercharInterval(3, 5).Skip(4).Take(5).ToArray()))
        Assert.Equal("01 00 00 09 00", X(UtilityCX01.build_Ack(9).Take(5).ToArray()))
    End Sub

    <Fact>
    Public Sub Cx01_ReadTimeout_InUnitsOfEight()
        Dim r = UtilityCX01.read_timeout(H("00 00 00 00 50 00 00 01 00"))
        Assert.Equal("10 32", String.Join(" ", r)) ' tx 80 / 8, rx 256 / 8
    End Sub
End Class
