Imports log4net
Imports System.ComponentModel
Imports System.Reflection
Imports System.Windows
Imports System.Windows.Threading
Imports HidLibrary
Imports System.IO
Imports System.Data.SQLite
Imports ModbusProtocol
Imports ModbusProtocol.Constants

Partial Public Class BaseViewModel
    Implements INotifyPropertyChanged

#Region "Manage Request Read Data"
    ''' <summary>
    ''' Handles the answers to a sensor table read. It joins the register answers into a table
    ''' buffer and a name buffer, then decodes four rows of points and four row labels per sensor
    ''' type. It saves the result into Sensors.sns and publishes it, then queues the next request of
    ''' the chain.
    ''' </summary>
    Private Sub manageSensRead(ByVal queueItem As QueueItem)
        'Sensors Setup
        'Here we have dch array of dwords
        'terminated with FFFFFFFF
        '1 point every 32 - it could change according to sampling time length

        Dim byteArraySens As Byte() = Nothing
        Dim byteArrayName As Byte() = Nothing
        ' Write position in byteArraySens, always equal to the bytes gathered so far.
        Dim messageIndex As Integer = 0
        Dim messageNameIndex As Integer = 0

        Dim samplesfile As String
        Dim pointsindex As Integer = 0

        Dim points As Integer() = Nothing
        Dim pointsIndex_1 As Integer
        Dim pointsvalue As Integer = 0
        Dim pointsindex_0 As Integer = 0

        Dim i As Integer

        Dim temp As Sensor
        Dim press As Sensor
        Dim fuel As Sensor
        Dim aux1 As Sensor
        Dim aux2 As Sensor
        Dim loadedSensors As Sensors
        Dim bufferLabels As Integer()

        Dim pressRowLabel1 As String = ""
        Dim pressRowLabel2 As String = ""
        Dim pressRowLabel3 As String = ""
        Dim pressRowLabel4 As String = ""
        bufferLabels = Nothing

#Region "Read Sample File"
        Try
            'call the answer event (ATTENTION HERE THIS PART HAVE TO BE DONE WITH HIGH PRIORITY)
            'this part reads the message buffers with the answers to our requests

            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod)}")

            'file template .prs path.prs/sns
            'pressure

            'now trough the queue 
            'if length=0 do nothing else
            'read sensors' table into points []
            If queueItem IsNot Nothing AndAlso queueItem.Messages IsNot Nothing AndAlso queueItem.Messages.Count > 0 Then

                For Each message As Message In queueItem.Messages
                    ' Only register-read answers (function 03 or 04) carry table data. Answers of
                    ' other functions are ignored, and messages without an answer add nothing.
                    If message.AnswerP IsNot Nothing AndAlso (message.AnswerP.ModbusFunction = MODBUS_FUNCTION.READ_INPUT_REGISTER_03 OrElse message.AnswerP.ModbusFunction = MODBUS_FUNCTION.READ_INPUT_REGISTER_04) Then
                        'use read message buffer+ message block buffer 
                        'we copy here the buffers in a bitTransfer
                        If message.Tag Is Nothing Then
                            ' Messages with no Tag hold table points. The buffer grows by each
                            ' answer in queue order, so the layout below holds only if the
                            ' messages arrive in register order.
                            If byteArraySens Is Nothing Then
                                ReDim byteArraySens(message.AnswerP.Buffer.Length - 1)
                            Else
                                ReDim Preserve byteArraySens(byteArraySens.Length + message.AnswerP.Buffer.Length - 1)
                            End If
                            Array.ConstrainedCopy(message.AnswerP.Buffer, 0, byteArraySens, messageIndex, message.AnswerP.Buffer.Length)

                            messageIndex = byteArraySens.Length
                        Else
                            ' A String Tag marks a label read. Messages with a Tag of any other
                            ' type are dropped.
                            If TypeOf message.Tag Is System.String Then
                                If byteArrayName Is Nothing Then
                                    ReDim byteArrayName(message.AnswerP.Buffer.Length - 1)
                                Else
                                    ReDim Preserve byteArrayName(byteArrayName.Length + message.AnswerP.Buffer.Length - 1)
                                End If
                                Array.ConstrainedCopy(message.AnswerP.Buffer, 0, byteArrayName, messageNameIndex, message.AnswerP.Buffer.Length)
                                messageNameIndex = byteArrayName.Length
                            End If
                        End If

                    End If
                Next

                'now read bufferor byarray pressure
                'in  4th bytes there is the  value
                'readed in 4bytes

                ReDim points((byteArraySens.Length / 4) - 1)

                'ora leggiamo l'enesimo byte
                'valido quanto incontriamo 0XFFFFFFFF
                For pointsindex = 1 To byteArraySens.Length - 3 Step 4
                    ' Each point takes 4 bytes, that is two registers, and only the two odd bytes
                    ' are used. Bytes 00 12 00 34 give &H12 * 256 + &H34 = 4660. Starting at 1
                    ' with step 4 keeps pointsindex + 2 inside the buffer.
                    pointsvalue = byteArraySens(pointsindex) * 256 + byteArraySens(pointsindex + 2) * 1
                    points(pointsindex_0) = pointsvalue
                    pointsindex_0 += 1

                Next

            End If

            ' Both buffers are needed. Without either one the sensor file is left as it is, but
            ' the Finally below still clears the views.
            If points IsNot Nothing AndAlso byteArrayName IsNot Nothing Then
                Dim sampleslen As Integer = 128
                Dim offset As Integer = 32
                Dim namesLen As Integer = 128
                Dim rowNameLen As Integer = 32
                Dim byteArrayNameSub_0 As Byte() = Nothing
                'here we need the name

                samplesfile = Path.Combine(_projectFolder, "Sensors.sns")

                ' The saved file is loaded first, so a sensor type with a zero table length, or a
                ' label that comes back blank, keeps its stored value.
                loadedSensors = New Sensors(_device)
                loadedSensors.load(samplesfile, _user.Culture)

                ' Each block runs only for a type with a table. Both buffers hold the types in the
                ' same order: press, temp, fuel, aux, aux2.
                If _device.PressSensorTableLenCfg > 0 Then
                    press = loadedSensors.Press

                    pressRowLabel1 = ""
                    pressRowLabel2 = ""
                    pressRowLabel3 = ""
                    pressRowLabel4 = ""

                    'primo canale in byte in array presssens
                    'in bytearray name primo canale sta a 0 in formato Ascii
                    namesLen = _device.PressSensorNameLenCfg * 2 * 4
                    ' Four labels of NameLenCfg registers each. With NameLenCfg = 8, rowNameLen =
                    ' 16 bytes and namesLen = 64 bytes. Odd indexes 1 to 15 go to label 1, 17 to
                    ' 31 to label 2, and so on.
                    rowNameLen = _device.PressSensorNameLenCfg * 2
                    ReDim byteArrayNameSub_0(namesLen - 1)

                    Array.ConstrainedCopy(byteArrayName, 0, byteArrayNameSub_0, 0, namesLen)
                    ' Only the odd byte of each register, its low byte in Modbus order, becomes a
                    ' character, and bytes equal to 255 are skipped.
                    For i = 1 To namesLen - 1 Step 2
                        If i < rowNameLen Then
                            pressRowLabel1 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        ElseIf i < rowNameLen * 2 Then
                            pressRowLabel2 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        ElseIf i < rowNameLen * 3 Then
                            pressRowLabel3 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        Else
                            pressRowLabel4 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        End If
                    Next

                    ' A blank label keeps the value loaded from the file. NUL padding is removed
                    ' only after this test.
                    If Not String.IsNullOrWhiteSpace(pressRowLabel1) Then
                        press.RowLabel1 = pressRowLabel1.Replace(Chr(0), "").Trim
                    End If
                    If Not String.IsNullOrWhiteSpace(pressRowLabel2) Then
                        press.RowLabel2 = pressRowLabel2.Replace(Chr(0), "").Trim
                    End If
                    If Not String.IsNullOrWhiteSpace(pressRowLabel3) Then
                        press.RowLabel3 = pressRowLabel3.Replace(Chr(0), "").Trim
                    End If
                    If Not String.IsNullOrWhiteSpace(pressRowLabel4) Then
                        press.RowLabel4 = pressRowLabel4.Replace(Chr(0), "").Trim
                    End If

                    ' The whole table holds TableLenCfg * 2 points. VB's / gives a Double, which
                    ' is rounded to even when stored as Integer. With TableLenCfg = 64 there are
                    ' 128 points and offset is 32, so rows start at points 0, 32, 64 and 96. An
                    ' odd TableLenCfg makes offset end in .5, and it is rounded.
                    sampleslen = _device.PressSensorTableLenCfg * 2 * 4 / 4

                    offset = sampleslen / 4
                    'here we use half of samplelen abacause we point to dwords in blocks of 32
                    'for the ofsset we point to dwors ond sampleleb as bytearray

                    ReDim press.Row1(press.NumSamples)
                    ReDim press.Row2(press.NumSamples)
                    ReDim press.Row3(press.NumSamples)
                    ReDim press.Row4(press.NumSamples)
                    ' Each row gets NumSamples + 1 points from its own start. If that runs past
                    ' the end of points, ConstrainedCopy throws, the catch logs it, and nothing is
                    ' saved or published.
                    Array.ConstrainedCopy(points, 0, press.Row1, 0, press.NumSamples + 1)
                    Array.ConstrainedCopy(points, offset, press.Row2, 0, press.NumSamples + 1)

                    Array.ConstrainedCopy(points, offset * 2, press.Row3, 0, press.NumSamples + 1)

                    Array.ConstrainedCopy(points, offset * 3, press.Row4, 0, press.NumSamples + 1)


                    press = Nothing
                End If


                '-----------------------------------------------

                'TEMP cfg Len greter than zero there is at least one sensor
                If _device.TempSensorTableLenCfg > 0 Then


                    temp = loadedSensors.Temp

                    pressRowLabel1 = ""
                    pressRowLabel2 = ""
                    pressRowLabel3 = ""
                    pressRowLabel4 = ""

                    'primo canale in byte in array presssens
                    'in bytearray name primo canale sta a 0 in formato Ascii
                    namesLen = _device.TempSensorNameLenCfg * 2 * 4
                    rowNameLen = _device.TempSensorNameLenCfg * 2
                    ' Temp names start right after the four press labels, at PressSensorNameLenCfg
                    ' * 8 bytes.
                    ReDim byteArrayNameSub_0(namesLen - 1)
                    ' TEMP name row is just appended into a single buffer with all the values name row 
                    'start to read after press name table
                    Array.ConstrainedCopy(byteArrayName, _device.PressSensorNameLenCfg * 2 * 4, byteArrayNameSub_0, 0, namesLen)

                    For i = 1 To namesLen - 1 Step 2
                        If i < rowNameLen Then
                            pressRowLabel1 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        ElseIf i < rowNameLen * 2 Then
                            pressRowLabel2 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        ElseIf i < rowNameLen * 3 Then
                            pressRowLabel3 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        Else
                            pressRowLabel4 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        End If
                    Next


                    If Not String.IsNullOrWhiteSpace(pressRowLabel1) Then
                        temp.RowLabel1 = pressRowLabel1.Replace(Chr(0), "").Trim
                    End If
                    If Not String.IsNullOrWhiteSpace(pressRowLabel2) Then
                        temp.RowLabel2 = pressRowLabel2.Replace(Chr(0), "").Trim
                    End If
                    If Not String.IsNullOrWhiteSpace(pressRowLabel3) Then
                        temp.RowLabel3 = pressRowLabel3.Replace(Chr(0), "").Trim
                    End If
                    If Not String.IsNullOrWhiteSpace(pressRowLabel4) Then
                        temp.RowLabel4 = pressRowLabel4.Replace(Chr(0), "").Trim
                    End If

                    'read press its located on 
                    'primo canale in byte in array presssens

                    pointsIndex_1 = _device.PressSensorTableLenCfg * 2 * 4 / 4

                    ' Temp points start after the press table, at PressSensorTableLenCfg * 2
                    ' points, so a zero press length puts them at 0.
                    sampleslen = _device.TempSensorTableLenCfg * 2 * 4 / 4
                    offset = sampleslen / 4
                    'here we use half of samplelen abacause we point to dwords in blocks of 32
                    'for the ofsset we point to dwors ond sampleleb as bytearray

                    ReDim temp.Row1(temp.NumSamples)
                    ReDim temp.Row2(temp.NumSamples)
                    ReDim temp.Row3(temp.NumSamples)
                    ReDim temp.Row4(temp.NumSamples)
                    Array.ConstrainedCopy(points, pointsIndex_1, temp.Row1, 0, temp.NumSamples + 1)
                    Array.ConstrainedCopy(points, pointsIndex_1 + offset, temp.Row2, 0, temp.NumSamples + 1)
                    Array.ConstrainedCopy(points, pointsIndex_1 + offset * 2, temp.Row3, 0, temp.NumSamples + 1)
                    Array.ConstrainedCopy(points, pointsIndex_1 + offset * 3, temp.Row4, 0, temp.NumSamples + 1)
                    temp = Nothing
                End If

                '_--------------------------------------------


                'FUEL

                If _device.FuelSensorTableLenCfg > 0 Then


                    fuel = loadedSensors.Fuel

                    pressRowLabel1 = ""
                    pressRowLabel2 = ""
                    pressRowLabel3 = ""
                    pressRowLabel4 = ""

                    'primo canale in byte in array presssens
                    'in bytearray name primo canale sta a 0 in formato Ascii
                    namesLen = _device.FuelSensorNameLenCfg * 2 * 4
                    rowNameLen = _device.FuelSensorNameLenCfg * 2
                    ' Fuel names follow the press and temp names. The offset adds each earlier
                    ' type's NameLenCfg * 8 bytes whether or not that type was decoded.
                    ReDim byteArrayNameSub_0(namesLen - 1)
                    'start to read after press name table +temp name table
                    Array.ConstrainedCopy(byteArrayName, _device.PressSensorNameLenCfg * 2 * 4 + _device.TempSensorNameLenCfg * 2 * 4, byteArrayNameSub_0, 0, namesLen)
                    For i = 1 To namesLen - 1 Step 2
                        If i < rowNameLen Then
                            pressRowLabel1 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        ElseIf i < rowNameLen * 2 Then
                            pressRowLabel2 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        ElseIf i < rowNameLen * 3 Then
                            pressRowLabel3 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        Else
                            pressRowLabel4 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        End If
                    Next
                    If Not String.IsNullOrWhiteSpace(pressRowLabel1) Then
                        fuel.RowLabel1 = pressRowLabel1.Replace(Chr(0), "").Trim
                    End If
                    If Not String.IsNullOrWhiteSpace(pressRowLabel2) Then
                        fuel.RowLabel2 = pressRowLabel2.Replace(Chr(0), "").Trim
                    End If
                    If Not String.IsNullOrWhiteSpace(pressRowLabel3) Then
                        fuel.RowLabel3 = pressRowLabel3.Replace(Chr(0), "").Trim
                    End If
                    If Not String.IsNullOrWhiteSpace(pressRowLabel4) Then
                        fuel.RowLabel4 = pressRowLabel4.Replace(Chr(0), "").Trim
                    End If


                    'primo canale in byte in array presssens
                    pointsIndex_1 = _device.PressSensorTableLenCfg * 2 * 4 / 4 + _device.TempSensorTableLenCfg * 2 * 4 / 4

                    ' Fuel points start after the press and temp tables.
                    sampleslen = _device.FuelSensorTableLenCfg * 2 * 4 / 4
                    offset = sampleslen / 4
                    ReDim fuel.Row1(fuel.NumSamples)
                    ReDim fuel.Row2(fuel.NumSamples)
                    ReDim fuel.Row3(fuel.NumSamples)
                    ReDim fuel.Row4(fuel.NumSamples)

                    Array.ConstrainedCopy(points, pointsIndex_1, fuel.Row1, 0, fuel.NumSamples + 1)
                    Array.ConstrainedCopy(points, pointsIndex_1 + offset, fuel.Row2, 0, fuel.NumSamples + 1)
                    Array.ConstrainedCopy(points, pointsIndex_1 + offset * 2, fuel.Row3, 0, fuel.NumSamples + 1)
                    Array.ConstrainedCopy(points, pointsIndex_1 + offset * 3, fuel.Row4, 0, fuel.NumSamples + 1)
                    fuel = Nothing

                End If

                '-----------------------------------------------------
                'AUX

                If _device.AuxSensorTableLenCfg > 0 Then


                    aux1 = loadedSensors.AUX

                    pressRowLabel1 = ""
                    pressRowLabel2 = ""
                    pressRowLabel3 = ""
                    pressRowLabel4 = ""

                    'primo canale in byte in array presssens
                    'in bytearray name primo canale sta a 0 in formato Ascii
                    namesLen = _device.AuxSensorNameLenCfg * 2 * 4
                    rowNameLen = _device.AuxSensorNameLenCfg * 2
                    ' Aux names follow the press, temp and fuel names.
                    ReDim byteArrayNameSub_0(namesLen - 1)
                    'start to read after press name table +temp name table +fuel name table
                    Array.ConstrainedCopy(byteArrayName, _device.PressSensorNameLenCfg * 2 * 4 + _device.TempSensorNameLenCfg * 2 * 4 + _device.FuelSensorNameLenCfg * 2 * 4, byteArrayNameSub_0, 0, namesLen)
                    For i = 1 To namesLen - 1 Step 2
                        If i < rowNameLen Then
                            pressRowLabel1 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        ElseIf i < rowNameLen * 2 Then
                            pressRowLabel2 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        ElseIf i < rowNameLen * 3 Then
                            pressRowLabel3 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        Else
                            pressRowLabel4 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        End If
                    Next

                    If Not String.IsNullOrWhiteSpace(pressRowLabel1) Then
                        aux1.RowLabel1 = pressRowLabel1.Replace(Chr(0), "").Trim
                    End If
                    If Not String.IsNullOrWhiteSpace(pressRowLabel2) Then
                        aux1.RowLabel2 = pressRowLabel2.Replace(Chr(0), "").Trim
                    End If
                    If Not String.IsNullOrWhiteSpace(pressRowLabel3) Then
                        aux1.RowLabel3 = pressRowLabel3.Replace(Chr(0), "").Trim
                    End If
                    If Not String.IsNullOrWhiteSpace(pressRowLabel4) Then
                        aux1.RowLabel4 = pressRowLabel4.Replace(Chr(0), "").Trim
                    End If


                    ' Aux points start after the press, temp and fuel tables.
                    pointsIndex_1 = _device.PressSensorTableLenCfg * 2 * 4 / 4 + _device.TempSensorTableLenCfg * 2 * 4 / 4 + _device.FuelSensorTableLenCfg * 2 * 4 / 4

                    'primo canale in byte in array presssens
                    sampleslen = _device.AuxSensorTableLenCfg * 2 * 4 / 4

                    offset = sampleslen / 4

                    'here we use half of samplelen abacause we point to dwords in blocks of 32
                    'for the ofsset we point to dwors ond sampleleb as bytearray

                    ReDim aux1.Row1(aux1.NumSamples)
                    ReDim aux1.Row2(aux1.NumSamples)
                    ReDim aux1.Row3(aux1.NumSamples)
                    ReDim aux1.Row4(aux1.NumSamples)

                    Array.ConstrainedCopy(points, pointsIndex_1, aux1.Row1, 0, aux1.NumSamples + 1)
                    Array.ConstrainedCopy(points, pointsIndex_1 + offset, aux1.Row2, 0, aux1.NumSamples + 1)

                    Array.ConstrainedCopy(points, pointsIndex_1 + offset * 2, aux1.Row3, 0, aux1.NumSamples + 1)

                    Array.ConstrainedCopy(points, pointsIndex_1 + offset * 3, aux1.Row4, 0, aux1.NumSamples + 1)


                    aux1 = Nothing
                End If

                'AUX2
                If _device.Aux2SensorTableLenCfg > 0 Then


                    aux2 = loadedSensors.AUX2

                    pressRowLabel1 = ""
                    pressRowLabel2 = ""
                    pressRowLabel3 = ""
                    pressRowLabel4 = ""

                    'primo canale in byte in array presssens
                    'in bytearray name primo canale sta a 0 in formato Ascii
                    namesLen = _device.Aux2SensorNameLenCfg * 2 * 4
                    rowNameLen = _device.Aux2SensorNameLenCfg * 2
                    ' Aux2 names follow the names of the four earlier types.
                    ReDim byteArrayNameSub_0(namesLen - 1)
                    'start to read after press name table +temp name table +fuel name table +aux name table
                    Array.ConstrainedCopy(byteArrayName, _device.PressSensorNameLenCfg * 2 * 4 + _device.TempSensorNameLenCfg * 2 * 4 + _device.FuelSensorNameLenCfg * 2 * 4 + _device.AuxSensorNameLenCfg * 2 * 4, byteArrayNameSub_0, 0, namesLen)
                    For i = 1 To namesLen - 1 Step 2
                        If i < rowNameLen Then
                            pressRowLabel1 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        ElseIf i < rowNameLen * 2 Then
                            pressRowLabel2 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        ElseIf i < rowNameLen * 3 Then
                            pressRowLabel3 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        Else
                            pressRowLabel4 &= If(byteArrayNameSub_0(i) <> 255, Chr(byteArrayNameSub_0(i)), "")
                        End If
                    Next
                    If Not String.IsNullOrWhiteSpace(pressRowLabel1) Then
                        aux2.RowLabel1 = pressRowLabel1.Replace(Chr(0), "").Trim
                    End If
                    If Not String.IsNullOrWhiteSpace(pressRowLabel2) Then
                        aux2.RowLabel2 = pressRowLabel2.Replace(Chr(0), "").Trim
                    End If
                    If Not String.IsNullOrWhiteSpace(pressRowLabel3) Then
                        aux2.RowLabel3 = pressRowLabel3.Replace(Chr(0), "").Trim
                    End If
                    If Not String.IsNullOrWhiteSpace(pressRowLabel4) Then
                        aux2.RowLabel4 = pressRowLabel4.Replace(Chr(0), "").Trim
                    End If


                    'primo canale in byte in array presssens
                    pointsIndex_1 = _device.PressSensorTableLenCfg * 2 * 4 / 4 + _device.TempSensorTableLenCfg * 2 * 4 / 4 + _device.FuelSensorTableLenCfg * 2 * 4 / 4 + _device.AuxSensorTableLenCfg * 2 * 4 / 4
                    ' Aux2 points start after the four earlier tables.
                    sampleslen = _device.Aux2SensorTableLenCfg * 2 * 4 / 4

                    offset = sampleslen / 4

                    'here we use half of samplelen abacause we point to dwords in blocks of 32
                    'for the ofsset we point to dwors ond sampleleb as bytearray

                    ReDim aux2.Row1(aux2.NumSamples)
                    ReDim aux2.Row2(aux2.NumSamples)
                    ReDim aux2.Row3(aux2.NumSamples)
                    ReDim aux2.Row4(aux2.NumSamples)

                    Array.ConstrainedCopy(points, pointsIndex_1, aux2.Row1, 0, aux2.NumSamples + 1)
                    Array.ConstrainedCopy(points, pointsIndex_1 + offset, aux2.Row2, 0, aux2.NumSamples + 1)

                    Array.ConstrainedCopy(points, pointsIndex_1 + offset * 2, aux2.Row3, 0, aux2.NumSamples + 1)

                    Array.ConstrainedCopy(points, pointsIndex_1 + offset * 3, aux2.Row4, 0, aux2.NumSamples + 1)

                    aux2 = Nothing
                End If

                ' The file is saved before publishing, so if the save throws, Sensors keeps its
                ' previous value.
                loadedSensors.save(samplesfile)
                Me.Sensors = loadedSensors
            End If
#End Region
        Catch ex As Exception
            ' The two indexes show how far point decoding got when the error happened.
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace} {pointsindex.ToString} {pointsindex_0.ToString}")
        Finally

            ' This runs on success, failure or an empty answer alike. Clearing the HTML strings
            ' makes every sensor view rebuild, and the chart is flagged for reload.
            SensorPressHtmlString = String.Empty
            SensorTempHtmlString = String.Empty
            SensorFuelHtmlString = String.Empty
            SensorAuxsHtmlString = String.Empty
            SensorAux2HtmlString = String.Empty
            ThermProtectionHtmlString = String.Empty

            BrowserVisibility = Visibility.Visible
            _reloadChartRequested = True
        End Try

        ' A separate block, so the next request is queued even if decoding above failed. A Nothing
        ' queueItem throws here, the error is logged, and the Finally still clears IsBusy.
        Try
            'Manage Request
            'Here we analize in which mode we are.
            'In normal operation Write Request is added to queue
            'according to the value we stablish to start operation
            'when the bar is activated the sampling mode will start

            'When queue is not empty we read

            'when last read operation returns
            'PB answer linenr already setup
            'Events must be defined for both protocols
            'in case of Modbus

            If queueItem.NextItem <> QueueItem.ITEM_TYPE.UNKNOWN Then
                ' The new item shares the same ProjectItems and asks it for the step after its own
                ' type. The chain goes on until an item's NextItem is UNKNOWN.
                Dim newItem As New QueueItem(queueItem.NextItem)
                newItem.NextItem = queueItem.ProjectItems.getNextItem(newItem.Type)
                newItem.ProjectItems = queueItem.ProjectItems
                _requestQueue.enqueue(newItem)


            End If

        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace} {pointsindex.ToString} {pointsindex_0.ToString}")
        Finally
            ' IsBusy stays set while a follow-up request is queued. It is cleared only at the end
            ' of the chain or when there is no item.
            If (queueItem Is Nothing OrElse queueItem.NextItem = QueueItem.ITEM_TYPE.UNKNOWN) Then
                IsBusy = False
            End If
        End Try

    End Sub

#End Region

End Class
