Imports System.Collections.ObjectModel
Imports System.Globalization

''' <summary>
''' What the answer handlers of BaseViewModel read out of the device's answers, kept apart from the
''' view model so that it needs no window: the alarms, the events, the data-logger configuration and
''' records, and the info page text.
''' </summary>
Public NotInheritable Class AnswerDecoder

    ''' <summary>
    ''' The column of the record time in the data-logger table. A dot in a column name breaks the
    ''' grid's binding, so ViewLog shows REPLACE_WITH_DOT as a dot again.
    ''' </summary>
    Public Const DATE_FORMAT As String = "dd/MM/yyyy HH:mm:ss"

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The 16-bit registers of an answer's data bytes, high byte first: 01 02 gives 258.
    ''' </summary>
    Public Shared Function registers(data As Byte()) As Integer()
        Dim result(data.Length \ 2 - 1) As Integer
        For k As Integer = 0 To result.Length - 1
            result(k) = CInt(data(2 * k)) * 256 + data(2 * k + 1)
        Next
        Return result
    End Function

    ''' <summary>
    ''' The data bytes of the register reads (function 03 or 04) of a batch, joined in message
    ''' order, as the EEPROM reads of the project items come back; Nothing when none answered.
    ''' </summary>
    Public Shared Function joinedData(messages As List(Of ModbusProtocol.Message)) As Byte()
        Dim result As New List(Of Byte)
        For Each m In messages
            If m.AnswerP IsNot Nothing AndAlso (m.AnswerP.ModbusFunction = ModbusProtocol.Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03 OrElse m.AnswerP.ModbusFunction = ModbusProtocol.Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04) Then
                result.AddRange(m.AnswerP.Buffer)
            End If
        Next
        Return If(result.Count > 0, result.ToArray(), Nothing)
    End Function

    ''' <summary>
    ''' The alarm menu's measures (loadAlarmsRead → loadMenu): a measure that reads other than 0 is
    ''' an active alarm, named by its description or, for an enumerated measure, by the text of its
    ''' value.
    ''' </summary>
    Public Shared Function activeAlarms(messages As List(Of ModbusProtocol.Message), enumeratorDescription As Func(Of Long, Long, String)) As List(Of String)
        Dim result As New List(Of String)
        For Each m In messages
            If m.AnswerP IsNot Nothing AndAlso m.Value.HasValue AndAlso m.Value.Value <> 0 Then
                Dim text As String = Nothing
                If m.IdMeasureEnumerator.HasValue Then text = enumeratorDescription(m.IdMeasureEnumerator.Value, CLng(m.Value.Value))
                result.Add(If(text, m.Description))
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' loadEventRead selects each event page with a write (Format UI) and reads it in the parts
    ''' EventiLen lists (Format STR). The first part holds "date;time;code,description", the others
    ''' the extended text; MeasureId numbers the event. One (id, text, extended text) per event.
    ''' </summary>
    Public Shared Function events(messages As List(Of ModbusProtocol.Message)) As List(Of Tuple(Of Long, String, String))
        Dim result As New List(Of Tuple(Of Long, String, String))
        Dim id As Long = -1, main As String = Nothing, ext As String = Nothing
        For Each m In messages.Concat({New ModbusProtocol.Message()})
            If m.Format <> ModbusProtocol.Constants.STRING_TYPE Then
                If main IsNot Nothing Then result.Add(Tuple.Create(id, main, ext))
                main = Nothing
                ext = Nothing
            ElseIf m.AnswerP IsNot Nothing Then
                Dim text As String = If(m.AnswerP.StrData, String.Empty).Replace(vbNullChar, String.Empty).Trim()
                If main Is Nothing Then
                    id = m.MeasureId
                    main = text
                ElseIf text <> String.Empty Then
                    ext = If(ext Is Nothing, text, ext & " " & text)
                End If
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' The measures of the expansion-memory logger: slot k holds the measure index at 0x2162 + k
    ''' and its type at 0x21A2 + k, as loadLogOfflineWriteConfiguration writes them; the slots past
    ''' the last measure are written 0 and 0. lookup gives the measure of an index and a type.
    ''' </summary>
    Public Shared Function logMeasures(indexes As Byte(), types As Byte(), lookup As Func(Of Long, Short, MeasureOffline)) As ObservableCollection(Of MeasureOffline)
        Dim result As New ObservableCollection(Of MeasureOffline)
        Dim idx As Integer() = registers(indexes)
        Dim tipo As Integer() = registers(types)
        For k As Integer = 0 To Math.Min(idx.Length, tipo.Length) - 1
            If idx(k) = 0 AndAlso tipo(k) = 0 Then Continue For
            Dim mo As MeasureOffline = lookup(idx(k), CShort(tipo(k)))
            If mo IsNot Nothing Then result.Add(mo)
        Next
        Return result
    End Function

    ''' <summary>
    ''' The record indexes the logger found for the dates written to 0x1FF2 (loadMessageReadLogOffline):
    ''' the reads of 0x1C04, first for the start date, then for the end date.
    ''' </summary>
    Public Shared Function logIndexes(messages As List(Of ModbusProtocol.Message)) As List(Of Long)
        Return (From m In messages Where m.MeasureId = &H1C04 AndAlso m.AnswerP IsNot Nothing AndAlso m.Value.HasValue Select CLng(m.Value.Value)).ToList()
    End Function

    ''' <summary>
    ''' A measure's raw value as ChannelClass turns an answer into a value: the sign of its format,
    ''' then its mask, its scale and its precision.
    ''' </summary>
    Public Shared Function measureValue(raw As Long, mo As MeasureOffline) As Double
        Dim v As Long = raw
        If mo.Formato = ModbusProtocol.Constants.SIGNED_LONG Then
            v = Convert.ToInt32(Convert.ToString(raw And &HFFFFFFFFL, 2).PadLeft(32, "0"c), 2)
        ElseIf mo.Formato = ModbusProtocol.Constants.SIGNED_INT Then
            v = Convert.ToInt16(Convert.ToString(raw And &HFFFFL, 2).PadLeft(16, "0"c), 2)
        End If
        If Not String.IsNullOrEmpty(mo.Mask) Then
            v = ModbusProtocol.Utility.applyMask(v, Short.Parse(mo.Mask.Split(","c)(0)), Short.Parse(mo.Mask.Split(","c)(1)))
        End If
        Dim d As Double = v
        If mo.Scala IsNot Nothing Then d = v / mo.Scala
        If mo.Precisione IsNot Nothing Then d = Math.Round(d, CInt(mo.Precisione))
        Return d
    End Function

    Private Shared Function newLogTable(measures As IList(Of MeasureOffline), dateColumn As String) As DataTable
        Dim dt As New DataTable("DataLogTable")
        If dateColumn IsNot Nothing Then dt.Columns.Add(dateColumn.Replace(".", "REPLACE_WITH_DOT"), GetType(String))
        For Each mo In measures
            Dim col As DataColumn = dt.Columns.Add(mo.Descrizione.Replace(".", "REPLACE_WITH_DOT"), GetType(Object))
            col.ExtendedProperties("idMisura") = mo.IdMisura
        Next
        Return dt
    End Function

    ''' <summary>
    ''' The records of the expansion memory (loadLogOfflineReading, function 23): each answer holds
    ''' the record time in seconds from 1990 (2 registers), then one value of 2 registers for each
    ''' configured measure, in slot order. A row per record: the time, then the measures.
    ''' </summary>
    Public Shared Function logRecords(messages As List(Of ModbusProtocol.Message), measures As IList(Of MeasureOffline), dateColumn As String) As DataTable
        Dim dt As DataTable = newLogTable(measures, dateColumn)
        For Each m In messages
            If m.AnswerP IsNot Nothing AndAlso m.AnswerP.ModbusFunction = ModbusProtocol.Constants.MODBUS_FUNCTION.READ_OR_WRITE_REGISTER AndAlso m.AnswerP.Buffer.Length >= 4 + 4 * measures.Count Then
                Dim buf As Byte() = m.AnswerP.Buffer
                Dim row As DataRow = dt.NewRow()
                row(0) = ModbusProtocol.Utility.fromS1990ToDate(buf, 0, 4).ToString(DATE_FORMAT, CultureInfo.InvariantCulture)
                For k As Integer = 0 To measures.Count - 1
                    row(k + 1) = measureValue(ModbusProtocol.Utility.convertToLong(4 + 4 * k, buf, 4), measures(k))
                Next
                dt.Rows.Add(row)
            End If
        Next
        Return dt
    End Function

    ''' <summary>
    ''' The samples of the built-in memory: loadLogOfflineBuiltInMemoryReadMeasures reads each
    ''' measure's area (Lunghezza registers, MeasureId = IdMisura); the area holds its samples in
    ''' order, of the registers its format takes (1 for UI/SI, 2 for UL/SL). A measure whose unit is
    ''' "time" counts seconds from 1990. A row per sample, a column per measure.
    ''' </summary>
    Public Shared Function builtInRecords(messages As List(Of ModbusProtocol.Message), measures As IList(Of MeasureOffline)) As DataTable
        Dim dt As DataTable = newLogTable(measures, Nothing)
        For k As Integer = 0 To measures.Count - 1
            Dim mo As MeasureOffline = measures(k)
            Dim data As New List(Of Byte)
            For Each m In messages
                If m.MeasureId = mo.IdMisura AndAlso m.AnswerP IsNot Nothing AndAlso m.AnswerP.Buffer IsNot Nothing Then data.AddRange(m.AnswerP.Buffer)
            Next
            Dim len As Integer = 2 * ModbusProtocol.Utility.getParameterLength(mo.Formato, CShort(mo.Lunghezza))
            If len = 0 Then Continue For
            For s As Integer = 0 To data.Count \ len - 1
                If dt.Rows.Count <= s Then dt.Rows.Add(dt.NewRow())
                Dim raw As Long = ModbusProtocol.Utility.convertToLong(s * len, data.ToArray(), len)
                If String.Equals(mo.UM, "time", StringComparison.OrdinalIgnoreCase) Then
                    dt.Rows(s)(k) = New DateTime(1990, 1, 1).AddSeconds(raw)
                Else
                    dt.Rows(s)(k) = measureValue(raw, mo)
                End If
            Next
        Next
        Return dt
    End Function

    ''' <summary>
    ''' The info page as InfoPage.Buffer writes it: 8 rows of 20 characters, one register each,
    ''' the character in the low byte; the padding spaces are dropped.
    ''' </summary>
    Public Shared Function infoPageRows(data As Byte()) As String()
        Dim rows(7) As String
        For r As Integer = 0 To 7
            Dim sb As New Text.StringBuilder
            For c As Integer = 0 To 19
                Dim i As Integer = (r * 20 + c) * 2 + 1
                If i < data.Length AndAlso data(i) <> 0 Then sb.Append(Chr(data(i)))
            Next
            rows(r) = sb.ToString().TrimEnd()
        Next
        Return rows
    End Function

End Class
