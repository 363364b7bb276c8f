''' <summary>
''' The answers the device sends to the alarm, event, data-logger and info page requests, built as
''' RTU frames (address, function, byte count, data, CRC) the way ChannelClass hands them to the
''' answer handlers, and what BaseViewModel's handlers read out of them through AnswerDecoder.
''' </summary>
Public Class AnswerDecoderTests

    ''' <summary>
    ''' A message whose request was a register read and whose answer carries data, decoded in
    ''' format as ChannelClass decodes it (Value = Data without mask or scale).
    ''' </summary>
    Private Shared Function answer(func As Byte, data As Byte(), format As String, Optional measureId As Long = 0) As ModbusProtocol.Message
        Dim frame As New List(Of Byte) From {1, func, CByte(data.Length)}
        frame.AddRange(data)
        frame.AddRange({0, 0})
        Dim m As New ModbusProtocol.Message With {.Format = format, .MeasureId = measureId}
        m.AnswerP = New ModbusProtocol.ProtocolModbus(frame.ToArray(), ModbusProtocol.Constants.MODBUS_PROTOCOL.RTU, format)
        If format <> ModbusProtocol.Constants.STRING_TYPE AndAlso format <> ModbusProtocol.Constants.BUFFER Then m.Value = m.AnswerP.Data
        Return m
    End Function

    Private Shared Function ascii(s As String, registers As Integer) As Byte()
        Return System.Text.Encoding.ASCII.GetBytes(s.PadRight(registers * 2, ChrW(0)))
    End Function

    Private Shared Function words(ParamArray values As Integer()) As Byte()
        Return values.SelectMany(Function(v) New Byte() {CByte(v >> 8), CByte(v And &HFF)}).ToArray()
    End Function

    <Fact>
    Public Sub Alarms_AreTheMeasuresThatReadOtherThanZero_AnEnumeratedOneByTheTextOfItsValue()
        Dim over As ModbusProtocol.Message = answer(4, words(1), "UI")
        over.Description = "Overvoltage"
        Dim under As ModbusProtocol.Message = answer(4, words(0), "UI")
        under.Description = "Undervoltage"
        Dim code As ModbusProtocol.Message = answer(4, words(3), "UI")
        code.Description = "Fault code"
        code.IdMeasureEnumerator = 7

        Dim alarms = QuavaTo.AnswerDecoder.activeAlarms(New List(Of ModbusProtocol.Message) From {over, under, code},
                                                        Function(id, value) If(id = 7 AndAlso value = 3, "Phase loss", Nothing))

        Assert.Equal({"Overvoltage", "Phase loss"}, alarms.ToArray())
    End Sub

    <Fact>
    Public Sub Events_OnePerPage_TheFirstPartTheEventTheOthersItsExtendedText()
        ' loadEventRead with EventiLen "10,8": a page select, then a read of 16 and one of 8
        ' registers; the device pads the text with NUL.
        Dim pageSelect = Function() New ModbusProtocol.Message With {.Format = "UI"}
        Dim messages As New List(Of ModbusProtocol.Message) From {
            pageSelect(),
            answer(4, ascii("01/02/24;10:00:00;AL,Overvoltage", 16), "STR", 2),
            answer(4, ascii("L1 253V", 8), "STR", 2),
            pageSelect(),
            answer(4, ascii("31/01/24;09:30:00;SY,Power on", 16), "STR", 1),
            answer(4, ascii("", 8), "STR", 1)}

        Dim events = QuavaTo.AnswerDecoder.events(messages)

        Assert.Equal(2, events.Count)
        Assert.Equal(Tuple.Create(2L, "01/02/24;10:00:00;AL,Overvoltage", "L1 253V"), events(0))
        Assert.Equal(Tuple.Create(1L, "31/01/24;09:30:00;SY,Power on", CStr(Nothing)), events(1))
    End Sub

    <Fact>
    Public Sub Event_ADescriptionWithAComma_IsKeptWhole()
        ' manageEventRead builds each EventDevice from the id and text that events gives.
        Dim e As New QuavaTo.EventDevice("2", "01/02/24;10:00:00;AL,Overvoltage, phase L1")

        Assert.Equal("AL", e.Code)
        Assert.Equal("Overvoltage, phase L1", e.Description)
    End Sub

    <Fact>
    Public Sub LogConfiguration_SlotsGiveIndexAndType_EmptySlotsSkipped()
        ' 0x2162: the measure index of each slot; 0x21A2: its type (0 instantaneous, 2 maximum).
        Dim indexes As ModbusProtocol.Message = answer(4, words(300, 1, 0, 0), ModbusProtocol.Constants.BUFFER)
        Dim types As ModbusProtocol.Message = answer(4, words(0, 2, 0, 0), ModbusProtocol.Constants.BUFFER)
        Dim asked As New List(Of String)

        Dim measures = QuavaTo.AnswerDecoder.logMeasures(indexes.AnswerP.Buffer, types.AnswerP.Buffer,
            Function(index, tipo)
                asked.Add($"{index}/{tipo}")
                Return New QuavaTo.MeasureOffline(5, index * 10, $"M{index}", index, tipo)
            End Function)

        Assert.Equal({"300/0", "1/2"}, asked.ToArray())
        Assert.Equal({"M300", "M1"}, measures.Select(Function(m) m.Descrizione).ToArray())
    End Sub

    <Fact>
    Public Sub LogIndexes_AreTheTwoReadsOf1C04AfterTheDates()
        ' loadMessageReadLogOffline: reset, start date, sync, index, end date, sync, index, reset,
        ' 0x1C00.
        Dim messages As New List(Of ModbusProtocol.Message) From {
            answer(4, words(2), "UI", &H21F7), answer(4, words(0, 120), "UL", &H1C04),
            answer(4, words(2), "UI", &H21F7), answer(4, words(1, 5), "UL", &H1C04),
            answer(4, words(0, 999), "UL", &H1C00)}

        Assert.Equal({120L, 65541L}, QuavaTo.AnswerDecoder.logIndexes(messages).ToArray())
    End Sub

    <Fact>
    Public Sub LogRecords_TimeThenEachMeasureWithItsSignMaskScaleAndPrecision()
        Dim signed As New QuavaTo.MeasureOffline(5, 1, "P tot.", 0, 0) With {.Formato = "SL", .Scala = 10, .Precisione = 1}
        Dim masked As New QuavaTo.MeasureOffline(5, 2, "State", 1, 0) With {.Formato = "UL", .Mask = "3,0"}
        Dim scaled As New QuavaTo.MeasureOffline(5, 3, "V", 2, 0) With {.Formato = "UL", .Scala = 100}
        Dim measures As New List(Of QuavaTo.MeasureOffline) From {signed, masked, scaled}
        Dim seconds As Long = ModbusProtocol.Utility.getSFrom1990(New DateTime(2024, 1, 2, 3, 4, 5))
        Dim data As Byte() = words(CInt(seconds >> 16), CInt(seconds And &HFFFF), &HFFFF, &HFF9C, 0, &H1234, 0, 12345)
        Dim lost As New ModbusProtocol.Message With {.MeasureId = 8}

        Dim dt = QuavaTo.AnswerDecoder.logRecords(New List(Of ModbusProtocol.Message) From {answer(&H17, data, Nothing, 7), lost}, measures, "Date")

        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("02/01/2024 03:04:05", dt.Rows(0)(0))
        Assert.Equal(-10.0, CDbl(dt.Rows(0)("P totREPLACE_WITH_DOT")))
        Assert.Equal(4.0, CDbl(dt.Rows(0)("State")))
        Assert.Equal(123.45, CDbl(dt.Rows(0)("V")), 10)
        Assert.Equal(2L, dt.Columns("State").ExtendedProperties("idMisura"))
    End Sub

    <Fact>
    Public Sub InfoPage_ReadBackFromTheEepromAnswers_IsThePageWritten()
        Dim page As New QuavaTo.InfoPage With {.Row1 = "Service", .Row2 = "+39 012 345", .Row3 = "", .Row4 = "",
                                               .Row5 = "", .Row6 = "", .Row7 = "", .Row8 = "www.example.org"}
        Dim buffer As Byte() = page.Buffer
        ' The 320 bytes come back in two reads of 80 registers.
        Dim messages As New List(Of ModbusProtocol.Message) From {
            answer(4, buffer.Take(160).ToArray(), ModbusProtocol.Constants.BUFFER),
            answer(4, buffer.Skip(160).ToArray(), ModbusProtocol.Constants.BUFFER)}

        Dim rows = QuavaTo.AnswerDecoder.infoPageRows(QuavaTo.AnswerDecoder.joinedData(messages))

        Assert.Equal({"Service", "+39 012 345", "", "", "", "", "", "www.example.org"}, rows)
    End Sub

End Class
