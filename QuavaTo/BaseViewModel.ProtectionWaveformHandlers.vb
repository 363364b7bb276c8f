' Handles decoded device answers for queued requests: reading the device clock, chaining follow-up
' requests after sensor and thermal-protection writes, turning thermal-protection register reads
' into the Protections.pro file, collecting trend measures, and loading waveforms in three chained
' stages. Each handler receives a QueueItem whose Messages hold the answers. A handler continues a
' sequence by building the next QueueItem from NextItem and ProjectItems and putting it on
' _requestQueue. The chaining handlers clear IsBusy once NextItem is UNKNOWN, or, in the waveform
' stages, once reading stops or fails. The waveform stages share _waveforms and must run in order:
' base address, then header dates, then point data.
Imports MODBUS_RTU = Common.RTU
Imports log4net
Imports System.ComponentModel
Imports System.Reflection
Imports Common
Imports FirmwareUploader
Imports ModbusProtocol
Imports System.IO.Ports
Imports PortableDeviceLib
Imports System.Collections.Concurrent
Imports System.Windows.Threading
Imports System.Windows
Partial Public Class BaseViewModel
    Implements INotifyPropertyChanged

#Region "Private member"

#End Region

#Region "Field/Property"

    ''' <summary>
    ''' Raised at the end of every thermal-protection read, even a failed one, since it is set in
    ''' that method's Finally; this file only sets it.
    ''' </summary>
    Protected _reloadChartRequested As Boolean

    ''' <summary>
    ''' Waveform collection that the base-address stage builds and the header-date and data stages
    ''' fill; each new base-address answer replaces it, so earlier waveforms are discarded.
    ''' </summary>
    Protected _waveforms As WaveForms 'dictionary waveform

#End Region

#Region "Clock Tele/Web"

    ''' <summary>
    ''' Decodes the device clock from the first answer, and only when it is a register read
    ''' (function 03 or 04); convertToDate gets offset 0 and length 12, and its result goes through
    ''' its string form back into a Date. Any decoding failure is only logged.
    ''' </summary>
    Private Sub manageReadClockDevice(currentItem As QueueItem)
        Dim deviceDate As Date = Date.MinValue

        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod)))

            If currentItem IsNot Nothing AndAlso currentItem.Messages IsNot Nothing AndAlso currentItem.Messages.Count > 0 Then
                If currentItem.Messages(0).AnswerP IsNot Nothing AndAlso (currentItem.Messages(0).AnswerP.ModbusFunction = ModbusProtocol.Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03 OrElse currentItem.Messages(0).AnswerP.ModbusFunction = ModbusProtocol.Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04) Then
                    deviceDate = CDate(ModbusProtocol.Utility.convertToDate(0, currentItem.Messages(0).AnswerP.Buffer, 12).ToString())
                End If
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodInfo.GetCurrentMethod)} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
    End Sub

#End Region

#Region "Connection Device/Web"
#End Region

#Region "Sens/Load measures"
    '' Load measures areas

    Private Sub manageSensWrite(currentItem As QueueItem)

        Try

            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod)))

            ' After a sensor write, continues the project sequence: the next item's type comes
            ' from NextItem, its own successor is looked up in the shared ProjectItems, and its
            ' FileName is resolved in _projectFolder, so the chain advances one step per handled
            ' answer until a type maps to UNKNOWN.
            If currentItem.NextItem <> QueueItem.ITEM_TYPE.UNKNOWN Then
                Dim queueItemNext As QueueItem = New QueueItem(currentItem.NextItem)
                queueItemNext.NextItem = currentItem.ProjectItems.getNextItem(queueItemNext.Type)
                queueItemNext.ProjectItems = currentItem.ProjectItems
                queueItemNext.FileName = currentItem.ProjectItems.getFileName(_projectFolder, queueItemNext.Type)

                _requestQueue.enqueue(queueItemNext)

            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodInfo.GetCurrentMethod)} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            ' Runs even on failure; IsBusy is released only when there is nothing left to chain,
            ' so a chained sequence stays busy across its steps.
            BrowserVisibility = Visibility.Visible

            If currentItem.NextItem = QueueItem.ITEM_TYPE.UNKNOWN Then
                IsBusy = False
            End If
        End Try

    End Sub

#End Region

#Region "Therm prot"

    ''' <summary>
    ''' Rebuilds the thermal-protection table from register-read answers, saves it into
    ''' Protections.pro and publishes it, then chains the next project item.
    ''' </summary>
    Private Sub manageThermProtRead(currentItem As QueueItem)
        Dim rawData() As Byte = Nothing
        Dim name As String
        Dim iPos As Integer = 0
        Dim iRawData() As Integer = Nothing
        Dim pTimeInt As Integer = 0
        Dim innerLoopCount As Integer = 0
        Dim outerLoopCount As Integer = 0

        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod)))

            If currentItem IsNot Nothing Then
                If currentItem.Messages IsNot Nothing AndAlso currentItem.Messages.Count > 0 Then
                    For Each msg As Message In currentItem.Messages
                        If msg.AnswerP IsNot Nothing AndAlso (msg.AnswerP.ModbusFunction = ModbusProtocol.Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03 OrElse msg.AnswerP.ModbusFunction = ModbusProtocol.Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04) Then

                            If rawData Is Nothing Then
                                ReDim rawData(msg.AnswerP.Buffer.Length - 1) 'data pro
                            Else
                                ' Answers are appended in message order, and iPos marks where the
                                ' next buffer starts; with two 256-byte answers the second lands
                                ' at offset 256 and rawData ends at 512 bytes.
                                ReDim Preserve rawData(rawData.Length + msg.AnswerP.Buffer.Length - 1)
                            End If

                            Array.ConstrainedCopy(msg.AnswerP.Buffer, 0, rawData, iPos, msg.AnswerP.Buffer.Length)

                            iPos = rawData.Length
                        End If

                    Next
                    ' Requires at least one register-read answer; without one rawData is Nothing,
                    ' the Catch logs the failure and nothing is saved.
                    ReDim iRawData(rawData.Length / 4 - 1)
                    ' Each 4-byte group is two 16-bit registers; only bytes 1 and 3, the low
                    ' bytes, are used, with the first as the high byte. Example: bytes 00 01 00 90
                    ' give 1*256+144 = 400.
                    For innerLoopCount = 1 To rawData.Length - 3 Step 4

                        pTimeInt = CInt(rawData(innerLoopCount) * 256 + rawData(innerLoopCount + 2) * 1)
                        ' Stores 40000 divided by the count as an Integer, so 400 gives 100; a
                        ' zero count gives 0 instead of a division by zero.
                        iRawData(outerLoopCount) = IIf(pTimeInt > 0, 40000 / pTimeInt, 0)
                        outerLoopCount += 1
                    Next
                End If

                ' The four rows need 128 values, which means at least 512 bytes of answers; with
                ' fewer, a copy below throws and the Catch skips saving.
                If iRawData IsNot Nothing Then

                    'Salvataggio file Protections.pro
                    name = IO.Path.Combine(_projectFolder, "Protections.pro")

                    Dim readProtection As New Protection
                    ' The existing file is loaded first, so everything except Row1 to Row4 keeps
                    ' its saved values when the file is written back.
                    readProtection.load(name)
                    With readProtection
                        ReDim .Row1(31)
                        ReDim .Row2(31)
                        ReDim .Row3(31)
                        ReDim .Row4(31)

                        ' Rows take consecutive 32-value slices: values 0–31, 32–63, 64–95 and
                        ' 96–127; any values past 127 are ignored.
                        Array.ConstrainedCopy(iRawData, 0, .Row1, 0, 32)
                        Array.ConstrainedCopy(iRawData, 32, .Row2, 0, 32)
                        Array.ConstrainedCopy(iRawData, 64, .Row3, 0, 32)
                        Array.ConstrainedCopy(iRawData, 96, .Row4, 0, 32)
                    End With

                    readProtection.save(name)

                    ThermProtection = readProtection

                End If
            End If

        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodInfo.GetCurrentMethod)} {ex.Message}{vbNewLine}{ex.StackTrace} {innerLoopCount.ToString} {outerLoopCount.ToString}")
        Finally
            ' Clears the HTML view and requests a chart reload whether or not the read succeeded.
            ThermProtectionHtmlString = String.Empty
            BrowserVisibility = Visibility.Visible

            _reloadChartRequested = True
        End Try
        ' Chaining has its own Try so a decoding failure above still lets the sequence continue;
        ' unlike the write handlers, the next item gets no FileName.
        Try
            If currentItem.NextItem <> QueueItem.ITEM_TYPE.UNKNOWN Then
                Dim queueItemNext As QueueItem = New QueueItem(currentItem.NextItem)
                queueItemNext.NextItem = currentItem.ProjectItems.getNextItem(queueItemNext.Type)
                queueItemNext.ProjectItems = currentItem.ProjectItems

                _requestQueue.enqueue(queueItemNext)
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodInfo.GetCurrentMethod)} {ex.Message}{vbNewLine}{ex.StackTrace} {innerLoopCount.ToString} {outerLoopCount.ToString}")
        Finally

            ' A Nothing item also reaches here after the chaining step fails on it, so IsBusy is
            ' still released.
            If currentItem Is Nothing OrElse currentItem.NextItem = QueueItem.ITEM_TYPE.UNKNOWN Then
                IsBusy = False

            End If
        End Try
    End Sub

    ''' <summary>
    ''' After a thermal-protection write, advances the project sequence the same way as the sensor
    ''' write handler, resolving the next item's FileName in _projectFolder, and releases IsBusy
    ''' only when NextItem is UNKNOWN.
    ''' </summary>
    Private Sub manageThermProtWrite(currentItem As QueueItem)

        Try

            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod)))

            If currentItem.NextItem <> QueueItem.ITEM_TYPE.UNKNOWN Then
                Dim queueItemNext As QueueItem = New QueueItem(currentItem.NextItem)
                queueItemNext.NextItem = currentItem.ProjectItems.getNextItem(queueItemNext.Type)
                queueItemNext.ProjectItems = currentItem.ProjectItems
                queueItemNext.FileName = currentItem.ProjectItems.getFileName(_projectFolder, queueItemNext.Type)

                _requestQueue.enqueue(queueItemNext)

            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodInfo.GetCurrentMethod)} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            BrowserVisibility = Visibility.Visible

            If currentItem.NextItem = QueueItem.ITEM_TYPE.UNKNOWN Then
                IsBusy = False
            End If
        End Try

    End Sub

#End Region

#Region "Trend"

    ''' <summary>
    ''' Builds a fresh dictionary of trend measures keyed by MeasureId and replaces TrendingMeasures
    ''' with it in one assignment, so measures absent from this answer are no longer in
    ''' TrendingMeasures.
    ''' </summary>
    Private Sub manageTrendLoadMeasures(currentItem As QueueItem)
        Dim tmpTrend As New Dictionary(Of Integer, Message)
        Dim val As Long = 0

        Try

            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod)))

            If currentItem.Messages IsNot Nothing AndAlso currentItem.Messages.Count > 0 Then
                For Each msg As Message In currentItem.Messages
                    ' A message counts only if Value times ScaleFactor has a string form that
                    ' parses as a whole Long; 12.5 with factor 10 gives 125 and is kept, while
                    ' 12.5 with factor 1 fails and is skipped.
                    If msg.Value IsNot Nothing AndAlso Long.TryParse(CStr(msg.Value * msg.ScaleFactor), val) Then
                        ' On a duplicate MeasureId the first message is kept and later ones are
                        ' only logged.
                        If Not tmpTrend.ContainsKey(msg.MeasureId) Then
                            tmpTrend.Add(msg.MeasureId, msg)
                        End If
                        _log.Info(String.Format("{0} [Answer] 01 04 Id misura: {1} Valore: {2}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod), msg.MeasureId, val))
                    End If
                Next

                ' Set only when the item had messages; an item with none leaves the previous trend
                ' in place.
                TrendingMeasures = tmpTrend

            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodInfo.GetCurrentMethod)} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
    End Sub
#End Region

#Region "Log Area"

#End Region

#Region "WaveForm"

    ''' <summary>
    ''' First waveform stage: creates a new WaveForms for the current device, using the first
    ''' answer's Data as base address, then queues the header-date read carrying that address, the
    ''' requested waveform number and the ComplexMeasure that later sizes the point arrays. IsBusy
    ''' stays set because the chain continues.
    ''' </summary>
    Private Sub manageWaveFormReadBaseAddress(currentItem As QueueItem)
        Dim queueItemRead1 As QueueItem = Nothing

        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod)))

            If currentItem IsNot Nothing Then
                If currentItem.Messages IsNot Nothing AndAlso currentItem.Messages.Count > 0 Then
                    If currentItem.Messages(0).AnswerP IsNot Nothing Then

                        _waveforms = New WaveForms(_device)
                        _waveforms.BaseAddress = currentItem.Messages(0).AnswerP.Data
                        _waveforms.StartComplexMeasure = currentItem.ComplexMeasure


                        queueItemRead1 = New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_HEADER_DATE_WAVEFORM)
                        queueItemRead1.BaseWaveFormAddress = _waveforms.BaseAddress
                        queueItemRead1.NumWaveFormToRead = currentItem.NumWaveFormToRead
                        queueItemRead1.ComplexMeasure = currentItem.ComplexMeasure
                        _requestQueue.enqueue(queueItemRead1)


                    End If
                End If
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodInfo.GetCurrentMethod)} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try

    End Sub

    ''' <summary>
    ''' Second stage: message 0 is skipped, and each later answer holds the date of one waveform
    ''' slot, numbered by position from 1.
    ''' </summary>
    Private Sub manageWaveFormHeaderDate(currentItem As QueueItem)
        Dim waveformReaded As Integer = 0
        Dim waveDataReaded As Date
        Dim iMessage As Integer
        Dim element As WaveForm = Nothing
        Dim currentWaveforms As WaveForms = Nothing

        Dim queueItemRead2 As QueueItem = Nothing

        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod)))
            ' Reference date: slots whose date falls in 1990 or earlier are not listed; dates
            ' 1990, 2021 and 2022 in messages 1–3 list only waveforms 2 and 3, which keep their
            ' slot numbers.
            waveDataReaded = New Date(1990, 1, 1, 0, 0, 0)
            If currentItem IsNot Nothing Then
                If currentItem.Messages IsNot Nothing AndAlso currentItem.Messages.Count >= 2 Then

                    For iMessage = 1 To currentItem.Messages.Count - 1
                        waveformReaded += 1
                        element = New WaveForm(waveformReaded)
                        element.DateOnda = ModbusProtocol.Utility.fromS1990ToDateWaveForm(currentItem.Messages(iMessage).AnswerP.Buffer, 0, 8)

                        'verify if date is 1990
                        If DateDiff(DateInterval.Year, waveDataReaded, element.DateOnda) > 0 Then
                            ' Adds to the collection built by the first stage; if that stage has
                            ' not run, this throws and the Catch releases IsBusy.
                            _waveforms.WaveFormList.Add(element)
                        End If
                    Next

                    currentWaveforms = _waveforms
                    ' The same instance is reassigned after Nothing, so the setter receives it as
                    ' a change from Nothing rather than as an identical value.
                    Waveforms = Nothing 'workaround
                    Waveforms = currentWaveforms

                    ' Only 255 continues to the data read; any other value ends the chain here
                    ' with the dates listed.
                    If currentItem.NumWaveFormToRead = 255 Then
                        queueItemRead2 = New QueueItem(QueueItem.ITEM_TYPE.LOG_OFFLINE_READ_WAVEFORM)
                        queueItemRead2.BaseWaveFormAddress = _waveforms.BaseAddress

                        queueItemRead2.NumWaveFormToRead = currentItem.NumWaveFormToRead
                        queueItemRead2.ComplexMeasure = currentItem.ComplexMeasure

                        _requestQueue.enqueue(queueItemRead2)
                    Else
                        IsBusy = False
                    End If


                End If
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodInfo.GetCurrentMethod)} {ex.Message}{vbNewLine}{ex.StackTrace}")
            IsBusy = False
        End Try

    End Sub

    ''' <summary>
    ''' Third stage: after message 0, answers come in groups of three, one per phase L1, L2 and L3,
    ''' so messages 1–3 feed waveform 1 and messages 4–6 feed waveform 2.
    ''' </summary>
    Private Sub manageWaveFormRead(currentItem As QueueItem)
        Dim iMessage As Integer
        Dim iMessageElement As Integer
        Dim singleElement As WaveForm = Nothing

        Dim waveformReaded As Integer = 0
        Dim rawData() As Byte = Nothing
        Dim iByte As Integer = 0
        Dim iBuff As Integer = 0
        Dim iWaveFormToSearch As Integer = 0
        Try
            _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod)))
            If currentItem IsNot Nothing Then
                If currentItem.Messages IsNot Nothing AndAlso currentItem.Messages.Count >= 2 Then

                    For iMessage = 1 To currentItem.Messages.Count - 1 Step 3
                        waveformReaded += 1

                        ' With 255 each group fills the waveform at its own position; otherwise
                        ' every group targets the one requested number.
                        If currentItem.NumWaveFormToRead = 255 Then
                            iWaveFormToSearch = waveformReaded
                        Else
                            iWaveFormToSearch = currentItem.NumWaveFormToRead
                        End If

                        singleElement = Nothing
                        ' Only a listed waveform still marked empty is filled, so slots dropped by
                        ' the date check are skipped and each waveform is loaded at most once per
                        ' list.
                        singleElement = _waveforms.WaveFormList.FirstOrDefault(Function(p) p.IsEmpty AndAlso p.NumWaveform = iWaveFormToSearch)
                        If singleElement IsNot Nothing Then
                            _log.Info(String.Format("{0} Load data from waveform {1}", Common.Utility.whoIAm(MethodInfo.GetCurrentMethod), iWaveFormToSearch))
                            'first item of the three
                            iMessageElement = 0
                            Do
                                iByte = 0
                                ' Each 16-bit register carries one sample in its low byte, so only
                                ' odd-indexed bytes are kept: 00 0A 00 14 gives 0A 14, half the
                                ' buffer length.
                                ReDim rawData(currentItem.Messages(iMessage + iMessageElement).AnswerP.Buffer.Length / 2 - 1)

                                For iBuff = 1 To currentItem.Messages(iMessage + iMessageElement).AnswerP.Buffer.Length - 1 Step 2
                                    rawData(iByte) = currentItem.Messages(iMessage + iMessageElement).AnswerP.Buffer(iBuff)
                                    iByte += 1
                                Next
                                iMessageElement += 1

                                If rawData IsNot Nothing Then
                                    Select Case iMessageElement
                                        Case 1
                                            ' Copies exactly AnswerReadingLength samples; a
                                            ' shorter answer makes the copy throw, and an
                                            ' incomplete last group makes the message index run
                                            ' past the list, both ending in the Catch.
                                            ReDim singleElement.OndaL1Points(CInt(currentItem.ComplexMeasure.AnswerReadingLength - 1))
                                            Array.ConstrainedCopy(rawData, 0, singleElement.OndaL1Points, 0, CInt(currentItem.ComplexMeasure.AnswerReadingLength))

                                        Case 2
                                            ReDim singleElement.OndaL2Points(CInt(currentItem.ComplexMeasure.AnswerReadingLength - 1))
                                            Array.ConstrainedCopy(rawData, 0, singleElement.OndaL2Points, 0, CInt(currentItem.ComplexMeasure.AnswerReadingLength))

                                        Case 3
                                            ReDim singleElement.OndaL3Points(CInt(currentItem.ComplexMeasure.AnswerReadingLength - 1))
                                            Array.ConstrainedCopy(rawData, 0, singleElement.OndaL3Points, 0, CInt(currentItem.ComplexMeasure.AnswerReadingLength))

                                    End Select
                                End If
                            Loop While iMessageElement <> 3


                            ' Converts each phase's raw samples into chart points through the
                            ' shared WaveForms instance.
                            singleElement.OndaL1DataPoints = _waveforms.UpdateLineSeriesFromValues(singleElement.OndaL1Points)
                            singleElement.OndaL2DataPoints = _waveforms.UpdateLineSeriesFromValues(singleElement.OndaL2Points)
                            singleElement.OndaL3DataPoints = _waveforms.UpdateLineSeriesFromValues(singleElement.OndaL3Points)


                            ' Marking the waveform as loaded makes later groups with the same
                            ' number skip it.
                            singleElement.IsEmpty = False
                        End If


                    Next

                End If
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodInfo.GetCurrentMethod)} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            ' Released whether the read succeeded or not, since this is the last stage of the
            ' waveform chain.
            IsBusy = False
        End Try
    End Sub

#End Region

#Region "Change Name Module parameter"

#End Region

#Region "Event Implementation"
#End Region
End Class
