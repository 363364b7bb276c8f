''' <summary>
''' The files Downloader writes from the data logger's table and the trend's series, written to a
''' temporary folder and read back.
''' </summary>
Public Class DownloaderTests

    ''' <summary>
    ''' Two offline measures, both named with a dot: the first visible, the second with Visibile set
    ''' to False.
    ''' </summary>
    <Fact>
    Public Sub LogOfflineTxt_MeasuresNamedWithADot_AVisibleOneUnderItsOwnName_AHiddenOneLeftOut()
        Dim measures As New System.Collections.ObjectModel.ObservableCollection(Of QuavaTo.MeasureOffline) From {
            New QuavaTo.MeasureOffline(5, 1, "P tot. (AVG)", 0, 1) With {.Formato = "UL"},
            New QuavaTo.MeasureOffline(5, 2, "I tot.", 1, 0) With {.Formato = "UL", .Visibile = False}}
        ' These are the record's twelve bytes; the test checks only which columns come out, not
        ' the values they decode to.
        Dim data As Byte() = {&H2E, &H4A, &H6B, &H5, 0, 0, 0, 123, 0, 0, 0, 5}
        ' An RTU answer: address 1, function 0x17, then the byte count, here 12.
        Dim frame As New List(Of Byte) From {1, &H17, CByte(data.Length)}
        frame.AddRange(data)
        ' Two zero bytes where the RTU frame carries its CRC.
        frame.AddRange({0, 0})
        Dim answer As New ModbusProtocol.Message With {.MeasureId = 7, .AnswerP = New ModbusProtocol.ProtocolModbus(frame.ToArray(), ModbusProtocol.Constants.MODBUS_PROTOCOL.RTU, Nothing)}
        ' The decoded table, with its time column named Date, is what the downloader writes.
        Dim dt = QuavaTo.AnswerDecoder.logRecords(New List(Of ModbusProtocol.Message) From {answer}, measures, "Date")
        Dim file As String = Path.GetTempFileName()

        QuavaTo.Downloader.downloadLogOfflineTxt(measures, dt, file)

        Dim lines As String() = System.IO.File.ReadAllLines(file)
        ' Deleting before the asserts means a failing one leaves no temporary file behind.
        System.IO.File.Delete(file)
        ' The header opens with an empty field. The hidden measure gets no column, and the visible
        ' one keeps its full name, dot and all.
        Assert.Equal(";Date;P tot. (AVG)", lines(0))
        Assert.Equal(2, lines(1).Split(";"c).Length)
    End Sub

    <Fact>
    Public Sub TrendSeriesCsv_ASeriesHiddenBeforeItWasDrawn_IsSavedWithTheOthers()
        Dim model As New OxyPlot.PlotModel()
        model.Series.Add(New OxyPlot.Series.LineSeries With {.Title = "P tot.", .IsVisible = False})
        model.Series.Add(New OxyPlot.Series.LineSeries With {.Title = "V1"})
        DirectCast(model.Series(1), OxyPlot.Series.LineSeries).Points.Add(New OxyPlot.DataPoint(45000.5, 230))
        DirectCast(model, OxyPlot.IPlotModel).Update(True)
        Dim file As String = Path.GetTempFileName()

        QuavaTo.Downloader.downloadTrendSeriesCsv(model.Series, "M1", 1, file)

        Dim lines As String() = System.IO.File.ReadAllLines(file)
        System.IO.File.Delete(file)
        ' Each series gets a line starting with @ and its title, in model order, the hidden one
        ' included.
        Assert.Equal({"@P tot.", "@V1"}, lines.Where(Function(l) l.StartsWith("@")).Select(Function(l) l.Split(";"c)(0)).ToArray())
        ' Four lines in all, so the hidden series, which has no points, adds only its @ line.
        Assert.Equal(4, lines.Length)
    End Sub

    <Fact>
    Public Sub TrendSeriesCsv_SavedWhereTheDateSeparatorIsNotASlash_ReadsBackAsTheTrendLoadsIt()
        Dim model As New OxyPlot.PlotModel()
        Dim series As New OxyPlot.Series.LineSeries With {.Title = "V1"}
        series.Points.Add(New OxyPlot.DataPoint(New DateTime(2026, 12, 14, 10, 20, 30, 400).ToOADate(), 230))
        model.Series.Add(series)
        DirectCast(model, OxyPlot.IPlotModel).Update(True)
        Dim file As String = Path.GetTempFileName()
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

        ' de-DE's date separator is a dot, so a / in a culture-bound format would be written as a
        ' dot.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            QuavaTo.Downloader.downloadTrendSeriesCsv(model.Series, "M1", 1, file)
        Finally
            ' Restoring in Finally keeps the culture of later tests on this thread even if the
            ' save throws.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try

        Dim lines As String() = System.IO.File.ReadAllLines(file)
        System.IO.File.Delete(file)
        ' ViewModelTrend's .dat loader reads each point's time so.
        Assert.Equal(New DateTime(2026, 12, 14, 10, 20, 30, 400), Date.ParseExact(lines(2).Split(";"c)(0), "yyyy/MM/dd HH:mm:ss.fff", Globalization.CultureInfo.InvariantCulture))
    End Sub

End Class
