' Turns decoded Modbus replies into what the device page shows. rebuildPage walks a list of
' measure messages and emits one draw command per usable message, joined into one string. It asks
' getMax and getMin for each gauge's full scale and nominal, using the unit of measure and the
' limits configured on _device. getParameters turns a queue item's read answers into Parameter
' objects, decoding text or numbers from the reply, and then masks password values when password
' protection is enabled. setConnectLabel picks the connection caption from the device's last read
' result, and every method logs and absorbs its own exceptions.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Text
Imports log4net
Imports System.Reflection.MethodBase
Imports System.Runtime.CompilerServices
Imports Common.Utility
Imports ModbusProtocol
Imports Application

Partial Public Class BaseViewModel
    Implements INotifyPropertyChanged

#Region "Methods"
    Private Function rebuildPage(ByVal messages As List(Of ModbusProtocol.Message)) As String
        Dim result As String = String.Empty
        Try
            If messages IsNot Nothing AndAlso messages.Count > 0 Then
                Dim isNegative As Boolean
                Dim key As String
                Dim parsed As Long
                Dim rawValue As Double
                Dim min, max, nominal As Long
                For Each m In messages
                    min = 0
                    ' Full scale comes from the message's FsIndicator when it is set, otherwise
                    ' from the device limit for the unit. The scale always starts at zero.
                    max = If(m.FsIndicator Is Nothing, getMax(m.UM), m.FsIndicator.ToString())
                    ' The nominal mark comes from the device's nominal value for the unit, or from
                    ' 80% of max.
                    nominal = getMin(m.UM, max)
                    ' The tick step is a fifth of the span, stored in a Long. So max 230 gives 46,
                    ' and max 12 gives 2.4 stored as 2.
                    Dim delta As Long = (max - min) / 5
                    ' A message adds nothing when it has no value, or when Value times
                    ' ScaleFactor, taken as text, is not an integral Long. Only the "F" case uses
                    ' parsed.
                    If m.Value.HasValue AndAlso Long.TryParse(m.Value * m.ScaleFactor, parsed) Then
                        Select Case m.DefaultIndicator
                            'String parameters
                            Case "E"
                                ' Enumerated values show the description of their enumerator entry
                                ' instead of the raw number.
                                result += IIf(result <> String.Empty, "§", String.Empty) + String.Format("rebuildLabel@{0}@{1}@{2}", m.MeasureId.ToString(), InteractionLayer.getEnumeratorDescription(m.IdMeasureEnumerator, CLng(m.Value)), m.UM)
                            Case "L"
                                ' Commas become dots so that a decimal comma from the current
                                ' culture still gives dot-decimal text. L, B, S, C and the default
                                ' case all emit the same label command.
                                result += IIf(result <> String.Empty, "§", String.Empty) + String.Format("rebuildLabel@{0}@{1}@{2}", m.MeasureId.ToString(), m.Value.ToString().Replace(",", "."), m.UM)
                            Case "B"
                                result += IIf(result <> String.Empty, "§", String.Empty) + String.Format("rebuildLabel@{0}@{1}@{2}", m.MeasureId.ToString(), m.Value.ToString().Replace(",", "."), m.UM)
                            Case "S"
                                result += IIf(result <> String.Empty, "§", String.Empty) + String.Format("rebuildLabel@{0}@{1}@{2}", m.MeasureId.ToString(), m.Value.ToString().Replace(",", "."), m.UM)
                            Case "C"
                                result += IIf(result <> String.Empty, "§", String.Empty) + String.Format("rebuildLabel@{0}@{1}@{2}", m.MeasureId.ToString(), m.Value.ToString().Replace(",", "."), m.UM)
                            Case "N"
                                ' Gauge arguments are id, value, unit, min, max, nominal and step.
                                ' The half-circular gauge uses the same order, and the bar uses it
                                ' without the step.
                                result += IIf(result <> String.Empty, "§", String.Empty) + String.Format("rebuildGaugeCircular@{0}@{1}@{2}@{3}@{4}@{5}@{6}", m.MeasureId.ToString(), m.Value.ToString().Replace(",", "."), m.UM, min.ToString(), max.ToString(), nominal.ToString(), delta.ToString())
                            Case "G"
                                result += IIf(result <> String.Empty, "§", String.Empty) + String.Format("rebuildGaugeHalfCircular@{0}@{1}@{2}@{3}@{4}@{5}@{6}", m.MeasureId.ToString(), m.Value.ToString().Replace(",", "."), m.UM, min.ToString(), max.ToString(), nominal.ToString(), delta.ToString())
                            Case "R"
                                result += IIf(result <> String.Empty, "§", String.Empty) + String.Format("rebuildBarHorizontal@{0}@{1}@{2}@{3}@{4}@{5}", m.MeasureId.ToString(), m.Value.ToString().Replace(",", "."), m.UM, min.ToString(), max.ToString(), nominal.ToString())
                            Case "Z"
                                ' The central-zero gauge takes a different order: id, value, max,
                                ' step and then unit, with no min or nominal.
                                result += IIf(result <> String.Empty, "§", String.Empty) + String.Format("rebuildGaugeWithCentralZero@{0}@{1}@{2}@{3}@{4}", m.MeasureId.ToString(), m.Value.ToString().Replace(",", "."), max.ToString(), delta.ToString(), m.UM)
                            Case "F"
                                ' The scaled integer is read as a 32-bit word. Character 0 is the
                                ' sign, character 1 is the flag, and the remaining 30 characters
                                ' are the magnitude.
                                key = Convert.ToString(parsed, 2).PadLeft(32, "0")
                                ' A clear second bit marks the reading as negative, which is sent
                                ' to the gauge as 1.
                                isNegative = If(key.Chars(1) = "0", True, False)
                                ' Example: parsed 1073741924 is "01" followed by the 30-bit form
                                ' of 100. That gives sign +1, isNegative False and magnitude 100.
                                ' With ScaleFactor 10 and Precision 1 the result is 10.
                                rawValue = Convert.ToDouble(Math.Round(CDec((IIf(key.Chars(0) = "0", 1, -1) * Convert.ToInt64(key.Substring(2, 30), 2)) / m.ScaleFactor), CInt(m.Precision)))
                                ' The last argument is always the fixed number 5.
                                result += IIf(result <> String.Empty, "§", String.Empty) + String.Format("rebuildGaugeCapacitiveInductive@{0}@{1}@{2}@{3}", m.MeasureId.ToString(), rawValue.ToString().Replace(",", "."), IIf(isNegative, 1, 0).ToString(), 5)
                            Case Else
                                result += IIf(result <> String.Empty, "§", String.Empty) + String.Format("rebuildLabel@{0}@{1}@{2}", m.MeasureId.ToString(), m.Value.ToString().Replace(",", "."), m.UM)
                        End Select
                    End If
                Next
            End If
        Catch ex As Exception
            ' On any exception the page text is discarded, so a caller never gets a partial
            ' command list.
            result = String.Empty
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Unit matching ignores case. "V" and "A" must match exactly, while the power units match by
    ''' substring, so "kW" and "W" both hit the W limit. Tests run in order, and a matching unit
    ''' whose limit is Nothing falls through to the later tests.
    ''' </summary>
    Private Function getMin(ByVal um As String, ByVal max As Long) As Long
        Try
            If um.ToLower() = "V".ToLower() Then
                If _device.V_NV IsNot Nothing Then Return _device.V_NV
            End If
            If um.ToLower() = "A".ToLower() Then
                If _device.A_NV IsNot Nothing Then Return _device.A_NV
            End If
            If um.ToLower().Contains("W".ToLower()) Then
                If _device.W_NV IsNot Nothing Then Return _device.W_NV
            End If
            ' A unit containing "var" is excluded from this test, so it reaches the KVAR branch.
            If um.ToLower().Contains("VA".ToLower()) AndAlso Not um.ToLower().Contains("VAR".ToLower()) Then
                If _device.KVA_NV IsNot Nothing Then Return _device.KVA_NV
            End If
            If um.ToLower().Contains("VAR".ToLower()) Then
                If _device.KVAR_NV IsNot Nothing Then Return _device.KVAR_NV
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
        ' Without a configured nominal, including when a Nothing unit makes ToLower throw, the
        ' nominal is 80% of full scale. For example, max 10 gives 8.
        Return max - (max * 0.2)
    End Function

    ''' <summary>
    ''' Full scale uses the same unit matching as getMin, but reads the device's maximum limits
    ''' instead.
    ''' </summary>
    Private Function getMax(ByVal um As String) As Long
        Try
            If um.ToLower() = "V".ToLower() Then
                If _device.V_Max IsNot Nothing Then Return _device.V_Max
            End If
            If um.ToLower() = "A".ToLower() Then
                If _device.A_Max IsNot Nothing Then Return _device.A_Max
            End If
            If um.ToLower().Contains("W".ToLower()) Then
                If _device.W_Max IsNot Nothing Then Return _device.W_Max
            End If
            If um.ToLower().Contains("VA".ToLower()) AndAlso Not um.ToLower().Contains("VAR".ToLower()) Then
                If _device.KVA_Max IsNot Nothing Then Return _device.KVA_Max
            End If
            If um.ToLower().Contains("VAR".ToLower()) Then
                If _device.KVAR_Max IsNot Nothing Then Return _device.KVAR_Max
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
        ' When no limit applies, or the unit is Nothing, full scale defaults to 10.
        Return 10
    End Function

    ''' <summary>
    ''' Builds a new collection holding one Parameter for each message in the queue item that is a
    ''' read answer.
    ''' </summary>
    Private Function getParameters(queueItem As QueueItem) As ObservableCollection(Of Parameter)
        Dim result As ObservableCollection(Of Parameter) = Nothing
        Try
            Dim param As Parameter
            Dim actualValue As Double?
            Dim actualValueStr, tempStr As String
            tempStr = Nothing
            actualValueStr = Nothing
            Dim pswEnIsUnlocked As Boolean = False
            Dim isLong As Integer

            result = New ObservableCollection(Of Parameter)
            For Each curMex In queueItem.Messages
                Try
                    ' Only answers to function 03 or 04 (the parameter reads) produce a
                    ' parameter; every other message is dropped.
                    If curMex.AnswerP IsNot Nothing AndAlso (CType(curMex.AnswerP.ModbusFunction, ModbusProtocol.Constants.MODBUS_FUNCTION) = ModbusProtocol.Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03 Or CType(curMex.AnswerP.ModbusFunction, ModbusProtocol.Constants.MODBUS_FUNCTION) = ModbusProtocol.Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04) Then
                        ' The per-message values are reset, so a value from one message never
                        ' carries into the next.
                        actualValue = Nothing
                        actualValueStr = Nothing
                        tempStr = Nothing
                        isLong = 1
                        If curMex.AnswerP.Format = "STR" Or curMex.AnswerP.Format = "STROFF" Then
                            If curMex.ParameterAlgo = ModbusProtocol.Constants.PARAMETER_ALGORITHM.MODEM Then
                                Select Case curMex.AnswerP.ModbusProtocol
                                    Case ModbusProtocol.Constants.MODBUS_PROTOCOL.RTU
                                        ' The data start and length byte depend on the framing:
                                        ' RTU data at 3 with length at byte 2, TCP at 9 with
                                        ' length at byte 8, ASCII at 7 with length read from
                                        ' characters 5-6.
                                        tempStr = Utility.convertToStringModem(3, curMex.AnswerP.Buffer, curMex.AnswerP.Buffer(2))
                                        ' The text is turned back into bytes with code page 1252
                                        ' and decoded with the language code page. This reads the
                                        ' characters in the user's code page.
                                        actualValueStr = If(tempStr IsNot Nothing, Encoding.GetEncoding(InteractionLayer.LangCodePage).GetString(Encoding.GetEncoding(CInt("1252")).GetBytes(tempStr)), Nothing)
                                    Case ModbusProtocol.Constants.MODBUS_PROTOCOL.ASCII
                                        tempStr = Utility.convertAsciiToStringModem(7, curMex.AnswerP.Buffer, Utility.convertAsciiToInteger(5, curMex.AnswerP.Buffer, 2))
                                        actualValueStr = If(tempStr IsNot Nothing, Encoding.GetEncoding(InteractionLayer.LangCodePage).GetString(Encoding.GetEncoding(CInt("1252")).GetBytes(tempStr)), Nothing)
                                    Case ModbusProtocol.Constants.MODBUS_PROTOCOL.TCP
                                        tempStr = Utility.convertToStringModem(9, curMex.AnswerP.Buffer, curMex.AnswerP.Buffer(8))
                                        actualValueStr = If(tempStr IsNot Nothing, Encoding.GetEncoding(InteractionLayer.LangCodePage).GetString(Encoding.GetEncoding(CInt("1252")).GetBytes(tempStr)), Nothing)
                                End Select
                            Else
                                ' When the message does not use the MODEM algorithm, the answer's
                                ' StrData already holds the text.
                                tempStr = curMex.AnswerP.StrData
                                actualValueStr = If(tempStr IsNot Nothing, Encoding.GetEncoding(InteractionLayer.LangCodePage).GetString(Encoding.GetEncoding(CInt("1252")).GetBytes(tempStr)), Nothing)
                            End If
                        Else
                            'parser
                            If curMex.ParameterAlgo = ModbusProtocol.Constants.PARAMETER_ALGORITHM.MODEM Then
                                Select Case curMex.AnswerP.ModbusProtocol
                                    Case ModbusProtocol.Constants.MODBUS_PROTOCOL.RTU
                                        ' Numeric MODEM reads use the same framing offsets as the
                                        ' string reads above.
                                        actualValue = CDbl(Utility.convertToLongModem(3, curMex.AnswerP.Buffer, curMex.AnswerP.Buffer(2)))
                                    Case ModbusProtocol.Constants.MODBUS_PROTOCOL.ASCII
                                        actualValue = CDbl(Utility.convertAsciiToLongModem(7, curMex.AnswerP.Buffer, Utility.convertAsciiToInteger(5, curMex.AnswerP.Buffer, 2)))
                                    Case ModbusProtocol.Constants.MODBUS_PROTOCOL.TCP
                                        actualValue = CDbl(Utility.convertToLongModem(9, curMex.AnswerP.Buffer, curMex.AnswerP.Buffer(8)))
                                End Select
                            Else
                                ' Outside the MODEM algorithm, the message's own decoded Value is
                                ' used directly.
                                actualValue = curMex.Value
                            End If
                        End If
                        ' The Parameter carried in the message's Tag receives the decoded result.
                        ' A string read leaves Value as Nothing, and a numeric read leaves
                        ' ValueStr as Nothing.
                        param = curMex.Tag
                        param.Value = actualValue
                        param.ValueStr = actualValueStr
                        result.Add(param)
                    End If
                Catch ex As Exception
                    ' A failure in one message is logged and only that parameter is left out. The
                    ' loop then goes on with the next message.
                    _log.Error(String.Concat(whoIAm(GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
                End Try
            Next
            ' Masking runs only when the enable, user and advanced password codes are all
            ' configured on the device.
            If _device.PswEn IsNot Nothing And _device.PswUser IsNot Nothing AndAlso _device.PswAdv IsNot Nothing Then
                For Each p In result
                    ' The scan follows list order. User or advanced password parameters are masked
                    ' only if they come after an enable parameter whose value is 1. A Nothing
                    ' value never unlocks masking.
                    If p.Value = 1 And p.CodiceParametro = _device.PswEn Then
                        pswEnIsUnlocked = True
                    ElseIf pswEnIsUnlocked And (p.CodiceParametro = _device.PswUser Or p.CodiceParametro = _device.PswAdv) Then
                        'se pin è abilitato devo mascherarlo 
                        p.IsValueMaskedByPassword = True
                    End If
                Next
            End If
        Catch ex As Exception
            ' The bound Parameters property is cleared, but the method still returns whatever it
            ' had collected so far.
            Parameters = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Maps the device's last communication status to a localized caption.
    ''' </summary>
    Private Sub setConnectLabel()
        Try
            If _device IsNot Nothing Then
                ' UNDETERMINED and COMMUNICATION_TIMEOUT share one caption. Any status not tested
                ' here leaves ConnectLabel unchanged.
                If Device.EsitoUltimaLettura = Common.Constants.COMMUNICATION_STATUS.UNDETERMINED Or Device.EsitoUltimaLettura = Common.Constants.COMMUNICATION_STATUS.COMMUNICATION_TIMEOUT Then
                    ConnectLabel = InteractionLayer.getResource("979")
                ElseIf Device.EsitoUltimaLettura = Common.Constants.COMMUNICATION_STATUS.COMMUNICATION_ERROR Then
                    ConnectLabel = InteractionLayer.getResource("1094")
                ElseIf Device.EsitoUltimaLettura = Common.Constants.COMMUNICATION_STATUS.CONNECTED Then
                    ConnectLabel = InteractionLayer.getResource("980")
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", whoIAm(GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub
#End Region

End Class
