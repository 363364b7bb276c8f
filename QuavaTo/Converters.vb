' Provides WPF binding helpers: three validation rules that check values entered in controls, and
' a set of value converters used in bindings. Each validation rule works in two stages. It first
' turns the incoming value into a string, then tests that string and returns a failed
' ValidationResult whose message comes from Application.InteractionLayer resources. An exception
' in either stage is caught and becomes a failed result rather than escaping the binding. Apart
' from ValueConverterGroup, which is a list of converters that it chains, none of the converters
' keep state.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports System.Windows.Media
Imports System.Windows.Media.Imaging

''' <summary>
''' Accepts only text that System.Net.IPAddress.TryParse can parse, so both IPv4 and IPv6 forms
''' pass.
''' </summary>
Public Class IpAddressValidationRule
    Inherits ValidationRule

    ''' <summary>
    ''' Put in front of the failure message so the user can tell which field failed; it is included
    ''' even when left empty.
    ''' </summary>
    Public Property ControlName As String = String.Empty

    Public Overrides Function Validate(value As Object, cultureInfo As CultureInfo) As ValidationResult

        Dim _value As String = Nothing
        Dim err As String = Nothing

        Dim ip As System.Net.IPAddress = Nothing

        Try
            If value Is Nothing Then
                _value = String.Empty

            ElseIf value.GetType() = GetType(String) Then
                _value = value
            Else
                _value = String.Empty

            End If

        Catch ex As Exception

            err = $"{Application.InteractionLayer.getResource("1077")} {ex.Message}"
            Return New ValidationResult(False, err)

        End Try

        Try

            ' Or does not short-circuit, so TryParse runs even for blank input; blank input still
            ' fails because the first two tests are already true.
            If (String.IsNullOrEmpty(_value) Or String.IsNullOrWhiteSpace(_value) Or Not System.Net.IPAddress.TryParse(_value, ip)) Then

                err = $"{ _ControlName } - {Application.InteractionLayer.getResource("1080")}"
                Return New ValidationResult(False, err)

            End If

        Catch ex As Exception

            err = $"{Application.InteractionLayer.getResource("1077")} {ex.Message}"
            Return New ValidationResult(False, err)

        End Try

        Return New ValidationResult(True, Nothing)

    End Function

End Class

''' <summary>
''' Accepts a whole number from 1 to 255 inclusive, for example "1" and "255" pass while "0" and
''' "256" fail.
''' </summary>
Public Class NodeModbusValidationRule
    Inherits ValidationRule

    Public Property ControlName As String = String.Empty

    Public Overrides Function Validate(value As Object, cultureInfo As CultureInfo) As ValidationResult

        Dim _value As String = Nothing
        Dim err As String = Nothing

        Try
            If value Is Nothing Then
                _value = String.Empty

            Else
                ' Relies on implicit conversion to String, so a non-string value is converted
                ' here; if conversion throws, the catch below reports the resource error with the
                ' exception text.
                _value = value

            End If

        Catch ex As Exception

            err = $"{Application.InteractionLayer.getResource("1077")} {ex.Message}"
            Return New ValidationResult(False, err)

        End Try

        Try

            ' IsNumeric also accepts forms such as "12.5", which Integer.Parse then rejects with
            ' an exception; that exception goes to the catch below, so the user sees the generic
            ' error instead of the range message.
            If Not String.IsNullOrEmpty(_value) AndAlso Not String.IsNullOrWhiteSpace(_value) AndAlso IsNumeric(_value) AndAlso Integer.Parse(_value) >= 1 AndAlso Integer.Parse(_value) <= 255 Then
                'Si rientra nel range permesso, validate è vero

            Else
                err = Application.InteractionLayer.getResource("1082")
                If _ControlName <> String.Empty Then

                    err = $"{ _ControlName } - {err}"
                End If

                Return New ValidationResult(False, err)

            End If

        Catch ex As Exception

            err = $"{Application.InteractionLayer.getResource("1077")} {ex.Message}"
            Return New ValidationResult(False, err)

        End Try


        Return New ValidationResult(True, Nothing)

    End Function

End Class

''' <summary>
''' Requires non-blank text whose length lies between MinLen and MaxLen, with both bounds inclusive.
''' </summary>
Public Class StringValidationRule
    Inherits ValidationRule

    Public Property ControlName As String = String.Empty

    ''' <summary>
    ''' Even with MinLen left at 0, empty or whitespace-only text still fails, because the blank
    ''' checks come first.
    ''' </summary>
    Public Property MinLen As Integer = 0
    ''' <summary>
    ''' When left unset, the failure message shows 2147483647 as the upper bound.
    ''' </summary>
    Public Property MaxLen As Integer = Integer.MaxValue

    Public Overrides Function Validate(value As Object, cultureInfo As CultureInfo) As ValidationResult

        Dim _value As String = Nothing
        Dim err As String = Nothing
        Try

            If value Is Nothing Then
                _value = String.Empty

            ElseIf value.GetType() = GetType(String) Then
                _value = value

            ElseIf value.GetType() = GetType(ComboboxListValue) Then
                _value = DirectCast(value, ComboboxListValue).Value

            Else
                _value = String.Empty

            End If

        Catch ex As Exception

            err = $"{Application.InteractionLayer.getResource("1077")} {ex.Message}"
            Return New ValidationResult(False, err)

        End Try

        Try
            If Not String.IsNullOrEmpty(_value) AndAlso Not String.IsNullOrWhiteSpace(_value) AndAlso (_value.Length >= _MinLen And _value.Length <= _MaxLen) Then
                'Si rientra nel range permesso, validate è vero

            Else
                ' The resource text is used as a format string; {0} receives MinLen and {1}
                ' receives MaxLen.
                err = String.Format(Application.InteractionLayer.getResource("1078"), _MinLen.ToString(), _MaxLen.ToString())
                If _ControlName <> String.Empty Then

                    err = $"{ _ControlName } - {err}"
                End If

                Return New ValidationResult(False, err)

            End If

        Catch ex As Exception

            err = $"{Application.InteractionLayer.getResource("1077")} {ex.Message}"
            Return New ValidationResult(False, err)

        End Try


        Return New ValidationResult(True, Nothing)
    End Function

End Class

''' <summary>
''' Returns True unless some input is a Boolean False; inputs that are not Boolean, such as
''' DependencyProperty.UnsetValue, are ignored, and an empty array gives True.
''' </summary>
Public Class BooleanAndConverter
    Implements IMultiValueConverter

    Public Function Convert(ByVal values() As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
        For Each value As Object In values
            If TypeOf value Is Boolean Then
                If CBool(value) = False Then Return False
            End If
        Next

        Return True
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetTypes() As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        Throw New System.NotSupportedException("BooleanAndConverter is a OneWay converter.")
    End Function
End Class

''' <summary>
''' Returns True as soon as a Boolean True is seen and False if none is found. Any input that is not
''' Boolean and comes before the first True raises an exception. For example, {True, "x"} gives
''' True, while {False, "x"} throws.
''' </summary>
Public Class BooleanOrConverter
    Implements IMultiValueConverter

    Public Function Convert(ByVal values() As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
        For Each value As Object In values
            If TypeOf value Is Boolean Then
                If CBool(value) = True Then Return True
            Else
                Throw New ApplicationException("BooleanOrConverter only accepts boolean as datatype")
            End If
        Next

        Return False
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetTypes() As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        Throw New System.NotSupportedException("BooleanOrConverter is a OneWay converter.")
    End Function
End Class

''' <summary>
''' Maps True to 1 and False to 0. CBool of Nothing is False in Visual Basic, so a null value gives
''' 0.
''' </summary>
Public Class BooleanToIntegerConverter
    Implements IValueConverter


    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.Convert
        If CBool(value) Then
            Return 1
        Else
            Return 0
        End If
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' Any non-zero value, including negatives such as -1, maps back to True.
        If CInt(value) = 0 Then
            Return False
        Else
            Return True
        End If
    End Function
End Class

''' <summary>
''' A new SolidColorBrush is built on each call, so brushes are never shared between targets.
''' </summary>
Public Class ColorToBrushConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim theColor As Color = CType(value, Color)
        Dim brush = New SolidColorBrush(theColor)
        Return brush
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' Reads the color back only from a SolidColorBrush.
        Dim brush = TryCast(value, SolidColorBrush)
        Dim theColor = brush.Color
        Return theColor
    End Function
End Class

''' <summary>
''' Expects an enumerable of ValidationError, such as the list from Validation.Errors.
''' </summary>
Public Class ErrorToMessageConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim errorMessage = New StringBuilder()

        For Each validationError As ValidationError In DirectCast(value, IEnumerable)
            ' AppendLine puts each error on its own line, so the result ends with a line break; no
            ' errors gives an empty string.
            errorMessage.AppendLine(validationError.ErrorContent.ToString)
        Next

        Return errorMessage.ToString()
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class

''' <summary>
''' Loads an image from a file path and returns an empty BitmapImage when the file does not exist.
''' </summary>
Public Class ImageCacheConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim filePath As String = DirectCast(value, String)

        If (File.Exists(filePath)) Then
            Dim ImageBmp As New BitmapImage()
            ImageBmp.BeginInit()
            ' OnLoad reads the whole file during EndInit, so the bitmap does not keep the file
            ' open and the file can be replaced or deleted afterwards.
            ImageBmp.CacheOption = BitmapCacheOption.OnLoad
            ' The Uri constructor needs an absolute path; a relative path that File.Exists accepts
            ' would make this line throw.
            ImageBmp.UriSource = New Uri(filePath)
            ImageBmp.EndInit()
            Return ImageBmp
        End If
        Return New BitmapImage()
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException("Not implemented.")
    End Function
End Class

''' <summary>
''' The mirror of BooleanToIntegerConverter: 0 maps to False, any other number to True, and back to
''' 1 or 0.
''' </summary>
Public Class IntegerToBooleanConverter
    Implements IValueConverter


    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.Convert
        If CInt(value) = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        If CBool(value) Then
            Return 1
        Else
            Return 0
        End If

    End Function
End Class

Public Class LongToIpAddressConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert

        ' Values that are not numeric give an empty string. Numeric text is accepted too, and CLng
        ' rounds fractions to the nearest whole number, with halves going to the even number.
        If IsNumeric(value) Then
            Return Common.Utility.fromLongToIp(CLng(value))
        Else
            Return String.Empty
        End If

    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Dim result As String = String.Empty

        Try
            ' The result of Common.Utility.fromIpToLong is stored as a string. Any failure, such
            ' as text that is not an address, yields an empty string.
            result = Common.Utility.fromIpToLong(CStr(value))

        Catch ex As Exception
            result = String.Empty

        End Try

        Return result

    End Function
End Class

''' <summary>
''' Takes two values: index 0 is compared with the RTU protocol constant and index 1 holds a number
''' to display.
''' </summary>
Public Class NodeModbusVisibilityValueConverter
    Implements IMultiValueConverter

    Public Function Convert(values As Object(), targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IMultiValueConverter.Convert

        ' Both slots must have been resolved; while either is still UnsetValue, or the array is
        ' Nothing, the Boolean False below is returned instead of text.
        If values IsNot Nothing AndAlso values(0) IsNot DependencyProperty.UnsetValue AndAlso values(1) IsNot DependencyProperty.UnsetValue Then

            ' For example, with values {non-RTU code, 17} the result is "17"; with the RTU code
            ' the placeholder "---" is shown instead of the number.
            If CByte(values(0)) <> ModbusProtocol.Constants.MODBUS_PROTOCOL.RTU Then
                Return CLng(values(1)).ToString

            Else
                Return "---"

            End If

        End If

        Return False

    End Function

    Public Function ConvertBack(value As Object, targetTypes As Type(), parameter As Object, culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        ' We don't care about this function since we are one-way bind only
        Throw New NotSupportedException("ConvertBack should never be called")
    End Function
End Class

''' <summary>
''' Shows "---" for null, empty or whitespace-only text. ConvertBack passes values through
''' unchanged, so in a two-way binding "---" would be written back as-is.
''' </summary>
Public Class StringToNotEmptyStringConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim output = CType(value, String)

        If output Is Nothing Or String.IsNullOrEmpty(output) Or String.IsNullOrWhiteSpace(output) Then
            Return "---"
        End If

        Return output

    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Return value
    End Function
End Class

''' <summary>
''' Shortens text for display: blank input becomes an empty string, and text of 7 or more characters
''' keeps its first 7 followed by "...".
''' </summary>
Public Class StringToString10Converter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim output = CType(value, String)

        If output Is Nothing Or String.IsNullOrEmpty(output) Or String.IsNullOrWhiteSpace(output) Then
            Return String.Empty
        End If

        ' Strings of exactly 7 characters are still shortened: "abcdefg" becomes "abcdefg...",
        ' while "abcdef" is returned unchanged.
        If output.Length < 7 Then
            Return output
        End If

        Return $"{output.Substring(0, 7)}..."

    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Return value
    End Function
End Class

''' <summary>
''' A list of converters applied one after another in list order; items are added to it like any
''' List, for example in XAML.
''' </summary>
Public Class ValueConverterGroup
    Inherits List(Of IValueConverter)
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' Each converter receives the previous one's output, with the same targetType, parameter
        ' and culture at every step. For example, with IntegerToBooleanConverter then
        ' BooleanToIntegerConverter, 5 becomes True and then 1. An empty group returns the value
        ' unchanged.
        Return Enumerable.Aggregate(Me, value, Function(current, converter) converter.Convert(current, targetType, parameter, culture))
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
