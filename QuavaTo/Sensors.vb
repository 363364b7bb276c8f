' Reads and writes a device's sensor calibration tables as a text file, converts the pressure and
' temperature x axes between units, and rebuilds cleared rows by linear interpolation. The public
' load opens one reader and hands it to the private load once per table whose length setting on
' the device is above zero, in the order Press, Temp, Fuel, AUX, AUX2. Save writes the same tables
' in the same order under the same checks, so a file saved under one configuration reads back
' under it. Before writing, save converts Press to BAR and Temp to Celsius in place, so the file
' holds those units. DeleteRow zeros a row, and InterpolateRow later fills the zeros from the
' non-zero points through QQy, QQa and QQb.
Option Explicit On
Option Infer Off

Imports System.Windows

Imports System.IO
Imports System.Text
Imports Common

Public Class Sensors
    ''' <summary>
    ''' Bar to PSI factor; the reverse conversion multiplies by a literal close to its reciprocal,
    ''' so 10 bar becomes 145.038 psi and then about 10 bar again.
    ''' </summary>
    Friend Const BAR_TO_PSI_CONVERSION_FACTOR As Double = 14.5038
    Friend Const CELS_TO_FAR_CONVERSION_FACTOR As Byte = 32

    ''' <summary>
    ''' Source of the per-table length settings; load and save read it on every call to decide which
    ''' tables exist, so it must not be Nothing.
    ''' </summary>
    Dim _device As Device
    Private _Press As Sensor
    Private _Temp As Sensor
    Private _Fuel As Sensor
    Private _AUX As Sensor
    Private _AUX2 As Sensor


#Region "Declaration of Properties"

    ''' <summary>
    ''' Each of these properties holds a whole Sensor; load replaces only those whose table length
    ''' setting is above zero, and the rest keep their earlier value (Nothing on a new instance).
    ''' </summary>
    Public Property Press() As Sensor
        Get
            Return _Press
        End Get
        Set(ByVal value As Sensor)
            _Press = value
        End Set
    End Property

    Public Property Temp() As Sensor
        Get
            Return _Temp
        End Get
        Set(ByVal value As Sensor)
            _Temp = value
        End Set
    End Property

    Public Property Fuel() As Sensor
        Get
            Return _Fuel
        End Get
        Set(ByVal value As Sensor)
            _Fuel = value
        End Set
    End Property

    Public Property AUX() As Sensor
        Get
            Return _AUX
        End Get
        Set(ByVal value As Sensor)
            _AUX = value
        End Set
    End Property

    Public Property AUX2() As Sensor
        Get
            Return _AUX2
        End Get
        Set(ByVal value As Sensor)
            _AUX2 = value
        End Set
    End Property

#End Region

    Public Sub New(device As Device)
        _device = device
    End Sub

    ''' <summary>
    ''' Reads the tables from fileName, and userCulture picks the displayed table label. The reader
    ''' starts with code page 1252 but detects a byte order mark, so a file written by save as UTF-8
    ''' with a BOM reads back as UTF-8. If a block fails to parse, tables assigned before it stay
    ''' replaced, and the exception propagates after the reader is closed.
    ''' </summary>
    Public Sub load(fileName As String, userCulture As String)
        Dim streamReader As StreamReader = Nothing
        Try
            streamReader = New StreamReader(fileName, Encoding.GetEncoding(1252), True)

            ' These blocks must follow the order of the tables in the file, since each call
            ' continues reading where the previous one stopped.
            If _device.PressSensorTableLenCfg > 0 Then
                Me.Press = Me.load(streamReader, userCulture)
                ' Axis captions are built from the parsed unit field; Press and Temp get a prefix,
                ' while AUX and AUX2 use the field alone. The unit converters later overwrite the
                ' Press and Temp captions.
                Me.Press.XaxisGraphLabel = "Press " & Me.Press.XLabel
                Me.Press.YaxisGraphLabel = "Ohm"
            End If

            If _device.TempSensorTableLenCfg > 0 Then
                Me.Temp = Me.load(streamReader, userCulture)
                Me.Temp.XaxisGraphLabel = "Temp " & Me.Temp.XLabel
                Me.Temp.YaxisGraphLabel = "Ohm"
            End If

            If _device.FuelSensorTableLenCfg > 0 Then
                Me.Fuel = Me.load(streamReader, userCulture)
                Me.Fuel.XaxisGraphLabel = "Fuel " & Me.Fuel.XLabel
                Me.Fuel.YaxisGraphLabel = "Ohm"
            End If

            If _device.AuxSensorTableLenCfg > 0 Then
                Me.AUX = Me.load(streamReader, userCulture)
                Me.AUX.XaxisGraphLabel = Me.AUX.XLabel
                Me.AUX.YaxisGraphLabel = "Ohm"
            End If

            If _device.Aux2SensorTableLenCfg > 0 Then
                Me.AUX2 = Me.load(streamReader, userCulture)
                Me.AUX2.XaxisGraphLabel = Me.AUX2.XLabel
                Me.AUX2.YaxisGraphLabel = "Ohm"
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If streamReader IsNot Nothing Then
                streamReader.Close()
                streamReader.Dispose()
            End If
            streamReader = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Parses one ten-line block from the reader's current position: a header line, four pairs of a
    ''' row label line and a row values line, and a closing line that is read and dropped. On any
    ''' failure it throws, and the reader is left partway through the block.
    ''' </summary>
    Private Function load(streamReader As StreamReader, userCulture As String) As Sensor
        Dim lineField() As String
        Dim line As String
        Dim newSensor As Sensor = Nothing
        Dim cx, c, c2, c3, c4, c5, c6, c7 As Integer

        Try

            newSensor = New Sensor()

            line = streamReader.ReadLine() 'i.e.: [PSENSTAB_FIX_C] XVAL   000  110  032 1.50 0.10 0.50 Temperature sensor data

            ' The text from column 49 onward is kept before spaces are collapsed; 49 is the sum of
            ' the header widths write uses (14 + 5 + 5 + 5 + 5 + 5 + 5 + 5), so this trailing text
            ' round-trips. A raw line shorter than 49 characters throws here.
            newSensor.XLabelExt = line.Substring(49)

            line = Utility.replaceDoubleSpaces(line)

            ' Fields are taken by position after splitting on a single space, so any empty entry
            ' left in the line would shift every later index.
            lineField = line.Split(Space(1))

            With newSensor
                .TableId = lineField(0)
                .XLabel = lineField(1)
                .XMin = Integer.Parse(lineField(2))
                .XMax = Integer.Parse(lineField(3))
                .NumSamples = Integer.Parse(lineField(4))
                .ToIgnore1 = lineField(5)
                .ToIgnore2 = lineField(6)
                .ToIgnore3 = lineField(7)

                ' Default label is the table id without brackets, e.g. [ABC] gives ABC; it is kept
                ' when the header has 12 or fewer fields.
                .TabLabel_User_Culture = .TableId.Replace("[", "").Replace("]", "")

                If (lineField.Length > 12) Then
                    .TabLabel_EN = lineField(8)
                    .TabLabel_IT = lineField(9)
                    .TabLabel_FR = lineField(10)
                    .TabLabel_PT = lineField(11)
                    .TabLabel_ES = lineField(12)

                    ' Culture codes are compared in lower case; any code other than the five
                    ' listed falls back to the English label.
                    Select Case userCulture.ToLower
                        Case "en"
                            .TabLabel_User_Culture = .TabLabel_EN
                        Case "it"
                            .TabLabel_User_Culture = .TabLabel_IT
                        Case "fr"
                            .TabLabel_User_Culture = .TabLabel_FR
                        Case "pt"
                            .TabLabel_User_Culture = .TabLabel_PT
                        Case "es"
                            .TabLabel_User_Culture = .TabLabel_ES
                        Case Else
                            .TabLabel_User_Culture = .TabLabel_EN
                    End Select
                End If

            End With

            'XVAL   000  110  032 1.50 0.10 0.50 Temperature sensor data             [°C]
            '       XMin XMax #_C_SP D_IGN  D_IGN  D_IGN  TabLabelEN     TabLabelIT      TabLabelFR      TabLabelPT      TabLabelES

            ReDim newSensor.XValues(31)
            For cx = 0 To 31
                ' XValues always has 32 entries, spaced evenly by (XMax - XMin) / NumSamples
                ' whatever NumSamples is; with XMin 0, XMax 110 and NumSamples 32 the step is
                ' 3.4375, so XValues(31) is 106.5625.
                newSensor.XValues(cx) = newSensor.XMin + (newSensor.XMax - newSensor.XMin) / newSensor.NumSamples * cx
            Next

            line = streamReader.ReadLine()

            line = Utility.replaceDoubleSpaces(line)

            lineField = line.Split(Space(1))

            With newSensor
                ' The first field is the row id, and the remaining fields are joined back with
                ' single spaces. If the label starts as Nothing, the first pass still adds no
                ' leading space, since VB compares Nothing equal to String.Empty.
                .RowId1 = lineField(0)

                For c = 1 To lineField.Count - 1
                    .RowLabel1 += IIf(.RowLabel1 <> String.Empty, Space(1), String.Empty) + lineField(c)
                Next

                ' Each row holds NumSamples + 1 values, at indices 0 to NumSamples.
                ReDim .Row1(newSensor.NumSamples)
            End With

            line = streamReader.ReadLine()

            line = Utility.replaceDoubleSpaces(line)

            lineField = line.Split(Space(1))

            ' Reads exactly NumSamples + 1 integers from the values line; fewer fields throw and
            ' extra fields are ignored. Row 1 is filled through the Sensor's default indexed
            ' property rather than through Row1.
            For c2 = 0 To newSensor.NumSamples
                newSensor(c2) = Integer.Parse(lineField(c2))
            Next

            line = streamReader.ReadLine()

            '[PC_1]:         3433    3460    3538    3672    3934    4169    4384    4580 

            line = Utility.replaceDoubleSpaces(line)

            lineField = line.Split(Space(1))

            With newSensor
                .RowId2 = lineField(0)

                For c3 = 1 To lineField.Count - 1
                    .RowLabel2 += IIf(.RowLabel2 <> String.Empty, Space(1), String.Empty) + lineField(c3)
                Next

                ReDim .Row2(newSensor.NumSamples)
            End With

            line = streamReader.ReadLine()

            line = Utility.replaceDoubleSpaces(line)

            lineField = line.Split(Space(1))

            For c4 = 0 To newSensor.NumSamples
                newSensor.Row2(c4) = Integer.Parse(lineField(c4))
            Next

            line = streamReader.ReadLine()

            'THERM_TYPE: TDK_NTC_B57045-M101 10K_ohm_(+-0.5°C 25..85°C)

            line = Utility.replaceDoubleSpaces(line)

            lineField = line.Split(Space(1))

            With newSensor
                .RowId3 = lineField(0)

                For c5 = 1 To lineField.Count - 1
                    .RowLabel3 += IIf(.RowLabel3 <> String.Empty, Space(1), String.Empty) + lineField(c5)
                Next

                ReDim .Row3(newSensor.NumSamples)
            End With

            line = streamReader.ReadLine()

            line = Utility.replaceDoubleSpaces(line)

            lineField = line.Split(Space(1))

            For c6 = 0 To newSensor.NumSamples
                newSensor.Row3(c6) = Integer.Parse(lineField(c6))
            Next

            line = streamReader.ReadLine()

            line = Utility.replaceDoubleSpaces(line)

            lineField = line.Split(Space(1))

            With newSensor
                .RowId4 = lineField(0)

                For c7 = 1 To lineField.Count - 1
                    .RowLabel4 += IIf(.RowLabel4 <> String.Empty, Space(1), String.Empty) + lineField(c7)
                Next

                ReDim .Row4(newSensor.NumSamples)
            End With

            line = streamReader.ReadLine()

            line = Utility.replaceDoubleSpaces(line)

            lineField = line.Split(Space(1))

            For c7 = 0 To newSensor.NumSamples
                newSensor.Row4(c7) = Integer.Parse(lineField(c7))
            Next

            ' Consumes the closing line (write emits ';'), so the next call starts on the next
            ' table's header.
            line = streamReader.ReadLine()

        Catch ex As Exception
            newSensor = Nothing
            Throw ex
        End Try

        Return newSensor
    End Function

    ''' <summary>
    ''' Overwrites fileName with every configured table in load's order, as UTF-8 with a byte order
    ''' mark. Press and Temp must already be set when their tables are configured, because they are
    ''' dereferenced here.
    ''' </summary>
    Public Sub save(fileName As String)
        Dim streamWriter As StreamWriter = Nothing
        Try

            streamWriter = New StreamWriter(fileName, False, Encoding.UTF8)

            If _device.PressSensorTableLenCfg > 0 Then
                ' The unit is switched to BAR before the converter runs, so the converter takes
                ' its PSI-to-BAR branch; the in-memory sensor stays converted after save returns.
                If Me.Press.IsPressureBAR = False Then
                    Me.Press.PressureUm = Sensor.PRESS_UM.BAR
                    Me.ConvertPressSensorBARtoPSI_or_PSItoBAR()
                End If
                write(streamWriter, Me.Press)
            End If

            If _device.TempSensorTableLenCfg > 0 Then
                ' Same order for temperature: setting Celsius first makes the converter take its
                ' Fahrenheit-to-Celsius branch.
                If Me.Temp.IsTemperatureCelsius = False Then
                    Me.Temp.TemperatureUm = Sensor.TEMP_UM.CELSIUS
                    Me.ConvertPressSensorCtoF_or_FtoC()
                End If
                write(streamWriter, Me.Temp)
            End If

            If _device.FuelSensorTableLenCfg > 0 Then
                write(streamWriter, Me.Fuel)
            End If

            If _device.AuxSensorTableLenCfg > 0 Then
                write(streamWriter, Me.AUX)
            End If

            If _device.Aux2SensorTableLenCfg > 0 Then
                write(streamWriter, Me.AUX2)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If streamWriter IsNot Nothing Then
                streamWriter.Close()
                streamWriter.Dispose()
            End If
            streamWriter = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Writes one block in the layout the private load parses: a fixed-width header, four label and
    ''' values pairs, and a ';' line that load skips.
    ''' </summary>
    Private Sub write(streamWriter As StreamWriter, sensorData As Sensor)
        Try

            ' XMin and XMax are zero-padded to three digits and then to five columns, e.g. 0
            ' becomes 000 and 110 stays 110. The header lines up with load's offset of 49 only
            ' when each field fits its width.
            streamWriter.WriteLine(String.Format("{0}{1}{2}{3}{4}{5}{6}{7}{8}", _
                                                 sensorData.TableId.PadRight(14, Space(1)), _
                                                 sensorData.XLabel.PadRight(5, Space(1)), _
                                                 sensorData.XMin.ToString().PadLeft(3, "0"c).PadRight(5, Space(1)), _
                                                 sensorData.XMax.ToString().PadLeft(3, "0"c).PadRight(5, Space(1)), _
                                                 sensorData.NumSamples.ToString().PadRight(5, Space(1)), _
                                                 sensorData.ToIgnore1.PadRight(5, Space(1)), _
                                                 sensorData.ToIgnore2.PadRight(5, Space(1)), _
                                                 sensorData.ToIgnore3.PadRight(5, Space(1)), _
                                                 sensorData.XLabelExt))

            ' The row id is padded to 19 columns; load splits the line on spaces again, so this
            ' width does not affect reading back.
            streamWriter.WriteLine(String.Format("{0}{1}", sensorData.RowId1.PadRight(19, Space(1)), sensorData.RowLabel1))
            streamWriter.WriteLine(sensorData.Row1ToString)

            streamWriter.WriteLine(String.Format("{0}{1}", sensorData.RowId2.PadRight(19, Space(1)), sensorData.RowLabel2))
            streamWriter.WriteLine(sensorData.Row2ToString)

            streamWriter.WriteLine(String.Format("{0}{1}", sensorData.RowId3.PadRight(19, Space(1)), sensorData.RowLabel3))
            streamWriter.WriteLine(sensorData.Row3ToString)

            streamWriter.WriteLine(String.Format("{0}{1}", sensorData.RowId4.PadRight(19, Space(1)), sensorData.RowLabel4))
            streamWriter.WriteLine(sensorData.Row4ToString)

            streamWriter.WriteLine(";")

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Direction comes from the unit already stored on Press: PSI means the values are taken as bar
    ''' and scaled up, and any other unit scales down to bar. Callers set the new unit first and
    ''' call once per change, because a second call with the same unit scales again. Only the x axis
    ''' (XMin, XMax and the 32 XValues) changes, and the ohm rows are untouched.
    ''' </summary>
    Public Sub ConvertPressSensorBARtoPSI_or_PSItoBAR()
        Try
            If Press IsNot Nothing Then
                If Me.Press.PressureUm = Sensor.PRESS_UM.PSI Then 'CONVERSION FROM BAR TO PSI 
                    Me.Press.XMin *= BAR_TO_PSI_CONVERSION_FACTOR
                    Me.Press.XMax *= BAR_TO_PSI_CONVERSION_FACTOR
                    Me.Press.XaxisGraphLabel = "Press PSI"
                Else 'CONVERSION FROM PSI TO BAR 
                    ' The multiplier is about 1 / 14.5038, so 145.038 psi returns to about 10 bar.
                    Me.Press.XMin *= 0.06894744825494009
                    Me.Press.XMax *= 0.06894744825494009
                    Me.Press.XaxisGraphLabel = "Press BAR"
                End If
                For i As Integer = 0 To 31
                    If Me.Press.PressureUm = Sensor.PRESS_UM.PSI Then
                        Me.Press.XValues(i) *= BAR_TO_PSI_CONVERSION_FACTOR
                    Else
                        Me.Press.XValues(i) *= 0.06894744825494009
                    End If
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for Temp: the stored unit picks the direction, e.g. 110 °C gives 230 °F and
    ''' back. XMin and XMax are rounded with CInt, so 33 °C becomes 91 °F and then 33 °C again,
    ''' while XValues keep their fractions.
    ''' </summary>
    Public Sub ConvertPressSensorCtoF_or_FtoC()
        Try
            If Temp IsNot Nothing Then
                If Me.Temp.TemperatureUm = Sensor.TEMP_UM.FAHRENHEIT Then 'CONVERSION FROM C TO F
                    Me.Temp.XMin = CInt(Me.Temp.XMin * 9 / 5 + 32)
                    Me.Temp.XMax = CInt(Me.Temp.XMax * 9 / 5 + 32)
                    Me.Temp.XaxisGraphLabel = "Temp °F"
                Else 'CONVERSION FROM F TO C
                    Me.Temp.XMin = CInt((Me.Temp.XMin - 32) * 5 / 9)
                    Me.Temp.XMax = CInt((Me.Temp.XMax - 32) * 5 / 9)
                    Me.Temp.XaxisGraphLabel = "Temp °C"
                End If
                For i As Integer = 0 To 31
                    If Me.Temp.TemperatureUm = Sensor.TEMP_UM.FAHRENHEIT Then
                        Me.Temp.XValues(i) = Me.Temp.XValues(i) * 9 / 5 + 32
                    Else
                        Me.Temp.XValues(i) = (Me.Temp.XValues(i) - 32) * 5 / 9
                    End If
                Next
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#Region "Methods - Insert-Del Point"

    ''' <summary>
    ''' Clears one row to zeros, the value InterpolateRow treats as a missing point, and flags the
    ''' row as deleted. The flag is set inside the loop, so an empty row leaves it unchanged, and a
    ''' rowNumber outside 1 to 4 does nothing. Row 1 is cleared through the default indexed
    ''' property, bounded by Row1's length.
    ''' </summary>
    Public Sub DeleteRow(sensorToInterpolate As Sensor, rowNumber As Integer)
        Dim c8, c9, c10, c11 As Integer
        Try
            Select Case rowNumber
                Case 1
                    For c8 = 0 To sensorToInterpolate.Row1.Length - 1
                        sensorToInterpolate(c8) = 0
                        sensorToInterpolate.Row1Deleted = True
                    Next
                Case 2
                    For c9 = 0 To sensorToInterpolate.Row2.Length - 1
                        sensorToInterpolate.Row2(c9) = 0
                        sensorToInterpolate.Row2Deleted = True
                    Next
                Case 3
                    For c10 = 0 To sensorToInterpolate.Row3.Length - 1
                        sensorToInterpolate.Row3(c10) = 0
                        sensorToInterpolate.Row3Deleted = True
                    Next
                Case 4
                    For c11 = 0 To sensorToInterpolate.Row4.Length - 1
                        sensorToInterpolate.Row4(c11) = 0
                        sensorToInterpolate.Row4Deleted = True
                    Next
            End Select


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fills the zero entries of one row with straight lines through its non-zero entries and
    ''' returns True. With NumSamples 4 and a row of 0, 200, 0, 400, 0, the line through (1, 200)
    ''' and (3, 400) has slope 100 and intercept 100, which gives 100, 200, 300, 400, 500 when
    ''' MaxSensorOhm is at least 500.
    ''' </summary>
    Public Function InterpolateRow(sensorToInterpolate As Sensor, rowNumber As Integer) As Boolean
        Dim occurrence As Integer = Nothing
        Dim zeros As Integer = Nothing
        Dim row() As Integer

        Dim c_0, c_1, c_2, c_3, c_4 As Integer
        ' Positions and values are stored from index 1 and index 0 is unused, so each array holds
        ' at most 40 entries of its kind.
        Dim occurrencePosition(40), occurrenceValue(40), zerosPosition(40) As Long

        Dim done As Single
        InterpolateRow = False

        'Start Code
        Try
            ' Any other rowNumber leaves row as Nothing, so the scan below throws and the
            ' exception is passed on.
            Select Case rowNumber
                Case 1
                    row = sensorToInterpolate.Row1
                Case 2
                    row = sensorToInterpolate.Row2
                Case 3
                    row = sensorToInterpolate.Row3
                Case 4
                    row = sensorToInterpolate.Row4
            End Select

            ' Splits the NumSamples + 1 entries into zero positions and known points, both in
            ' ascending order, so neighbouring known positions always differ and QQa never divides
            ' by zero.
            For c_0 = 0 To sensorToInterpolate.NumSamples
                If row(c_0) = 0 Then
                    zeros += 1
                    zerosPosition(zeros) = c_0
                Else
                    occurrence += 1
                    occurrencePosition(occurrence) = c_0
                    occurrenceValue(occurrence) = row(c_0)
                End If
            Next

            ' A line needs at least two known points, and with no zeros there is nothing to fill.
            If zeros > 0 And occurrence > 1 Then
                ' Entries before the first known point are extrapolated from the line through the
                ' first two known points. Each result is clamped to 0..MaxSensorOhm, and a value
                ' clamped to 0 counts as a missing point again on a later call.
                For c_1 = 0 To occurrencePosition(1) - 1
                    done = QQy(c_1, occurrencePosition(1), occurrenceValue(1), occurrencePosition(2), occurrenceValue(2), "0")
                    If done >= sensorToInterpolate.MaxSensorOhm Then
                        row(c_1) = sensorToInterpolate.MaxSensorOhm
                    ElseIf done <= 0 Then
                        row(c_1) = 0
                    Else
                        row(c_1) = CInt(done)
                    End If
                Next
                ' Each gap between neighbouring known points is filled from those two points only,
                ' and the known points themselves are not rewritten.
                For c_2 = 1 To occurrence - 1
                    For c_3 = occurrencePosition(c_2) + 1 To occurrencePosition(c_2 + 1) - 1
                        done = QQy(c_3, occurrencePosition(c_2), occurrenceValue(c_2), occurrencePosition(c_2 + 1), occurrenceValue(c_2 + 1), "0")
                        If done >= sensorToInterpolate.MaxSensorOhm Then
                            row(c_3) = sensorToInterpolate.MaxSensorOhm
                        ElseIf done <= 0 Then
                            row(c_3) = 0
                        Else
                            row(c_3) = CInt(done)
                        End If
                    Next
                Next
                ' Extrapolates past the last known point from the last two; the range starts at
                ' that last point, which the line passes through, so it gets back its own value
                ' unless clamped.
                For c_4 = occurrencePosition(occurrence) To sensorToInterpolate.NumSamples
                    done = QQy(c_4, occurrencePosition(occurrence - 1), occurrenceValue(occurrence - 1), occurrencePosition(occurrence), occurrenceValue(occurrence), "0")
                    If done >= sensorToInterpolate.MaxSensorOhm Then
                        row(c_4) = sensorToInterpolate.MaxSensorOhm
                    ElseIf done <= 0 Then
                        row(c_4) = 0
                    Else
                        row(c_4) = CInt(done)
                    End If
                Next

                ' The filled array is stored back and the row's deleted flag is cleared.
                Select Case rowNumber
                    Case 1
                        sensorToInterpolate.Row1 = row
                        sensorToInterpolate.Row1Deleted = False
                    Case 2
                        sensorToInterpolate.Row2 = row
                        sensorToInterpolate.Row2Deleted = False
                    Case 3
                        sensorToInterpolate.Row3 = row
                        sensorToInterpolate.Row3Deleted = False
                    Case 4
                        sensorToInterpolate.Row4 = row
                        sensorToInterpolate.Row4Deleted = False
                End Select
                InterpolateRow = True
            Else
                ' The message is queued on the current thread's dispatcher, so it appears after
                ' this method has already returned False.
                System.Windows.Threading.Dispatcher.CurrentDispatcher.BeginInvoke(
                    New Action(
                        Sub()
                            MessageBox.Show(Application.InteractionLayer.getResource("20073"),
                                            Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
                        End Sub))
            End If
        Catch ex As Exception
            InterpolateRow = False
            Throw ex
        End Try
        'End Code
    End Function

    ''' <summary>
    ''' Slope of the line through (x1, y1) and (x2, y2); / divides as floating point, e.g. (1, 200)
    ''' and (3, 400) give 100.
    ''' </summary>
    Public Function QQa(x1 As Long, y1 As Long, x2 As Long, y2 As Long) As Single
        QQa = (y2 - y1) / (x2 - x1)
    End Function

    ''' <summary>
    ''' Intercept y1 minus slope times x1, e.g. 200 - 100 * 1 = 100.
    ''' </summary>
    Public Function QQb(x1 As Long, y1 As Long, x2 As Long, y2 As Long) As Single
        QQb = y1 - QQa(x1, y1, x2, y2) * x1
    End Function

    ''' <summary>
    ''' Evaluates the line at x, formats the result with the given pattern and converts the string
    ''' back to Single; with "0" the value becomes a whole number, e.g. slope 100, intercept 100 and
    ''' x 4 give 500.
    ''' </summary>
    Public Function QQy(x As Integer, x1 As Long, y1 As Long, x2 As Long, y2 As Long, formattazione As String) As Single
        QQy = QQa(x1, y1, x2, y2) * x + QQb(x1, y1, x2, y2)
        QQy = Format(QQy, formattazione)
    End Function
#End Region

End Class
