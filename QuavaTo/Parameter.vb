' Models one device parameter for a WPF page. It keeps the metadata passed to the constructor and
' the current value as a nullable Double in display units, and turns that value into text, brushes
' and styles that views bind to. Tipo picks how Value, ValueDescription, the limit descriptions
' and the limit styles behave. Scala converts raw device integers to display numbers by division.
' COS and OFFLCOS values on the capacitive side are stored in a mirrored form. CKB values are
' split into 24 checkbox bits, which fromValueToBits and fromBitToValue keep in step with Value.
' The constructor must set Tipo and Scala before Value, because that setter reads both.
Imports System.ComponentModel
Imports System.Net
Imports System.Text
Imports System.Windows
Imports System.Windows.Media

Public Class Parameter

    ''' <summary>
    ''' Current value in display units, meaning the raw device number divided by Scala. For
    ''' capacitive COS and OFFLCOS it holds the mirrored form, and for CKB it holds the integer
    ''' whose low 24 bits are the checkboxes. When it is Nothing, the lifted comparisons below yield
    ''' Nothing, which If treats as False, so those getters take their Else paths.
    ''' </summary>
    Private _value As Double?
    ''' <summary>
    ''' Unit label shown beside the value. ValueDescription blanks it while a marker word such as
    ''' AUT, OFF or ON is shown, and puts UM back when it shows a plain number.
    ''' </summary>
    Private _uMDescription As String = String.Empty
    Private _valueStr As String = Nothing
    ''' <summary>
    ''' Refreshed only by the ValueStr setter. When the ValueDescription setter writes _valueStr
    ''' directly, this field keeps the text from the previous ValueStr assignment.
    ''' </summary>
    Private _valueStrDeviceEncoded As String = Nothing
    ''' <summary>
    ''' The Value setter writes these two as a pair, one True and one False, for COS and OFFLCOS.
    ''' The IsInductive and IsCapacitive setters write them on their own, before Value resets them
    ''' again.
    ''' </summary>
    Private _isInductive As Boolean = False
    Private _isCapacitive As Boolean = False
    ''' <summary>
    ''' Read by BackgroundColor, FontWeight and ForegroundColor, and written only through IsChanged.
    ''' </summary>
    Private _isChanged As Boolean = False

    ''' <summary>
    ''' Bit flags of a CKB value, where index n carries weight 2^n. fromValueToBits fills them on
    ''' each Value assignment. Each CheckboxValue setter changes one flag and pushes that bit back
    ''' into _value.
    ''' </summary>
    Private _checkboxValue0 As Boolean = False
    Private _checkboxValue1 As Boolean = False
    Private _checkboxValue2 As Boolean = False
    Private _checkboxValue3 As Boolean = False
    Private _checkboxValue4 As Boolean = False
    Private _checkboxValue5 As Boolean = False
    Private _checkboxValue6 As Boolean = False
    Private _checkboxValue7 As Boolean = False
    Private _checkboxValue8 As Boolean = False
    Private _checkboxValue9 As Boolean = False
    Private _checkboxValue10 As Boolean = False
    Private _checkboxValue11 As Boolean = False
    Private _checkboxValue12 As Boolean = False
    Private _checkboxValue13 As Boolean = False
    Private _checkboxValue14 As Boolean = False
    Private _checkboxValue15 As Boolean = False
    Private _checkboxValue16 As Boolean = False
    Private _checkboxValue17 As Boolean = False
    Private _checkboxValue18 As Boolean = False
    Private _checkboxValue19 As Boolean = False
    Private _checkboxValue20 As Boolean = False
    Private _checkboxValue21 As Boolean = False
    Private _checkboxValue22 As Boolean = False
    Private _checkboxValue23 As Boolean = False

    ''' <summary>
    ''' Label for each bit, loaded once in the constructor. An empty label makes the matching
    ''' CheckboxVisibility property return Collapsed.
    ''' </summary>
    Private _checkboxDescription0 As String = String.Empty
    Private _checkboxDescription1 As String = String.Empty
    Private _checkboxDescription2 As String = String.Empty
    Private _checkboxDescription3 As String = String.Empty
    Private _checkboxDescription4 As String = String.Empty
    Private _checkboxDescription5 As String = String.Empty
    Private _checkboxDescription6 As String = String.Empty
    Private _checkboxDescription7 As String = String.Empty
    Private _checkboxDescription8 As String = String.Empty
    Private _checkboxDescription9 As String = String.Empty
    Private _checkboxDescription10 As String = String.Empty
    Private _checkboxDescription11 As String = String.Empty
    Private _checkboxDescription12 As String = String.Empty
    Private _checkboxDescription13 As String = String.Empty
    Private _checkboxDescription14 As String = String.Empty
    Private _checkboxDescription15 As String = String.Empty
    Private _checkboxDescription16 As String = String.Empty
    Private _checkboxDescription17 As String = String.Empty
    Private _checkboxDescription18 As String = String.Empty
    Private _checkboxDescription19 As String = String.Empty
    Private _checkboxDescription20 As String = String.Empty
    Private _checkboxDescription21 As String = String.Empty
    Private _checkboxDescription22 As String = String.Empty
    Private _checkboxDescription23 As String = String.Empty

    Private _checkboxVisibility0 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility1 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility2 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility3 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility4 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility5 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility6 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility7 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility8 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility9 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility10 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility11 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility12 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility13 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility14 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility15 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility16 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility17 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility18 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility19 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility20 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility21 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility22 As Windows.Visibility = Windows.Visibility.Collapsed
    Private _checkboxVisibility23 As Windows.Visibility = Windows.Visibility.Collapsed

#Region "Properties"


    Public Property IdDispositivo As Long?
    Public Property IndirizzoNodo As Long?
    Public Property ProtocolloModbus As Long?
    Public Property Descrizione As String
    ''' <summary>
    ''' Type code read by almost every getter and setter below. A code with no case of its own falls
    ''' to Case Else, which for the ValueDescription getter means the text in ValueStr is shown.
    ''' </summary>
    Public Property Tipo As String
    ''' <summary>
    ''' Unit text. The constructor copies it into UMDescription, and ValueDescription copies it in
    ''' again whenever AUTL, OFFL, ONH, OFFH or OFFLONH show a plain number.
    ''' </summary>
    Public Property UM As String
    Public Property FunzioneLettura As Short?
    Public Property IndirizzoModbusParametro As String
    Public Property IndirizzoAbilitazioneAreaMemoriaModem As String
    Public Property ValoreAbilitazioneAreaMemoriaModem As Long?
    Public Property IndirizzoSelezioneAreaMemoriaModem As String
    Public Property ValoreSelezioneAreaMemoriaModem As Long?
    Public Property IdParametro As Long?
    Public Property CodiceParametro As String
    Public Property IndirizzoModbus As String
    Public Property Lunghezza As Long?
    Public Property Formato As String
    Public Property IdParametroEnumeratore As Long?
    Public Property IdMenuParametroCkb As Long?
    ''' <summary>
    ''' Divisor from raw device integers to display numbers, so raw 250 with Scala 100 shows as 2.5.
    ''' Its digit count minus one also sets the rounding precision in the cos logic: Scala 100
    ''' rounds to 2 decimals and Scala 1000 rounds to 3.
    ''' </summary>
    Public Property Scala As Long?
    ''' <summary>
    ''' ValoreMin, ValoreMax and ValoreDefault are raw device units. The *Double properties and the
    ''' descriptions bring them to display units through Scala.
    ''' </summary>
    Public Property ValoreMin As Long?
    Public Property ValoreMax As Long?
    ''' <summary>
    ''' Lower limit in display units; for example, ValoreMin 50 with Scala 100 gives 0.5. It divides
    ''' whenever both parts are present, whatever the sign of Scala, and returns Nothing when either
    ''' part is missing. IsInductive and the inductive branch of ValueCos compare against it.
    ''' </summary>
    Public ReadOnly Property ValoreMinDouble As Double?
        Get
            Dim ValoreMinLongNullable As Double? = ValoreMin
            Dim scalaNullable As Double? = Scala
            Return If(ValoreMinLongNullable.HasValue And scalaNullable.HasValue, ValoreMinLongNullable / scalaNullable, Nothing)
        End Get
    End Property
    ''' <summary>
    ''' Upper limit in display units by the same division. IsCapacitive clamps to it, but skips the
    ''' clamp when it is Nothing. The capacitive branch of ValueCos drops a step when it is Nothing,
    ''' because that comparison yields Nothing.
    ''' </summary>
    Public ReadOnly Property ValoreMaxDouble As Double?
        Get
            Dim ValoreMaxLongNullable As Double? = ValoreMax
            Dim scalaNullable As Double? = Scala
            Return If(ValoreMaxLongNullable.HasValue And scalaNullable.HasValue, ValoreMaxLongNullable / scalaNullable, Nothing)
        End Get
    End Property
    ''' <summary>
    ''' Default value kept as text in raw device units. The getters below treat it as a number only
    ''' where it converts.
    ''' </summary>
    Public Property ValoreDefault As String
    Public ReadOnly Property ValoreDefaultDouble As Double?
        Get
            ' Only numeric text is converted; for example, "250" with Scala 10 gives 25.
            ' Non-numeric text, or a missing Scala, yields Nothing, and ValoreDefaultDescription
            ' then shows the text itself.
            If IsNumeric(ValoreDefault) Then
                Dim valoreDefaultValue As Double = CDbl(ValoreDefault)
                Dim scalaNullable As Double? = Scala
                Return If(scalaNullable.HasValue, valoreDefaultValue / scalaNullable, Nothing)
            Else
                Return Nothing
            End If
        End Get
    End Property
    Public Property LivelloAccesso As String
    Public Property Indirizzo As String
    Public Property FunzioneScrittura As Long?
    Public Property Mask As String
    Public Property Gruppo As Long?
    Public ReadOnly Property ValueStrDeviceEncoded As String
        Get
            Return _valueStrDeviceEncoded
        End Get
    End Property

    ''' <summary>
    ''' Text form of the value, used for STR, STROFF and the types that ValueDescription does not
    ''' list. Assigning it also refreshes ValueStrDeviceEncoded.
    ''' </summary>
    Public Property ValueStr As String
        Get
            Return _valueStr
        End Get
        Set(newValueStr As String)
            _valueStr = newValueStr
            ' Encodes the text with the interaction layer's language code page and reads those
            ' bytes back as Windows-1252 characters, so each resulting character stands for one
            ' byte in that code page. Nothing stays Nothing, which avoids GetBytes on a null
            ' string.
            _valueStrDeviceEncoded = If(newValueStr Is Nothing, Nothing, Encoding.GetEncoding(1252).GetString(Encoding.GetEncoding(Application.InteractionLayer.LangCodePage).GetBytes(newValueStr)))
        End Set
    End Property

    ''' <summary>
    ''' Main way to set the value. Besides storing it, the setter re-derives the COS direction flags
    ''' or the CKB bits from it. The ValueDescription setter and fromBitToValue write _value
    ''' directly and skip this work.
    ''' </summary>
    Public Property Value As Double?
        Get
            Return _value
        End Get
        Set(v As Double?)
            _value = v
            'per i cos aggiorno il campo bool in base al valore
            If Me.Tipo = "COS" OrElse Me.Tipo = "OFFLCOS" Then
                ' The raw number Value*Scala picks the side: 0 up to just below 101 counts as
                ' inductive, and anything else counts as capacitive. With Scala 100, Value 0.95
                ' gives 95 and is inductive, while 1.05 gives 105 and is capacitive.
                Dim valueToCompare = 0.0
                Dim valueInductiveCos As Boolean? = (Me._value * Me.Scala) >= valueToCompare
                'maggiore di 100
                Dim valueToCompareOver100 As Double = 101
                Dim valueCapacive As Boolean? = (Me._value * Me.Scala) < valueToCompareOver100
                'verifico se sia inductive poi verifico che non sia over 100
                'altrimenti assegno capacitive
                Dim _result As Boolean? = valueInductiveCos AndAlso valueCapacive

                ' A missing Value or Scala makes the lifted comparisons Nothing, which If treats
                ' as False, so an unknown value is marked capacitive.
                If _result Then
                    _isInductive = True
                    _isCapacitive = False
                Else
                    _isInductive = False
                    _isCapacitive = True
                End If
            ElseIf Me.Tipo = "CKB" Then
                ' Splits the new number into the 24 checkbox fields. A Nothing or fractional Value
                ' leaves those fields as they were.
                fromValueToBits()
            End If
        End Set
    End Property

    Public Property PreviousValue As Double?
    Public Property PreviousValueStr As String
    ''' <summary>
    ''' A changed parameter gets a light grey background and, through FontWeight below, bold text.
    ''' Both properties read only _isChanged.
    ''' </summary>
    Public ReadOnly Property BackgroundColor As SolidColorBrush
        Get
            If _isChanged Then
                Return Brushes.LightGray
            Else
                Return Brushes.White
            End If
        End Get
    End Property
    Public ReadOnly Property FontWeight As FontWeight
        Get
            If _isChanged Then
                Return FontWeights.Bold
            Else
                Return FontWeights.Normal
            End If
        End Get
    End Property
    ''' <summary>
    ''' A changed value is orange and a value equal to the default is black. Any other value is
    ''' orange too, so an untouched parameter that differs from its default is also highlighted.
    ''' </summary>
    Public ReadOnly Property ForegroundColor As SolidColorBrush
        Get
            If _isChanged Then
                Return New SolidColorBrush(Color.FromRgb(241, 90, 34))
            End If
            ' A blank default never counts as matched. Otherwise the number is compared with
            ' ValoreDefaultDouble and the text with ValoreDefault. The non-short-circuit Or lets a
            ' True text match win even when the numeric comparison is Nothing. For example,
            ' ValoreDefault "250" with Scala 10 and Value 25 gives True, so the text is black.
            Dim isDefaultValue As Boolean? = If(String.IsNullOrWhiteSpace(ValoreDefault) OrElse String.IsNullOrEmpty(ValoreDefault), False, If(_value.HasValue, _value.Value = ValoreDefaultDouble, False) Or _valueStr = ValoreDefault)
            If isDefaultValue Then
                Return Brushes.Black
            End If
            Return New SolidColorBrush(Color.FromRgb(241, 90, 34))
        End Get
    End Property
    ''' <summary>
    ''' Text for the lower-limit button. For AUTL, OFFL and OFFLONH, a present ValoreMin shows as a
    ''' marker word; without it the current value is shown, and a Nothing value prints as an empty
    ''' string. OFFLCOS shows only OFF or nothing.
    ''' </summary>
    Public ReadOnly Property ValoreMinDescription As String
        Get
            Select Case Tipo
                Case "AUTL"
                    If ValoreMin IsNot Nothing Then
                        Return "AUT"
                    Else
                        Return Value.ToString()
                    End If
                Case "OFFL"
                    If ValoreMin IsNot Nothing Then
                        Return "OFF"
                    Else
                        Return Value.ToString()
                    End If
                Case "OFFLONH"
                    If ValoreMin IsNot Nothing Then
                        Return "OFF"
                    Else
                        Return Value.ToString()
                    End If
                Case "OFFLCOS"
                    If ValoreMin IsNot Nothing Then
                        Return "OFF"
                    Else
                        Return String.Empty
                    End If
                Case Else
                    If ValoreMin IsNot Nothing Then
                        Dim ValoreMinLongNullable As Double? = ValoreMin
                        Dim scalaNullable As Double? = Scala
                        ' Scaling is skipped when Scala is Nothing, zero or negative, and the raw
                        ' limit is shown instead. For example, ValoreMin 5 with Scala 10 shows
                        ' 0.5, while with Scala 0 it shows 5.
                        Dim valoreMinValue As Double? = If(Scala IsNot Nothing AndAlso Scala.Value > 0, ValoreMinLongNullable / scalaNullable, ValoreMinLongNullable)
                        Return valoreMinValue.ToString()
                    Else
                        Return String.Empty
                    End If
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Upper-limit counterpart of ValoreMinDescription. ONH and OFFLONH show ON and OFFH shows OFF
    ''' when ValoreMax is present. Every other type, OFFLCOS included, shows ValoreMax in display
    ''' units under the same positive-Scala rule.
    ''' </summary>
    Public ReadOnly Property ValoreMaxDescription As String
        Get
            Select Case Tipo
                Case "ONH"
                    If ValoreMax IsNot Nothing Then
                        Return "ON"
                    Else
                        Return Value.ToString()
                    End If
                Case "OFFH"
                    If ValoreMax IsNot Nothing Then
                        Return "OFF"
                    Else
                        Return Value.ToString()
                    End If

                Case "OFFLONH"
                    If ValoreMax IsNot Nothing Then
                        Return "ON"
                    Else
                        Return Value.ToString()
                    End If
                Case Else
                    If ValoreMax IsNot Nothing Then
                        Dim ValoreMaxLongNullable As Double? = ValoreMax
                        Dim scalaNullable As Double? = Scala
                        Dim valoreMaxValue As Double? = If(Scala IsNot Nothing AndAlso Scala.Value > 0, ValoreMaxLongNullable / scalaNullable, ValoreMaxLongNullable)
                        Return valoreMaxValue.ToString()
                    Else
                        Return String.Empty
                    End If
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Text for the default value. The marker cases compare the default with the limit in raw
    ''' units, before any Scala division. On a mismatch they show the scaled default, or the raw
    ''' text when it does not convert. Those cases need a ValoreDefault that CDbl can convert,
    ''' because CDbl runs before the comparison.
    ''' </summary>
    Public ReadOnly Property ValoreDefaultDescription As String
        Get
            Select Case Tipo
                Case "AUTL"
                    If ValoreDefault IsNot Nothing Then
                        Dim valoreDefaultDoubleCompareValue As Double = CDbl(ValoreDefault)
                        Dim ValoreMinLongNullable As Double? = ValoreMin
                        Dim valoreMinValue As Double? = If(ValoreMinLongNullable IsNot Nothing, CDbl(ValoreMinLongNullable), ValoreMinLongNullable)
                        ' When ValoreMin is missing, the equality is Nothing and If treats it as
                        ' False, so the number is shown. For example, ValoreDefault "0" with
                        ' ValoreMin 0 gives AUT.
                        Dim isValueDefaultMaskedByValueMin As Boolean? = valoreDefaultDoubleCompareValue = valoreMinValue
                        If isValueDefaultMaskedByValueMin Then
                            Return "AUT"
                        Else
                            Return If(ValoreDefaultDouble.HasValue, ValoreDefaultDouble.ToString(), ValoreDefault)
                        End If
                    Else
                        Return String.Empty
                    End If
                Case "OFFL"
                    If ValoreDefault IsNot Nothing Then
                        Dim valoreDefaultDoubleCompareValue As Double = CDbl(ValoreDefault)
                        Dim ValoreMinLongNullable As Double? = ValoreMin
                        Dim valoreMinValue As Double? = If(ValoreMinLongNullable IsNot Nothing, CDbl(ValoreMinLongNullable), ValoreMinLongNullable)
                        Dim isValueDefaultMaskedByValueMin As Boolean? = valoreDefaultDoubleCompareValue = valoreMinValue
                        If isValueDefaultMaskedByValueMin Then
                            Return "OFF"
                        Else
                            Return If(ValoreDefaultDouble.HasValue, ValoreDefaultDouble.ToString(), ValoreDefault)
                        End If
                    Else
                        Return String.Empty
                    End If
                Case "ONH"
                    If ValoreDefault IsNot Nothing Then
                        Dim valoreDefaultDoubleCompareValue As Double = CDbl(ValoreDefault)
                        ' Despite the local names, the limit here is ValoreMax: a default equal to
                        ' the raw upper limit shows ON.
                        Dim valoreMinLongNullable As Double? = ValoreMax
                        Dim valoreMinValue As Double? = If(valoreMinLongNullable IsNot Nothing, CDbl(valoreMinLongNullable), valoreMinLongNullable)
                        Dim isValueDefaultMaskedByValueMin As Boolean? = valoreDefaultDoubleCompareValue = valoreMinValue
                        If isValueDefaultMaskedByValueMin Then
                            Return "ON"
                        Else
                            Return If(ValoreDefaultDouble.HasValue, ValoreDefaultDouble.ToString(), ValoreDefault)
                        End If
                    Else
                        Return String.Empty
                    End If
                Case "OFFH"
                    If ValoreDefault IsNot Nothing Then
                        Dim valoreDefaultDoubleCompareValue As Double = CDbl(ValoreDefault)
                        ' OFFH also compares against ValoreMax, and a match shows OFF.
                        Dim valoreMinLongNullable As Double? = ValoreMax
                        Dim valoreMinValue As Double? = If(valoreMinLongNullable IsNot Nothing, CDbl(valoreMinLongNullable), valoreMinLongNullable)
                        Dim isValueDefaultMaskedByValueMin As Boolean? = valoreDefaultDoubleCompareValue = valoreMinValue
                        If isValueDefaultMaskedByValueMin Then
                            Return "OFF"
                        Else
                            Return If(ValoreDefaultDouble.HasValue, ValoreDefaultDouble.ToString(), ValoreDefault)
                        End If
                    Else
                        Return String.Empty
                    End If
                Case "OFFLONH"
                    If ValoreDefault IsNot Nothing Then
                        Dim valoreDefaultDoubleCompareValue As Double = CDbl(ValoreDefault)
                        ' The upper limit is checked first, so a default equal to both ValoreMax
                        ' and ValoreMin shows ON. ValoreMin is tested for OFF only when the first
                        ' test fails.
                        Dim valoreMinLongNullable As Double? = ValoreMax
                        Dim valoreMinValue As Double? = If(valoreMinLongNullable IsNot Nothing, CDbl(valoreMinLongNullable), valoreMinLongNullable)
                        Dim isValueDefaultMaskedByValueMax As Boolean? = valoreDefaultDoubleCompareValue = valoreMinValue
                        If isValueDefaultMaskedByValueMax Then
                            Return "ON"
                        Else
                            valoreDefaultDoubleCompareValue = CDbl(ValoreDefault)
                            valoreMinLongNullable = ValoreMin
                            valoreMinValue = If(valoreMinLongNullable IsNot Nothing, CDbl(valoreMinLongNullable), valoreMinLongNullable)
                            Dim isValueDefaultMaskedByValueMin As Boolean? = valoreDefaultDoubleCompareValue = valoreMinValue
                            If isValueDefaultMaskedByValueMin Then
                                Return "OFF"
                            Else
                                Return If(ValoreDefaultDouble.HasValue, ValoreDefaultDouble.ToString(), ValoreDefault)
                            End If
                        End If
                    Else
                        Return String.Empty
                    End If
                Case Else
                    If ValoreDefault IsNot Nothing Then
                        ' Other types show the scaled default, so "250" with Scala 10 shows 25.
                        ' When the text is not numeric or Scala is missing, the text itself is
                        ' shown.
                        Return If(ValoreDefaultDouble.HasValue, ValoreDefaultDouble.ToString(), ValoreDefault)
                    Else
                        Return String.Empty
                    End If
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Switching to inductive turns a stored capacitive value back into the inductive form, clamped
    ''' at ValoreMinDouble. The final assignment to Value re-runs its setter, which recomputes both
    ''' flags. With Value at 1 or below, or Nothing, only _isInductive changes and _isCapacitive
    ''' keeps its earlier state.
    ''' </summary>
    Public Property IsInductive As Boolean
        Get
            Return _isInductive
        End Get
        Set(ByVal isInductiveValue As Boolean)
            _isInductive = isInductiveValue
            If _isInductive Then
                Dim valueCos As Double = 1
                ' Only stored values above 1 are in the mirrored form. Example with Scala 100:
                ' Value 1.05 gives x 105, y 95 and z 0.95. The result is rounded to 2 decimals
                ' because "100" has three digits, and the Value setter then classifies 95 as
                ' inductive.
                If Value > valueCos Then
                    '1) x=Value*Scala
                    Dim x As Double = Value * Scala
                    '2) y = 200 - x
                    Dim valueToCompare As Double = 200
                    Dim y As Double = valueToCompare - x
                    '3) z = y / Scala
                    Dim z As Double = y / Scala
                    '4) newValue = Round(Parse(z), 2 o 3 dipende da numero di decimali del val Min)
                    Dim newValue As Double = Math.Round(Decimal.Parse(z), CLng(Scala).ToString().Length - 1)
                    'val minimo
                    If Not Me.ValoreMinDouble.HasValue OrElse newValue >= Me.ValoreMinDouble Then
                        ' A result below the lower limit is replaced by ValoreMinDouble. With no
                        ' lower limit, the result is used unchanged.
                        Value = newValue
                    Else
                        Value = ValoreMinDouble
                    End If
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Inverse of IsInductive. The whole setter does nothing while Value is exactly 1 or Nothing,
    ''' because that comparison is then False or Nothing. Otherwise it records the flag and, for a
    ''' stored value below 1, mirrors it into the capacitive form.
    ''' </summary>
    Public Property IsCapacitive As Boolean
        Get
            Return _isCapacitive
        End Get
        Set(ByVal isCapacitiveValue As Boolean)
            Dim valueCos As Double = 1
            If Value <> valueCos Then
                _isCapacitive = isCapacitiveValue
                If _isCapacitive Then
                    valueCos = 1
                    ' Example with Scala 100: Value 0.95 gives x 95, y 105 and z 1.05, and the
                    ' Value setter sees 105 and marks the value capacitive. The transform reduces
                    ' to 200/Scala minus Value, so applying it twice returns the starting number.
                    If Value < valueCos Then
                        '1) x=Value*Scala
                        Dim x As Double = Value * Scala
                        '2) y = 200 - x
                        Dim valueToCompare As Double = 200
                        Dim y As Double = valueToCompare - x
                        '3) z = y / Scala
                        Dim z As Double = y / Scala
                        '4) newValue = Round(Parse(z), 2 o 3 dipende da numero di decimali del val Min)
                        Dim newValue As Double = Math.Round(Decimal.Parse(z), CLng(Scala).ToString().Length - 1)
                        ' The mirrored result is clamped at ValoreMaxDouble. When there is no
                        ' upper limit, the result is used unchanged.
                        If Not Me.ValoreMaxDouble.HasValue OrElse newValue <= Me.ValoreMaxDouble Then
                            Value = newValue
                        Else
                            Value = ValoreMaxDouble
                        End If
                    End If
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Cos as the user sees it: the stored value when it lies in the inductive range, otherwise
    ''' 200/Scala minus the stored value. For example, with Scala 100, stored 1.05 reads as 0.95. A
    ''' missing Value or Scala makes the lifted arithmetic return Nothing.
    ''' </summary>
    Public Property ValueCos As Double?
        Get
            'maggiore di 0
            Dim valueToCompare = 0.0
            Dim valueInductiveCos As Boolean? = (Me._value * Me.Scala) >= valueToCompare
            'maggiore di 100
            Dim valueToCompareOver100 As Double = 101
            Dim valueCapacive As Boolean? = (Me._value * Me.Scala) < valueToCompareOver100
            'verifico se sia inductive poi verifico che non sia over 100
            'altrimenti assegno capacitive
            Dim _result As Boolean? = valueInductiveCos AndAlso valueCapacive
            If _result Then
                Return Value
            Else
                'convertiamo gli scaled del device capacitive in scaled dell'interfaccia
                Dim valueToCompare_ = 200
                'dim il valore inizialmente in WdWdWd sapendo che lo scala interna di wd è 100
                'faccio l'inverso per tornare al valore a 3 cifre infatti su commissioning il
                ' fattore di scala è 100
                'per tornare a esso ho preso il valore a tre cifre diviso 100,
                'per il device il valore è a tre cifre quindi devo fare l'inverso e moltiplicare per 100
                '1) x=Value*Scala
                Dim x As Double? = Value * Scala
                '2) y = 200 - x
                Dim y As Double? = valueToCompare_ - x
                '3) z = y / Scala
                Dim z As Double? = y / Scala
                Return z
            End If
        End Get
        Set(ByVal cosValue As Double?)
            ' In capacitive mode the requested number only chooses a direction, and the stored
            ' value moves by one step of 1/Scala. With Scala 100, each assignment changes the
            ' shown cos by 0.01. For example, stored 1.05 shows 0.95; asking for 0.90 stores 1.06,
            ' which shows 0.94.
            If _isCapacitive Then
                'convertiamo gli scaled del device capacitive in scaled dell'interfaccia
                'Patch cos capacitivo value+fattorescala senza scala
                Dim valueToCompare = 200
                'dim il valore inizialmente in WdWdWd sapendo che lo scala interna di wd è 100
                'faccio l'inverso per tornare al valore a 3 cifre infatti su commissioning il
                ' fattore di scala è 100
                'per tornare a esso ho preso il valore a tre cifre diviso 100,
                'per il device il valore è a tre cifre quindi devo fare l'inverso e moltiplicare per 100
                '1) x=Value*Scala
                Dim x As Double = Value * Scala
                '2) y = 200 - x
                Dim y As Double = valueToCompare - x
                '3) z = y / Scala
                Dim z As Double = y / Scala
                ' A smaller request raises the stored Value by one step. If the raised value would
                ' pass ValoreMaxDouble, the change is dropped rather than clamped.
                If cosValue < z Then
                    Dim valueToCompareForSum As Double? = Value
                    If valueToCompareForSum IsNot Nothing Then
                        Dim factor As Double = 1.0
                        Dim y1 As Double = factor / Scala
                        Dim sum As Double = valueToCompareForSum + y1
                        ' Passing the sum through Decimal and rounding to the Scala precision
                        ' removes the binary drift of the addition, so 1.05 + 0.01 becomes exactly
                        ' 1.06 at 2 decimals.
                        Dim newValue As Double = Math.Round(Decimal.Parse(sum), CLng(Scala).ToString().Length - 1)
                        'val massimo
                        If newValue <= Me.ValoreMaxDouble Then
                            Value = newValue
                        End If
                    End If
                Else
                    ' A larger or equal request lowers the stored Value by one step, with no
                    ' check against a lower limit.
                    Dim valueToCompareForSum As Double? = Value
                    If valueToCompareForSum IsNot Nothing Then
                        Dim factor As Double = 1.0
                        Dim y1 As Double = factor / Scala
                        Dim sum As Double = valueToCompareForSum - y1
                        ' The lowered value is stored through Value, so the setter classifies it
                        ' again. A step that brings Value*Scala below 101 makes the value
                        ' inductive.
                        Dim newValue As Double = Math.Round(Decimal.Parse(sum), CLng(Scala).ToString().Length - 1)
                        Value = newValue
                    End If
                End If
            Else
                ' In inductive mode the requested number is taken as given, rounded to the Scala
                ' precision; for example, 0.876 with Scala 100 becomes 0.88.
                Dim newValue As Double = Math.Round(Decimal.Parse(CStr(cosValue)), CLng(Scala).ToString().Length - 1)
                ' The value is stored only when it is at or above ValoreMinDouble. With no lower
                ' limit, this comparison is Nothing, so nothing is stored.
                If newValue >= Me.ValoreMinDouble Then
                    Value = newValue
                End If
            End If

        End Set
    End Property
    ''' <summary>
    ''' The getter builds the text shown for the value, and the setter parses edited text. The
    ''' getter also updates UMDescription for the marker types, so the unit label is correct only
    ''' after this getter has been read.
    ''' </summary>
    Public Property ValueDescription As String
        Get
            ' The password mask takes precedence over every Tipo.
            If IsValueMaskedByPassword Then
                Return "****"
            End If
            Select Case Me.Tipo
                Case "NUM"
                    Return Value.ToString
                Case "STR"
                    Return ValueStr
                Case "STROFF"
                    Return ValueStr
                Case "IP"
                    ' IP values are held as a number, and Common.Utility converts that number to
                    ' and from text. CType to Long rounds away any fraction first.
                    Return Common.Utility.fromLongToIp(CType(Value, Long))
                Case "AUTL"
                    ' The AUT marker appears when Value equals ValoreMin brought to display
                    ' units. With Scala Nothing or not positive, the raw limit is used.
                    Dim valoreMinValue As Double? = If(ValoreMin IsNot Nothing AndAlso Scala IsNot Nothing AndAlso Scala.Value > 0, ValoreMin / Scala, ValoreMin)
                    ' This is exact Double equality. It matches when Value came from the same
                    ' division, as the AUT branch of the setter produces. A Nothing Value compares
                    ' as Nothing, takes the Else path and prints as an empty string.
                    If (Value = valoreMinValue) Then
                        UMDescription = String.Empty
                        Return "AUT"
                    Else
                        UMDescription = UM
                        Return Value.ToString
                    End If
                Case "OFFL"
                    ' OFFL uses the same rule as AUTL, with OFF as the marker word.
                    Dim valoreMinValue As Double? = If(ValoreMin IsNot Nothing AndAlso Scala IsNot Nothing AndAlso Scala.Value > 0, ValoreMin / Scala, ValoreMin)
                    If (Value = valoreMinValue) Then
                        UMDescription = String.Empty
                        Return "OFF"
                    Else
                        UMDescription = UM
                        Return Value.ToString
                    End If
                Case "ONH"
                    ' ONH tests against ValoreMax in display units, and a match shows ON and hides
                    ' the unit.
                    Dim valoreMaxValue As Double? = If(ValoreMax IsNot Nothing AndAlso Scala IsNot Nothing AndAlso Scala.Value > 0, ValoreMax / Scala, ValoreMax)
                    If (Value = valoreMaxValue) Then
                        UMDescription = String.Empty
                        Return "ON"
                    Else
                        UMDescription = UM
                        Return Value.ToString
                    End If
                Case "ENU"
                    ' The enumerator text comes from the interaction layer, keyed by
                    ' IdParametroEnumeratore and the value as a whole number. A Nothing reply
                    ' becomes an empty string. The lookup runs twice on each read.
                    Return If(Application.InteractionLayer.getParameterEnumeratorDescription(IdParametroEnumeratore, CType(Value, Long)) IsNot Nothing, Application.InteractionLayer.getParameterEnumeratorDescription(IdParametroEnumeratore, CType(Value, Long)), String.Empty)
                Case "CKB"
                    ' CKB shows one description for the whole bit pattern, fetched with
                    ' getMenuParameterCkbDescriptions. The per-bit labels come from the separate
                    ' lookups in the constructor.
                    Return If(Application.InteractionLayer.getMenuParameterCkbDescriptions(IdMenuParametroCkb, CType(Value, Long)) IsNot Nothing, Application.InteractionLayer.getMenuParameterCkbDescriptions(IdMenuParametroCkb, CType(Value, Long)), String.Empty)
                Case "OFFH"
                    Dim valoreMaxValue As Double? = If(ValoreMax IsNot Nothing AndAlso Scala IsNot Nothing AndAlso Scala.Value > 0, ValoreMax / Scala, ValoreMax)
                    If (Value = valoreMaxValue) Then
                        UMDescription = String.Empty
                        Return "OFF"
                    Else
                        UMDescription = UM
                        Return Value.ToString
                    End If
                Case "OFFLONH"
                    Dim valoreMaxValue As Double? = If(ValoreMax IsNot Nothing AndAlso Scala IsNot Nothing AndAlso Scala.Value > 0, ValoreMax / Scala, ValoreMax)
                    ' ON is tested first against the upper limit, then OFF against the lower
                    ' limit. A value matching neither shows the number with its unit.
                    If (Value = valoreMaxValue) Then
                        UMDescription = String.Empty
                        Return "ON"
                    Else
                        Dim valoreMinValue As Double? = If(ValoreMin IsNot Nothing AndAlso Scala IsNot Nothing AndAlso Scala.Value > 0, ValoreMin / Scala, ValoreMin)
                        If (Value = valoreMinValue) Then
                            UMDescription = String.Empty
                            Return "OFF"
                        Else
                            UMDescription = UM
                            Return Value.ToString
                        End If
                    End If
                Case "COS"
                    'calcolo dell'induttivo
                    'maggiore di 0
                    Dim valueToCompare = 0.0
                    ' Same range test as the Value setter. Inductive values print with two
                    ' decimals and IND, such as 0.95 IND. Other values are mirrored first, so
                    ' stored 1.05 with Scala 100 prints 0.95 CAP. COS leaves UMDescription
                    ' unchanged.
                    Dim valueInductiveCos As Boolean? = (Me._value * Me.Scala) >= valueToCompare
                    'maggiore di 100
                    Dim valueToCompareOver100 As Double = 101
                    Dim valueCapacive As Boolean? = (Me._value * Me.Scala) < valueToCompareOver100
                    'verifico se sia inductive poi verifico che non sia over 100
                    'altrimenti assegno capacitive
                    Dim _result As Boolean? = valueInductiveCos AndAlso valueCapacive
                    If _result Then
                        Return $"{CDbl(Value).ToString("F2")} {"IND"}"
                    Else
                        'convertiamo gli scaled del device capacitive in scaled dell'interfaccia
                        Dim valueToCompare_ = 200
                        'dim il valore inizialmente in WdWdWd sapendo che lo scala interna di wd è 100
                        'faccio l'inverso per tornare al valore a 3 cifre infatti su commissioning il
                        ' fattore di scala è 100
                        'per tornare a esso ho preso il valore a tre cifre diviso 100,
                        'per il device il valore è a tre cifre quindi devo fare l'inverso e moltiplicare per 100
                        '1) x=Value*Scala
                        Dim x As Double = Value * Scala
                        '2) y = 200 - x
                        Dim y As Double = valueToCompare_ - x
                        '3) z = y / Scala
                        Dim cos As Double = y / Scala
                        Return $"{cos.ToString("F2")} {"CAP"}"
                    End If
                Case "OFFLCOS"
                    ' OFF is chosen when the raw number Value*Scala equals ValoreMin exactly, and
                    ' this test comes before the IND/CAP split. For example, ValoreMin 0 with
                    ' Value 0 shows OFF rather than 0.00 IND.
                    Dim valueInductive As Double? = Value * Scala
                    Dim valueInductiveCos As Boolean? = valueInductive = ValoreMin
                    If valueInductiveCos = True Then
                        Return "OFF"
                    Else
                        'nel caso sia maggiore di 0 verifico che sia minore di 101
                        Dim valueToCompare = 0.0
                        Dim valueInductive_ As Boolean? = (Me._value * Me.Scala) >= valueToCompare
                        'maggiore di 100
                        Dim valueToCompareOver100 As Double = 101
                        Dim valueCapacive As Boolean? = (Me._value * Me.Scala) < valueToCompareOver100
                        'verifico se sia inductive poi verifico che non sia over 100
                        'altrimenti assegno capacitive
                        Dim _result As Boolean? = valueInductive_ AndAlso valueCapacive
                        If _result Then
                            Return $"{CDbl(Value).ToString("F2")} {"IND"}"
                        Else
                            'convertiamo gli scaled del device capacitive in scaled dell'interfaccia
                            Dim valueToCompare_ = 200
                            'dim il valore inizialmente in WdWdWd sapendo che lo scala interna di wd è 100
                            'faccio l'inverso per tornare al valore a 3 cifre infatti su commissioning il
                            ' fattore di scala è 100
                            'per tornare a esso ho preso il valore a tre cifre diviso 100,
                            'per il device il valore è a tre cifre quindi devo fare l'inverso e moltiplicare per 100
                            '1) x=Value*Scala
                            Dim x As Double = Value * Scala
                            '2) y = 200 - x
                            Dim y As Double = valueToCompare_ - x
                            '3) z = y / Scala
                            Dim cos As Double = y / Scala
                            Return $"{cos.ToString("F2")} {"CAP"}"
                        End If
                    End If
                Case Else
                    ' Types without a case of their own show ValueStr, not Value.
                    Return Me.ValueStr
            End Select
        End Get
        Set(ByVal newValue As String)
            ' Parses edited text into the fields. It writes _value and _valueStr directly, so the
            ' COS flags, the CKB bits and ValueStrDeviceEncoded are not refreshed by this setter.
            Select Case Me.Tipo
                Case "NUM"
                    Dim parsedNum As Double
                    ' For NUM, text that does not parse leaves the old value in place.
                    If Double.TryParse(newValue, parsedNum) Then
                        Me._value = parsedNum
                    End If
                Case "STR"
                    Me._valueStr = newValue
                Case "STROFF"
                    Me._valueStr = newValue
                Case "IP"
                    Dim address As IPAddress = Nothing
                    If IPAddress.TryParse(newValue, address) Then
                        ' The text must be a valid IP address; otherwise the old value is kept.
                        Me._value = Common.Utility.fromIpToLong(newValue)
                    End If
                Case "AUTL"
                    If (newValue = "AUT") Then
                        ' "AUT" stores ValoreMin in display units, which matches the scaled
                        ' comparison in the getter.
                        Me._value = If(ValoreMin IsNot Nothing AndAlso Scala IsNot Nothing AndAlso Scala.Value > 0, ValoreMin / Scala, ValoreMin)
                    Else
                        ' Any text other than AUT is parsed. TryParse writes its result back into
                        ' the field through a ByRef copy, so text that fails to parse stores 0.
                        Double.TryParse(newValue, Me._value)
                    End If
                Case "OFFL"
                    Double.TryParse(newValue, Me._value)
                Case "ONH"
                    Double.TryParse(newValue, Me._value)
                Case "ENU"
                    Double.TryParse(newValue, Me._value)
                Case "CKB"
                    ' CKB text is ignored here; a CKB value changes only through the CheckboxValue
                    ' properties.
                    Exit Select
                Case "OFFH"
                    Double.TryParse(newValue, Me._value)
                Case "OFFLONH"
                    Double.TryParse(newValue, Me._value)
                Case "COS"
                    If _isInductive Then
                        ' With the inductive flag set, the text is stored as entered. It must be
                        ' text that CDbl can convert.
                        Me._value = CDbl(newValue)
                    Else
                        'tratto il cos trasformando il valore scelto allo scala interno del device
                        'Nella realtà il device ha valori di Cos scalati per 100 (nei limiti da -100 e +100 + -200)
                        'Nella pagina del dispositivo questi valori sono vengono scalati nei limiti di (da -1.00 ad 1.00)
                        ' rapportoOvv es. -1 /10 = -0,1
                        'rapportoOvv es. -0,1 /10 = -0.1 => - 1
                        '1) x=Value*Scala
                        Dim x As Double? = CDbl(newValue) * Scala
                        '2) y = 200 - x
                        Dim valueToCompare As Double = 200
                        Dim y As Double? = valueToCompare - x
                        '3) z = y / Scala
                        Dim z As Double? = y / Scala
                        ' Capacitive text is stored mirrored: "0.95" with Scala 100 becomes 1.05,
                        ' which the getter and ValueCos map back to 0.95. A missing Scala leaves
                        ' Nothing.
                        Me._value = z
                    End If
                Case "OFFLCOS"
                    If _isInductive Then
                        ' OFFLCOS text follows the same two paths as COS, and this setter has no
                        ' special case for the word OFF.
                        Me._value = CDbl(newValue)
                    Else
                        'tratto il cos trasformando il valore scelto allo scala interno del device
                        'Nella realtà il device ha valori di Cos scalati per 100 (nei limiti da -100 e +100 + -200)
                        'Nella pagina del dispositivo questi valori sono vengono scalati nei limiti di (da -1.00 ad 1.00)
                        ' rapportoOvv es. -1 /10 = -0,1
                        'rapportoOvv es. -0,1 /10 = -0.1 => - 1
                        '1) x=Value*Scala
                        Dim x As Double? = CDbl(newValue) * Scala
                        '2) y = 200 - x
                        Dim valueToCompare As Double = 200
                        Dim y As Double? = valueToCompare - x
                        '3) z = y / Scala
                        Dim z As Double? = y / Scala
                        Me._value = z
                    End If

                Case Else 'ponendo anche qui else qualsiasi tipo viene gestito e mantiene la condizione con lo scala
                    ' Unlisted types keep both forms: the parsed number, which is 0 when the text
                    ' is not numeric, and the raw text.
                    Double.TryParse(newValue, Me._value)
                    Me._valueStr = newValue
            End Select
        End Set
    End Property
    Public Property UMDescription As String
        Get
            Return _uMDescription
        End Get
        Set(newValue As String)
            _uMDescription = newValue
        End Set
    End Property
    ''' <summary>
    ''' Setting this only flips _isChanged. The three style getters pick up the new state on their
    ''' next read.
    ''' </summary>
    Public Property IsChanged As Boolean
        Get
            Return _isChanged
        End Get
        Set(newValue As Boolean)
            _isChanged = newValue
        End Set
    End Property
    ''' <summary>
    ''' ValueDescription is the only member here that reads this flag. Psw is stored by the
    ''' constructor and not read within this class.
    ''' </summary>
    Public Property IsValueMaskedByPassword As Boolean
    Public Property Psw As Long

#Region "Style"
    'aggiungo le proprietà di style qui
    Public ReadOnly Property LabelLimitMinStyle As Style
        Get
            ' Only AUTL, OFFL, OFFLONH and OFFLCOS can highlight the lower-limit button. They use
            ' ButtonParameterSelectedLimitStyle when the value brought back to raw units equals
            ' ValoreMin. Every other type, and any mismatch, gets ButtonParameterLimitStyle.
            Select Case Tipo
                Case "NUM"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "STR"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "STROFF"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "IP"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "AUTL" 'ValoreMin
                    ' Multiplying by Scala undoes the display division; for example, Value 0.5
                    ' with Scala 10 gives 5, which matches ValoreMin 5. The equality is exact, and
                    ' a Nothing Value never matches.
                    Dim valueScaled As Double? = If(Scala IsNot Nothing AndAlso Scala.Value > 0, Value * Scala, Value)
                    If valueScaled = ValoreMin Then
                        Return Application.Current.Resources("ButtonParameterSelectedLimitStyle")
                    End If
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "OFFL" 'ValoreMin
                    Dim valueScaled As Double? = If(Scala IsNot Nothing AndAlso Scala.Value > 0, Value * Scala, Value)
                    If valueScaled = ValoreMin Then
                        Return Application.Current.Resources("ButtonParameterSelectedLimitStyle")
                    End If
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "ONH"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "ENU"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "CKB"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "OFFH"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "OFFLONH" 'ValoreMin
                    Dim valueScaled As Double? = If(Scala IsNot Nothing AndAlso Scala.Value > 0, Value * Scala, Value)
                    If valueScaled = ValoreMin Then
                        Return Application.Current.Resources("ButtonParameterSelectedLimitStyle")
                    End If
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "COS"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "OFFLCOS" 'ValoreMin
                    Dim valueScaled As Double? = If(Scala IsNot Nothing AndAlso Scala.Value > 0, Value * Scala, Value)
                    If valueScaled = ValoreMin Then
                        Return Application.Current.Resources("ButtonParameterSelectedLimitStyle")
                    End If
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case Else
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
            End Select
        End Get
    End Property
    Public ReadOnly Property LabelLimitMaxStyle As Style
        Get
            ' Upper-limit counterpart of LabelLimitMinStyle. ONH, OFFH and OFFLONH are highlighted
            ' when Value times Scala equals ValoreMax exactly.
            Select Case Tipo
                Case "NUM"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "STR"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "STROFF"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "IP"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "AUTL"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "OFFL"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "ONH" 'valore Max
                    ' For example, Value 1 with Scala 100 gives 100, which matches ValoreMax 100
                    ' and selects the highlighted style.
                    Dim valueScaled As Double? = If(Scala IsNot Nothing AndAlso Scala.Value > 0, Value * Scala, Value)
                    If valueScaled = ValoreMax Then
                        Return Application.Current.Resources("ButtonParameterSelectedLimitStyle")
                    End If
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "ENU"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "CKB"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "OFFH" 'valoreMax
                    Dim valueScaled As Double? = If(Scala IsNot Nothing AndAlso Scala.Value > 0, Value * Scala, Value)
                    If valueScaled = ValoreMax Then
                        Return Application.Current.Resources("ButtonParameterSelectedLimitStyle")
                    End If
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "OFFLONH"  'valoreMax
                    Dim valueScaled As Double? = If(Scala IsNot Nothing AndAlso Scala.Value > 0, Value * Scala, Value)
                    If valueScaled = ValoreMax Then
                        Return Application.Current.Resources("ButtonParameterSelectedLimitStyle")
                    End If
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case "COS"
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
                Case Else
                    Return Application.Current.Resources("ButtonParameterLimitStyle")
            End Select
        End Get
    End Property
#End Region

#Region "CheckBoxes"

    ''' <summary>
    ''' Each setter stores its flag and then rebuilds _value from the bit pattern with that one bit
    ''' changed. _value is written directly, so the other checkbox fields are not re-split and the
    ''' COS logic does not run.
    ''' </summary>
    Public Property CheckboxValue0 As Boolean
        Get
            Return _checkboxValue0
        End Get
        Set(newValue As Boolean)
            _checkboxValue0 = newValue
            ' Bit 0 carries weight 1, so with _value 4, checking this box makes it 5.
            fromBitToValue(0, newValue)
        End Set
    End Property
    Public Property CheckboxValue1 As Boolean
        Get
            Return _checkboxValue1
        End Get
        Set(newValue As Boolean)
            _checkboxValue1 = newValue
            fromBitToValue(1, newValue)
        End Set
    End Property
    Public Property CheckboxValue2 As Boolean
        Get
            Return _checkboxValue2
        End Get
        Set(newValue As Boolean)
            _checkboxValue2 = newValue
            fromBitToValue(2, newValue)
        End Set
    End Property
    Public Property CheckboxValue3 As Boolean
        Get
            Return _checkboxValue3
        End Get
        Set(newValue As Boolean)
            _checkboxValue3 = newValue
            fromBitToValue(3, newValue)
        End Set
    End Property
    Public Property CheckboxValue4 As Boolean
        Get
            Return _checkboxValue4
        End Get
        Set(newValue As Boolean)
            _checkboxValue4 = newValue
            fromBitToValue(4, newValue)
        End Set
    End Property
    Public Property CheckboxValue5 As Boolean
        Get
            Return _checkboxValue5
        End Get
        Set(newValue As Boolean)
            _checkboxValue5 = newValue
            fromBitToValue(5, newValue)
        End Set
    End Property
    Public Property CheckboxValue6 As Boolean
        Get
            Return _checkboxValue6
        End Get
        Set(newValue As Boolean)
            _checkboxValue6 = newValue
            fromBitToValue(6, newValue)
        End Set
    End Property
    Public Property CheckboxValue7 As Boolean
        Get
            Return _checkboxValue7
        End Get
        Set(newValue As Boolean)
            _checkboxValue7 = newValue
            fromBitToValue(7, newValue)
        End Set
    End Property
    Public Property CheckboxValue8 As Boolean
        Get
            Return _checkboxValue8
        End Get
        Set(newValue As Boolean)
            _checkboxValue8 = newValue
            ' Bit 8 carries weight 256.
            fromBitToValue(8, newValue)
        End Set
    End Property
    Public Property CheckboxValue9 As Boolean
        Get
            Return _checkboxValue9
        End Get
        Set(newValue As Boolean)
            _checkboxValue9 = newValue
            fromBitToValue(9, newValue)
        End Set
    End Property
    Public Property CheckboxValue10 As Boolean
        Get
            Return _checkboxValue10
        End Get
        Set(newValue As Boolean)
            _checkboxValue10 = newValue
            fromBitToValue(10, newValue)
        End Set
    End Property
    Public Property CheckboxValue11 As Boolean
        Get
            Return _checkboxValue11
        End Get
        Set(newValue As Boolean)
            _checkboxValue11 = newValue
            fromBitToValue(11, newValue)
        End Set
    End Property
    Public Property CheckboxValue12 As Boolean
        Get
            Return _checkboxValue12
        End Get
        Set(newValue As Boolean)
            _checkboxValue12 = newValue
            fromBitToValue(12, newValue)
        End Set
    End Property
    Public Property CheckboxValue13 As Boolean
        Get
            Return _checkboxValue13
        End Get
        Set(newValue As Boolean)
            _checkboxValue13 = newValue
            fromBitToValue(13, newValue)
        End Set
    End Property
    Public Property CheckboxValue14 As Boolean
        Get
            Return _checkboxValue14
        End Get
        Set(newValue As Boolean)
            _checkboxValue14 = newValue
            fromBitToValue(14, newValue)
        End Set
    End Property
    Public Property CheckboxValue15 As Boolean
        Get
            Return _checkboxValue15
        End Get
        Set(newValue As Boolean)
            _checkboxValue15 = newValue
            fromBitToValue(15, newValue)
        End Set
    End Property
    Public Property CheckboxValue16 As Boolean
        Get
            Return _checkboxValue16
        End Get
        Set(newValue As Boolean)
            _checkboxValue16 = newValue
            ' Bit 16 carries weight 65536.
            fromBitToValue(16, newValue)
        End Set
    End Property
    Public Property CheckboxValue17 As Boolean
        Get
            Return _checkboxValue17
        End Get
        Set(newValue As Boolean)
            _checkboxValue17 = newValue
            fromBitToValue(17, newValue)
        End Set
    End Property
    Public Property CheckboxValue18 As Boolean
        Get
            Return _checkboxValue18
        End Get
        Set(newValue As Boolean)
            _checkboxValue18 = newValue
            fromBitToValue(18, newValue)
        End Set
    End Property
    Public Property CheckboxValue19 As Boolean
        Get
            Return _checkboxValue19
        End Get
        Set(newValue As Boolean)
            _checkboxValue19 = newValue
            fromBitToValue(19, newValue)
        End Set
    End Property
    Public Property CheckboxValue20 As Boolean
        Get
            Return _checkboxValue20
        End Get
        Set(newValue As Boolean)
            _checkboxValue20 = newValue
            fromBitToValue(20, newValue)
        End Set
    End Property
    Public Property CheckboxValue21 As Boolean
        Get
            Return _checkboxValue21
        End Get
        Set(newValue As Boolean)
            _checkboxValue21 = newValue
            fromBitToValue(21, newValue)
        End Set
    End Property
    Public Property CheckboxValue22 As Boolean
        Get
            Return _checkboxValue22
        End Get
        Set(newValue As Boolean)
            _checkboxValue22 = newValue
            fromBitToValue(22, newValue)
        End Set
    End Property
    Public Property CheckboxValue23 As Boolean
        Get
            Return _checkboxValue23
        End Get
        Set(newValue As Boolean)
            _checkboxValue23 = newValue
            ' Bit 23 carries weight 8388608, the highest weight the 24-character pattern holds.
            fromBitToValue(23, newValue)
        End Set
    End Property

    ''' <summary>
    ''' The label properties are read-only, and their values change only in the constructor.
    ''' </summary>
    Public ReadOnly Property CheckboxDescription0 As String
        Get
            Return _checkboxDescription0
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription1 As String
        Get
            Return _checkboxDescription1
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription2 As String
        Get
            Return _checkboxDescription2
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription3 As String
        Get
            Return _checkboxDescription3
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription4 As String
        Get
            Return _checkboxDescription4
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription5 As String
        Get
            Return _checkboxDescription5
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription6 As String
        Get
            Return _checkboxDescription6
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription7 As String
        Get
            Return _checkboxDescription7
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription8 As String
        Get
            Return _checkboxDescription8
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription9 As String
        Get
            Return _checkboxDescription9
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription10 As String
        Get
            Return _checkboxDescription10
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription11 As String
        Get
            Return _checkboxDescription11
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription12 As String
        Get
            Return _checkboxDescription12
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription13 As String
        Get
            Return _checkboxDescription13
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription14 As String
        Get
            Return _checkboxDescription14
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription15 As String
        Get
            Return _checkboxDescription15
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription16 As String
        Get
            Return _checkboxDescription16
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription17 As String
        Get
            Return _checkboxDescription17
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription18 As String
        Get
            Return _checkboxDescription18
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription19 As String
        Get
            Return _checkboxDescription19
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription20 As String
        Get
            Return _checkboxDescription20
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription21 As String
        Get
            Return _checkboxDescription21
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription22 As String
        Get
            Return _checkboxDescription22
        End Get
    End Property
    Public ReadOnly Property CheckboxDescription23 As String
        Get
            Return _checkboxDescription23
        End Get
    End Property

    Public ReadOnly Property CheckboxVisibility0 As Windows.Visibility
        Get
            ' Under VB string comparison, Nothing equals String.Empty, so a missing label also
            ' hides its checkbox. The same rule applies to every bit below.
            If _checkboxDescription0 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility1 As Windows.Visibility
        Get
            If _checkboxDescription1 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get

    End Property
    Public ReadOnly Property CheckboxVisibility2 As Windows.Visibility
        Get
            If _checkboxDescription2 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility3 As Windows.Visibility
        Get
            If _checkboxDescription3 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility4 As Windows.Visibility
        Get
            If _checkboxDescription4 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility5 As Windows.Visibility
        Get
            If _checkboxDescription5 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility6 As Windows.Visibility
        Get
            If _checkboxDescription6 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility7 As Windows.Visibility
        Get
            If _checkboxDescription7 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility8 As Windows.Visibility
        Get
            If _checkboxDescription8 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility9 As Windows.Visibility
        Get
            If _checkboxDescription9 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility10 As Windows.Visibility
        Get
            If _checkboxDescription10 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility11 As Windows.Visibility
        Get
            If _checkboxDescription11 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility12 As Windows.Visibility
        Get
            If _checkboxDescription12 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility13 As Windows.Visibility
        Get
            If _checkboxDescription13 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility14 As Windows.Visibility
        Get
            If _checkboxDescription14 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility15 As Windows.Visibility
        Get
            If _checkboxDescription15 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility16 As Windows.Visibility
        Get
            If _checkboxDescription16 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility17 As Windows.Visibility
        Get
            If _checkboxDescription17 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility18 As Windows.Visibility
        Get
            If _checkboxDescription18 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility19 As Windows.Visibility
        Get
            If _checkboxDescription19 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility20 As Windows.Visibility
        Get
            If _checkboxDescription20 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility21 As Windows.Visibility
        Get
            If _checkboxDescription21 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility22 As Windows.Visibility
        Get
            If _checkboxDescription22 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property CheckboxVisibility23 As Windows.Visibility
        Get
            If _checkboxDescription23 <> String.Empty Then
                Return Windows.Visibility.Visible
            End If
            Return Windows.Visibility.Collapsed
        End Get
    End Property


#End Region

#End Region

#Region "Costructors"

    ''' <summary>
    ''' Copies every argument into its property, then loads the 24 checkbox labels. Some assignments
    ''' depend on others already being in place, as noted below.
    ''' </summary>
    Sub New(
               ByVal IdDispositivo As Long?,
               ByVal IndirizzoNodo As Long?,
                ByVal ProtocolloModbus As Long?,
               ByVal Descrizione As String,
               ByVal Tipo As String,
               ByVal UM As String,
               ByVal FunzioneLettura As Short?,
               ByVal IndirizzoModbusParametro As String,
               ByVal IndirizzoAbilitazioneAreaMemoriaModem As String,
               ByVal ValoreAbilitazioneAreaMemoriaModem As Long?,
                ByVal IndirizzoSelezioneAreaMemoriaModem As String,
               ByVal ValoreSelezioneAreaMemoriaModem As Long?,
               ByVal IdParametro As Long?,
               ByVal CodiceParametro As String,
                ByVal IndirizzoModbus As String,
               ByVal Lunghezza As Long?,
                ByVal Formato As String,
                    ByVal IdParametroEnumeratore As Long?,
                    ByVal Scala As Long?,
                    ByVal ValoreMin As Long?,
                    ByVal ValoreMax As Long?,
                    ByVal ValoreDefault As String,
                    ByVal LivelloAccesso As String,
                    ByVal Indirizzo As String,
                    ByVal FunzioneScrittura As Long?,
                    ByVal Mask As String,
                    ByVal Gruppo As Long?,
                    ByVal initialValueStr As String,
                    ByVal initialValue As Double?,
                    ByVal IdMenuParametroCkb As Long?,
                    ByVal Psw As Long
        )
        Me.IdDispositivo = IdDispositivo
        Me.IndirizzoNodo = IndirizzoNodo
        Me.ProtocolloModbus = ProtocolloModbus
        Me.Descrizione = Descrizione
        ' Tipo must be assigned before Value below, because the Value setter branches on it.
        Me.Tipo = Tipo
        Me.UM = UM
        ' UMDescription starts as the full unit label, and ValueDescription may blank it later.
        Me.UMDescription = UM
        Me.FunzioneLettura = FunzioneLettura
        Me.IndirizzoModbusParametro = IndirizzoModbusParametro
        Me.IndirizzoAbilitazioneAreaMemoriaModem = IndirizzoAbilitazioneAreaMemoriaModem
        Me.ValoreAbilitazioneAreaMemoriaModem = ValoreAbilitazioneAreaMemoriaModem
        Me.IndirizzoSelezioneAreaMemoriaModem = IndirizzoSelezioneAreaMemoriaModem
        Me.ValoreSelezioneAreaMemoriaModem = ValoreSelezioneAreaMemoriaModem
        Me.IdParametro = IdParametro
        Me.CodiceParametro = CodiceParametro
        Me.Lunghezza = Lunghezza
        Me.IndirizzoModbus = IndirizzoModbus
        Me.Formato = Formato
        Me.IdParametroEnumeratore = IdParametroEnumeratore
        ' Scala must also be in place before Value, because the Value setter multiplies by it for
        ' COS and OFFLCOS.
        Me.Scala = Scala
        Me.ValoreMin = ValoreMin
        Me.ValoreMax = ValoreMax
        Me.ValoreDefault = ValoreDefault
        Me.LivelloAccesso = LivelloAccesso
        Me.Indirizzo = Indirizzo
        Me.FunzioneScrittura = FunzioneScrittura
        Me.Mask = Mask
        Me.Gruppo = Gruppo
        ' Assigning through ValueStr fills ValueStrDeviceEncoded from the start.
        Me.ValueStr = initialValueStr
        ' Assigning through Value rather than _value runs the COS classification or the CKB split
        ' on the initial number.
        Me.Value = initialValue
        Me.IdMenuParametroCkb = IdMenuParametroCkb
        Me.Psw = Psw

        ' The labels are requested for bit indexes 0 to 23 for every parameter, whatever its Tipo.
        ' Each reply is stored exactly as the interaction layer returns it.
        Me._checkboxDescription0 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 0)
        Me._checkboxDescription1 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 1)
        Me._checkboxDescription2 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 2)
        Me._checkboxDescription3 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 3)
        Me._checkboxDescription4 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 4)
        Me._checkboxDescription5 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 5)
        Me._checkboxDescription6 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 6)
        Me._checkboxDescription7 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 7)
        Me._checkboxDescription8 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 8)
        Me._checkboxDescription9 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 9)
        Me._checkboxDescription10 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 10)
        Me._checkboxDescription11 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 11)
        Me._checkboxDescription12 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 12)
        Me._checkboxDescription13 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 13)
        Me._checkboxDescription14 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 14)
        Me._checkboxDescription15 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 15)
        Me._checkboxDescription16 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 16)
        Me._checkboxDescription17 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 17)
        Me._checkboxDescription18 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 18)
        Me._checkboxDescription19 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 19)
        Me._checkboxDescription20 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 20)
        Me._checkboxDescription21 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 21)
        Me._checkboxDescription22 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 22)
        Me._checkboxDescription23 = Application.InteractionLayer.getMenuParameterCkbDescription(IdMenuParametroCkb, 23)
    End Sub

#End Region

    ''' <summary>
    ''' Splits the integer in Value into the 24 checkbox fields, bit n going to _checkboxValueN.
    ''' Padding to 24 characters makes index 23 the lowest bit, and the mapping holds for 0 to
    ''' 16777215. For example, 5 becomes ...101, which sets bits 0 and 2.
    ''' </summary>
    Private Sub fromValueToBits()
        Dim res As String = String.Empty
        Try
            If Value IsNot Nothing Then
                ' Long.Parse needs an integral Value. A fraction such as 5.5 throws, the empty
                ' Catch absorbs the exception, and every field keeps its earlier state.
                res = Convert.ToString(Long.Parse(CStr(Value)), 2).PadLeft(24, "0"c)
                ' The fields are assigned directly rather than through the CheckboxValue setters,
                ' so fromBitToValue does not run and _value is not rewritten during the split.
                _checkboxValue0 = IIf(CStr(res(23)) = "0", False, True)
                _checkboxValue1 = IIf(CStr(res(22)) = "0", False, True)
                _checkboxValue2 = IIf(CStr(res(21)) = "0", False, True)
                _checkboxValue3 = IIf(CStr(res(20)) = "0", False, True)
                _checkboxValue4 = IIf(CStr(res(19)) = "0", False, True)
                _checkboxValue5 = IIf(CStr(res(18)) = "0", False, True)
                _checkboxValue6 = IIf(CStr(res(17)) = "0", False, True)
                _checkboxValue7 = IIf(CStr(res(16)) = "0", False, True)
                _checkboxValue8 = IIf(CStr(res(15)) = "0", False, True)
                _checkboxValue9 = IIf(CStr(res(14)) = "0", False, True)
                _checkboxValue10 = IIf(CStr(res(13)) = "0", False, True)
                _checkboxValue11 = IIf(CStr(res(12)) = "0", False, True)
                _checkboxValue12 = IIf(CStr(res(11)) = "0", False, True)
                _checkboxValue13 = IIf(CStr(res(10)) = "0", False, True)
                _checkboxValue14 = IIf(CStr(res(9)) = "0", False, True)
                _checkboxValue15 = IIf(CStr(res(8)) = "0", False, True)
                _checkboxValue16 = IIf(CStr(res(7)) = "0", False, True)
                _checkboxValue17 = IIf(CStr(res(6)) = "0", False, True)
                _checkboxValue18 = IIf(CStr(res(5)) = "0", False, True)
                _checkboxValue19 = IIf(CStr(res(4)) = "0", False, True)
                _checkboxValue20 = IIf(CStr(res(3)) = "0", False, True)
                _checkboxValue21 = IIf(CStr(res(2)) = "0", False, True)
                _checkboxValue22 = IIf(CStr(res(1)) = "0", False, True)
                _checkboxValue23 = IIf(CStr(res(0)) = "0", False, True)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds _value after one checkbox changes. It writes the bit into the 24-character pattern
    ''' and then sums each 1 times its power of two. For example, _value 5 (101) with bit 1 set
    ''' gives 111, so _value becomes 7.
    ''' </summary>
    Private Sub fromBitToValue(bit As Integer, bitValue As Boolean)
        Dim res As String = String.Empty
        Try
            ' A Nothing value counts as 0, so the first box checked on an empty parameter gives
            ' 2^bit.
            res = Convert.ToString(Long.Parse(CType(IIf(_value Is Nothing, 0, _value), String)), 2).PadLeft(24, CChar("0"))
            Dim arrayBitRes() As Char = res.ToCharArray()
            arrayBitRes(23 - bit) = CType(IIf(bitValue, "1", "0"), Char)
            ' _value is reset only after parsing succeeds. A failed parse, such as on a fractional
            ' value, leaves _value untouched even though the calling setter has already changed
            ' its checkbox field.
            _value = CType(0, Double)
            For i As Integer = 0 To arrayBitRes.Length - 1
                ' Character i carries weight 2^(23-i), so index 0 is bit 23 and index 23 is bit 0.
                Dim currentValue As Double = Long.Parse(arrayBitRes(i)) * CType(System.Math.Pow(2, 23 - i), Double)
                _value += currentValue
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
