''' <summary>
''' Holds the layout, appearance, description and value settings of one indicator, mostly with
''' nullable or empty-string defaults, and formats its numbers for display. getUnit and the getValue
''' overloads work as a pair on the same number: getValue divides by 1000, 1000000 or 1000000000 and
''' picks the decimals, while getUnit adds or raises the matching k, M or G prefix on the unit. None
''' of the functions read the instance's properties; the flag, value and unit all arrive as
''' arguments. getSize turns a size enum into a scale factor.
''' </summary>
Public Class Indicator
#Region " Enums & Costants "
    ''' <summary>
    ''' Magnitude prefixes that getUnit puts in front of, or swaps inside, a unit string; matching
    ''' is case-sensitive, so only a lowercase "k" counts as the kilo prefix.
    ''' </summary>
    Const K As String = "k"
    Const M As String = "M"
    Const G As String = "G"
    Const T As String = "T"
    Const P As String = "P"
#End Region

#Region " Properties "
    Public Property CanEditLive As String = "0"
    Public Property Id As Integer
    Public Property IndicatorType As String = String.Empty
    ''' <summary>
    ''' These ids are nullable but start at 0 rather than Nothing, so an unset reference reads as 0
    ''' unless a caller stores Nothing explicitly.
    ''' </summary>
    Public Property IdChart As Integer? = 0
    Public Property IdDevice As Integer? = 0
    Public Property IdMeasure As Integer? = 0
    Public Property IdPage As Integer? = 0
    Public Property Command As String
    Public Property Parameter As String
    Public Property BackgroundColor As String = String.Empty
    Public Property BorderWidth As Integer? = 1
    Public Property ButtonAction As Byte = 255
    Public Property CustomDescription As String = String.Empty
    Public Property Description1 As String = String.Empty
    Public Property Description2 As String = String.Empty
    Public Property Description3 As String = String.Empty
    Public Property Description4 As String = String.Empty
    Public Property Description5 As String = String.Empty
    Public Property Description6 As String = String.Empty
    Public Property Description7 As String = String.Empty
    Public Property Description8 As String = String.Empty
    Public Property Description9 As String = String.Empty
    Public Property Description10 As String = String.Empty
    Public Property DescriptionToggle As String = String.Empty
    Public Property FontSize As Integer?
    Public Property ForegroundColor As String = String.Empty
    Public Property Height As Integer? = Constants.INDICATOR_PANEL_HEIGHT_DEFAULT
    Public Property ImageUrl As String = String.Empty
    Public Property Interval As Integer?
    Public Property IsInductive As Boolean = False
    Public Property Latitude As Double? = 45.7035041
    Public Property Longitude As Double? = 9.7086197
    ''' <summary>
    ''' Both lists start as Nothing, so a list must be assigned before anything is added to them or
    ''' they are iterated.
    ''' </summary>
    Public Property ListDescriptionUm As List(Of String) = Nothing
    Public Property ListValues As List(Of String) = Nothing
    Public Property CustomMin As Integer? = Nothing
    Public Property CustomMax As Integer? = Nothing
    Public Property Min As Integer?
    Public Property Max As Integer?
    Public Property NominalMax As Integer?
    Public Property CustomNominalValue As Integer?
    Public Property Passo As Integer?
    Public Property RedMin As Integer?
    Public Property Scalable As Boolean = False
    Public Property CustomUM As String = String.Empty
    Public Property ShowUM As Byte = 0
    Public Property ShowDescription As Constants.BOOLEAN_VALUES = Constants.BOOLEAN_VALUES.NO
    Public Property ShowHiLow As Constants.BOOLEAN_VALUES = Constants.BOOLEAN_VALUES.NO
    Public Property Size As Double?
    Public Property StepIncrementDecrement As Double?
    Public Property TotalDigits As Byte = 10
    Public Property DecimalDigits As Byte = 1
    Public Property Transparency As Double? = 1
    Public Property Unit1 As String = String.Empty
    Public Property Unit2 As String = String.Empty
    Public Property Unit3 As String = String.Empty
    Public Property Unit4 As String = String.Empty
    Public Property Unit5 As String = String.Empty
    Public Property Unit6 As String = String.Empty
    Public Property Unit7 As String = String.Empty
    Public Property Unit8 As String = String.Empty
    Public Property Unit9 As String = String.Empty
    Public Property Unit10 As String = String.Empty
    Public Property Url As String = String.Empty
    Public Property Url2 As String = String.Empty
    Public Property Value1 As Double?
    Public Property Value2 As Double?
    Public Property Value3 As Double?
    Public Property Value4 As Double?
    Public Property Value5 As Double?
    Public Property Value6 As Double?
    Public Property Value7 As Double?
    Public Property Value8 As Double?
    Public Property Value9 As Double?
    Public Property Value10 As Double?
    Public Property StrValue1 As String = String.Empty
    Public Property StrValue2 As String = String.Empty
    Public Property StrValue3 As String = String.Empty
    Public Property StrValue4 As String = String.Empty
    Public Property StrValue5 As String = String.Empty
    Public Property StrValue6 As String = String.Empty
    Public Property StrValue7 As String = String.Empty
    Public Property StrValue8 As String = String.Empty
    Public Property StrValue9 As String = String.Empty
    Public Property StrValue10 As String = String.Empty
    Public Property X As Integer?
    Public Property Width As Integer? = Constants.INDICATOR_PANEL_WIDTH_DEFAULT
    Public Property Y As Integer?
    Public Property Zoom As Byte = 16
    Public Property Z_order As Integer? = 0
#End Region

#Region " Functions "
    ''' <summary>
    ''' Picks the prefix from the magnitude of v: below 10000 the unit is returned unchanged, below
    ''' 1000000 it gets "k", below 1000000000 "M", and from there "G". A unit that already holds the
    ''' lower prefix is raised one step instead, e.g. v = 25000 gives "kW" for "W" and "MW" for
    ''' "kW".
    ''' </summary>
    Friend Function getUnit(scalable As Boolean, v As Double, u As String) As String
        If scalable Then
            If Math.Abs(v) < 10000 Then
                Return u
            ElseIf Math.Abs(v) < 1000000 Then
                If u.Contains(K) Then Return u.Replace(K, M)
                Return K & u
            ElseIf Math.Abs(v) < 1000000000 Then
                ' A unit that already carries "M" is moved up to "G" rather than given a second
                ' prefix.
                If u.Contains(M) Then Return u.Replace(M, G)
                Return M & u
            Else
                Return G & u
            End If
        Else
            Return u
        End If
    End Function

    ''' <summary>
    ''' Chooses the decimals from max rather than from v, so every value shown against the same max
    ''' gets one format: three decimals below 10, two below 100, one below 1000, none below 10000.
    ''' Larger max values are divided down together with v and retried; e.g. max = 50000, v = 12340
    ''' recurses with 50 and 12.34 and returns 12.34 with two decimals.
    ''' </summary>
    Friend Function getValue(scalable As Boolean, v As Double, max As Integer) As String
        If scalable Then
            If Math.Abs(max) < 10 Then
                ' Unlike the other overload, these branches keep the current culture's decimal
                ' separator, so the result may contain a comma.
                Return String.Format("{0:f3}", v)
            ElseIf Math.Abs(max) < 100 Then
                Return String.Format("{0:f2}", v)
            ElseIf Math.Abs(max) < 1000 Then
                Return String.Format("{0:f1}", v)
            ElseIf Math.Abs(max) < 10000 Then
                Return String.Format("{0:f0}", v)
            ElseIf Math.Abs(max) < 1000000 Then
                ' CInt rounds the divided max, so a max just under a threshold can land in the
                ' next band: 999999 becomes 1000 and formats with no decimals.
                Return getValue(scalable, v / 1000, CInt(max / 1000))
            ElseIf Math.Abs(max) < 1000000000 Then
                Return getValue(scalable, v / 1000000, CInt(max / 1000000))
            Else
                Return getValue(scalable, v / 1000000000, CInt(max / 1000000000))
            End If
        Else
            ' Double.ToString follows the current culture, so replacing "," with "." yields a
            ' point separator in locales that write a decimal comma.
            Return v.ToString.Replace(",", ".")
        End If
    End Function
    ''' <summary>
    ''' Uses the same bands as the other overload but driven by v itself, with commas turned into
    ''' points. Rounding happens after the band is chosen, so 9999.6 falls in the no-decimals band
    ''' and comes out as "10000", while getUnit adds no prefix for the same v.
    ''' </summary>
    Friend Function getValue(scalable As Boolean, v As Double) As String
        If scalable Then
            ' The tests are on the absolute value of v, as in getUnit. The thresholds match getUnit,
            ' which adds its prefix from 10000 on: 2500000
            ' becomes "2.500" here and "MW" there for "W".
            If Math.Abs(v) < 10 Then
                Return String.Format("{0:f3}", v).Replace(",", ".")
            ElseIf Math.Abs(v) < 100 Then
                Return String.Format("{0:f2}", v).Replace(",", ".")
            ElseIf Math.Abs(v) < 1000 Then
                Return String.Format("{0:f1}", v).Replace(",", ".")
            ElseIf Math.Abs(v) < 10000 Then
                Return String.Format("{0:f0}", v).Replace(",", ".")
            ElseIf Math.Abs(v) < 1000000 Then
                Return getValue(scalable, v / 1000)
            ElseIf Math.Abs(v) < 1000000000 Then
                Return getValue(scalable, v / 1000000)
            ElseIf Math.Abs(v) < 1000000000000 Then
                Return getValue(scalable, v / 1000000000)
            End If
        Else
            Return v.ToString.Replace(",", ".")
        End If
        ' Reached only when the scalable branch matches no band: from 1000000000000 up, or when v
        ' is NaN or infinite, since those fail every comparison; the caller then gets Nothing.
        Return Nothing
    End Function
    ''' <summary>
    ''' Any size other than SMALL and MEDIUM scales by 1.
    ''' </summary>
    Friend Function getSize(size As Constants.INDICATOR_SIZE) As Double
        ' Only these two members are matched, so any other size, including a newly added enum
        ' member, keeps factor 1 until it gets its own Case.
        Select Case size
            Case Constants.INDICATOR_SIZE.Small
                Return 0.6
            Case Constants.INDICATOR_SIZE.MEDIUM
                Return 0.8
        End Select
        Return 1
    End Function
#End Region
End Class
